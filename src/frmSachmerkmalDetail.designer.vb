<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSachmerkmalDetail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSachmerkmalDetail))
        Me.cCancel = New System.Windows.Forms.Button()
        Me.cOK = New System.Windows.Forms.Button()
        Me.tSubject = New System.Windows.Forms.TextBox()
        Me.lBetreff = New System.Windows.Forms.Label()
        Me.tTyp = New System.Windows.Forms.ComboBox()
        Me.lTyp = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cCancel
        '
        Me.cCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cCancel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cCancel.Location = New System.Drawing.Point(282, 124)
        Me.cCancel.Name = "cCancel"
        Me.cCancel.Size = New System.Drawing.Size(85, 23)
        Me.cCancel.TabIndex = 10
        Me.cCancel.Text = "Abbrechen"
        Me.cCancel.UseVisualStyleBackColor = False
        '
        'cOK
        '
        Me.cOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cOK.Location = New System.Drawing.Point(191, 124)
        Me.cOK.Name = "cOK"
        Me.cOK.Size = New System.Drawing.Size(85, 23)
        Me.cOK.TabIndex = 9
        Me.cOK.Text = "&OK"
        Me.cOK.UseVisualStyleBackColor = False
        '
        'tSubject
        '
        Me.tSubject.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tSubject.Location = New System.Drawing.Point(123, 12)
        Me.tSubject.Multiline = True
        Me.tSubject.Name = "tSubject"
        Me.tSubject.Size = New System.Drawing.Size(244, 55)
        Me.tSubject.TabIndex = 240
        Me.tSubject.Tag = ""
        '
        'lBetreff
        '
        Me.lBetreff.AutoSize = True
        Me.lBetreff.BackColor = System.Drawing.Color.Transparent
        Me.lBetreff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBetreff.Location = New System.Drawing.Point(6, 15)
        Me.lBetreff.Name = "lBetreff"
        Me.lBetreff.Size = New System.Drawing.Size(84, 15)
        Me.lBetreff.TabIndex = 243
        Me.lBetreff.Text = "Beschreibung"
        '
        'tTyp
        '
        Me.tTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tTyp.FormattingEnabled = True
        Me.tTyp.Location = New System.Drawing.Point(123, 73)
        Me.tTyp.MaxDropDownItems = 10
        Me.tTyp.Name = "tTyp"
        Me.tTyp.Size = New System.Drawing.Size(121, 21)
        Me.tTyp.TabIndex = 244
        '
        'lTyp
        '
        Me.lTyp.AutoSize = True
        Me.lTyp.BackColor = System.Drawing.Color.Transparent
        Me.lTyp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTyp.Location = New System.Drawing.Point(7, 75)
        Me.lTyp.Name = "lTyp"
        Me.lTyp.Size = New System.Drawing.Size(26, 15)
        Me.lTyp.TabIndex = 245
        Me.lTyp.Text = "Typ"
        Me.lTyp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSachmerkmalDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(373, 159)
        Me.Controls.Add(Me.lTyp)
        Me.Controls.Add(Me.tTyp)
        Me.Controls.Add(Me.tSubject)
        Me.Controls.Add(Me.lBetreff)
        Me.Controls.Add(Me.cCancel)
        Me.Controls.Add(Me.cOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSachmerkmalDetail"
        Me.Text = "Individuelles Feld"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cCancel As System.Windows.Forms.Button
    Friend WithEvents cOK As System.Windows.Forms.Button
    Friend WithEvents tSubject As System.Windows.Forms.TextBox
    Friend WithEvents lBetreff As System.Windows.Forms.Label
    Friend WithEvents tTyp As System.Windows.Forms.ComboBox
    Friend WithEvents lTyp As System.Windows.Forms.Label
End Class
