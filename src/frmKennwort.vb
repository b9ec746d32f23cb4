''' <summary>
''' Focuses tPass when the form loads, and makes Enter pressed in tPass act as a click on cOK.
''' </summary>
Public Class frmKennwort

    Private Sub frmKennwort_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.tPass.Select()
    End Sub

    Private Sub tPass_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tPass.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' PerformClick raises cOK's Click event, so Enter runs the same handler as a mouse
                ' click.
                Me.cOK.PerformClick()
        End Select
    End Sub

End Class
