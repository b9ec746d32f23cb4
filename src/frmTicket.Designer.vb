<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTicket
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
        Me.lSubject = New System.Windows.Forms.Label()
        Me.tSubject = New System.Windows.Forms.TextBox()
        Me.lAnforderung = New System.Windows.Forms.Label()
        Me.tAnforderung = New System.Windows.Forms.TextBox()
        Me.cAnforderung = New System.Windows.Forms.Button()
        Me.lDateA = New System.Windows.Forms.Label()
        Me.tDateA = New System.Windows.Forms.TextBox()
        Me.lEnde = New System.Windows.Forms.Label()
        Me.dEnde = New ITManager.MHDatePicker()
        Me.lStatus = New System.Windows.Forms.Label()
        Me.cStatus = New System.Windows.Forms.ComboBox()
        Me.lBereich = New System.Windows.Forms.Label()
        Me.tBereich = New System.Windows.Forms.ComboBox()
        Me.lHardware = New System.Windows.Forms.Label()
        Me.tHardware = New System.Windows.Forms.TextBox()
        Me.cHardware = New System.Windows.Forms.Button()
        Me.lSoftware = New System.Windows.Forms.Label()
        Me.tSoftware = New System.Windows.Forms.TextBox()
        Me.cSoftware = New System.Windows.Forms.Button()
        Me.lBearbeiter = New System.Windows.Forms.Label()
        Me.tBearbeiter = New System.Windows.Forms.TextBox()
        Me.cBearbeiter = New System.Windows.Forms.Button()
        Me.lMemo = New System.Windows.Forms.Label()
        Me.tMemo = New ITManager.MHRichtextBox()
        Me.tpIndividual = New System.Windows.Forms.TabPage()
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
        Me.Allgemein.Controls.Add(Me.lSubject)
        Me.Allgemein.Controls.Add(Me.tSubject)
        Me.Allgemein.Controls.Add(Me.lAnforderung)
        Me.Allgemein.Controls.Add(Me.tAnforderung)
        Me.Allgemein.Controls.Add(Me.cAnforderung)
        Me.Allgemein.Controls.Add(Me.lDateA)
        Me.Allgemein.Controls.Add(Me.tDateA)
        Me.Allgemein.Controls.Add(Me.lEnde)
        Me.Allgemein.Controls.Add(Me.dEnde)
        Me.Allgemein.Controls.Add(Me.lStatus)
        Me.Allgemein.Controls.Add(Me.cStatus)
        Me.Allgemein.Controls.Add(Me.lBereich)
        Me.Allgemein.Controls.Add(Me.tBereich)
        Me.Allgemein.Controls.Add(Me.lHardware)
        Me.Allgemein.Controls.Add(Me.tHardware)
        Me.Allgemein.Controls.Add(Me.cHardware)
        Me.Allgemein.Controls.Add(Me.lSoftware)
        Me.Allgemein.Controls.Add(Me.tSoftware)
        Me.Allgemein.Controls.Add(Me.cSoftware)
        Me.Allgemein.Controls.Add(Me.lBearbeiter)
        Me.Allgemein.Controls.Add(Me.tBearbeiter)
        Me.Allgemein.Controls.Add(Me.cBearbeiter)
        Me.Allgemein.Controls.Add(Me.lMemo)
        Me.Allgemein.Controls.Add(Me.tMemo)
        Me.Allgemein.Location = New System.Drawing.Point(4, 24)
        Me.Allgemein.Name = "Allgemein"
        Me.Allgemein.Padding = New System.Windows.Forms.Padding(3)
        Me.Allgemein.Size = New System.Drawing.Size(749, 485)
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
        'lSubject
        '
        Me.lSubject.AutoSize = True
        Me.lSubject.Location = New System.Drawing.Point(12, 9)
        Me.lSubject.Name = "lSubject"
        Me.lSubject.Text = "Betreff"
        '
        'tSubject
        '
        Me.tSubject.Location = New System.Drawing.Point(160, 6)
        Me.tSubject.MaxLength = 255
        Me.tSubject.Name = "tSubject"
        Me.tSubject.Size = New System.Drawing.Size(271, 21)
        Me.tSubject.TabIndex = 0
        Me.tSubject.Tag = "tfSubject"
        '
        'lAnforderung
        '
        Me.lAnforderung.AutoSize = True
        Me.lAnforderung.Location = New System.Drawing.Point(12, 36)
        Me.lAnforderung.Name = "lAnforderung"
        Me.lAnforderung.Text = "Angefordert von"
        '
        'tAnforderung
        '
        Me.tAnforderung.Location = New System.Drawing.Point(160, 33)
        Me.tAnforderung.Name = "tAnforderung"
        Me.tAnforderung.Size = New System.Drawing.Size(271, 21)
        Me.tAnforderung.TabIndex = 2
        Me.tAnforderung.Tag = "tfAnforderung"
        '
        'cAnforderung
        '
        Me.cAnforderung.Location = New System.Drawing.Point(437, 32)
        Me.cAnforderung.Name = "cAnforderung"
        Me.cAnforderung.Size = New System.Drawing.Size(25, 23)
        Me.cAnforderung.TabIndex = 3
        Me.cAnforderung.Text = "..."
        '
        'lDateA
        '
        Me.lDateA.AutoSize = True
        Me.lDateA.Location = New System.Drawing.Point(12, 63)
        Me.lDateA.Name = "lDateA"
        Me.lDateA.Text = "Angefordert am"
        '
        'tDateA
        '
        Me.tDateA.Location = New System.Drawing.Point(160, 60)
        Me.tDateA.Name = "tDateA"
        Me.tDateA.Size = New System.Drawing.Size(150, 21)
        Me.tDateA.TabIndex = 4
        Me.tDateA.Tag = "tfDateA"
        '
        'lEnde
        '
        Me.lEnde.AutoSize = True
        Me.lEnde.Location = New System.Drawing.Point(12, 90)
        Me.lEnde.Name = "lEnde"
        Me.lEnde.Text = "Erledigen bis"
        '
        'dEnde
        '
        Me.dEnde.Location = New System.Drawing.Point(160, 87)
        Me.dEnde.Name = "dEnde"
        Me.dEnde.Size = New System.Drawing.Size(150, 21)
        Me.dEnde.TabIndex = 5
        Me.dEnde.Tag = "dfEnde"
        '
        'lStatus
        '
        Me.lStatus.AutoSize = True
        Me.lStatus.Location = New System.Drawing.Point(12, 117)
        Me.lStatus.Name = "lStatus"
        Me.lStatus.Text = "Status"
        '
        'cStatus
        '
        Me.cStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cStatus.Location = New System.Drawing.Point(160, 114)
        Me.cStatus.Name = "cStatus"
        Me.cStatus.Size = New System.Drawing.Size(150, 23)
        Me.cStatus.TabIndex = 6
        Me.cStatus.Tag = "tfStatus"
        '
        'lBereich
        '
        Me.lBereich.AutoSize = True
        Me.lBereich.Location = New System.Drawing.Point(12, 144)
        Me.lBereich.Name = "lBereich"
        Me.lBereich.Text = "Kategorie"
        '
        'tBereich
        '
        Me.tBereich.Location = New System.Drawing.Point(160, 141)
        Me.tBereich.Name = "tBereich"
        Me.tBereich.Size = New System.Drawing.Size(271, 23)
        Me.tBereich.TabIndex = 7
        Me.tBereich.Tag = "tfBereich"
        '
        'lHardware
        '
        Me.lHardware.AutoSize = True
        Me.lHardware.Location = New System.Drawing.Point(12, 171)
        Me.lHardware.Name = "lHardware"
        Me.lHardware.Text = "Computer"
        '
        'tHardware
        '
        Me.tHardware.Location = New System.Drawing.Point(160, 168)
        Me.tHardware.Name = "tHardware"
        Me.tHardware.Size = New System.Drawing.Size(271, 21)
        Me.tHardware.TabIndex = 8
        Me.tHardware.Tag = "tfNetbiosname"
        '
        'cHardware
        '
        Me.cHardware.Location = New System.Drawing.Point(437, 167)
        Me.cHardware.Name = "cHardware"
        Me.cHardware.Size = New System.Drawing.Size(25, 23)
        Me.cHardware.TabIndex = 9
        Me.cHardware.Text = "..."
        '
        'lSoftware
        '
        Me.lSoftware.AutoSize = True
        Me.lSoftware.Location = New System.Drawing.Point(12, 198)
        Me.lSoftware.Name = "lSoftware"
        Me.lSoftware.Text = "Software"
        '
        'tSoftware
        '
        Me.tSoftware.Location = New System.Drawing.Point(160, 195)
        Me.tSoftware.Name = "tSoftware"
        Me.tSoftware.Size = New System.Drawing.Size(271, 21)
        Me.tSoftware.TabIndex = 10
        Me.tSoftware.Tag = "tfSoftware"
        '
        'cSoftware
        '
        Me.cSoftware.Location = New System.Drawing.Point(437, 194)
        Me.cSoftware.Name = "cSoftware"
        Me.cSoftware.Size = New System.Drawing.Size(25, 23)
        Me.cSoftware.TabIndex = 11
        Me.cSoftware.Text = "..."
        '
        'lBearbeiter
        '
        Me.lBearbeiter.AutoSize = True
        Me.lBearbeiter.Location = New System.Drawing.Point(12, 225)
        Me.lBearbeiter.Name = "lBearbeiter"
        Me.lBearbeiter.Text = "Bearbeiter"
        '
        'tBearbeiter
        '
        Me.tBearbeiter.Location = New System.Drawing.Point(160, 222)
        Me.tBearbeiter.Name = "tBearbeiter"
        Me.tBearbeiter.Size = New System.Drawing.Size(271, 21)
        Me.tBearbeiter.TabIndex = 12
        Me.tBearbeiter.Tag = "tfBearbeiter"
        '
        'cBearbeiter
        '
        Me.cBearbeiter.Location = New System.Drawing.Point(437, 221)
        Me.cBearbeiter.Name = "cBearbeiter"
        Me.cBearbeiter.Size = New System.Drawing.Size(25, 23)
        Me.cBearbeiter.TabIndex = 13
        Me.cBearbeiter.Text = "..."
        '
        'lMemo
        '
        Me.lMemo.AutoSize = True
        Me.lMemo.Location = New System.Drawing.Point(12, 252)
        Me.lMemo.Name = "lMemo"
        Me.lMemo.Text = "Beschreibung"
        '
        'tMemo
        '
        Me.tMemo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tMemo.Location = New System.Drawing.Point(160, 249)
        Me.tMemo.Name = "tMemo"
        Me.tMemo.Size = New System.Drawing.Size(581, 229)
        Me.tMemo.TabIndex = 14
        Me.tMemo.Tag = "rfMemo"
        '
        'tpIndividual
        '
        Me.tpIndividual.AutoScroll = True
        Me.tpIndividual.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tpIndividual.Name = "tpIndividual"
        Me.tpIndividual.Text = "Individuelle Felder"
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
        Me.TabControl1.Controls.Add(Me.tpDokumente)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 25)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(757, 513)
        Me.TabControl1.TabIndex = 264
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsID})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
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
        'frmTicket
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 560)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Name = "frmTicket"
        Me.ShowIcon = False
        Me.Text = "Ticket"
        Me.Allgemein.ResumeLayout(False)
        Me.Allgemein.PerformLayout()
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
    Friend WithEvents lSubject As System.Windows.Forms.Label
    Friend WithEvents tSubject As System.Windows.Forms.TextBox
    Friend WithEvents lAnforderung As System.Windows.Forms.Label
    Friend WithEvents tAnforderung As System.Windows.Forms.TextBox
    Friend WithEvents cAnforderung As System.Windows.Forms.Button
    Friend WithEvents lDateA As System.Windows.Forms.Label
    Friend WithEvents tDateA As System.Windows.Forms.TextBox
    Friend WithEvents lEnde As System.Windows.Forms.Label
    Friend WithEvents dEnde As ITManager.MHDatePicker
    Friend WithEvents lStatus As System.Windows.Forms.Label
    Friend WithEvents cStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lBereich As System.Windows.Forms.Label
    Friend WithEvents tBereich As System.Windows.Forms.ComboBox
    Friend WithEvents lHardware As System.Windows.Forms.Label
    Friend WithEvents tHardware As System.Windows.Forms.TextBox
    Friend WithEvents cHardware As System.Windows.Forms.Button
    Friend WithEvents lSoftware As System.Windows.Forms.Label
    Friend WithEvents tSoftware As System.Windows.Forms.TextBox
    Friend WithEvents cSoftware As System.Windows.Forms.Button
    Friend WithEvents lBearbeiter As System.Windows.Forms.Label
    Friend WithEvents tBearbeiter As System.Windows.Forms.TextBox
    Friend WithEvents cBearbeiter As System.Windows.Forms.Button
    Friend WithEvents lMemo As System.Windows.Forms.Label
    Friend WithEvents tMemo As ITManager.MHRichtextBox
    Friend WithEvents tpIndividual As System.Windows.Forms.TabPage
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
