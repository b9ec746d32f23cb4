Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ts1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ts2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ts3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ts4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ts5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslizenz = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsDB = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMarkAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuArchiv = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDel = New System.Windows.Forms.ToolStripMenuItem
        Me.tbStammdaten = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbteilungen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPersonal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLagerorte = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStandorte = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuKategorien = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSoftwarekategorien = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSoftwareupdatemitteilungen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSoftwarerevisionen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLieferantenkategorien = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDokumentationskategorien = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProjektkategorien = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTicketkategorien = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZugriffkategorien = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPasswortkategorien = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHersteller = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGerate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBetriebssysteme = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuLizenzarten = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRemotes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRemote = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuImportADS = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportADShardware = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStartModul = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSys = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuShowSQL = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpx = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOnlineUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLizenz = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOrder = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuhelp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.tsMandant = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.tbNew = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.tbEdit = New System.Windows.Forms.ToolStripButton
        Me.tbCopy = New System.Windows.Forms.ToolStripButton
        Me.tbArchiv = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.tbDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.tbExcel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.tbPrintAllDoku = New System.Windows.Forms.ToolStripButton
        Me.tbLog = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.tbClose = New System.Windows.Forms.ToolStripButton
        Me.tsProgress = New System.Windows.Forms.ToolStripLabel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.tbNavigation = New System.Windows.Forms.ToolStrip
        Me.tbHeute = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.tbUsers = New System.Windows.Forms.ToolStripButton
        Me.tbHardware = New System.Windows.Forms.ToolStripButton
        Me.tbSoftware = New System.Windows.Forms.ToolStripButton
        Me.tbLieferanten = New System.Windows.Forms.ToolStripButton
        Me.tbDoku = New System.Windows.Forms.ToolStripButton
        Me.tbProjekte = New System.Windows.Forms.ToolStripButton
        Me.tbZugriff = New System.Windows.Forms.ToolStripButton
        Me.tbPass = New System.Windows.Forms.ToolStripButton
        Me.tbTickets = New System.Windows.Forms.ToolStripButton
        Me.tbAuswertungen = New System.Windows.Forms.ToolStripButton
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.Kategorie = New System.Windows.Forms.ColumnHeader
        Me.grid = New System.Windows.Forms.DataGridView
        Me.ToolStripSEarch = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tbLArchiv = New System.Windows.Forms.ToolStripLabel
        Me.tArchiv = New System.Windows.Forms.ToolStripComboBox
        Me.tbSearch = New System.Windows.Forms.ToolStripButton
        Me.tbSFlClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tbPreviewButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.cMnuFile = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cMnuNew = New System.Windows.Forms.ToolStripMenuItem
        Me.cMnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.cMNUCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.cMnuMarkAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.cmnuArchiv = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.cmnuDel = New System.Windows.Forms.ToolStripMenuItem
        Me.cMnuS = New System.Windows.Forms.ToolStripSeparator
        Me.cMnuMessage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCRemote = New System.Windows.Forms.ToolStripMenuItem
        Me.vorschaufenster = New System.Windows.Forms.RichTextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lTitel = New ITManager.clsLabel
        Me.Suchfeld = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Suchttext = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gridMain = New ITManager.MHGridView
        Me.tbShowID = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.tbNavigation.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripSEarch.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.cMnuFile.SuspendLayout()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts1, Me.ts2, Me.ts3, Me.ts4, Me.ts5, Me.tslizenz, Me.tsDB})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 691)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1606, 24)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ts1
        '
        Me.ts1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ts1.Name = "ts1"
        Me.ts1.Size = New System.Drawing.Size(4, 19)
        '
        'ts2
        '
        Me.ts2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ts2.Name = "ts2"
        Me.ts2.Size = New System.Drawing.Size(4, 19)
        '
        'ts3
        '
        Me.ts3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ts3.Name = "ts3"
        Me.ts3.Size = New System.Drawing.Size(4, 19)
        '
        'ts4
        '
        Me.ts4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ts4.IsLink = True
        Me.ts4.Name = "ts4"
        Me.ts4.Size = New System.Drawing.Size(34, 19)
        Me.ts4.Text = "Ver.:"
        '
        'ts5
        '
        Me.ts5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ts5.Name = "ts5"
        Me.ts5.Size = New System.Drawing.Size(24, 19)
        Me.ts5.Text = "pc"
        '
        'tslizenz
        '
        Me.tslizenz.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tslizenz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslizenz.ForeColor = System.Drawing.Color.Green
        Me.tslizenz.Name = "tslizenz"
        Me.tslizenz.Size = New System.Drawing.Size(88, 19)
        Me.tslizenz.Text = "Lizenziert für:"
        '
        'tsDB
        '
        Me.tsDB.Image = My.Resources.Resources._db1
        Me.tsDB.Name = "tsDB"
        Me.tsDB.Size = New System.Drawing.Size(83, 19)
        Me.tsDB.Text = "Datenbank:"
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.BearbeitenToolStripMenuItem, Me.tbStammdaten, Me.ExtrasToolStripMenuItem, Me.mnuHelpx})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip.Size = New System.Drawing.Size(1606, 24)
        Me.MenuStrip.TabIndex = 7
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintPreview, Me.mnuPrint, Me.ToolStripSeparator13, Me.mnuEnd})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(46, 20)
        Me.mnuFile.Text = "&Datei"
        Me.mnuFile.ToolTipText = "Systemaktionen"
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Image = My.Resources.Resources._preview
        Me.mnuPrintPreview.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.mnuPrintPreview.Name = "mnuPrintPreview"
        Me.mnuPrintPreview.Size = New System.Drawing.Size(161, 22)
        Me.mnuPrintPreview.Text = "Seitenansicht"
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = My.Resources.Resources._printer
        Me.mnuPrint.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(161, 22)
        Me.mnuPrint.Text = "Drucken"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(158, 6)
        '
        'mnuEnd
        '
        Me.mnuEnd.Image = My.Resources.Resources._close
        Me.mnuEnd.Name = "mnuEnd"
        Me.mnuEnd.Size = New System.Drawing.Size(161, 22)
        Me.mnuEnd.Text = "Beenden"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd, Me.mnuEdit, Me.mnuCopy, Me.mnuMarkAll, Me.ToolStripSeparator6, Me.mnuArchiv, Me.ToolStripSeparator1, Me.mnuDel})
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.BearbeitenToolStripMenuItem.Text = "&Bearbeiten"
        '
        'mnuAdd
        '
        Me.mnuAdd.Image = My.Resources.Resources._Add
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.ShortcutKeyDisplayString = "Strg+N"
        Me.mnuAdd.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuAdd.Size = New System.Drawing.Size(199, 22)
        Me.mnuAdd.Text = "Neu"
        '
        'mnuEdit
        '
        Me.mnuEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuEdit.Image = My.Resources.Resources._properties
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuEdit.Size = New System.Drawing.Size(199, 22)
        Me.mnuEdit.Text = "Öffnen"
        '
        'mnuCopy
        '
        Me.mnuCopy.Image = My.Resources.Resources._copy
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(199, 22)
        Me.mnuCopy.Text = "Kopieren"
        '
        'mnuMarkAll
        '
        Me.mnuMarkAll.Name = "mnuMarkAll"
        Me.mnuMarkAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuMarkAll.Size = New System.Drawing.Size(199, 22)
        Me.mnuMarkAll.Text = "&Alles markieren"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(196, 6)
        '
        'mnuArchiv
        '
        Me.mnuArchiv.Image = My.Resources.Resources._archive
        Me.mnuArchiv.Name = "mnuArchiv"
        Me.mnuArchiv.Size = New System.Drawing.Size(199, 22)
        Me.mnuArchiv.Text = "Archivieren"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(196, 6)
        '
        'mnuDel
        '
        Me.mnuDel.Image = My.Resources.Resources._del1
        Me.mnuDel.Name = "mnuDel"
        Me.mnuDel.Size = New System.Drawing.Size(199, 22)
        Me.mnuDel.Text = "Löschen"
        '
        'tbStammdaten
        '
        Me.tbStammdaten.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbteilungen, Me.mnuPersonal, Me.mnuLagerorte, Me.mnuStandorte, Me.mnuKategorien, Me.mnuHersteller, Me.ToolStripSeparator11, Me.mnuGerate, Me.mnuBetriebssysteme, Me.ToolStripSeparator12, Me.mnuLizenzarten})
        Me.tbStammdaten.Name = "tbStammdaten"
        Me.tbStammdaten.Size = New System.Drawing.Size(87, 20)
        Me.tbStammdaten.Text = "Stammdaten"
        '
        'mnuAbteilungen
        '
        Me.mnuAbteilungen.Name = "mnuAbteilungen"
        Me.mnuAbteilungen.Size = New System.Drawing.Size(159, 22)
        Me.mnuAbteilungen.Text = "Abteilungen"
        '
        'mnuPersonal
        '
        Me.mnuPersonal.Name = "mnuPersonal"
        Me.mnuPersonal.Size = New System.Drawing.Size(159, 22)
        Me.mnuPersonal.Text = "IT-Personal"
        '
        'mnuLagerorte
        '
        Me.mnuLagerorte.Name = "mnuLagerorte"
        Me.mnuLagerorte.Size = New System.Drawing.Size(159, 22)
        Me.mnuLagerorte.Text = "Lagerorte"
        '
        'mnuStandorte
        '
        Me.mnuStandorte.Name = "mnuStandorte"
        Me.mnuStandorte.Size = New System.Drawing.Size(159, 22)
        Me.mnuStandorte.Text = "Standorte"
        '
        'mnuKategorien
        '
        Me.mnuKategorien.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSoftwarekategorien, Me.mnuSoftwareupdatemitteilungen, Me.mnuSoftwarerevisionen, Me.mnuLieferantenkategorien, Me.mnuDokumentationskategorien, Me.mnuProjektkategorien, Me.mnuTicketkategorien, Me.mnuZugriffkategorien, Me.mnuPasswortkategorien})
        Me.mnuKategorien.Name = "mnuKategorien"
        Me.mnuKategorien.Size = New System.Drawing.Size(159, 22)
        Me.mnuKategorien.Text = "Kategorien"
        '
        'mnuSoftwarekategorien
        '
        Me.mnuSoftwarekategorien.Name = "mnuSoftwarekategorien"
        Me.mnuSoftwarekategorien.Size = New System.Drawing.Size(232, 22)
        Me.mnuSoftwarekategorien.Text = "Software"
        '
        'mnuSoftwareupdatemitteilungen
        '
        Me.mnuSoftwareupdatemitteilungen.Name = "mnuSoftwareupdatemitteilungen"
        Me.mnuSoftwareupdatemitteilungen.Size = New System.Drawing.Size(232, 22)
        Me.mnuSoftwareupdatemitteilungen.Text = "Software Update Mitteilungen"
        '
        'mnuSoftwarerevisionen
        '
        Me.mnuSoftwarerevisionen.Name = "mnuSoftwarerevisionen"
        Me.mnuSoftwarerevisionen.Size = New System.Drawing.Size(232, 22)
        Me.mnuSoftwarerevisionen.Text = "Softwarerevisionen"
        '
        'mnuLieferantenkategorien
        '
        Me.mnuLieferantenkategorien.Name = "mnuLieferantenkategorien"
        Me.mnuLieferantenkategorien.Size = New System.Drawing.Size(232, 22)
        Me.mnuLieferantenkategorien.Text = "Lieferant"
        '
        'mnuDokumentationskategorien
        '
        Me.mnuDokumentationskategorien.Name = "mnuDokumentationskategorien"
        Me.mnuDokumentationskategorien.Size = New System.Drawing.Size(232, 22)
        Me.mnuDokumentationskategorien.Text = "Dokumentation"
        '
        'mnuProjektkategorien
        '
        Me.mnuProjektkategorien.Name = "mnuProjektkategorien"
        Me.mnuProjektkategorien.Size = New System.Drawing.Size(232, 22)
        Me.mnuProjektkategorien.Text = "Projekt"
        '
        'mnuTicketkategorien
        '
        Me.mnuTicketkategorien.Name = "mnuTicketkategorien"
        Me.mnuTicketkategorien.Size = New System.Drawing.Size(232, 22)
        Me.mnuTicketkategorien.Text = "Ticket"
        '
        'mnuZugriffkategorien
        '
        Me.mnuZugriffkategorien.Name = "mnuZugriffkategorien"
        Me.mnuZugriffkategorien.Size = New System.Drawing.Size(232, 22)
        Me.mnuZugriffkategorien.Text = "Zugriff"
        '
        'mnuPasswortkategorien
        '
        Me.mnuPasswortkategorien.Name = "mnuPasswortkategorien"
        Me.mnuPasswortkategorien.Size = New System.Drawing.Size(232, 22)
        Me.mnuPasswortkategorien.Text = "Sicherheit"
        '
        'mnuHersteller
        '
        Me.mnuHersteller.Image = My.Resources.Resources._vendor
        Me.mnuHersteller.Name = "mnuHersteller"
        Me.mnuHersteller.Size = New System.Drawing.Size(159, 22)
        Me.mnuHersteller.Text = "Hersteller"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(156, 6)
        '
        'mnuGerate
        '
        Me.mnuGerate.Name = "mnuGerate"
        Me.mnuGerate.Size = New System.Drawing.Size(159, 22)
        Me.mnuGerate.Text = "Gerätearten"
        '
        'mnuBetriebssysteme
        '
        Me.mnuBetriebssysteme.Name = "mnuBetriebssysteme"
        Me.mnuBetriebssysteme.Size = New System.Drawing.Size(159, 22)
        Me.mnuBetriebssysteme.Text = "Betriebssysteme"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(156, 6)
        '
        'mnuLizenzarten
        '
        Me.mnuLizenzarten.Name = "mnuLizenzarten"
        Me.mnuLizenzarten.Size = New System.Drawing.Size(159, 22)
        Me.mnuLizenzarten.Text = "Lizenzarten"
        '
        'ExtrasToolStripMenuItem
        '
        Me.ExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRemotes, Me.mnuRemote, Me.ToolStripSeparator17, Me.mnuImportADS, Me.mnuImportADShardware, Me.mnuStartModul, Me.ToolStripSeparator19, Me.mnuSys, Me.ToolStripSeparator2, Me.mnuShowSQL})
        Me.ExtrasToolStripMenuItem.Name = "ExtrasToolStripMenuItem"
        Me.ExtrasToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.ExtrasToolStripMenuItem.Text = "E&xtras"
        '
        'mnuRemotes
        '
        Me.mnuRemotes.Name = "mnuRemotes"
        Me.mnuRemotes.Size = New System.Drawing.Size(321, 22)
        Me.mnuRemotes.Text = "Parameter für Fernwartungen"
        '
        'mnuRemote
        '
        Me.mnuRemote.Image = My.Resources.Resources._remote1
        Me.mnuRemote.Name = "mnuRemote"
        Me.mnuRemote.Size = New System.Drawing.Size(321, 22)
        Me.mnuRemote.Text = "Fernwartung"
        Me.mnuRemote.ToolTipText = "Fernwartung starten..."
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(318, 6)
        '
        'mnuImportADS
        '
        Me.mnuImportADS.Name = "mnuImportADS"
        Me.mnuImportADS.Size = New System.Drawing.Size(321, 22)
        Me.mnuImportADS.Text = "Anwender aus der Active Directory importieren"
        '
        'mnuImportADShardware
        '
        Me.mnuImportADShardware.Name = "mnuImportADShardware"
        Me.mnuImportADShardware.Size = New System.Drawing.Size(321, 22)
        Me.mnuImportADShardware.Text = "Hardware aus der Active Directory importieren"
        '
        'mnuStartModul
        '
        Me.mnuStartModul.Name = "mnuStartModul"
        Me.mnuStartModul.Size = New System.Drawing.Size(321, 22)
        Me.mnuStartModul.Text = "Modul als Startmodul festlegen"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(318, 6)
        '
        'mnuSys
        '
        Me.mnuSys.Name = "mnuSys"
        Me.mnuSys.Size = New System.Drawing.Size(321, 22)
        Me.mnuSys.Text = "Systemeinstellungen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(318, 6)
        '
        'mnuShowSQL
        '
        Me.mnuShowSQL.Name = "mnuShowSQL"
        Me.mnuShowSQL.Size = New System.Drawing.Size(321, 22)
        Me.mnuShowSQL.Text = "Datenbankabfragen (SQL)"
        '
        'mnuHelpx
        '
        Me.mnuHelpx.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOnlineUpdate, Me.mnuLizenz, Me.mnuOrder, Me.mnuhelp, Me.ToolStripSeparator16, Me.mnuAbout})
        Me.mnuHelpx.Name = "mnuHelpx"
        Me.mnuHelpx.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelpx.Text = "&Hilfe"
        '
        'mnuOnlineUpdate
        '
        Me.mnuOnlineUpdate.Image = My.Resources.Resources._download
        Me.mnuOnlineUpdate.Name = "mnuOnlineUpdate"
        Me.mnuOnlineUpdate.Size = New System.Drawing.Size(188, 22)
        Me.mnuOnlineUpdate.Text = "Online Update prüfen"
        '
        'mnuLizenz
        '
        Me.mnuLizenz.Name = "mnuLizenz"
        Me.mnuLizenz.Size = New System.Drawing.Size(188, 22)
        Me.mnuLizenz.Text = "Lizenzmanager"
        '
        'mnuOrder
        '
        Me.mnuOrder.Name = "mnuOrder"
        Me.mnuOrder.Size = New System.Drawing.Size(188, 22)
        Me.mnuOrder.Text = "IT-Manager Bestellen"
        '
        'mnuhelp
        '
        Me.mnuhelp.Name = "mnuhelp"
        Me.mnuhelp.Size = New System.Drawing.Size(188, 22)
        Me.mnuhelp.Text = "Hilfe"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(185, 6)
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(188, 22)
        Me.mnuAbout.Text = "Info"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsMandant, Me.ToolStripComboBox1, Me.ToolStripSeparator20, Me.tbNew, Me.ToolStripSeparator15, Me.tbEdit, Me.tbCopy, Me.tbArchiv, Me.ToolStripSeparator7, Me.tbDel, Me.ToolStripSeparator8, Me.tbExcel, Me.ToolStripSeparator14, Me.tbPrintAllDoku, Me.tbLog, Me.ToolStripSeparator9, Me.tbClose, Me.tsProgress})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1606, 25)
        Me.ToolStrip.TabIndex = 8
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'tsMandant
        '
        Me.tsMandant.Name = "tsMandant"
        Me.tsMandant.Size = New System.Drawing.Size(94, 22)
        Me.tsMandant.Text = "Mandant/Kunde"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 25)
        '
        'tbNew
        '
        Me.tbNew.Image = My.Resources.Resources._Add
        Me.tbNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.tbNew.Name = "tbNew"
        Me.tbNew.Size = New System.Drawing.Size(49, 22)
        Me.tbNew.Text = "Neu"
        Me.tbNew.ToolTipText = "Neuanlage Datensatz"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'tbEdit
        '
        Me.tbEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbEdit.Image = My.Resources.Resources._properties
        Me.tbEdit.ImageTransparentColor = System.Drawing.Color.Black
        Me.tbEdit.Name = "tbEdit"
        Me.tbEdit.Size = New System.Drawing.Size(48, 22)
        Me.tbEdit.Text = "Öffnen"
        '
        'tbCopy
        '
        Me.tbCopy.Image = My.Resources.Resources._copy
        Me.tbCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbCopy.Name = "tbCopy"
        Me.tbCopy.Size = New System.Drawing.Size(74, 22)
        Me.tbCopy.Text = "Kopieren"
        Me.tbCopy.ToolTipText = "Ausgewählte Zeile kopieren"
        '
        'tbArchiv
        '
        Me.tbArchiv.Image = My.Resources.Resources._archive
        Me.tbArchiv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbArchiv.Name = "tbArchiv"
        Me.tbArchiv.Size = New System.Drawing.Size(87, 22)
        Me.tbArchiv.Text = "Archivieren"
        Me.tbArchiv.ToolTipText = "Datensatz archivieren"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'tbDel
        '
        Me.tbDel.BackColor = System.Drawing.SystemColors.Control
        Me.tbDel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tbDel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbDel.Image = My.Resources.Resources._del1
        Me.tbDel.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.tbDel.Name = "tbDel"
        Me.tbDel.Size = New System.Drawing.Size(23, 22)
        Me.tbDel.Text = "Löschen"
        Me.tbDel.ToolTipText = "Datensatz löschen"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'tbExcel
        '
        Me.tbExcel.Image = My.Resources.Resources._excel16
        Me.tbExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbExcel.Name = "tbExcel"
        Me.tbExcel.Size = New System.Drawing.Size(53, 22)
        Me.tbExcel.Text = "Excel"
        Me.tbExcel.ToolTipText = "Ausgabe nach Excel"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'tbPrintAllDoku
        '
        Me.tbPrintAllDoku.Image = My.Resources.Resources._pdf
        Me.tbPrintAllDoku.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbPrintAllDoku.Name = "tbPrintAllDoku"
        Me.tbPrintAllDoku.Size = New System.Drawing.Size(209, 22)
        Me.tbPrintAllDoku.Text = "Dokumentation in PDF exportieren"
        '
        'tbLog
        '
        Me.tbLog.Image = My.Resources.Resources._auslastung1
        Me.tbLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbLog.Name = "tbLog"
        Me.tbLog.Size = New System.Drawing.Size(106, 22)
        Me.tbLog.Text = "Tagesprotokoll"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'tbClose
        '
        Me.tbClose.Image = My.Resources.Resources._close
        Me.tbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbClose.Name = "tbClose"
        Me.tbClose.Size = New System.Drawing.Size(73, 22)
        Me.tbClose.Text = "Beenden"
        '
        'tsProgress
        '
        Me.tsProgress.Name = "tsProgress"
        Me.tsProgress.Size = New System.Drawing.Size(16, 22)
        Me.tsProgress.Text = "..."
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 49)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SplitContainer1.Panel1.Controls.Add(Me.lTitel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbNavigation)
        Me.SplitContainer1.Panel1MinSize = 228
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1606, 642)
        Me.SplitContainer1.SplitterDistance = 265
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 9
        '
        'tbNavigation
        '
        Me.tbNavigation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tbNavigation.AutoSize = False
        Me.tbNavigation.Dock = System.Windows.Forms.DockStyle.None
        Me.tbNavigation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNavigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tbNavigation.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tbNavigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbHeute, Me.ToolStripSeparator18, Me.tbUsers, Me.tbHardware, Me.tbSoftware, Me.tbLieferanten, Me.tbDoku, Me.tbProjekte, Me.tbZugriff, Me.tbPass, Me.tbTickets, Me.tbAuswertungen})
        Me.tbNavigation.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.tbNavigation.Location = New System.Drawing.Point(0, 63)
        Me.tbNavigation.Name = "tbNavigation"
        Me.tbNavigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tbNavigation.Size = New System.Drawing.Size(260, 579)
        Me.tbNavigation.TabIndex = 83
        Me.tbNavigation.Text = "ToolStrip2"
        '
        'tbHeute
        '
        Me.tbHeute.BackColor = System.Drawing.Color.Transparent
        Me.tbHeute.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbHeute.Image = My.Resources.Resources._heute
        Me.tbHeute.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbHeute.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.tbHeute.Name = "tbHeute"
        Me.tbHeute.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.tbHeute.Size = New System.Drawing.Size(258, 29)
        Me.tbHeute.Text = "Heute"
        Me.tbHeute.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbHeute.ToolTipText = "Ansicht Heute"
        Me.tbHeute.Visible = False
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(258, 6)
        Me.ToolStripSeparator18.Visible = False
        '
        'tbUsers
        '
        Me.tbUsers.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbUsers.Image = My.Resources.Resources._contact
        Me.tbUsers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbUsers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbUsers.Name = "tbUsers"
        Me.tbUsers.Size = New System.Drawing.Size(258, 24)
        Me.tbUsers.Text = "Anwender"
        Me.tbUsers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbUsers.ToolTipText = "Anwender Verwaltung"
        '
        'tbHardware
        '
        Me.tbHardware.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbHardware.Image = My.Resources.Resources._hardware
        Me.tbHardware.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbHardware.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbHardware.Name = "tbHardware"
        Me.tbHardware.Size = New System.Drawing.Size(258, 24)
        Me.tbHardware.Text = "Hardware"
        Me.tbHardware.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSoftware
        '
        Me.tbSoftware.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSoftware.Image = My.Resources.Resources._software
        Me.tbSoftware.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbSoftware.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbSoftware.Name = "tbSoftware"
        Me.tbSoftware.Size = New System.Drawing.Size(258, 24)
        Me.tbSoftware.Text = "Software"
        Me.tbSoftware.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbLieferanten
        '
        Me.tbLieferanten.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbLieferanten.Image = My.Resources.Resources._lieferant
        Me.tbLieferanten.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbLieferanten.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.tbLieferanten.Name = "tbLieferanten"
        Me.tbLieferanten.Size = New System.Drawing.Size(258, 24)
        Me.tbLieferanten.Text = "Kontakte"
        Me.tbLieferanten.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDoku
        '
        Me.tbDoku.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDoku.Image = My.Resources.Resources._docu
        Me.tbDoku.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbDoku.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbDoku.Name = "tbDoku"
        Me.tbDoku.Size = New System.Drawing.Size(258, 24)
        Me.tbDoku.Text = "Dokumentation"
        Me.tbDoku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbProjekte
        '
        Me.tbProjekte.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbProjekte.Image = My.Resources.Resources._project
        Me.tbProjekte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbProjekte.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbProjekte.Name = "tbProjekte"
        Me.tbProjekte.Size = New System.Drawing.Size(258, 24)
        Me.tbProjekte.Text = "Projekte"
        Me.tbProjekte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbZugriff
        '
        Me.tbZugriff.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbZugriff.Image = My.Resources.Resources._lock1
        Me.tbZugriff.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbZugriff.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbZugriff.Name = "tbZugriff"
        Me.tbZugriff.Size = New System.Drawing.Size(258, 24)
        Me.tbZugriff.Text = "Zugriffe"
        Me.tbZugriff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbZugriff.ToolTipText = "Dokumentation über Benutzerzugriff"
        '
        'tbPass
        '
        Me.tbPass.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPass.Image = My.Resources.Resources._lock1
        Me.tbPass.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbPass.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbPass.Name = "tbPass"
        Me.tbPass.Size = New System.Drawing.Size(258, 24)
        Me.tbPass.Text = "Sicherheit"
        Me.tbPass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTickets
        '
        Me.tbTickets.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTickets.Image = My.Resources.Resources._home
        Me.tbTickets.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbTickets.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbTickets.Name = "tbTickets"
        Me.tbTickets.Size = New System.Drawing.Size(258, 24)
        Me.tbTickets.Text = "Tickets"
        Me.tbTickets.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbTickets.ToolTipText = "Ticket Management"
        '
        'tbAuswertungen
        '
        Me.tbAuswertungen.BackColor = System.Drawing.Color.Transparent
        Me.tbAuswertungen.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAuswertungen.Image = My.Resources.Resources._auslastung1
        Me.tbAuswertungen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbAuswertungen.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.tbAuswertungen.Name = "tbAuswertungen"
        Me.tbAuswertungen.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.tbAuswertungen.Size = New System.Drawing.Size(258, 34)
        Me.tbAuswertungen.Text = "Auswertungen"
        Me.tbAuswertungen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbAuswertungen.ToolTipText = "Auswertungen"
        Me.tbAuswertungen.Visible = False
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.ListView1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.grid)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ToolStripSEarch)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ToolStrip1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.gridMain)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.vorschaufenster)
        Me.SplitContainer2.Size = New System.Drawing.Size(1339, 670)
        Me.SplitContainer2.SplitterDistance = 510
        Me.SplitContainer2.SplitterWidth = 1
        Me.SplitContainer2.TabIndex = 0
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Kategorie})
        Me.ListView1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.Location = New System.Drawing.Point(3, 262)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(251, 220)
        Me.ListView1.TabIndex = 83
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'Kategorie
        '
        Me.Kategorie.Text = "Kategorie"
        Me.Kategorie.Width = 213
        '
        'grid
        '
        Me.grid.AllowUserToAddRows = False
        Me.grid.AllowUserToDeleteRows = False
        Me.grid.BackgroundColor = System.Drawing.Color.White
        Me.grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid.ColumnHeadersHeight = 25
        Me.grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Suchfeld, Me.Suchttext})
        Me.grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.grid.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grid.Location = New System.Drawing.Point(3, 28)
        Me.grid.MultiSelect = False
        Me.grid.Name = "grid"
        Me.grid.RowHeadersVisible = False
        Me.grid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grid.Size = New System.Drawing.Size(251, 231)
        Me.grid.TabIndex = 79
        '
        'ToolStripSEarch
        '
        Me.ToolStripSEarch.AutoSize = False
        Me.ToolStripSEarch.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripSEarch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.tbLArchiv, Me.tArchiv, Me.tbSearch, Me.tbSFlClear, Me.ToolStripSeparator21, Me.tbShowID})
        Me.ToolStripSEarch.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripSEarch.Name = "ToolStripSEarch"
        Me.ToolStripSEarch.Size = New System.Drawing.Size(1339, 28)
        Me.ToolStripSEarch.TabIndex = 82
        Me.ToolStripSEarch.Text = "ToolStrip2"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 28)
        '
        'tbLArchiv
        '
        Me.tbLArchiv.Name = "tbLArchiv"
        Me.tbLArchiv.Size = New System.Drawing.Size(41, 25)
        Me.tbLArchiv.Text = "Archiv"
        '
        'tArchiv
        '
        Me.tArchiv.AutoSize = False
        Me.tArchiv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tArchiv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tArchiv.Name = "tArchiv"
        Me.tArchiv.Size = New System.Drawing.Size(81, 23)
        '
        'tbSearch
        '
        Me.tbSearch.Image = My.Resources.Resources._find1
        Me.tbSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbSearch.Name = "tbSearch"
        Me.tbSearch.Size = New System.Drawing.Size(68, 25)
        Me.tbSearch.Text = "Suche..."
        '
        'tbSFlClear
        '
        Me.tbSFlClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbSFlClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbSFlClear.Name = "tbSFlClear"
        Me.tbSFlClear.Size = New System.Drawing.Size(75, 25)
        Me.tbSFlClear.Text = "Leeren [F12]"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbPreviewButton, Me.ToolStripSeparator10})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 485)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1339, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbPreviewButton
        '
        Me.tbPreviewButton.Checked = True
        Me.tbPreviewButton.CheckOnClick = True
        Me.tbPreviewButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tbPreviewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbPreviewButton.Image = CType(resources.GetObject("tbPreviewButton.Image"), System.Drawing.Image)
        Me.tbPreviewButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbPreviewButton.Name = "tbPreviewButton"
        Me.tbPreviewButton.Size = New System.Drawing.Size(60, 22)
        Me.tbPreviewButton.Text = "Vorschau"
        Me.tbPreviewButton.ToolTipText = "Vorschau anzeigen"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'cMnuFile
        '
        Me.cMnuFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cMnuNew, Me.cMnuEdit, Me.cMNUCopy, Me.cMnuMarkAll, Me.ToolStripSeparator5, Me.cmnuArchiv, Me.ToolStripSeparator4, Me.cmnuDel, Me.cMnuS, Me.cMnuMessage, Me.mnuCRemote})
        Me.cMnuFile.Name = "cMnuFile"
        Me.cMnuFile.Size = New System.Drawing.Size(200, 198)
        '
        'cMnuNew
        '
        Me.cMnuNew.Image = My.Resources.Resources._Add
        Me.cMnuNew.Name = "cMnuNew"
        Me.cMnuNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cMnuNew.Size = New System.Drawing.Size(199, 22)
        Me.cMnuNew.Text = "Neuanlage"
        '
        'cMnuEdit
        '
        Me.cMnuEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cMnuEdit.Image = CType(resources.GetObject("cMnuEdit.Image"), System.Drawing.Image)
        Me.cMnuEdit.Name = "cMnuEdit"
        Me.cMnuEdit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.cMnuEdit.Size = New System.Drawing.Size(199, 22)
        Me.cMnuEdit.Text = "Öffnen"
        '
        'cMNUCopy
        '
        Me.cMNUCopy.Image = My.Resources.Resources._copy
        Me.cMNUCopy.Name = "cMNUCopy"
        Me.cMNUCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.cMNUCopy.Size = New System.Drawing.Size(199, 22)
        Me.cMNUCopy.Text = "Kopieren"
        '
        'cMnuMarkAll
        '
        Me.cMnuMarkAll.Name = "cMnuMarkAll"
        Me.cMnuMarkAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.cMnuMarkAll.Size = New System.Drawing.Size(199, 22)
        Me.cMnuMarkAll.Text = "&Alles markieren"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(196, 6)
        '
        'cmnuArchiv
        '
        Me.cmnuArchiv.Image = My.Resources.Resources._archive
        Me.cmnuArchiv.Name = "cmnuArchiv"
        Me.cmnuArchiv.Size = New System.Drawing.Size(199, 22)
        Me.cmnuArchiv.Text = "Archivieren"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(196, 6)
        '
        'cmnuDel
        '
        Me.cmnuDel.Image = My.Resources.Resources._del1
        Me.cmnuDel.Name = "cmnuDel"
        Me.cmnuDel.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.cmnuDel.Size = New System.Drawing.Size(199, 22)
        Me.cmnuDel.Text = "Löschen"
        '
        'cMnuS
        '
        Me.cMnuS.Name = "cMnuS"
        Me.cMnuS.Size = New System.Drawing.Size(196, 6)
        Me.cMnuS.Visible = False
        '
        'cMnuMessage
        '
        Me.cMnuMessage.Name = "cMnuMessage"
        Me.cMnuMessage.Size = New System.Drawing.Size(199, 22)
        Me.cMnuMessage.Text = "Nachricht an Client"
        Me.cMnuMessage.Visible = False
        '
        'mnuCRemote
        '
        Me.mnuCRemote.Image = My.Resources.Resources._remote1
        Me.mnuCRemote.Name = "mnuCRemote"
        Me.mnuCRemote.Size = New System.Drawing.Size(199, 22)
        Me.mnuCRemote.Text = "Fernwartung"
        '
        'vorschaufenster
        '
        Me.vorschaufenster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vorschaufenster.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vorschaufenster.Location = New System.Drawing.Point(0, 0)
        Me.vorschaufenster.Name = "vorschaufenster"
        Me.vorschaufenster.Size = New System.Drawing.Size(1339, 159)
        Me.vorschaufenster.TabIndex = 0
        Me.vorschaufenster.Text = ""
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "Suchfeld"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.Frozen = True
        Me.DataGridViewTextBoxColumn2.HeaderText = "Suchtext"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 400
        '
        'lTitel
        '
        Me.lTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lTitel.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTitel.Location = New System.Drawing.Point(3, 3)
        Me.lTitel.Name = "lTitel"
        Me.lTitel.Size = New System.Drawing.Size(257, 60)
        Me.lTitel.TabIndex = 85
        Me.lTitel.Text = "Modul"
        '
        'Suchfeld
        '
        Me.Suchfeld.Frozen = True
        Me.Suchfeld.HeaderText = "Suchfeld"
        Me.Suchfeld.Name = "Suchfeld"
        Me.Suchfeld.ReadOnly = True
        Me.Suchfeld.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Suchfeld.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Suchttext
        '
        Me.Suchttext.Frozen = True
        Me.Suchttext.HeaderText = "Suchtext"
        Me.Suchttext.Name = "Suchttext"
        Me.Suchttext.Width = 400
        '
        'gridMain
        '
        Me.gridMain.AllowUserToAddRows = False
        Me.gridMain.AllowUserToDeleteRows = False
        Me.gridMain.AllowUserToOrderColumns = True
        Me.gridMain.AllowUserToResizeRows = False
        Me.gridMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridMain.BackgroundColor = System.Drawing.Color.White
        Me.gridMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridMain.ColumnHeadersHeight = 25
        Me.gridMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gridMain.ContextMenuStrip = Me.cMnuFile
        Me.gridMain.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridMain.DefaultCellStyle = DataGridViewCellStyle1
        Me.gridMain.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.gridMain.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridMain.Location = New System.Drawing.Point(260, 28)
        Me.gridMain.Name = "gridMain"
        Me.gridMain.RowHeadersVisible = False
        Me.gridMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridMain.Size = New System.Drawing.Size(1075, 454)
        Me.gridMain.SQL = ""
        Me.gridMain.TabIndex = 1
        '
        'tbShowID
        '
        Me.tbShowID.Checked = True
        Me.tbShowID.CheckOnClick = True
        Me.tbShowID.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tbShowID.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbShowID.Image = CType(resources.GetObject("tbShowID.Image"), System.Drawing.Image)
        Me.tbShowID.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbShowID.Name = "tbShowID"
        Me.tbShowID.Size = New System.Drawing.Size(72, 25)
        Me.tbShowID.Text = "ID anzeigen"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 28)
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1606, 715)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.Text = "IT-Manager"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.tbNavigation.ResumeLayout(False)
        Me.tbNavigation.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripSEarch.ResumeLayout(False)
        Me.ToolStripSEarch.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.cMnuFile.ResumeLayout(False)
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
