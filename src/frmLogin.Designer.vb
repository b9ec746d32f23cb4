<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.Cancel = New System.Windows.Forms.Button
        Me.cOK = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lDBUpdate = New System.Windows.Forms.LinkLabel
        Me.lIndividuallFields = New System.Windows.Forms.LinkLabel
        Me.lDBREorg = New System.Windows.Forms.LinkLabel
        Me.tPass = New System.Windows.Forms.TextBox
        Me.cDBSearch = New System.Windows.Forms.Button
        Me.lStatus = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cAddDatabase = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.hlpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lProgress = New System.Windows.Forms.Label
        Me.tDB = New ITManager.MHText
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel
        '
        Me.Cancel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.FlatAppearance.BorderSize = 0
        Me.Cancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel.Location = New System.Drawing.Point(374, 324)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(94, 32)
        Me.Cancel.TabIndex = 12
        Me.Cancel.Text = "&Beenden"
        Me.ToolTip1.SetToolTip(Me.Cancel, "Anwendung wird beendet")
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'cOK
        '
        Me.cOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cOK.FlatAppearance.BorderSize = 0
        Me.cOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.cOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hlpProvider1.SetHelpKeyword(Me.cOK, "")
        Me.hlpProvider1.SetHelpNavigator(Me.cOK, System.Windows.Forms.HelpNavigator.Topic)
        Me.hlpProvider1.SetHelpString(Me.cOK, "")
        Me.cOK.Location = New System.Drawing.Point(274, 324)
        Me.cOK.Name = "cOK"
        Me.hlpProvider1.SetShowHelp(Me.cOK, False)
        Me.cOK.Size = New System.Drawing.Size(94, 32)
        Me.cOK.TabIndex = 11
        Me.cOK.Text = "&OK"
        Me.cOK.UseVisualStyleBackColor = False
        '
        'lDBUpdate
        '
        Me.lDBUpdate.AutoSize = True
        Me.lDBUpdate.BackColor = System.Drawing.Color.Transparent
        Me.lDBUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDBUpdate.Location = New System.Drawing.Point(237, 63)
        Me.lDBUpdate.Name = "lDBUpdate"
        Me.lDBUpdate.Size = New System.Drawing.Size(105, 15)
        Me.lDBUpdate.TabIndex = 42
        Me.lDBUpdate.TabStop = True
        Me.lDBUpdate.Text = "Datenbankupdate"
        Me.ToolTip1.SetToolTip(Me.lDBUpdate, "Hier kann das Update, der Datenbank gestartet werden.")
        '
        'lIndividuallFields
        '
        Me.lIndividuallFields.AutoSize = True
        Me.lIndividuallFields.BackColor = System.Drawing.Color.Transparent
        Me.lIndividuallFields.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lIndividuallFields.Location = New System.Drawing.Point(237, 112)
        Me.lIndividuallFields.Name = "lIndividuallFields"
        Me.lIndividuallFields.Size = New System.Drawing.Size(107, 15)
        Me.lIndividuallFields.TabIndex = 41
        Me.lIndividuallFields.TabStop = True
        Me.lIndividuallFields.Text = "Individuelle Felder"
        Me.ToolTip1.SetToolTip(Me.lIndividuallFields, "Hier können indivduelle Felder, für die verschiedenen Module angelegt und geänder" & _
                "t werden.")
        '
        'lDBREorg
        '
        Me.lDBREorg.AutoSize = True
        Me.lDBREorg.BackColor = System.Drawing.Color.Transparent
        Me.lDBREorg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDBREorg.Location = New System.Drawing.Point(237, 88)
        Me.lDBREorg.Name = "lDBREorg"
        Me.lDBREorg.Size = New System.Drawing.Size(151, 15)
        Me.lDBREorg.TabIndex = 40
        Me.lDBREorg.TabStop = True
        Me.lDBREorg.Text = "Datenbank reorganisieren"
        Me.ToolTip1.SetToolTip(Me.lDBREorg, "Hier kann die Datenbank reorganisert werden. Die Datenbank wird dadurch schneller" & _
                " und kleiner. Diese Funktion sollten Sie einmal in der Woche anwenden.")
        '
        'tPass
        '
        Me.tPass.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPass.Location = New System.Drawing.Point(6, 27)
        Me.tPass.Name = "tPass"
        Me.tPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tPass.Size = New System.Drawing.Size(247, 21)
        Me.tPass.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.tPass, "Bitte hier Kennwort eingeben.")
        '
        'cDBSearch
        '
        Me.cDBSearch.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cDBSearch.FlatAppearance.BorderSize = 0
        Me.cDBSearch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.cDBSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cDBSearch.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cDBSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cDBSearch.ImageKey = "_access.ico"
        Me.cDBSearch.Location = New System.Drawing.Point(348, 13)
        Me.cDBSearch.Name = "cDBSearch"
        Me.cDBSearch.Size = New System.Drawing.Size(113, 32)
        Me.cDBSearch.TabIndex = 30
        Me.cDBSearch.Text = "Datenbankpfad..."
        Me.cDBSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cDBSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.cDBSearch, "Pfad zur Datenbank auswählen...")
        Me.cDBSearch.UseVisualStyleBackColor = False
        '
        'lStatus
        '
        Me.lStatus.AutoSize = True
        Me.lStatus.BackColor = System.Drawing.Color.Transparent
        Me.lStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lStatus.ForeColor = System.Drawing.Color.Red
        Me.lStatus.Location = New System.Drawing.Point(6, 63)
        Me.lStatus.Name = "lStatus"
        Me.lStatus.Size = New System.Drawing.Size(16, 15)
        Me.lStatus.TabIndex = 26
        Me.lStatus.Text = "..."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources._sun
        Me.PictureBox1.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(470, 70)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "_db.ico")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cAddDatabase)
        Me.GroupBox1.Controls.Add(Me.lDBUpdate)
        Me.GroupBox1.Controls.Add(Me.lIndividuallFields)
        Me.GroupBox1.Controls.Add(Me.lDBREorg)
        Me.GroupBox1.Controls.Add(Me.cDBSearch)
        Me.GroupBox1.Controls.Add(Me.lStatus)
        Me.GroupBox1.Controls.Add(Me.tDB)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 80)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(467, 145)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datenbank"
        '
        'cAddDatabase
        '
        Me.cAddDatabase.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cAddDatabase.FlatAppearance.BorderSize = 0
        Me.cAddDatabase.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cAddDatabase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cAddDatabase.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cAddDatabase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cAddDatabase.ImageKey = "_access.ico"
        Me.cAddDatabase.Location = New System.Drawing.Point(9, 103)
        Me.cAddDatabase.Name = "cAddDatabase"
        Me.cAddDatabase.Size = New System.Drawing.Size(148, 32)
        Me.cAddDatabase.TabIndex = 43
        Me.cAddDatabase.Text = "Neue Datenbank..."
        Me.cAddDatabase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cAddDatabase.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cAddDatabase.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tPass)
        Me.GroupBox2.Controls.Add(Me.LogoPictureBox)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 250)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(284, 68)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Anmeldung"
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = My.Resources.Resources._lock1
        Me.LogoPictureBox.Location = New System.Drawing.Point(259, 32)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(16, 16)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LogoPictureBox.TabIndex = 11
        Me.LogoPictureBox.TabStop = False
        '
        'hlpProvider1
        '
        Me.hlpProvider1.HelpNamespace = "U:\localdaten\MHITManager\ITManager\EXE\IT-Manager.chm"
        '
        'lProgress
        '
        Me.lProgress.AutoSize = True
        Me.lProgress.Location = New System.Drawing.Point(4, 336)
        Me.lProgress.Name = "lProgress"
        Me.lProgress.Size = New System.Drawing.Size(16, 13)
        Me.lProgress.TabIndex = 42
        Me.lProgress.Text = "..."
        '
        'tDB
        '
        Me.tDB.Button_Backcolor = System.Drawing.SystemColors.ControlLight
        Me.tDB.Button_Font = New System.Drawing.Font("Arial", 8.0!)
        Me.tDB.Button_Width = 30
        Me.tDB.Datenbankfeld = ""
        Me.tDB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDB.Location = New System.Drawing.Point(6, 19)
        Me.tDB.Name = "tDB"
        Me.tDB.Show_Button = False
        Me.tDB.Size = New System.Drawing.Size(336, 21)
        Me.tDB.TabIndex = 28
        Me.tDB.Text_ReadOnly = True
        Me.tDB.Text1 = ""
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(478, 365)
        Me.Controls.Add(Me.lProgress)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.cOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.hlpProvider1.SetHelpKeyword(Me, "")
        Me.hlpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.hlpProvider1.SetHelpString(Me, "FAQ")
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.hlpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anmeldung IT-Manager"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents cOK As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lStatus As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tDB As ITManager.MHText
    Friend WithEvents cDBSearch As System.Windows.Forms.Button
    Friend WithEvents lDBUpdate As System.Windows.Forms.LinkLabel
    Friend WithEvents lIndividuallFields As System.Windows.Forms.LinkLabel
    Friend WithEvents lDBREorg As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tPass As System.Windows.Forms.TextBox
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents hlpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents cAddDatabase As System.Windows.Forms.Button
    Friend WithEvents lProgress As System.Windows.Forms.Label
End Class
