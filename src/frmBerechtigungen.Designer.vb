<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBerechtigungen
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
        Me.lBereich = New System.Windows.Forms.Label()
        Me.tBereich = New System.Windows.Forms.ComboBox()
        Me.lZugriffsdatum = New System.Windows.Forms.Label()
        Me.dZugriffsdatum = New ITManager.MHDatePicker()
        Me.lAnwender = New System.Windows.Forms.Label()
        Me.tAnwender = New System.Windows.Forms.TextBox()
        Me.cAnwender = New System.Windows.Forms.Button()
        Me.lMemo = New System.Windows.Forms.Label()
        Me.tMemo = New ITManager.MHRichtextBox()
        Me.tpIndividual = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsID = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tbCloseSave = New System.Windows.Forms.ToolStripButton()
        Me.tbSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbClose = New System.Windows.Forms.ToolStripButton()
        Me.Allgemein.SuspendLayout()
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
        Me.Allgemein.Controls.Add(Me.lBereich)
        Me.Allgemein.Controls.Add(Me.tBereich)
        Me.Allgemein.Controls.Add(Me.lZugriffsdatum)
        Me.Allgemein.Controls.Add(Me.dZugriffsdatum)
        Me.Allgemein.Controls.Add(Me.lAnwender)
        Me.Allgemein.Controls.Add(Me.tAnwender)
        Me.Allgemein.Controls.Add(Me.cAnwender)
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
        'lBereich
        '
        Me.lBereich.AutoSize = True
        Me.lBereich.Location = New System.Drawing.Point(12, 36)
        Me.lBereich.Name = "lBereich"
        Me.lBereich.Text = "Zugriffsart"
        '
        'tBereich
        '
        Me.tBereich.Location = New System.Drawing.Point(160, 33)
        Me.tBereich.Name = "tBereich"
        Me.tBereich.Size = New System.Drawing.Size(271, 23)
        Me.tBereich.TabIndex = 2
        Me.tBereich.Tag = "tfBereich"
        '
        'lZugriffsdatum
        '
        Me.lZugriffsdatum.AutoSize = True
        Me.lZugriffsdatum.Location = New System.Drawing.Point(12, 63)
        Me.lZugriffsdatum.Name = "lZugriffsdatum"
        Me.lZugriffsdatum.Text = "Zugriffsdatum"
        '
        'dZugriffsdatum
        '
        Me.dZugriffsdatum.Location = New System.Drawing.Point(160, 60)
        Me.dZugriffsdatum.Name = "dZugriffsdatum"
        Me.dZugriffsdatum.Size = New System.Drawing.Size(150, 21)
        Me.dZugriffsdatum.TabIndex = 3
        Me.dZugriffsdatum.Tag = "dfZugriffsdatum"
        '
        'lAnwender
        '
        Me.lAnwender.AutoSize = True
        Me.lAnwender.Location = New System.Drawing.Point(12, 90)
        Me.lAnwender.Name = "lAnwender"
        Me.lAnwender.Text = "Anwender"
        '
        'tAnwender
        '
        Me.tAnwender.Location = New System.Drawing.Point(160, 87)
        Me.tAnwender.Name = "tAnwender"
        Me.tAnwender.Size = New System.Drawing.Size(271, 21)
        Me.tAnwender.TabIndex = 4
        Me.tAnwender.Tag = "tfAnwender"
        '
        'cAnwender
        '
        Me.cAnwender.Location = New System.Drawing.Point(437, 86)
        Me.cAnwender.Name = "cAnwender"
        Me.cAnwender.Size = New System.Drawing.Size(25, 23)
        Me.cAnwender.TabIndex = 5
        Me.cAnwender.Text = "..."
        '
        'lMemo
        '
        Me.lMemo.AutoSize = True
        Me.lMemo.Location = New System.Drawing.Point(12, 117)
        Me.lMemo.Name = "lMemo"
        Me.lMemo.Text = "Memo"
        '
        'tMemo
        '
        Me.tMemo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tMemo.Location = New System.Drawing.Point(160, 114)
        Me.tMemo.Name = "tMemo"
        Me.tMemo.Size = New System.Drawing.Size(581, 241)
        Me.tMemo.TabIndex = 6
        Me.tMemo.Tag = "rfMemo"
        '
        'tpIndividual
        '
        Me.tpIndividual.AutoScroll = True
        Me.tpIndividual.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tpIndividual.Name = "tpIndividual"
        Me.tpIndividual.Text = "Individuelle Felder"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Allgemein)
        Me.TabControl1.Controls.Add(Me.tpIndividual)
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
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbCloseSave, Me.tbSave, Me.ToolStripSeparator1, Me.tbClose})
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
        'frmBerechtigungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 437)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Name = "frmBerechtigungen"
        Me.ShowIcon = False
        Me.Text = "Zugriff"
        Me.Allgemein.ResumeLayout(False)
        Me.Allgemein.PerformLayout()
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
    Friend WithEvents lBereich As System.Windows.Forms.Label
    Friend WithEvents tBereich As System.Windows.Forms.ComboBox
    Friend WithEvents lZugriffsdatum As System.Windows.Forms.Label
    Friend WithEvents dZugriffsdatum As ITManager.MHDatePicker
    Friend WithEvents lAnwender As System.Windows.Forms.Label
    Friend WithEvents tAnwender As System.Windows.Forms.TextBox
    Friend WithEvents cAnwender As System.Windows.Forms.Button
    Friend WithEvents lMemo As System.Windows.Forms.Label
    Friend WithEvents tMemo As ITManager.MHRichtextBox
    Friend WithEvents tpIndividual As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsID As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tbCloseSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbClose As System.Windows.Forms.ToolStripButton
End Class
