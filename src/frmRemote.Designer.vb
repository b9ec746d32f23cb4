<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRemote
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRemote))
        Me.Allgemein = New System.Windows.Forms.TabPage()
        Me.chkArchiv = New System.Windows.Forms.CheckBox()
        Me.tModul = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lVar = New System.Windows.Forms.TextBox()
        Me.MhTextFolder1 = New ITManager.MHTextMulti()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MhText1 = New ITManager.MHText()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tMemo = New ITManager.MHRichtextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.lBetreff = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tbCloseSave = New System.Windows.Forms.ToolStripButton()
        Me.tbSave = New System.Windows.Forms.ToolStripButton()
        Me.tbClose = New System.Windows.Forms.ToolStripButton()
        Me.Allgemein.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Allgemein
        '
        Me.Allgemein.AutoScroll = True
        Me.Allgemein.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Allgemein.Controls.Add(Me.chkArchiv)
        Me.Allgemein.Controls.Add(Me.tModul)
        Me.Allgemein.Controls.Add(Me.Label4)
        Me.Allgemein.Controls.Add(Me.lVar)
        Me.Allgemein.Controls.Add(Me.MhTextFolder1)
        Me.Allgemein.Controls.Add(Me.Label3)
        Me.Allgemein.Controls.Add(Me.MhText1)
        Me.Allgemein.Controls.Add(Me.Label2)
        Me.Allgemein.Controls.Add(Me.tMemo)
        Me.Allgemein.Controls.Add(Me.Label1)
        Me.Allgemein.Controls.Add(Me.tName)
        Me.Allgemein.Controls.Add(Me.lBetreff)
        Me.Allgemein.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Allgemein.Location = New System.Drawing.Point(4, 24)
        Me.Allgemein.Name = "Allgemein"
        Me.Allgemein.Padding = New System.Windows.Forms.Padding(3)
        Me.Allgemein.Size = New System.Drawing.Size(749, 362)
        Me.Allgemein.TabIndex = 0
        Me.Allgemein.Text = "Allgemein"
        '
        'chkArchiv
        '
        Me.chkArchiv.AutoSize = True
        Me.chkArchiv.Location = New System.Drawing.Point(437, 8)
        Me.chkArchiv.Name = "chkArchiv"
        Me.chkArchiv.Size = New System.Drawing.Size(75, 19)
        Me.chkArchiv.TabIndex = 1
        Me.chkArchiv.Tag = "cfArchiv"
        Me.chkArchiv.Text = "Archiviert"
        Me.chkArchiv.UseVisualStyleBackColor = True
        '
        'tModul
        '
        Me.tModul.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tModul.FormattingEnabled = True
        Me.tModul.Location = New System.Drawing.Point(160, 61)
        Me.tModul.Name = "tModul"
        Me.tModul.Size = New System.Drawing.Size(157, 23)
        Me.tModul.TabIndex = 3
        Me.tModul.Tag = "tfModul"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 15)
        Me.Label4.TabIndex = 269
        Me.Label4.Text = "Steht zur Verfügung für"
        '
        'lVar
        '
        Me.lVar.BackColor = System.Drawing.Color.Yellow
        Me.lVar.ForeColor = System.Drawing.Color.Blue
        Me.lVar.Location = New System.Drawing.Point(160, 90)
        Me.lVar.Multiline = True
        Me.lVar.Name = "lVar"
        Me.lVar.Size = New System.Drawing.Size(581, 20)
        Me.lVar.TabIndex = 4
        Me.lVar.Text = "Folgende Variablen stehen in den Parametern zur Verfügung:  $computer, $ipadress"
        '
        'MhTextFolder1
        '
        Me.MhTextFolder1.Location = New System.Drawing.Point(160, 33)
        Me.MhTextFolder1.Name = "MhTextFolder1"
        Me.MhTextFolder1.Show_Button = True
        Me.MhTextFolder1.Size = New System.Drawing.Size(271, 21)
        Me.MhTextFolder1.TabIndex = 2
        Me.MhTextFolder1.Tag = "tfExe"
        Me.MhTextFolder1.Tag1 = ""
        Me.MhTextFolder1.Text_ReadOnly = False
        Me.MhTextFolder1.Typ = "Dateiauswahl"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 15)
        Me.Label3.TabIndex = 265
        Me.Label3.Text = "Parameter/Argumente"
        '
        'MhText1
        '
        Me.MhText1.Button_Backcolor = System.Drawing.SystemColors.ControlLight
        Me.MhText1.Button_Font = New System.Drawing.Font("Arial", 8.0!)
        Me.MhText1.Button_Width = 30
        Me.MhText1.Datenbankfeld = ""
        Me.MhText1.Location = New System.Drawing.Point(160, 116)
        Me.MhText1.Name = "MhText1"
        Me.MhText1.Show_Button = False
        Me.MhText1.Size = New System.Drawing.Size(581, 21)
        Me.MhText1.TabIndex = 5
        Me.MhText1.Tag = "tfArg"
        Me.MhText1.Text_ReadOnly = False
        Me.MhText1.Text1 = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 15)
        Me.Label2.TabIndex = 263
        Me.Label2.Text = "Anwendung"
        '
        'tMemo
        '
        Me.tMemo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tMemo.Location = New System.Drawing.Point(160, 143)
        Me.tMemo.Name = "tMemo"
        Me.tMemo.Size = New System.Drawing.Size(586, 216)
        Me.tMemo.TabIndex = 6
        Me.tMemo.Tag = "rfMemo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 159)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 15)
        Me.Label1.TabIndex = 261
        Me.Label1.Text = "Memo"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tName
        '
        Me.tName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tName.Location = New System.Drawing.Point(160, 6)
        Me.tName.MaxLength = 50
        Me.tName.Name = "tName"
        Me.tName.Size = New System.Drawing.Size(271, 21)
        Me.tName.TabIndex = 0
        Me.tName.Tag = "tfName"
        '
        'lBetreff
        '
        Me.lBetreff.AutoSize = True
        Me.lBetreff.BackColor = System.Drawing.Color.Transparent
        Me.lBetreff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBetreff.Location = New System.Drawing.Point(12, 9)
        Me.lBetreff.Name = "lBetreff"
        Me.lBetreff.Size = New System.Drawing.Size(41, 15)
        Me.lBetreff.TabIndex = 239
        Me.lBetreff.Text = "Name"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Allgemein)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 25)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(757, 390)
        Me.TabControl1.TabIndex = 264
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 415)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(757, 22)
        Me.StatusStrip1.TabIndex = 263
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbCloseSave, Me.tbSave, Me.ToolStripSeparator1, Me.tbClose})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(757, 25)
        Me.ToolStrip.TabIndex = 262
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'tbCloseSave
        '
        Me.tbCloseSave.Image = CType(resources.GetObject("tbCloseSave.Image"), System.Drawing.Image)
        Me.tbCloseSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbCloseSave.Name = "tbCloseSave"
        Me.tbCloseSave.Size = New System.Drawing.Size(147, 22)
        Me.tbCloseSave.Text = "&Speichern und Schliessen"
        '
        'tbSave
        '
        Me.tbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbSave.Image = CType(resources.GetObject("tbSave.Image"), System.Drawing.Image)
        Me.tbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbSave.Name = "tbSave"
        Me.tbSave.Size = New System.Drawing.Size(23, 22)
        Me.tbSave.Text = "&Speichern"
        '
        'tbClose
        '
        Me.tbClose.Image = My.Resources.Resources._close
        Me.tbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbClose.Name = "tbClose"
        Me.tbClose.Size = New System.Drawing.Size(76, 22)
        Me.tbClose.Text = "Schliessen"
        Me.tbClose.ToolTipText = "Formular schliessen"
        '
        'frmRemote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 437)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Name = "frmRemote"
        Me.ShowIcon = False
        Me.Text = "Parameter für Fernwartungen"
        Me.Allgemein.ResumeLayout(False)
        Me.Allgemein.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Allgemein As System.Windows.Forms.TabPage
    Friend WithEvents tMemo As MHRichtextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents lBetreff As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tbCloseSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MhText1 As MHText
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MhTextFolder1 As MHTextMulti
    Friend WithEvents tModul As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lVar As System.Windows.Forms.TextBox
    Friend WithEvents chkArchiv As System.Windows.Forms.CheckBox
End Class
