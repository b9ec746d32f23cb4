<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lProduct = New System.Windows.Forms.Label()
        Me.lVersion = New System.Windows.Forms.Label()
        Me.lCopyright = New System.Windows.Forms.Label()
        Me.cOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lProduct
        '
        Me.lProduct.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lProduct.Location = New System.Drawing.Point(12, 12)
        Me.lProduct.Name = "lProduct"
        Me.lProduct.Size = New System.Drawing.Size(300, 23)
        '
        'lVersion
        '
        Me.lVersion.Location = New System.Drawing.Point(12, 42)
        Me.lVersion.Name = "lVersion"
        Me.lVersion.Size = New System.Drawing.Size(300, 20)
        '
        'lCopyright
        '
        Me.lCopyright.Location = New System.Drawing.Point(12, 66)
        Me.lCopyright.Name = "lCopyright"
        Me.lCopyright.Size = New System.Drawing.Size(300, 20)
        '
        'cOK
        '
        Me.cOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cOK.Location = New System.Drawing.Point(237, 96)
        Me.cOK.Name = "cOK"
        Me.cOK.Size = New System.Drawing.Size(75, 23)
        Me.cOK.TabIndex = 0
        Me.cOK.Text = "OK"
        '
        'frmAbout
        '
        Me.AcceptButton = Me.cOK
        Me.ClientSize = New System.Drawing.Size(324, 131)
        Me.Controls.Add(Me.cOK)
        Me.Controls.Add(Me.lCopyright)
        Me.Controls.Add(Me.lVersion)
        Me.Controls.Add(Me.lProduct)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lProduct As System.Windows.Forms.Label
    Friend WithEvents lVersion As System.Windows.Forms.Label
    Friend WithEvents lCopyright As System.Windows.Forms.Label
    Friend WithEvents cOK As System.Windows.Forms.Button
End Class
