<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSachmerkmal
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSachmerkmal))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.lTitel = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripButton()
        Me.tbUsers = New System.Windows.Forms.ToolStripButton()
        Me.tbHardware = New System.Windows.Forms.ToolStripButton()
        Me.tbSoftware = New System.Windows.Forms.ToolStripButton()
        Me.tbLieferanten = New System.Windows.Forms.ToolStripButton()
        Me.tbDoku = New System.Windows.Forms.ToolStripButton()
        Me.tbProjekte = New System.Windows.Forms.ToolStripButton()
        Me.tbTickets = New System.Windows.Forms.ToolStripButton()
        Me.tbZugriff = New System.Windows.Forms.ToolStripButton()
        Me.tbPass = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tbADDDB = New System.Windows.Forms.ToolStripButton()
        Me.tbEdit = New System.Windows.Forms.ToolStripButton()
        Me.ts2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbDBDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbUp = New System.Windows.Forms.ToolStripButton()
        Me.tpDown = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbClose = New System.Windows.Forms.ToolStripButton()
        Me.gridmain = New ITManager.MHGridView()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.gridmain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 413)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(886, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lTitel, Me.ToolStripSeparator2, Me.ToolStripSeparator4, Me.tbUsers, Me.tbHardware, Me.tbSoftware, Me.tbLieferanten, Me.tbDoku, Me.tbProjekte, Me.tbTickets, Me.tbZugriff, Me.tbPass})
        Me.ToolStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(187, 413)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'lTitel
        '
        Me.lTitel.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lTitel.Name = "lTitel"
        Me.lTitel.Size = New System.Drawing.Size(185, 23)
        Me.lTitel.Text = "Hardware"
        Me.lTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.AutoSize = False
        Me.ToolStripSeparator2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripSeparator2.Image = CType(resources.GetObject("ToolStripSeparator2.Image"), System.Drawing.Image)
        Me.ToolStripSeparator2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(23, 4)
        '
        'tbUsers
        '
        Me.tbUsers.Image = My.Resources.Resources._contact
        Me.tbUsers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbUsers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbUsers.Name = "tbUsers"
        Me.tbUsers.Size = New System.Drawing.Size(185, 20)
        Me.tbUsers.Text = "Anwender"
        Me.tbUsers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbUsers.ToolTipText = "Anwender Verwaltung"
        '
        'tbHardware
        '
        Me.tbHardware.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbHardware.Image = My.Resources.Resources._hardware
        Me.tbHardware.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbHardware.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbHardware.Name = "tbHardware"
        Me.tbHardware.Size = New System.Drawing.Size(185, 20)
        Me.tbHardware.Text = "Hardware"
        Me.tbHardware.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSoftware
        '
        Me.tbSoftware.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSoftware.Image = My.Resources.Resources._software
        Me.tbSoftware.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbSoftware.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbSoftware.Name = "tbSoftware"
        Me.tbSoftware.Size = New System.Drawing.Size(185, 20)
        Me.tbSoftware.Text = "Software"
        Me.tbSoftware.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbLieferanten
        '
        Me.tbLieferanten.Image = My.Resources.Resources._lieferant
        Me.tbLieferanten.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbLieferanten.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.tbLieferanten.Name = "tbLieferanten"
        Me.tbLieferanten.Size = New System.Drawing.Size(185, 20)
        Me.tbLieferanten.Text = "Lieferanten"
        '
        'tbDoku
        '
        Me.tbDoku.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDoku.Image = My.Resources.Resources._docu
        Me.tbDoku.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbDoku.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbDoku.Name = "tbDoku"
        Me.tbDoku.Size = New System.Drawing.Size(185, 20)
        Me.tbDoku.Text = "Dokumentation"
        Me.tbDoku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbProjekte
        '
        Me.tbProjekte.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbProjekte.Image = My.Resources.Resources._project
        Me.tbProjekte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbProjekte.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbProjekte.Name = "tbProjekte"
        Me.tbProjekte.Size = New System.Drawing.Size(185, 20)
        Me.tbProjekte.Text = "Projekte"
        Me.tbProjekte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTickets
        '
        Me.tbTickets.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTickets.Image = My.Resources.Resources._home
        Me.tbTickets.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbTickets.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbTickets.Name = "tbTickets"
        Me.tbTickets.Size = New System.Drawing.Size(185, 20)
        Me.tbTickets.Text = "Tickets"
        Me.tbTickets.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbTickets.ToolTipText = "Ticket Management"
        '
        'tbZugriff
        '
        Me.tbZugriff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbZugriff.Image = CType(resources.GetObject("tbZugriff.Image"), System.Drawing.Image)
        Me.tbZugriff.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbZugriff.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbZugriff.Name = "tbZugriff"
        Me.tbZugriff.Size = New System.Drawing.Size(185, 20)
        Me.tbZugriff.Text = "Zugriff"
        Me.tbZugriff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbZugriff.ToolTipText = "Dokumentation über Benutzerzugriff"
        '
        'tbPass
        '
        Me.tbPass.Image = CType(resources.GetObject("tbPass.Image"), System.Drawing.Image)
        Me.tbPass.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tbPass.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbPass.Name = "tbPass"
        Me.tbPass.Size = New System.Drawing.Size(185, 20)
        Me.tbPass.Text = "Sicherheit"
        Me.tbPass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbADDDB, Me.tbEdit, Me.ts2, Me.tbDBDel, Me.ToolStripSeparator3, Me.tbUp, Me.tpDown, Me.ToolStripSeparator1, Me.tbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(187, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(699, 25)
        Me.ToolStrip1.TabIndex = 19
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbADDDB
        '
        Me.tbADDDB.Image = My.Resources.Resources._Add
        Me.tbADDDB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbADDDB.Name = "tbADDDB"
        Me.tbADDDB.Size = New System.Drawing.Size(46, 22)
        Me.tbADDDB.Text = "Neu"
        '
        'tbEdit
        '
        Me.tbEdit.Image = My.Resources.Resources._properties
        Me.tbEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbEdit.Name = "tbEdit"
        Me.tbEdit.Size = New System.Drawing.Size(79, 22)
        Me.tbEdit.Text = "Bearbeiten"
        '
        'ts2
        '
        Me.ts2.Name = "ts2"
        Me.ts2.Size = New System.Drawing.Size(6, 25)
        '
        'tbDBDel
        '
        Me.tbDBDel.Image = My.Resources.Resources._del1
        Me.tbDBDel.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.tbDBDel.Name = "tbDBDel"
        Me.tbDBDel.Size = New System.Drawing.Size(66, 22)
        Me.tbDBDel.Text = "Löschen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tbUp
        '
        Me.tbUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbUp.Image = My.Resources.Resources._up1
        Me.tbUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbUp.Name = "tbUp"
        Me.tbUp.Size = New System.Drawing.Size(23, 22)
        Me.tbUp.Text = "Nach oben..."
        '
        'tpDown
        '
        Me.tpDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tpDown.Image = My.Resources.Resources._down
        Me.tpDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tpDown.Name = "tpDown"
        Me.tpDown.Size = New System.Drawing.Size(23, 22)
        Me.tpDown.Text = "Nach unten..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tbClose
        '
        Me.tbClose.Image = My.Resources.Resources._close
        Me.tbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbClose.Name = "tbClose"
        Me.tbClose.Size = New System.Drawing.Size(76, 22)
        Me.tbClose.Text = "Schliessen"
        '
        'gridmain
        '
        Me.gridmain.AllowUserToAddRows = False
        Me.gridmain.AllowUserToDeleteRows = False
        Me.gridmain.AllowUserToOrderColumns = True
        Me.gridmain.AllowUserToResizeRows = False
        Me.gridmain.BackgroundColor = System.Drawing.Color.White
        Me.gridmain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.gridmain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridmain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridmain.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.gridmain.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridmain.Location = New System.Drawing.Point(187, 25)
        Me.gridmain.Name = "gridmain"
        Me.gridmain.ReadOnly = True
        Me.gridmain.RowHeadersVisible = False
        Me.gridmain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridmain.Size = New System.Drawing.Size(699, 388)
        Me.gridmain.TabIndex = 20
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(185, 6)
        '
        'frmSachmerkmal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(886, 435)
        Me.Controls.Add(Me.gridmain)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSachmerkmal"
        Me.Text = "Individuelle Felder"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.gridmain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents lTitel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbUsers As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbHardware As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSoftware As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbLieferanten As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbDoku As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbProjekte As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbTickets As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbZugriff As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbPass As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbADDDB As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbDBDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents gridmain As ITManager.MHGridView
    Friend WithEvents tbUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tpDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
End Class
