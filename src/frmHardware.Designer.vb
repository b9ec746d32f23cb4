<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHardware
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
        Me.lNetbiosname = New System.Windows.Forms.Label()
        Me.tNetbiosname = New System.Windows.Forms.TextBox()
        Me.lIPAdress = New System.Windows.Forms.Label()
        Me.tIPAdress = New System.Windows.Forms.TextBox()
        Me.lInventar = New System.Windows.Forms.Label()
        Me.tInventar = New System.Windows.Forms.TextBox()
        Me.lBereich = New System.Windows.Forms.Label()
        Me.tBereich = New System.Windows.Forms.ComboBox()
        Me.lProdukt = New System.Windows.Forms.Label()
        Me.tProdukt = New System.Windows.Forms.TextBox()
        Me.lHersteller = New System.Windows.Forms.Label()
        Me.tHersteller = New System.Windows.Forms.TextBox()
        Me.cHersteller = New System.Windows.Forms.Button()
        Me.lSeriennummer = New System.Windows.Forms.Label()
        Me.tSeriennummer = New System.Windows.Forms.TextBox()
        Me.lAnwender = New System.Windows.Forms.Label()
        Me.tAnwender = New System.Windows.Forms.TextBox()
        Me.cAnwender = New System.Windows.Forms.Button()
        Me.lAbteilung = New System.Windows.Forms.Label()
        Me.tAbteilung = New System.Windows.Forms.TextBox()
        Me.cAbteilung = New System.Windows.Forms.Button()
        Me.lStandort = New System.Windows.Forms.Label()
        Me.tStandort = New System.Windows.Forms.TextBox()
        Me.cStandort = New System.Windows.Forms.Button()
        Me.lOS = New System.Windows.Forms.Label()
        Me.tOS = New System.Windows.Forms.ComboBox()
        Me.lSP = New System.Windows.Forms.Label()
        Me.tSP = New System.Windows.Forms.TextBox()
        Me.lKaufdatum = New System.Windows.Forms.Label()
        Me.dKaufdatum = New ITManager.MHDatePicker()
        Me.lLieferant = New System.Windows.Forms.Label()
        Me.tLieferant = New System.Windows.Forms.TextBox()
        Me.cLieferant = New System.Windows.Forms.Button()
        Me.lMemo = New System.Windows.Forms.Label()
        Me.tMemo = New ITManager.MHRichtextBox()
        Me.tpIndividual = New System.Windows.Forms.TabPage()
        Me.tpSoftware = New System.Windows.Forms.TabPage()
        Me.tsSoftware = New System.Windows.Forms.ToolStrip()
        Me.tbSoftwareAdd = New System.Windows.Forms.ToolStripButton()
        Me.tbSoftwareDel = New System.Windows.Forms.ToolStripButton()
        Me.gridSoftware = New ITManager.MHGridView()
        Me.tpTickets = New System.Windows.Forms.TabPage()
        Me.gridTickets = New ITManager.MHGridView()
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
        Me.tpSoftware.SuspendLayout()
        Me.tsSoftware.SuspendLayout()
        Me.tpTickets.SuspendLayout()
        Me.tpDokumente.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.gridSoftware, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridTickets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Allgemein
        '
        Me.Allgemein.AutoScroll = True
        Me.Allgemein.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Allgemein.Controls.Add(Me.lNetbiosname)
        Me.Allgemein.Controls.Add(Me.tNetbiosname)
        Me.Allgemein.Controls.Add(Me.lIPAdress)
        Me.Allgemein.Controls.Add(Me.tIPAdress)
        Me.Allgemein.Controls.Add(Me.lInventar)
        Me.Allgemein.Controls.Add(Me.tInventar)
        Me.Allgemein.Controls.Add(Me.lBereich)
        Me.Allgemein.Controls.Add(Me.tBereich)
        Me.Allgemein.Controls.Add(Me.lProdukt)
        Me.Allgemein.Controls.Add(Me.tProdukt)
        Me.Allgemein.Controls.Add(Me.lHersteller)
        Me.Allgemein.Controls.Add(Me.tHersteller)
        Me.Allgemein.Controls.Add(Me.cHersteller)
        Me.Allgemein.Controls.Add(Me.lSeriennummer)
        Me.Allgemein.Controls.Add(Me.tSeriennummer)
        Me.Allgemein.Controls.Add(Me.lAnwender)
        Me.Allgemein.Controls.Add(Me.tAnwender)
        Me.Allgemein.Controls.Add(Me.cAnwender)
        Me.Allgemein.Controls.Add(Me.lAbteilung)
        Me.Allgemein.Controls.Add(Me.tAbteilung)
        Me.Allgemein.Controls.Add(Me.cAbteilung)
        Me.Allgemein.Controls.Add(Me.lStandort)
        Me.Allgemein.Controls.Add(Me.tStandort)
        Me.Allgemein.Controls.Add(Me.cStandort)
        Me.Allgemein.Controls.Add(Me.lOS)
        Me.Allgemein.Controls.Add(Me.tOS)
        Me.Allgemein.Controls.Add(Me.lSP)
        Me.Allgemein.Controls.Add(Me.tSP)
        Me.Allgemein.Controls.Add(Me.lKaufdatum)
        Me.Allgemein.Controls.Add(Me.dKaufdatum)
        Me.Allgemein.Controls.Add(Me.lLieferant)
        Me.Allgemein.Controls.Add(Me.tLieferant)
        Me.Allgemein.Controls.Add(Me.cLieferant)
        Me.Allgemein.Controls.Add(Me.chkArchiv)
        Me.Allgemein.Controls.Add(Me.lMemo)
        Me.Allgemein.Controls.Add(Me.tMemo)
        Me.Allgemein.Location = New System.Drawing.Point(4, 24)
        Me.Allgemein.Name = "Allgemein"
        Me.Allgemein.Padding = New System.Windows.Forms.Padding(3)
        Me.Allgemein.Size = New System.Drawing.Size(749, 362)
        Me.Allgemein.TabIndex = 0
        Me.Allgemein.Text = "Allgemein"
        '
        'lNetbiosname
        '
        Me.lNetbiosname.AutoSize = True
        Me.lNetbiosname.Location = New System.Drawing.Point(12, 9)
        Me.lNetbiosname.Name = "lNetbiosname"
        Me.lNetbiosname.Text = "Hostname"
        '
        'tNetbiosname
        '
        Me.tNetbiosname.Location = New System.Drawing.Point(110, 6)
        Me.tNetbiosname.MaxLength = 255
        Me.tNetbiosname.Name = "tNetbiosname"
        Me.tNetbiosname.Size = New System.Drawing.Size(170, 21)
        Me.tNetbiosname.TabIndex = 0
        Me.tNetbiosname.Tag = "tfNetbiosname"
        '
        'lIPAdress
        '
        Me.lIPAdress.AutoSize = True
        Me.lIPAdress.Location = New System.Drawing.Point(12, 36)
        Me.lIPAdress.Name = "lIPAdress"
        Me.lIPAdress.Text = "IP-Adresse"
        '
        'tIPAdress
        '
        Me.tIPAdress.Location = New System.Drawing.Point(110, 33)
        Me.tIPAdress.MaxLength = 255
        Me.tIPAdress.Name = "tIPAdress"
        Me.tIPAdress.Size = New System.Drawing.Size(170, 21)
        Me.tIPAdress.TabIndex = 1
        Me.tIPAdress.Tag = "tfIPAdress"
        '
        'lInventar
        '
        Me.lInventar.AutoSize = True
        Me.lInventar.Location = New System.Drawing.Point(12, 63)
        Me.lInventar.Name = "lInventar"
        Me.lInventar.Text = "Inventarnummer"
        '
        'tInventar
        '
        Me.tInventar.Location = New System.Drawing.Point(110, 60)
        Me.tInventar.MaxLength = 255
        Me.tInventar.Name = "tInventar"
        Me.tInventar.Size = New System.Drawing.Size(170, 21)
        Me.tInventar.TabIndex = 2
        Me.tInventar.Tag = "tfInventar"
        '
        'lBereich
        '
        Me.lBereich.AutoSize = True
        Me.lBereich.Location = New System.Drawing.Point(12, 90)
        Me.lBereich.Name = "lBereich"
        Me.lBereich.Text = "Kategorie"
        '
        'tBereich
        '
        Me.tBereich.Location = New System.Drawing.Point(110, 87)
        Me.tBereich.Name = "tBereich"
        Me.tBereich.Size = New System.Drawing.Size(170, 21)
        Me.tBereich.TabIndex = 3
        Me.tBereich.Tag = "tfBereich"
        '
        'lProdukt
        '
        Me.lProdukt.AutoSize = True
        Me.lProdukt.Location = New System.Drawing.Point(12, 117)
        Me.lProdukt.Name = "lProdukt"
        Me.lProdukt.Text = "Produkt"
        '
        'tProdukt
        '
        Me.tProdukt.Location = New System.Drawing.Point(110, 114)
        Me.tProdukt.MaxLength = 255
        Me.tProdukt.Name = "tProdukt"
        Me.tProdukt.Size = New System.Drawing.Size(170, 21)
        Me.tProdukt.TabIndex = 4
        Me.tProdukt.Tag = "tfProdukt"
        '
        'lHersteller
        '
        Me.lHersteller.AutoSize = True
        Me.lHersteller.Location = New System.Drawing.Point(12, 144)
        Me.lHersteller.Name = "lHersteller"
        Me.lHersteller.Text = "Hersteller"
        '
        'tHersteller
        '
        Me.tHersteller.Location = New System.Drawing.Point(110, 141)
        Me.tHersteller.MaxLength = 255
        Me.tHersteller.Name = "tHersteller"
        Me.tHersteller.Size = New System.Drawing.Size(170, 21)
        Me.tHersteller.TabIndex = 5
        Me.tHersteller.Tag = "tfHersteller"
        '
        'cHersteller
        '
        Me.cHersteller.Location = New System.Drawing.Point(286, 140)
        Me.cHersteller.Name = "cHersteller"
        Me.cHersteller.Size = New System.Drawing.Size(25, 23)
        Me.cHersteller.TabIndex = 6
        Me.cHersteller.Text = "..."
        '
        'lSeriennummer
        '
        Me.lSeriennummer.AutoSize = True
        Me.lSeriennummer.Location = New System.Drawing.Point(12, 171)
        Me.lSeriennummer.Name = "lSeriennummer"
        Me.lSeriennummer.Text = "Seriennummer"
        '
        'tSeriennummer
        '
        Me.tSeriennummer.Location = New System.Drawing.Point(110, 168)
        Me.tSeriennummer.MaxLength = 255
        Me.tSeriennummer.Name = "tSeriennummer"
        Me.tSeriennummer.Size = New System.Drawing.Size(170, 21)
        Me.tSeriennummer.TabIndex = 7
        Me.tSeriennummer.Tag = "tfSeriennummer"
        '
        'lAnwender
        '
        Me.lAnwender.AutoSize = True
        Me.lAnwender.Location = New System.Drawing.Point(330, 9)
        Me.lAnwender.Name = "lAnwender"
        Me.lAnwender.Text = "Anwender"
        '
        'tAnwender
        '
        Me.tAnwender.Location = New System.Drawing.Point(430, 6)
        Me.tAnwender.MaxLength = 255
        Me.tAnwender.Name = "tAnwender"
        Me.tAnwender.Size = New System.Drawing.Size(170, 21)
        Me.tAnwender.TabIndex = 8
        Me.tAnwender.Tag = "tfAnwender"
        '
        'cAnwender
        '
        Me.cAnwender.Location = New System.Drawing.Point(606, 5)
        Me.cAnwender.Name = "cAnwender"
        Me.cAnwender.Size = New System.Drawing.Size(25, 23)
        Me.cAnwender.TabIndex = 9
        Me.cAnwender.Text = "..."
        '
        'lAbteilung
        '
        Me.lAbteilung.AutoSize = True
        Me.lAbteilung.Location = New System.Drawing.Point(330, 36)
        Me.lAbteilung.Name = "lAbteilung"
        Me.lAbteilung.Text = "Abteilung"
        '
        'tAbteilung
        '
        Me.tAbteilung.Location = New System.Drawing.Point(430, 33)
        Me.tAbteilung.MaxLength = 255
        Me.tAbteilung.Name = "tAbteilung"
        Me.tAbteilung.Size = New System.Drawing.Size(170, 21)
        Me.tAbteilung.TabIndex = 10
        Me.tAbteilung.Tag = "tfAbteilung"
        '
        'cAbteilung
        '
        Me.cAbteilung.Location = New System.Drawing.Point(606, 32)
        Me.cAbteilung.Name = "cAbteilung"
        Me.cAbteilung.Size = New System.Drawing.Size(25, 23)
        Me.cAbteilung.TabIndex = 11
        Me.cAbteilung.Text = "..."
        '
        'lStandort
        '
        Me.lStandort.AutoSize = True
        Me.lStandort.Location = New System.Drawing.Point(330, 63)
        Me.lStandort.Name = "lStandort"
        Me.lStandort.Text = "Standort"
        '
        'tStandort
        '
        Me.tStandort.Location = New System.Drawing.Point(430, 60)
        Me.tStandort.MaxLength = 255
        Me.tStandort.Name = "tStandort"
        Me.tStandort.Size = New System.Drawing.Size(170, 21)
        Me.tStandort.TabIndex = 12
        Me.tStandort.Tag = "tfStandort"
        '
        'cStandort
        '
        Me.cStandort.Location = New System.Drawing.Point(606, 59)
        Me.cStandort.Name = "cStandort"
        Me.cStandort.Size = New System.Drawing.Size(25, 23)
        Me.cStandort.TabIndex = 13
        Me.cStandort.Text = "..."
        '
        'lOS
        '
        Me.lOS.AutoSize = True
        Me.lOS.Location = New System.Drawing.Point(330, 90)
        Me.lOS.Name = "lOS"
        Me.lOS.Text = "Betriebssystem"
        '
        'tOS
        '
        Me.tOS.Location = New System.Drawing.Point(430, 87)
        Me.tOS.Name = "tOS"
        Me.tOS.Size = New System.Drawing.Size(170, 21)
        Me.tOS.TabIndex = 14
        Me.tOS.Tag = "tfOS"
        '
        'lSP
        '
        Me.lSP.AutoSize = True
        Me.lSP.Location = New System.Drawing.Point(330, 117)
        Me.lSP.Name = "lSP"
        Me.lSP.Text = "Service Pack"
        '
        'tSP
        '
        Me.tSP.Location = New System.Drawing.Point(430, 114)
        Me.tSP.MaxLength = 255
        Me.tSP.Name = "tSP"
        Me.tSP.Size = New System.Drawing.Size(170, 21)
        Me.tSP.TabIndex = 15
        Me.tSP.Tag = "tfSP"
        '
        'lKaufdatum
        '
        Me.lKaufdatum.AutoSize = True
        Me.lKaufdatum.Location = New System.Drawing.Point(330, 144)
        Me.lKaufdatum.Name = "lKaufdatum"
        Me.lKaufdatum.Text = "Kaufdatum"
        '
        'dKaufdatum
        '
        Me.dKaufdatum.Location = New System.Drawing.Point(430, 141)
        Me.dKaufdatum.Name = "dKaufdatum"
        Me.dKaufdatum.Size = New System.Drawing.Size(120, 21)
        Me.dKaufdatum.TabIndex = 16
        Me.dKaufdatum.Tag = "dfKaufdatum"
        '
        'lLieferant
        '
        Me.lLieferant.AutoSize = True
        Me.lLieferant.Location = New System.Drawing.Point(330, 171)
        Me.lLieferant.Name = "lLieferant"
        Me.lLieferant.Text = "Lieferant"
        '
        'tLieferant
        '
        Me.tLieferant.Location = New System.Drawing.Point(430, 168)
        Me.tLieferant.MaxLength = 255
        Me.tLieferant.Name = "tLieferant"
        Me.tLieferant.Size = New System.Drawing.Size(170, 21)
        Me.tLieferant.TabIndex = 17
        Me.tLieferant.Tag = "tfLieferant"
        '
        'cLieferant
        '
        Me.cLieferant.Location = New System.Drawing.Point(606, 167)
        Me.cLieferant.Name = "cLieferant"
        Me.cLieferant.Size = New System.Drawing.Size(25, 23)
        Me.cLieferant.TabIndex = 18
        Me.cLieferant.Text = "..."
        '
        'chkArchiv
        '
        Me.chkArchiv.AutoSize = True
        Me.chkArchiv.Location = New System.Drawing.Point(110, 197)
        Me.chkArchiv.Name = "chkArchiv"
        Me.chkArchiv.TabIndex = 19
        Me.chkArchiv.Tag = "cfArchiv"
        Me.chkArchiv.Text = "Archiviert"
        '
        'lMemo
        '
        Me.lMemo.AutoSize = True
        Me.lMemo.Location = New System.Drawing.Point(12, 225)
        Me.lMemo.Name = "lMemo"
        Me.lMemo.Text = "Memo"
        '
        'tMemo
        '
        Me.tMemo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tMemo.Location = New System.Drawing.Point(110, 222)
        Me.tMemo.Name = "tMemo"
        Me.tMemo.Size = New System.Drawing.Size(631, 133)
        Me.tMemo.TabIndex = 20
        Me.tMemo.Tag = "rfMemo"
        '
        'tpIndividual
        '
        Me.tpIndividual.AutoScroll = True
        Me.tpIndividual.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tpIndividual.Name = "tpIndividual"
        Me.tpIndividual.Text = "Individuelle Felder"
        '
        'tpSoftware
        '
        Me.tpSoftware.Controls.Add(Me.gridSoftware)
        Me.tpSoftware.Controls.Add(Me.tsSoftware)
        Me.tpSoftware.Name = "tpSoftware"
        Me.tpSoftware.Text = "Software"
        '
        'tsSoftware
        '
        Me.tsSoftware.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsSoftware.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbSoftwareAdd, Me.tbSoftwareDel})
        Me.tsSoftware.Name = "tsSoftware"
        '
        'tbSoftwareAdd
        '
        Me.tbSoftwareAdd.Image = My.Resources.Resources._Add
        Me.tbSoftwareAdd.Name = "tbSoftwareAdd"
        Me.tbSoftwareAdd.Text = "Software zuordnen"
        '
        'tbSoftwareDel
        '
        Me.tbSoftwareDel.Image = My.Resources.Resources._del1
        Me.tbSoftwareDel.Name = "tbSoftwareDel"
        Me.tbSoftwareDel.Text = "Zuordnung entfernen"
        '
        'gridSoftware
        '
        Me.gridSoftware.AllowUserToAddRows = False
        Me.gridSoftware.AllowUserToDeleteRows = False
        Me.gridSoftware.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSoftware.MultiSelect = False
        Me.gridSoftware.Name = "gridSoftware"
        Me.gridSoftware.ReadOnly = True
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
        Me.gridTickets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridTickets.Name = "gridTickets"
        Me.gridTickets.ReadOnly = True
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
        Me.TabControl1.Controls.Add(Me.tpSoftware)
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
        'frmHardware
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 437)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Name = "frmHardware"
        Me.ShowIcon = False
        Me.Text = "Hardware"
        CType(Me.gridSoftware, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridTickets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Allgemein.ResumeLayout(False)
        Me.Allgemein.PerformLayout()
        Me.tpSoftware.ResumeLayout(False)
        Me.tpSoftware.PerformLayout()
        Me.tsSoftware.ResumeLayout(False)
        Me.tsSoftware.PerformLayout()
        Me.tpTickets.ResumeLayout(False)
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
    Friend WithEvents lNetbiosname As System.Windows.Forms.Label
    Friend WithEvents tNetbiosname As System.Windows.Forms.TextBox
    Friend WithEvents lIPAdress As System.Windows.Forms.Label
    Friend WithEvents tIPAdress As System.Windows.Forms.TextBox
    Friend WithEvents lInventar As System.Windows.Forms.Label
    Friend WithEvents tInventar As System.Windows.Forms.TextBox
    Friend WithEvents lBereich As System.Windows.Forms.Label
    Friend WithEvents tBereich As System.Windows.Forms.ComboBox
    Friend WithEvents lProdukt As System.Windows.Forms.Label
    Friend WithEvents tProdukt As System.Windows.Forms.TextBox
    Friend WithEvents lHersteller As System.Windows.Forms.Label
    Friend WithEvents tHersteller As System.Windows.Forms.TextBox
    Friend WithEvents cHersteller As System.Windows.Forms.Button
    Friend WithEvents lSeriennummer As System.Windows.Forms.Label
    Friend WithEvents tSeriennummer As System.Windows.Forms.TextBox
    Friend WithEvents lAnwender As System.Windows.Forms.Label
    Friend WithEvents tAnwender As System.Windows.Forms.TextBox
    Friend WithEvents cAnwender As System.Windows.Forms.Button
    Friend WithEvents lAbteilung As System.Windows.Forms.Label
    Friend WithEvents tAbteilung As System.Windows.Forms.TextBox
    Friend WithEvents cAbteilung As System.Windows.Forms.Button
    Friend WithEvents lStandort As System.Windows.Forms.Label
    Friend WithEvents tStandort As System.Windows.Forms.TextBox
    Friend WithEvents cStandort As System.Windows.Forms.Button
    Friend WithEvents lOS As System.Windows.Forms.Label
    Friend WithEvents tOS As System.Windows.Forms.ComboBox
    Friend WithEvents lSP As System.Windows.Forms.Label
    Friend WithEvents tSP As System.Windows.Forms.TextBox
    Friend WithEvents lKaufdatum As System.Windows.Forms.Label
    Friend WithEvents dKaufdatum As ITManager.MHDatePicker
    Friend WithEvents lLieferant As System.Windows.Forms.Label
    Friend WithEvents tLieferant As System.Windows.Forms.TextBox
    Friend WithEvents cLieferant As System.Windows.Forms.Button
    Friend WithEvents lMemo As System.Windows.Forms.Label
    Friend WithEvents tMemo As ITManager.MHRichtextBox
    Friend WithEvents tpIndividual As System.Windows.Forms.TabPage
    Friend WithEvents tpSoftware As System.Windows.Forms.TabPage
    Friend WithEvents tsSoftware As System.Windows.Forms.ToolStrip
    Friend WithEvents tbSoftwareAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSoftwareDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents gridSoftware As ITManager.MHGridView
    Friend WithEvents tpTickets As System.Windows.Forms.TabPage
    Friend WithEvents gridTickets As ITManager.MHGridView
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
