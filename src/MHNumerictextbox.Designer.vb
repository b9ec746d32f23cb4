Partial Class MHNumerictextbox
    Inherits System.Windows.Forms.TextBox

    Friend WithEvents butAuswahl As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'MHNumerictextbox
        '
        Me.ResumeLayout(False)

    End Sub

End Class
