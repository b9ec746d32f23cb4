<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSQL
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSQL))
        Me.tSQL = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.cRun = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.c2Excel = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.butOpen = New System.Windows.Forms.Button()
        Me.butSave = New System.Windows.Forms.Button()
        Me.gridSQL = New ITManager.MHGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.gridSQL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tSQL
        '
        Me.tSQL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tSQL.Location = New System.Drawing.Point(4, 34)
        Me.tSQL.Multiline = True
        Me.tSQL.Name = "tSQL"
        Me.tSQL.Size = New System.Drawing.Size(559, 120)
        Me.tSQL.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(1, 501)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(735, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'cRun
        '
        Me.cRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cRun.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cRun.ForeColor = System.Drawing.Color.Blue
        Me.cRun.Image = My.Resources.Resources.db
        Me.cRun.Location = New System.Drawing.Point(577, 34)
        Me.cRun.Name = "cRun"
        Me.cRun.Size = New System.Drawing.Size(151, 81)
        Me.cRun.TabIndex = 3
        Me.cRun.Text = "SQL-Script ausführen"
        Me.cRun.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cRun.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(384, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "SQL-Script eingeben (Update, Delete, Drop usw... sind nicht möglich)"
        '
        'c2Excel
        '
        Me.c2Excel.Image = My.Resources.Resources._excel16
        Me.c2Excel.Location = New System.Drawing.Point(84, 222)
        Me.c2Excel.Name = "c2Excel"
        Me.c2Excel.Size = New System.Drawing.Size(168, 25)
        Me.c2Excel.TabIndex = 5
        Me.c2Excel.Text = "Ausgabe nach Excel..."
        Me.c2Excel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.c2Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.c2Excel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 227)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Ausgabe"
        '
        'butOpen
        '
        Me.butOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOpen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butOpen.ForeColor = System.Drawing.Color.Blue
        Me.butOpen.Image = My.Resources.Resources._folder
        Me.butOpen.Location = New System.Drawing.Point(577, 121)
        Me.butOpen.Name = "butOpen"
        Me.butOpen.Size = New System.Drawing.Size(70, 54)
        Me.butOpen.TabIndex = 7
        Me.butOpen.Text = "Öffnen"
        Me.butOpen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butOpen.UseVisualStyleBackColor = True
        '
        'butSave
        '
        Me.butSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSave.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSave.ForeColor = System.Drawing.Color.Blue
        Me.butSave.Image = My.Resources.Resources._folder
        Me.butSave.Location = New System.Drawing.Point(658, 121)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(70, 54)
        Me.butSave.TabIndex = 8
        Me.butSave.Text = "Speichern"
        Me.butSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butSave.UseVisualStyleBackColor = True
        '
        'gridSQL
        '
        Me.gridSQL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridSQL.BackgroundColor = System.Drawing.Color.White
        Me.gridSQL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.gridSQL.ColumnHeadersHeight = 25
        Me.gridSQL.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSQL.DefaultCellStyle = DataGridViewCellStyle1
        Me.gridSQL.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.gridSQL.GridColor = System.Drawing.Color.Silver
        Me.gridSQL.Location = New System.Drawing.Point(4, 248)
        Me.gridSQL.Name = "gridSQL"
        Me.gridSQL.RowHeadersVisible = False
        Me.gridSQL.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSQL.Size = New System.Drawing.Size(724, 246)
        Me.gridSQL.SQL = ""
        Me.gridSQL.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 165)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Gestern"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmSQL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(737, 524)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.butOpen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.c2Excel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cRun)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.tSQL)
        Me.Controls.Add(Me.gridSQL)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSQL"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.Text = "frmSQL"
        CType(Me.gridSQL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gridSQL As ITManager.MHGridView
    Friend WithEvents tSQL As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents cRun As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents c2Excel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents butOpen As System.Windows.Forms.Button
    Friend WithEvents butSave As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
