<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSuche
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSuche))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.tsSuche = New System.Windows.Forms.ToolStripLabel
        Me.tbSucheText = New System.Windows.Forms.ToolStripTextBox
        Me.tbUebernahme = New System.Windows.Forms.ToolStripButton
        Me.tbAdd = New System.Windows.Forms.ToolStripButton
        Me.tbEdit = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tbDel = New System.Windows.Forms.ToolStripButton
        Me.tbSep1 = New System.Windows.Forms.ToolStripSeparator
        Me.tbClose = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.tsDSCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.gridSearch = New ITManager.MHGridView
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.gridSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsSuche, Me.tbSucheText, Me.ToolStripSeparator1, Me.tbUebernahme, Me.tbAdd, Me.tbEdit, Me.ToolStripSeparator2, Me.tbDel, Me.tbSep1, Me.tbClose})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(833, 25)
        Me.ToolStrip.TabIndex = 4
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'tsSuche
        '
        Me.tsSuche.Name = "tsSuche"
        Me.tsSuche.Size = New System.Drawing.Size(36, 22)
        Me.tsSuche.Text = "Suche"
        '
        'tbSucheText
        '
        Me.tbSucheText.Name = "tbSucheText"
        Me.tbSucheText.Size = New System.Drawing.Size(100, 25)
        Me.tbSucheText.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        '
        'tbUebernahme
        '
        Me.tbUebernahme.Image = Global.ITManager.My.Resources.Resources._get
        Me.tbUebernahme.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbUebernahme.Name = "tbUebernahme"
        Me.tbUebernahme.Size = New System.Drawing.Size(88, 22)
        Me.tbUebernahme.Text = "Übernehmen"
        '
        'tbAdd
        '
        Me.tbAdd.Image = Global.ITManager.My.Resources.Resources._Add
        Me.tbAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbAdd.Name = "tbAdd"
        Me.tbAdd.Size = New System.Drawing.Size(46, 22)
        Me.tbAdd.Text = "&Neu"
        '
        'tbEdit
        '
        Me.tbEdit.Image = CType(resources.GetObject("tbEdit.Image"), System.Drawing.Image)
        Me.tbEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbEdit.Name = "tbEdit"
        Me.tbEdit.Size = New System.Drawing.Size(79, 22)
        Me.tbEdit.Text = "&Bearbeiten"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tbDel
        '
        Me.tbDel.Image = Global.ITManager.My.Resources.Resources._del1
        Me.tbDel.ImageTransparentColor = System.Drawing.Color.Black
        Me.tbDel.Name = "tbDel"
        Me.tbDel.Size = New System.Drawing.Size(66, 22)
        Me.tbDel.Text = "Löschen"
        '
        'tbSep1
        '
        Me.tbSep1.Name = "tbSep1"
        Me.tbSep1.Size = New System.Drawing.Size(6, 25)
        '
        'tbClose
        '
        Me.tbClose.Image = Global.ITManager.My.Resources.Resources._close
        Me.tbClose.ImageTransparentColor = System.Drawing.Color.Black
        Me.tbClose.Name = "tbClose"
        Me.tbClose.Size = New System.Drawing.Size(76, 22)
        Me.tbClose.Text = "Schliessen"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsDSCount})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 476)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(833, 22)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsDSCount
        '
        Me.tsDSCount.Name = "tsDSCount"
        Me.tsDSCount.Size = New System.Drawing.Size(52, 17)
        Me.tsDSCount.Text = "Anzahl: 0"
        '
        'gridSearch
        '
        Me.gridSearch.AllowUserToAddRows = False
        Me.gridSearch.AllowUserToDeleteRows = False
        Me.gridSearch.AllowUserToOrderColumns = True
        Me.gridSearch.AllowUserToResizeRows = False
        Me.gridSearch.BackgroundColor = System.Drawing.Color.White
        Me.gridSearch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.gridSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSearch.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.gridSearch.EnableHeadersVisualStyles = False
        Me.gridSearch.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridSearch.Location = New System.Drawing.Point(0, 25)
        Me.gridSearch.Name = "gridSearch"
        Me.gridSearch.RowHeadersVisible = False
        Me.gridSearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSearch.Size = New System.Drawing.Size(833, 451)
        Me.gridSearch.TabIndex = 149
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'frmSuche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(833, 498)
        Me.Controls.Add(Me.gridSearch)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSuche"
        Me.Text = "Auswahl Suche"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.gridSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tbAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsDSCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents gridSearch As ITManager.MHGridView
    Friend WithEvents tbSucheText As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsSuche As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tbUebernahme As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
