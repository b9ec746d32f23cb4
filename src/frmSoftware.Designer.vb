<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSoftware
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
        Me.lProdukt = New System.Windows.Forms.Label()
        Me.tProdukt = New System.Windows.Forms.TextBox()
        Me.lVersion = New System.Windows.Forms.Label()
        Me.tVersion = New System.Windows.Forms.TextBox()
        Me.lHersteller = New System.Windows.Forms.Label()
        Me.tHersteller = New System.Windows.Forms.TextBox()
        Me.cHersteller = New System.Windows.Forms.Button()
        Me.lBereich = New System.Windows.Forms.Label()
        Me.tBereich = New System.Windows.Forms.TextBox()
        Me.cBereich = New System.Windows.Forms.Button()
        Me.lLieferant = New System.Windows.Forms.Label()
        Me.tLieferant = New System.Windows.Forms.TextBox()
        Me.cLieferant = New System.Windows.Forms.Button()
        Me.lLizenzart = New System.Windows.Forms.Label()
        Me.tLizenzart = New System.Windows.Forms.TextBox()
        Me.cLizenzart = New System.Windows.Forms.Button()
        Me.lLizenzschluessel = New System.Windows.Forms.Label()
        Me.tLizenzschluessel = New System.Windows.Forms.TextBox()
        Me.lAnzahl = New System.Windows.Forms.Label()
        Me.nAnzahl = New ITManager.MHNumerictextbox()
        Me.lVerfuegbar = New System.Windows.Forms.Label()
        Me.tVerfuegbar = New System.Windows.Forms.TextBox()
        Me.lKaufdatum = New System.Windows.Forms.Label()
        Me.dKaufdatum = New ITManager.MHDatePicker()
        Me.lMemo = New System.Windows.Forms.Label()
        Me.tMemo = New ITManager.MHRichtextBox()
        Me.tpIndividual = New System.Windows.Forms.TabPage()
        Me.tpVersionen = New System.Windows.Forms.TabPage()
        Me.tsVersion = New System.Windows.Forms.ToolStrip()
        Me.tbRevNew = New System.Windows.Forms.ToolStripButton()
        Me.tbRevSave = New System.Windows.Forms.ToolStripButton()
        Me.tbRevDel = New System.Windows.Forms.ToolStripButton()
        Me.gridVersion = New ITManager.MHGridView()
        Me.tcRevision = New System.Windows.Forms.TabControl()
        Me.tpRevision = New System.Windows.Forms.TabPage()
        Me.lRevision = New System.Windows.Forms.Label()
        Me.tRevision = New System.Windows.Forms.TextBox()
        Me.lDatum = New System.Windows.Forms.Label()
        Me.dDatum = New ITManager.MHDatePicker()
        Me.lRevMemo = New System.Windows.Forms.Label()
        Me.tRevMemo = New ITManager.MHRichtextBox()
        Me.RevDokumente = New ITManager.MHFileBrowser()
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
        Me.tpVersionen.SuspendLayout()
        Me.tsVersion.SuspendLayout()
        Me.tcRevision.SuspendLayout()
        Me.tpRevision.SuspendLayout()
        Me.tpTickets.SuspendLayout()
        Me.tpDokumente.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.gridVersion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridTickets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Allgemein
        '
        Me.Allgemein.AutoScroll = True
        Me.Allgemein.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Allgemein.Controls.Add(Me.lProdukt)
        Me.Allgemein.Controls.Add(Me.tProdukt)
        Me.Allgemein.Controls.Add(Me.lVersion)
        Me.Allgemein.Controls.Add(Me.tVersion)
        Me.Allgemein.Controls.Add(Me.lHersteller)
        Me.Allgemein.Controls.Add(Me.tHersteller)
        Me.Allgemein.Controls.Add(Me.cHersteller)
        Me.Allgemein.Controls.Add(Me.lBereich)
        Me.Allgemein.Controls.Add(Me.tBereich)
        Me.Allgemein.Controls.Add(Me.cBereich)
        Me.Allgemein.Controls.Add(Me.lLieferant)
        Me.Allgemein.Controls.Add(Me.tLieferant)
        Me.Allgemein.Controls.Add(Me.cLieferant)
        Me.Allgemein.Controls.Add(Me.lLizenzart)
        Me.Allgemein.Controls.Add(Me.tLizenzart)
        Me.Allgemein.Controls.Add(Me.cLizenzart)
        Me.Allgemein.Controls.Add(Me.lLizenzschluessel)
        Me.Allgemein.Controls.Add(Me.tLizenzschluessel)
        Me.Allgemein.Controls.Add(Me.lAnzahl)
        Me.Allgemein.Controls.Add(Me.nAnzahl)
        Me.Allgemein.Controls.Add(Me.lVerfuegbar)
        Me.Allgemein.Controls.Add(Me.tVerfuegbar)
        Me.Allgemein.Controls.Add(Me.lKaufdatum)
        Me.Allgemein.Controls.Add(Me.dKaufdatum)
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
        'lProdukt
        '
        Me.lProdukt.AutoSize = True
        Me.lProdukt.Location = New System.Drawing.Point(12, 9)
        Me.lProdukt.Name = "lProdukt"
        Me.lProdukt.Text = "Produkt"
        '
        'tProdukt
        '
        Me.tProdukt.Location = New System.Drawing.Point(110, 6)
        Me.tProdukt.MaxLength = 255
        Me.tProdukt.Name = "tProdukt"
        Me.tProdukt.Size = New System.Drawing.Size(170, 21)
        Me.tProdukt.TabIndex = 0
        Me.tProdukt.Tag = "tfProdukt"
        '
        'lVersion
        '
        Me.lVersion.AutoSize = True
        Me.lVersion.Location = New System.Drawing.Point(12, 36)
        Me.lVersion.Name = "lVersion"
        Me.lVersion.Text = "Version"
        '
        'tVersion
        '
        Me.tVersion.Location = New System.Drawing.Point(110, 33)
        Me.tVersion.MaxLength = 255
        Me.tVersion.Name = "tVersion"
        Me.tVersion.Size = New System.Drawing.Size(170, 21)
        Me.tVersion.TabIndex = 1
        Me.tVersion.Tag = "tfVersion"
        '
        'lHersteller
        '
        Me.lHersteller.AutoSize = True
        Me.lHersteller.Location = New System.Drawing.Point(12, 63)
        Me.lHersteller.Name = "lHersteller"
        Me.lHersteller.Text = "Hersteller"
        '
        'tHersteller
        '
        Me.tHersteller.Location = New System.Drawing.Point(110, 60)
        Me.tHersteller.MaxLength = 255
        Me.tHersteller.Name = "tHersteller"
        Me.tHersteller.Size = New System.Drawing.Size(170, 21)
        Me.tHersteller.TabIndex = 2
        Me.tHersteller.Tag = "tfHersteller"
        '
        'cHersteller
        '
        Me.cHersteller.Location = New System.Drawing.Point(286, 59)
        Me.cHersteller.Name = "cHersteller"
        Me.cHersteller.Size = New System.Drawing.Size(25, 23)
        Me.cHersteller.TabIndex = 3
        Me.cHersteller.Text = "..."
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
        Me.tBereich.MaxLength = 255
        Me.tBereich.Name = "tBereich"
        Me.tBereich.Size = New System.Drawing.Size(170, 21)
        Me.tBereich.TabIndex = 4
        Me.tBereich.Tag = "tfBereich"
        '
        'cBereich
        '
        Me.cBereich.Location = New System.Drawing.Point(286, 86)
        Me.cBereich.Name = "cBereich"
        Me.cBereich.Size = New System.Drawing.Size(25, 23)
        Me.cBereich.TabIndex = 5
        Me.cBereich.Text = "..."
        '
        'lLieferant
        '
        Me.lLieferant.AutoSize = True
        Me.lLieferant.Location = New System.Drawing.Point(12, 117)
        Me.lLieferant.Name = "lLieferant"
        Me.lLieferant.Text = "Lieferant"
        '
        'tLieferant
        '
        Me.tLieferant.Location = New System.Drawing.Point(110, 114)
        Me.tLieferant.MaxLength = 255
        Me.tLieferant.Name = "tLieferant"
        Me.tLieferant.Size = New System.Drawing.Size(170, 21)
        Me.tLieferant.TabIndex = 6
        Me.tLieferant.Tag = "tfLieferant"
        '
        'cLieferant
        '
        Me.cLieferant.Location = New System.Drawing.Point(286, 113)
        Me.cLieferant.Name = "cLieferant"
        Me.cLieferant.Size = New System.Drawing.Size(25, 23)
        Me.cLieferant.TabIndex = 7
        Me.cLieferant.Text = "..."
        '
        'lLizenzart
        '
        Me.lLizenzart.AutoSize = True
        Me.lLizenzart.Location = New System.Drawing.Point(330, 9)
        Me.lLizenzart.Name = "lLizenzart"
        Me.lLizenzart.Text = "Lizenzart"
        '
        'tLizenzart
        '
        Me.tLizenzart.Location = New System.Drawing.Point(430, 6)
        Me.tLizenzart.MaxLength = 255
        Me.tLizenzart.Name = "tLizenzart"
        Me.tLizenzart.Size = New System.Drawing.Size(170, 21)
        Me.tLizenzart.TabIndex = 8
        Me.tLizenzart.Tag = "tfLizenzart"
        '
        'cLizenzart
        '
        Me.cLizenzart.Location = New System.Drawing.Point(606, 5)
        Me.cLizenzart.Name = "cLizenzart"
        Me.cLizenzart.Size = New System.Drawing.Size(25, 23)
        Me.cLizenzart.TabIndex = 9
        Me.cLizenzart.Text = "..."
        '
        'lLizenzschluessel
        '
        Me.lLizenzschluessel.AutoSize = True
        Me.lLizenzschluessel.Location = New System.Drawing.Point(330, 36)
        Me.lLizenzschluessel.Name = "lLizenzschluessel"
        Me.lLizenzschluessel.Text = "Lizenzschlüssel"
        '
        'tLizenzschluessel
        '
        Me.tLizenzschluessel.Location = New System.Drawing.Point(430, 33)
        Me.tLizenzschluessel.MaxLength = 255
        Me.tLizenzschluessel.Name = "tLizenzschluessel"
        Me.tLizenzschluessel.Size = New System.Drawing.Size(170, 21)
        Me.tLizenzschluessel.TabIndex = 10
        Me.tLizenzschluessel.Tag = "tfLizenzschluessel"
        '
        'lAnzahl
        '
        Me.lAnzahl.AutoSize = True
        Me.lAnzahl.Location = New System.Drawing.Point(330, 63)
        Me.lAnzahl.Name = "lAnzahl"
        Me.lAnzahl.Text = "Anzahl Lizenzen"
        '
        'nAnzahl
        '
        Me.nAnzahl.Location = New System.Drawing.Point(430, 60)
        Me.nAnzahl.Name = "nAnzahl"
        Me.nAnzahl.Size = New System.Drawing.Size(120, 21)
        Me.nAnzahl.TabIndex = 11
        Me.nAnzahl.Tag = "nfAnzahl"
        Me.nAnzahl.Show_Calcbutton = False
        Me.nAnzahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lVerfuegbar
        '
        Me.lVerfuegbar.AutoSize = True
        Me.lVerfuegbar.Location = New System.Drawing.Point(330, 90)
        Me.lVerfuegbar.Name = "lVerfuegbar"
        Me.lVerfuegbar.Text = "Verfügbar"
        '
        'tVerfuegbar
        '
        Me.tVerfuegbar.Location = New System.Drawing.Point(430, 87)
        Me.tVerfuegbar.Name = "tVerfuegbar"
        Me.tVerfuegbar.Size = New System.Drawing.Size(120, 21)
        Me.tVerfuegbar.TabIndex = 12
        Me.tVerfuegbar.Tag = "nfVerfuegbar"
        Me.tVerfuegbar.ReadOnly = True
        Me.tVerfuegbar.TabStop = False
        Me.tVerfuegbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lKaufdatum
        '
        Me.lKaufdatum.AutoSize = True
        Me.lKaufdatum.Location = New System.Drawing.Point(330, 117)
        Me.lKaufdatum.Name = "lKaufdatum"
        Me.lKaufdatum.Text = "Kaufdatum"
        '
        'dKaufdatum
        '
        Me.dKaufdatum.Location = New System.Drawing.Point(430, 114)
        Me.dKaufdatum.Name = "dKaufdatum"
        Me.dKaufdatum.Size = New System.Drawing.Size(120, 21)
        Me.dKaufdatum.TabIndex = 13
        Me.dKaufdatum.Tag = "dfKaufdatum"
        '
        'chkArchiv
        '
        Me.chkArchiv.AutoSize = True
        Me.chkArchiv.Location = New System.Drawing.Point(110, 143)
        Me.chkArchiv.Name = "chkArchiv"
        Me.chkArchiv.TabIndex = 14
        Me.chkArchiv.Tag = "cfArchiv"
        Me.chkArchiv.Text = "Archiviert"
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
        Me.tMemo.Location = New System.Drawing.Point(110, 168)
        Me.tMemo.Name = "tMemo"
        Me.tMemo.Size = New System.Drawing.Size(631, 187)
        Me.tMemo.TabIndex = 15
        Me.tMemo.Tag = "rfMemo"
        '
        'tpIndividual
        '
        Me.tpIndividual.AutoScroll = True
        Me.tpIndividual.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tpIndividual.Name = "tpIndividual"
        Me.tpIndividual.Text = "Individuelle Felder"
        '
        'tpVersionen
        '
        Me.tpVersionen.Controls.Add(Me.gridVersion)
        Me.tpVersionen.Controls.Add(Me.tcRevision)
        Me.tpVersionen.Controls.Add(Me.RevDokumente)
        Me.tpVersionen.Controls.Add(Me.tsVersion)
        Me.tpVersionen.Name = "tpVersionen"
        Me.tpVersionen.Size = New System.Drawing.Size(749, 362)
        Me.tpVersionen.Text = "Versionen"
        '
        'tsVersion
        '
        Me.tsVersion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsVersion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbRevNew, Me.tbRevSave, Me.tbRevDel})
        Me.tsVersion.Name = "tsVersion"
        '
        'tbRevNew
        '
        Me.tbRevNew.Image = My.Resources.Resources._Add
        Me.tbRevNew.Name = "tbRevNew"
        Me.tbRevNew.Text = "Neu"
        Me.tbRevNew.ToolTipText = "Neue Version"
        '
        'tbRevSave
        '
        Me.tbRevSave.Image = My.Resources.Resources._db1
        Me.tbRevSave.Name = "tbRevSave"
        Me.tbRevSave.Text = "Speichern"
        Me.tbRevSave.ToolTipText = "Version speichern"
        '
        'tbRevDel
        '
        Me.tbRevDel.Image = My.Resources.Resources._del1
        Me.tbRevDel.Name = "tbRevDel"
        Me.tbRevDel.Text = "Löschen"
        Me.tbRevDel.ToolTipText = "Version löschen"
        '
        'gridVersion
        '
        Me.gridVersion.AllowUserToAddRows = False
        Me.gridVersion.AllowUserToDeleteRows = False
        Me.gridVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridVersion.Location = New System.Drawing.Point(3, 28)
        Me.gridVersion.MultiSelect = False
        Me.gridVersion.Name = "gridVersion"
        Me.gridVersion.ReadOnly = True
        Me.gridVersion.Size = New System.Drawing.Size(743, 130)
        Me.gridVersion.TabIndex = 0
        '
        'tcRevision
        '
        Me.tcRevision.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tcRevision.Controls.Add(Me.tpRevision)
        Me.tcRevision.Location = New System.Drawing.Point(3, 162)
        Me.tcRevision.Name = "tcRevision"
        Me.tcRevision.SelectedIndex = 0
        Me.tcRevision.Size = New System.Drawing.Size(430, 197)
        Me.tcRevision.TabIndex = 1
        '
        'tpRevision
        '
        Me.tpRevision.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tpRevision.Controls.Add(Me.lRevision)
        Me.tpRevision.Controls.Add(Me.tRevision)
        Me.tpRevision.Controls.Add(Me.lDatum)
        Me.tpRevision.Controls.Add(Me.dDatum)
        Me.tpRevision.Controls.Add(Me.lRevMemo)
        Me.tpRevision.Controls.Add(Me.tRevMemo)
        Me.tpRevision.Location = New System.Drawing.Point(4, 24)
        Me.tpRevision.Name = "tpRevision"
        Me.tpRevision.Size = New System.Drawing.Size(422, 169)
        Me.tpRevision.Text = "Version"
        '
        'lRevision
        '
        Me.lRevision.AutoSize = True
        Me.lRevision.Location = New System.Drawing.Point(8, 9)
        Me.lRevision.Name = "lRevision"
        Me.lRevision.Text = "Version"
        '
        'tRevision
        '
        Me.tRevision.Location = New System.Drawing.Point(70, 6)
        Me.tRevision.MaxLength = 255
        Me.tRevision.Name = "tRevision"
        Me.tRevision.Size = New System.Drawing.Size(200, 21)
        Me.tRevision.TabIndex = 0
        '
        'lDatum
        '
        Me.lDatum.AutoSize = True
        Me.lDatum.Location = New System.Drawing.Point(8, 36)
        Me.lDatum.Name = "lDatum"
        Me.lDatum.Text = "Datum"
        '
        'dDatum
        '
        Me.dDatum.Location = New System.Drawing.Point(70, 33)
        Me.dDatum.Name = "dDatum"
        Me.dDatum.Size = New System.Drawing.Size(150, 21)
        Me.dDatum.TabIndex = 1
        '
        'lRevMemo
        '
        Me.lRevMemo.AutoSize = True
        Me.lRevMemo.Location = New System.Drawing.Point(8, 63)
        Me.lRevMemo.Name = "lRevMemo"
        Me.lRevMemo.Text = "Memo"
        '
        'tRevMemo
        '
        Me.tRevMemo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tRevMemo.Location = New System.Drawing.Point(70, 60)
        Me.tRevMemo.Name = "tRevMemo"
        Me.tRevMemo.Size = New System.Drawing.Size(346, 103)
        Me.tRevMemo.TabIndex = 2
        '
        'RevDokumente
        '
        Me.RevDokumente.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RevDokumente.Location = New System.Drawing.Point(437, 162)
        Me.RevDokumente.Name = "RevDokumente"
        Me.RevDokumente.Size = New System.Drawing.Size(309, 197)
        Me.RevDokumente.TabIndex = 2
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
        Me.TabControl1.Controls.Add(Me.tpVersionen)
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
        'frmSoftware
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 437)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Name = "frmSoftware"
        Me.ShowIcon = False
        Me.Text = "Software"
        CType(Me.gridVersion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridTickets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Allgemein.ResumeLayout(False)
        Me.Allgemein.PerformLayout()
        Me.tpVersionen.ResumeLayout(False)
        Me.tpVersionen.PerformLayout()
        Me.tsVersion.ResumeLayout(False)
        Me.tsVersion.PerformLayout()
        Me.tcRevision.ResumeLayout(False)
        Me.tpRevision.ResumeLayout(False)
        Me.tpRevision.PerformLayout()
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
    Friend WithEvents lProdukt As System.Windows.Forms.Label
    Friend WithEvents tProdukt As System.Windows.Forms.TextBox
    Friend WithEvents lVersion As System.Windows.Forms.Label
    Friend WithEvents tVersion As System.Windows.Forms.TextBox
    Friend WithEvents lHersteller As System.Windows.Forms.Label
    Friend WithEvents tHersteller As System.Windows.Forms.TextBox
    Friend WithEvents cHersteller As System.Windows.Forms.Button
    Friend WithEvents lBereich As System.Windows.Forms.Label
    Friend WithEvents tBereich As System.Windows.Forms.TextBox
    Friend WithEvents cBereich As System.Windows.Forms.Button
    Friend WithEvents lLieferant As System.Windows.Forms.Label
    Friend WithEvents tLieferant As System.Windows.Forms.TextBox
    Friend WithEvents cLieferant As System.Windows.Forms.Button
    Friend WithEvents lLizenzart As System.Windows.Forms.Label
    Friend WithEvents tLizenzart As System.Windows.Forms.TextBox
    Friend WithEvents cLizenzart As System.Windows.Forms.Button
    Friend WithEvents lLizenzschluessel As System.Windows.Forms.Label
    Friend WithEvents tLizenzschluessel As System.Windows.Forms.TextBox
    Friend WithEvents lAnzahl As System.Windows.Forms.Label
    Friend WithEvents nAnzahl As ITManager.MHNumerictextbox
    Friend WithEvents lVerfuegbar As System.Windows.Forms.Label
    Friend WithEvents tVerfuegbar As System.Windows.Forms.TextBox
    Friend WithEvents lKaufdatum As System.Windows.Forms.Label
    Friend WithEvents dKaufdatum As ITManager.MHDatePicker
    Friend WithEvents lMemo As System.Windows.Forms.Label
    Friend WithEvents tMemo As ITManager.MHRichtextBox
    Friend WithEvents tpIndividual As System.Windows.Forms.TabPage
    Friend WithEvents tpVersionen As System.Windows.Forms.TabPage
    Friend WithEvents tsVersion As System.Windows.Forms.ToolStrip
    Friend WithEvents tbRevNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbRevSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbRevDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents gridVersion As ITManager.MHGridView
    Friend WithEvents tcRevision As System.Windows.Forms.TabControl
    Friend WithEvents tpRevision As System.Windows.Forms.TabPage
    Friend WithEvents lRevision As System.Windows.Forms.Label
    Friend WithEvents tRevision As System.Windows.Forms.TextBox
    Friend WithEvents lDatum As System.Windows.Forms.Label
    Friend WithEvents dDatum As ITManager.MHDatePicker
    Friend WithEvents lRevMemo As System.Windows.Forms.Label
    Friend WithEvents tRevMemo As ITManager.MHRichtextBox
    Friend WithEvents RevDokumente As ITManager.MHFileBrowser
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
