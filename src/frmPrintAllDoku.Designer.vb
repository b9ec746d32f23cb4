<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintAllDoku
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintAllDoku))
        Me.Cancel = New System.Windows.Forms.Button()
        Me.cOK = New System.Windows.Forms.Button()
        Me.chkDoku = New System.Windows.Forms.CheckBox()
        Me.chkTickets = New System.Windows.Forms.CheckBox()
        Me.chkHardware = New System.Windows.Forms.CheckBox()
        Me.chkSoftware = New System.Windows.Forms.CheckBox()
        Me.chkKontakte = New System.Windows.Forms.CheckBox()
        Me.chkPass = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rptTickets = New FastReport.Report()
        Me.rptPass = New FastReport.Report()
        Me.rptDoku = New FastReport.Report()
        Me.rptSoftware = New FastReport.Report()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkArchiv = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tPDFPasswort = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rptHardware = New FastReport.Report()
        Me.rptKontakte = New FastReport.Report()
        Me.chkAnwender = New System.Windows.Forms.CheckBox()
        Me.rptAnwender = New FastReport.Report()
        Me.rptPassListe = New FastReport.Report()
        Me.chkListe = New System.Windows.Forms.CheckBox()
        CType(Me.rptTickets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptDoku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptSoftware, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptHardware, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptKontakte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptAnwender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptPassListe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel
        '
        Me.Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel.Location = New System.Drawing.Point(366, 343)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(110, 29)
        Me.Cancel.TabIndex = 14
        Me.Cancel.Text = "&Abbruch"
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'cOK
        '
        Me.cOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cOK.Location = New System.Drawing.Point(250, 343)
        Me.cOK.Name = "cOK"
        Me.cOK.Size = New System.Drawing.Size(110, 29)
        Me.cOK.TabIndex = 13
        Me.cOK.Text = "&Starten"
        Me.cOK.UseVisualStyleBackColor = False
        '
        'chkDoku
        '
        Me.chkDoku.AutoSize = True
        Me.chkDoku.Checked = True
        Me.chkDoku.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDoku.Location = New System.Drawing.Point(11, 68)
        Me.chkDoku.Name = "chkDoku"
        Me.chkDoku.Size = New System.Drawing.Size(124, 19)
        Me.chkDoku.TabIndex = 15
        Me.chkDoku.Text = "Dokumentationen"
        Me.chkDoku.UseVisualStyleBackColor = True
        '
        'chkTickets
        '
        Me.chkTickets.AutoSize = True
        Me.chkTickets.Checked = True
        Me.chkTickets.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTickets.Location = New System.Drawing.Point(11, 95)
        Me.chkTickets.Name = "chkTickets"
        Me.chkTickets.Size = New System.Drawing.Size(65, 19)
        Me.chkTickets.TabIndex = 16
        Me.chkTickets.Text = "Tickets"
        Me.chkTickets.UseVisualStyleBackColor = True
        '
        'chkHardware
        '
        Me.chkHardware.AutoSize = True
        Me.chkHardware.Checked = True
        Me.chkHardware.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHardware.Location = New System.Drawing.Point(11, 120)
        Me.chkHardware.Name = "chkHardware"
        Me.chkHardware.Size = New System.Drawing.Size(80, 19)
        Me.chkHardware.TabIndex = 18
        Me.chkHardware.Text = "Hardware"
        Me.chkHardware.UseVisualStyleBackColor = True
        '
        'chkSoftware
        '
        Me.chkSoftware.AutoSize = True
        Me.chkSoftware.Checked = True
        Me.chkSoftware.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSoftware.Location = New System.Drawing.Point(11, 145)
        Me.chkSoftware.Name = "chkSoftware"
        Me.chkSoftware.Size = New System.Drawing.Size(74, 19)
        Me.chkSoftware.TabIndex = 19
        Me.chkSoftware.Text = "Software"
        Me.chkSoftware.UseVisualStyleBackColor = True
        '
        'chkKontakte
        '
        Me.chkKontakte.AutoSize = True
        Me.chkKontakte.Checked = True
        Me.chkKontakte.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkKontakte.Location = New System.Drawing.Point(207, 68)
        Me.chkKontakte.Name = "chkKontakte"
        Me.chkKontakte.Size = New System.Drawing.Size(74, 19)
        Me.chkKontakte.TabIndex = 20
        Me.chkKontakte.Text = "Kontakte"
        Me.chkKontakte.UseVisualStyleBackColor = True
        '
        'chkPass
        '
        Me.chkPass.AutoSize = True
        Me.chkPass.Checked = True
        Me.chkPass.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkPass.Location = New System.Drawing.Point(207, 95)
        Me.chkPass.Name = "chkPass"
        Me.chkPass.Size = New System.Drawing.Size(270, 19)
        Me.chkPass.TabIndex = 21
        Me.chkPass.Text = "Sicherheitseinträge (Passwörter im Klartext!)"
        Me.chkPass.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Location = New System.Drawing.Point(12, 175)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(469, 1)
        Me.Panel1.TabIndex = 22
        '
        'rptTickets
        '
        Me.rptTickets.ReportResourceString = resources.GetString("rptTickets.ReportResourceString")
        '
        'rptPass
        '
        Me.rptPass.ReportResourceString = resources.GetString("rptPass.ReportResourceString")
        '
        'rptDoku
        '
        Me.rptDoku.ReportResourceString = resources.GetString("rptDoku.ReportResourceString")
        '
        'rptSoftware
        '
        Me.rptSoftware.ReportResourceString = resources.GetString("rptSoftware.ReportResourceString")
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(1, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(490, 58)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Wählen Sie die Optionen für die Ausgabe in die PDF-Dateien. "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkArchiv
        '
        Me.chkArchiv.AutoSize = True
        Me.chkArchiv.Location = New System.Drawing.Point(13, 183)
        Me.chkArchiv.Name = "chkArchiv"
        Me.chkArchiv.Size = New System.Drawing.Size(202, 19)
        Me.chkArchiv.TabIndex = 24
        Me.chkArchiv.TabStop = False
        Me.chkArchiv.Text = "Einträge im Archiv mit ausgeben"
        Me.chkArchiv.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 269)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(205, 15)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "PDF-Dateien mit Passwort schützen"
        '
        'tPDFPasswort
        '
        Me.tPDFPasswort.Location = New System.Drawing.Point(4, 287)
        Me.tPDFPasswort.Name = "tPDFPasswort"
        Me.tPDFPasswort.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tPDFPasswort.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tPDFPasswort.Size = New System.Drawing.Size(202, 21)
        Me.tPDFPasswort.TabIndex = 26
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Location = New System.Drawing.Point(4, 331)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(469, 1)
        Me.Panel2.TabIndex = 27
        '
        'rptHardware
        '
        Me.rptHardware.ReportResourceString = resources.GetString("rptHardware.ReportResourceString")
        '
        'rptKontakte
        '
        Me.rptKontakte.ReportResourceString = resources.GetString("rptKontakte.ReportResourceString")
        '
        'chkAnwender
        '
        Me.chkAnwender.AutoSize = True
        Me.chkAnwender.Checked = True
        Me.chkAnwender.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAnwender.Location = New System.Drawing.Point(207, 120)
        Me.chkAnwender.Name = "chkAnwender"
        Me.chkAnwender.Size = New System.Drawing.Size(81, 19)
        Me.chkAnwender.TabIndex = 28
        Me.chkAnwender.Text = "Anwender"
        Me.chkAnwender.UseVisualStyleBackColor = True
        '
        'rptAnwender
        '
        Me.rptAnwender.ReportResourceString = resources.GetString("rptAnwender.ReportResourceString")
        '
        'rptPassListe
        '
        Me.rptPassListe.ReportResourceString = resources.GetString("rptPassListe.ReportResourceString")
        '
        'chkListe
        '
        Me.chkListe.AutoSize = True
        Me.chkListe.Location = New System.Drawing.Point(12, 208)
        Me.chkListe.Name = "chkListe"
        Me.chkListe.Size = New System.Drawing.Size(220, 19)
        Me.chkListe.TabIndex = 29
        Me.chkListe.TabStop = False
        Me.chkListe.Text = "Als Liste ausgeben (wenn möglich)"
        Me.chkListe.UseVisualStyleBackColor = True
        '
        'frmPrintAllDoku
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(488, 384)
        Me.Controls.Add(Me.chkListe)
        Me.Controls.Add(Me.chkAnwender)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tPDFPasswort)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkArchiv)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.chkPass)
        Me.Controls.Add(Me.chkKontakte)
        Me.Controls.Add(Me.chkSoftware)
        Me.Controls.Add(Me.chkHardware)
        Me.Controls.Add(Me.chkTickets)
        Me.Controls.Add(Me.chkDoku)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.cOK)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPrintAllDoku"
        Me.Text = "Dokumentation in PDF ausgeben..."
        CType(Me.rptTickets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptDoku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptSoftware, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptHardware, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptKontakte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptAnwender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptPassListe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents cOK As System.Windows.Forms.Button
    Friend WithEvents chkDoku As System.Windows.Forms.CheckBox
    Friend WithEvents chkTickets As System.Windows.Forms.CheckBox
    Friend WithEvents chkHardware As System.Windows.Forms.CheckBox
    Friend WithEvents chkSoftware As System.Windows.Forms.CheckBox
    Friend WithEvents chkKontakte As System.Windows.Forms.CheckBox
    Friend WithEvents chkPass As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rptTickets As FastReport.Report
    Public WithEvents rptPass As FastReport.Report
    Public WithEvents rptDoku As FastReport.Report
    Public WithEvents rptSoftware As FastReport.Report
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkArchiv As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tPDFPasswort As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents rptHardware As FastReport.Report
    Public WithEvents rptKontakte As FastReport.Report
    Friend WithEvents chkAnwender As System.Windows.Forms.CheckBox
    Friend WithEvents rptAnwender As FastReport.Report
    Public WithEvents rptPassListe As FastReport.Report
    Friend WithEvents chkListe As System.Windows.Forms.CheckBox
End Class
