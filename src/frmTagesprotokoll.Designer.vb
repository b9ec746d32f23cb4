<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTagesprotokoll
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTagesprotokoll))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.c2Excel = New System.Windows.Forms.Button()
        Me.chkTickets = New System.Windows.Forms.CheckBox()
        Me.chkDoku = New System.Windows.Forms.CheckBox()
        Me.chkDetail = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cRun = New System.Windows.Forms.Button()
        Me.butGrid2Clipboard = New System.Windows.Forms.Button()
        Me.tDateE = New ITManager.MHDatePicker()
        Me.tDateA = New ITManager.MHDatePicker()
        Me.gridSQL = New ITManager.MHGridView()
        CType(Me.gridSQL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 486)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(979, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'c2Excel
        '
        Me.c2Excel.Image = My.Resources.Resources._excel16
        Me.c2Excel.Location = New System.Drawing.Point(12, 160)
        Me.c2Excel.Name = "c2Excel"
        Me.c2Excel.Size = New System.Drawing.Size(196, 29)
        Me.c2Excel.TabIndex = 7
        Me.c2Excel.Text = "Ausgabe nach Excel..."
        Me.c2Excel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.c2Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.c2Excel.UseVisualStyleBackColor = True
        '
        'chkTickets
        '
        Me.chkTickets.AutoSize = True
        Me.chkTickets.Location = New System.Drawing.Point(25, 12)
        Me.chkTickets.Name = "chkTickets"
        Me.chkTickets.Size = New System.Drawing.Size(65, 19)
        Me.chkTickets.TabIndex = 8
        Me.chkTickets.Text = "Tickets"
        Me.chkTickets.UseVisualStyleBackColor = True
        '
        'chkDoku
        '
        Me.chkDoku.AutoSize = True
        Me.chkDoku.Location = New System.Drawing.Point(25, 42)
        Me.chkDoku.Name = "chkDoku"
        Me.chkDoku.Size = New System.Drawing.Size(110, 19)
        Me.chkDoku.TabIndex = 9
        Me.chkDoku.Text = "Dokumentation"
        Me.chkDoku.UseVisualStyleBackColor = True
        '
        'chkDetail
        '
        Me.chkDetail.AutoSize = True
        Me.chkDetail.Location = New System.Drawing.Point(168, 12)
        Me.chkDetail.Name = "chkDetail"
        Me.chkDetail.Size = New System.Drawing.Size(133, 19)
        Me.chkDetail.TabIndex = 10
        Me.chkDetail.Text = "Detailierte Ausgabe"
        Me.chkDetail.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(165, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 15)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "von"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(165, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 15)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "bis"
        '
        'cRun
        '
        Me.cRun.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cRun.ForeColor = System.Drawing.Color.Blue
        Me.cRun.Image = My.Resources.Resources.db
        Me.cRun.Location = New System.Drawing.Point(355, 8)
        Me.cRun.Name = "cRun"
        Me.cRun.Size = New System.Drawing.Size(119, 81)
        Me.cRun.TabIndex = 15
        Me.cRun.Text = "Abfrage starten..."
        Me.cRun.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cRun.UseVisualStyleBackColor = True
        '
        'butGrid2Clipboard
        '
        Me.butGrid2Clipboard.Image = My.Resources.Resources._paste16
        Me.butGrid2Clipboard.Location = New System.Drawing.Point(214, 160)
        Me.butGrid2Clipboard.Name = "butGrid2Clipboard"
        Me.butGrid2Clipboard.Size = New System.Drawing.Size(260, 29)
        Me.butGrid2Clipboard.TabIndex = 16
        Me.butGrid2Clipboard.Text = "Ausgabe in die Zwischenablage"
        Me.butGrid2Clipboard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butGrid2Clipboard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.butGrid2Clipboard.UseVisualStyleBackColor = True
        '
        'tDateE
        '
        Me.tDateE.CustomFormat = " "
        Me.tDateE.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.tDateE.Location = New System.Drawing.Point(193, 65)
        Me.tDateE.Name = "tDateE"
        Me.tDateE.Size = New System.Drawing.Size(147, 21)
        Me.tDateE.TabIndex = 13
        Me.tDateE.Value = New Date(CType(0, Long))
        '
        'tDateA
        '
        Me.tDateA.CustomFormat = " "
        Me.tDateA.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.tDateA.Location = New System.Drawing.Point(193, 38)
        Me.tDateA.Name = "tDateA"
        Me.tDateA.Size = New System.Drawing.Size(147, 21)
        Me.tDateA.TabIndex = 11
        Me.tDateA.Value = New Date(CType(0, Long))
        '
        'gridSQL
        '
        Me.gridSQL.AllowUserToAddRows = False
        Me.gridSQL.AllowUserToDeleteRows = False
        Me.gridSQL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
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
        Me.gridSQL.Location = New System.Drawing.Point(0, 195)
        Me.gridSQL.Name = "gridSQL"
        Me.gridSQL.RowHeadersVisible = False
        Me.gridSQL.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSQL.Size = New System.Drawing.Size(979, 284)
        Me.gridSQL.SQL = ""
        Me.gridSQL.TabIndex = 6
        '
        'frmTagesprotokoll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(979, 508)
        Me.Controls.Add(Me.butGrid2Clipboard)
        Me.Controls.Add(Me.cRun)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tDateE)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tDateA)
        Me.Controls.Add(Me.chkDetail)
        Me.Controls.Add(Me.chkTickets)
        Me.Controls.Add(Me.chkDoku)
        Me.Controls.Add(Me.c2Excel)
        Me.Controls.Add(Me.gridSQL)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTagesprotokoll"
        Me.Text = "Tagesprotokoll"
        CType(Me.gridSQL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents c2Excel As System.Windows.Forms.Button
    Friend WithEvents gridSQL As MHGridView
    Friend WithEvents chkTickets As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoku As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetail As System.Windows.Forms.CheckBox
    Friend WithEvents tDateA As MHDatePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tDateE As MHDatePicker
    Friend WithEvents cRun As System.Windows.Forms.Button
    Friend WithEvents butGrid2Clipboard As System.Windows.Forms.Button
End Class
