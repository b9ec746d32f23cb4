<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicence
    Inherits System.Windows.Forms.Form

    'Form-Überschreibungen bereinigen die Komponentenliste.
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
        Me.components = New System.ComponentModel.Container
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.tLizenz = New System.Windows.Forms.TextBox
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cImportantInfo = New System.Windows.Forms.Button
        Me.wb = New System.Windows.Forms.WebBrowser
        Me.rb4 = New System.Windows.Forms.RadioButton
        Me.rb3 = New System.Windows.Forms.RadioButton
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lLizenzAnzahl = New System.Windows.Forms.Label
        Me.lCompany = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'tLizenz
        '
        Me.tLizenz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tLizenz.Location = New System.Drawing.Point(237, 84)
        Me.tLizenz.Multiline = True
        Me.tLizenz.Name = "tLizenz"
        Me.tLizenz.Size = New System.Drawing.Size(73, 24)
        Me.tLizenz.TabIndex = 14
        Me.tLizenz.Visible = False
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb1.Location = New System.Drawing.Point(17, 61)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(204, 17)
        Me.rb1.TabIndex = 15
        Me.rb1.TabStop = True
        Me.rb1.Text = "Lizenzdatei vom Hersteller installieren"
        Me.ToolTip1.SetToolTip(Me.rb1, "Lizenzdatei installieren. Hier wird die Lizenzdatei, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "die sie vom Hersteller erhalten haben instal" & _
                "liert.")
        Me.rb1.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Enabled = False
        Me.rb2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb2.Location = New System.Drawing.Point(17, 31)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(186, 17)
        Me.rb2.TabIndex = 16
        Me.rb2.TabStop = True
        Me.rb2.Text = "Kostenlose Testversion aktivieren"
        Me.ToolTip1.SetToolTip(Me.rb2, "Kostenlose Testversion aktivieren" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Die übermittelten Daten werden vertraulich behandelt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " " & _
                "und nicht an Dritte weitergegeben. Wir übernehmen keine Haftung für übermittelte" & _
                " Daten.")
        Me.rb2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cImportantInfo)
        Me.GroupBox1.Controls.Add(Me.wb)
        Me.GroupBox1.Controls.Add(Me.rb2)
        Me.GroupBox1.Controls.Add(Me.rb1)
        Me.GroupBox1.Controls.Add(Me.tLizenz)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(15, 62)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(425, 131)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Lizenzoptionen"
        '
        'cImportantInfo
        '
        Me.cImportantInfo.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cImportantInfo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cImportantInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cImportantInfo.Location = New System.Drawing.Point(219, 31)
        Me.cImportantInfo.Name = "cImportantInfo"
        Me.cImportantInfo.Size = New System.Drawing.Size(180, 24)
        Me.cImportantInfo.TabIndex = 20
        Me.cImportantInfo.Text = "Wichtige Information!"
        Me.cImportantInfo.UseVisualStyleBackColor = False
        '
        'wb
        '
        Me.wb.Location = New System.Drawing.Point(6, 84)
        Me.wb.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb.Name = "wb"
        Me.wb.Size = New System.Drawing.Size(215, 24)
        Me.wb.TabIndex = 19
        Me.wb.Visible = False
        '
        'rb4
        '
        Me.rb4.AutoSize = True
        Me.rb4.BackColor = System.Drawing.Color.Transparent
        Me.rb4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb4.Location = New System.Drawing.Point(190, 39)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(250, 17)
        Me.rb4.TabIndex = 20
        Me.rb4.TabStop = True
        Me.rb4.Text = "Lizenzdatei beim Hersteller/Lieferant anfordern"
        Me.ToolTip1.SetToolTip(Me.rb4, "Lizenzdatei beim Hersteller anfordern")
        Me.rb4.UseVisualStyleBackColor = False
        Me.rb4.Visible = False
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.BackColor = System.Drawing.Color.Transparent
        Me.rb3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb3.Location = New System.Drawing.Point(190, 12)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(103, 17)
        Me.rb3.TabIndex = 18
        Me.rb3.TabStop = True
        Me.rb3.Text = "Lizenz erwerben"
        Me.ToolTip1.SetToolTip(Me.rb3, "Hier kann eine Lizenz per e-Mail " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "oder durch Ausdrucken angefordert werden.")
        Me.rb3.UseVisualStyleBackColor = False
        Me.rb3.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(15, 199)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(112, 28)
        Me.cmdCancel.TabIndex = 21
        Me.cmdCancel.Text = "Abbrechen"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(328, 198)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(112, 28)
        Me.cmdOK.TabIndex = 20
        Me.cmdOK.Text = "Weiter"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Information"
        '
        'lLizenzAnzahl
        '
        Me.lLizenzAnzahl.AutoSize = True
        Me.lLizenzAnzahl.BackColor = System.Drawing.Color.Transparent
        Me.lLizenzAnzahl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLizenzAnzahl.ForeColor = System.Drawing.Color.Blue
        Me.lLizenzAnzahl.Location = New System.Drawing.Point(12, 9)
        Me.lLizenzAnzahl.Name = "lLizenzAnzahl"
        Me.lLizenzAnzahl.Size = New System.Drawing.Size(129, 16)
        Me.lLizenzAnzahl.TabIndex = 23
        Me.lLizenzAnzahl.Text = "Anzahl Lizenzen: 0"
        '
        'lCompany
        '
        Me.lCompany.AutoSize = True
        Me.lCompany.BackColor = System.Drawing.Color.Transparent
        Me.lCompany.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCompany.ForeColor = System.Drawing.Color.Blue
        Me.lCompany.Location = New System.Drawing.Point(12, 34)
        Me.lCompany.Name = "lCompany"
        Me.lCompany.Size = New System.Drawing.Size(99, 16)
        Me.lCompany.TabIndex = 24
        Me.lCompany.Text = "Lizenziert für:"
        '
        'frmLicence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(459, 238)
        Me.ControlBox = False
        Me.Controls.Add(Me.rb4)
        Me.Controls.Add(Me.lCompany)
        Me.Controls.Add(Me.lLizenzAnzahl)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.rb3)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmLicence"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lizenzverwaltung"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tLizenz As System.Windows.Forms.TextBox
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lLizenzAnzahl As System.Windows.Forms.Label
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents wb As System.Windows.Forms.WebBrowser
    Friend WithEvents lCompany As System.Windows.Forms.Label
    Friend WithEvents cImportantInfo As System.Windows.Forms.Button
End Class
