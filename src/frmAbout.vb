Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Application.Info
            Me.Text = "Info " & .Title
            Me.lProduct.Text = .ProductName
            Me.lVersion.Text = "Version " & .Version.ToString
            Me.lCopyright.Text = .Copyright
        End With
    End Sub

    Private Sub cOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cOK.Click
        Me.Close()
    End Sub

End Class
