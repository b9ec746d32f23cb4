<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsers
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Allgemein = New System.Windows.Forms.TabPage()
        Me.chkArchiv = New System.Windows.Forms.CheckBox()
        Me.lUser = New System.Windows.Forms.Label()
        Me.tUser = New System.Windows.Forms.TextBox()
        Me.lFullname = New System.Windows.Forms.Label()
        Me.tFullname = New System.Windows.Forms.TextBox()
        Me.lBereich = New System.Windows.Forms.Label()
        Me.tBereich = New System.Windows.Forms.TextBox()
        Me.cBereich = New System.Windows.Forms.Button()
        Me.lDescr = New System.Windows.Forms.Label()
        Me.tDescr = New System.Windows.Forms.TextBox()
        Me.lPhone = New System.Windows.Forms.Label()
        Me.tPhone = New System.Windows.Forms.TextBox()
        Me.lEmail = New System.Windows.Forms.Label()
        Me.tEmail = New System.Windows.Forms.TextBox()
        Me.lMemo = New System.Windows.Forms.Label()
        Me.tMemo = New ITManager.MHRichtextBox()
        Me.tpIndividual = New System.Windows.Forms.TabPage()
        Me.tpTickets = New System.Windows.Forms.TabPage()
        Me.gridTickets = New System.Windows.Forms.DataGridView()
        Me.tpDokumente = New System.Windows.Forms.TabPage()
        Me.Dokumente = New ITManager.MHFileBrowser()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsID = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tbCloseSave = New System.Windows.Forms.ToolStripButton()
        Me.tbSave = New System.Windows.Forms.ToolStripButton()
        Me.tbPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbClose = New System.Windows.Forms.ToolStripButton()
        Me.Allgemein.SuspendLayout()
        Me.tpTickets.SuspendLayout()
        CType(Me.gridTickets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpDokumente.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Allgemein
        '
        Me.Allgemein.AutoScroll = True
        Me.Allgemein.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Allgemein.Controls.Add(Me.chkArchiv)
        Me.Allgemein.Controls.Add(Me.lUser)
        Me.Allgemein.Controls.Add(Me.tUser)
        Me.Allgemein.Controls.Add(Me.lFullname)
        Me.Allgemein.Controls.Add(Me.tFullname)
        Me.Allgemein.Controls.Add(Me.lBereich)
        Me.Allgemein.Controls.Add(Me.tBereich)
        Me.Allgemein.Controls.Add(Me.cBereich)
        Me.Allgemein.Controls.Add(Me.lDescr)
        Me.Allgemein.Controls.Add(Me.tDescr)
        Me.Allgemein.Controls.Add(Me.lPhone)
        Me.Allgemein.Controls.Add(Me.tPhone)
        Me.Allgemein.Controls.Add(Me.lEmail)
        Me.Allgemein.Controls.Add(Me.tEmail)
        Me.Allgemein.Controls.Add(Me.lMemo)
        Me.Allgemein.Controls.Add(Me.tMemo)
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
        Me.chkArchiv.TabIndex = 1
        Me.chkArchiv.Tag = "cfArchiv"
        Me.chkArchiv.Text = "Archiviert"
        '
        'lUser
        '
        Me.lUser.AutoSize = True
        Me.lUser.Location = New System.Drawing.Point(12, 9)
        Me.lUser.Name = "lUser"
        Me.lUser.Text = "Anmeldename"
        '
        'tUser
        '
        Me.tUser.Location = New System.Drawing.Point(160, 6)
        Me.tUser.MaxLength = 255
        Me.tUser.Name = "tUser"
        Me.tUser.Size = New System.Drawing.Size(271, 21)
        Me.tUser.TabIndex = 0
        Me.tUser.Tag = "tfNTUser"
        '
        'lFullname
        '
        Me.lFullname.AutoSize = True
        Me.lFullname.Location = New System.Drawing.Point(12, 36)
        Me.lFullname.Name = "lFullname"
        Me.lFullname.Text = "Name"
        '
        'tFullname
        '
        Me.tFullname.Location = New System.Drawing.Point(160, 33)
        Me.tFullname.MaxLength = 255
        Me.tFullname.Name = "tFullname"
        Me.tFullname.Size = New System.Drawing.Size(271, 21)
        Me.tFullname.TabIndex = 2
        Me.tFullname.Tag = "tfFullname"
        '
        'lBereich
        '
        Me.lBereich.AutoSize = True
        Me.lBereich.Location = New System.Drawing.Point(12, 63)
        Me.lBereich.Name = "lBereich"
        Me.lBereich.Text = "Abteilung"
        '
        'tBereich
        '
        Me.tBereich.Location = New System.Drawing.Point(160, 60)
        Me.tBereich.Name = "tBereich"
        Me.tBereich.Size = New System.Drawing.Size(271, 21)
        Me.tBereich.TabIndex = 3
        Me.tBereich.Tag = "tfBereich"
        '
        'cBereich
        '
        Me.cBereich.Location = New System.Drawing.Point(437, 59)
        Me.cBereich.Name = "cBereich"
        Me.cBereich.Size = New System.Drawing.Size(25, 23)
        Me.cBereich.TabIndex = 4
        Me.cBereich.Text = "..."
        '
        'lDescr
        '
        Me.lDescr.AutoSize = True
        Me.lDescr.Location = New System.Drawing.Point(12, 90)
        Me.lDescr.Name = "lDescr"
        Me.lDescr.Text = "Beschreibung"
        '
        'tDescr
        '
        Me.tDescr.Location = New System.Drawing.Point(160, 87)
        Me.tDescr.MaxLength = 255
        Me.tDescr.Name = "tDescr"
        Me.tDescr.Size = New System.Drawing.Size(271, 21)
        Me.tDescr.TabIndex = 5
        Me.tDescr.Tag = "tfDescr"
        '
        'lPhone
        '
        Me.lPhone.AutoSize = True
        Me.lPhone.Location = New System.Drawing.Point(12, 117)
        Me.lPhone.Name = "lPhone"
        Me.lPhone.Text = "Telefon"
        '
        'tPhone
        '
        Me.tPhone.Location = New System.Drawing.Point(160, 114)
        Me.tPhone.MaxLength = 255
        Me.tPhone.Name = "tPhone"
        Me.tPhone.Size = New System.Drawing.Size(271, 21)
        Me.tPhone.TabIndex = 6
        Me.tPhone.Tag = "tfPhone"
        '
        'lEmail
        '
        Me.lEmail.AutoSize = True
        Me.lEmail.Location = New System.Drawing.Point(12, 144)
        Me.lEmail.Name = "lEmail"
        Me.lEmail.Text = "E-Mail"
        '
        'tEmail
        '
        Me.tEmail.Location = New System.Drawing.Point(160, 141)
        Me.tEmail.MaxLength = 255
        Me.tEmail.Name = "tEmail"
        Me.tEmail.Size = New System.Drawing.Size(271, 21)
        Me.tEmail.TabIndex = 7
        Me.tEmail.Tag = "tfEmail"
        '
        'lMemo
        '
        Me.lMemo.AutoSize = True
        Me.lMemo.Location = New System.Drawing.Point(12, 171)
        Me.lMemo.Name = "lMemo"
        Me.lMemo.Text = "Memo"
        '
        'tMemo
        '
        Me.tMemo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tMemo.Location = New System.Drawing.Point(160, 168)
        Me.tMemo.Name = "tMemo"
        Me.tMemo.Size = New System.Drawing.Size(581, 187)
        Me.tMemo.TabIndex = 8
        Me.tMemo.Tag = "rfMemo"
        '
        'tpIndividual
        '
        Me.tpIndividual.AutoScroll = True
        Me.tpIndividual.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tpIndividual.Name = "tpIndividual"
        Me.tpIndividual.Text = "Individuelle Felder"
        '
        'tpTickets
        '
        Me.tpTickets.Controls.Add(Me.gridTickets)
        Me.tpTickets.Name = "tpTickets"
        Me.tpTickets.Text = "Tickets"
        '
        'gridTickets
        '
        Me.gridTickets.AllowUserToAddRows = False
        Me.gridTickets.AllowUserToDeleteRows = False
        Me.gridTickets.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.gridTickets.BackgroundColor = System.Drawing.Color.White
        Me.gridTickets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridTickets.Name = "gridTickets"
        Me.gridTickets.ReadOnly = True
        Me.gridTickets.RowHeadersVisible = False
        Me.gridTickets.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridTickets.TabIndex = 0
        '
        'tpDokumente
        '
        Me.tpDokumente.Controls.Add(Me.Dokumente)
        Me.tpDokumente.Name = "tpDokumente"
        Me.tpDokumente.Text = "Dokumente"
        '
        'Dokumente
        '
        Me.Dokumente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dokumente.Name = "Dokumente"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Allgemein)
        Me.TabControl1.Controls.Add(Me.tpIndividual)
        Me.TabControl1.Controls.Add(Me.tpTickets)
        Me.TabControl1.Controls.Add(Me.tpDokumente)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 25)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(757, 390)
        Me.TabControl1.TabIndex = 264
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsID})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 415)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(757, 22)
        '
        'tsID
        '
        Me.tsID.Name = "tsID"
        Me.tsID.Text = "ID: 0"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbCloseSave, Me.tbSave, Me.tbPrint, Me.ToolStripSeparator1, Me.tbClose})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(757, 25)
        '
        'tbCloseSave
        '
        Me.tbCloseSave.Image = My.Resources.Resources._db1
        Me.tbCloseSave.Name = "tbCloseSave"
        Me.tbCloseSave.Text = "&Speichern und Schliessen"
        '
        'tbSave
        '
        Me.tbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbSave.Image = My.Resources.Resources._db1
        Me.tbSave.Name = "tbSave"
        Me.tbSave.Text = "&Speichern"
        '
        'tbPrint
        '
        Me.tbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbPrint.Image = My.Resources.Resources._printer
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Text = "&Drucken"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'tbClose
        '
        Me.tbClose.Image = My.Resources.Resources._close
        Me.tbClose.Name = "tbClose"
        Me.tbClose.Text = "Schliessen"
        Me.tbClose.ToolTipText = "Formular schliessen"
        '
        'frmUsers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 437)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Name = "frmUsers"
        Me.ShowIcon = False
        Me.Text = "Anwender"
        Me.Allgemein.ResumeLayout(False)
        Me.Allgemein.PerformLayout()
        Me.tpTickets.ResumeLayout(False)
        CType(Me.gridTickets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpDokumente.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Allgemein As System.Windows.Forms.TabPage
    Friend WithEvents chkArchiv As System.Windows.Forms.CheckBox
    Friend WithEvents lUser As System.Windows.Forms.Label
    Friend WithEvents tUser As System.Windows.Forms.TextBox
    Friend WithEvents lFullname As System.Windows.Forms.Label
    Friend WithEvents tFullname As System.Windows.Forms.TextBox
    Friend WithEvents lBereich As System.Windows.Forms.Label
    Friend WithEvents tBereich As System.Windows.Forms.TextBox
    Friend WithEvents cBereich As System.Windows.Forms.Button
    Friend WithEvents lDescr As System.Windows.Forms.Label
    Friend WithEvents tDescr As System.Windows.Forms.TextBox
    Friend WithEvents lPhone As System.Windows.Forms.Label
    Friend WithEvents tPhone As System.Windows.Forms.TextBox
    Friend WithEvents lEmail As System.Windows.Forms.Label
    Friend WithEvents tEmail As System.Windows.Forms.TextBox
    Friend WithEvents lMemo As System.Windows.Forms.Label
    Friend WithEvents tMemo As ITManager.MHRichtextBox
    Friend WithEvents tpIndividual As System.Windows.Forms.TabPage
    Friend WithEvents tpTickets As System.Windows.Forms.TabPage
    Friend WithEvents gridTickets As System.Windows.Forms.DataGridView
    Friend WithEvents tpDokumente As System.Windows.Forms.TabPage
    Friend WithEvents Dokumente As ITManager.MHFileBrowser
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsID As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tbCloseSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbClose As System.Windows.Forms.ToolStripButton
End Class
