Public Class frmSucheEdit

    Private Sub frmAbteilung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call posForm(Me, 0)            'Abmessungen der aufgerufenen Maske prüfen
        Catch ex As Exception
            ' A failure in posForm is only shown to the user, so the form still loads.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub frmAbteilung_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Passes the current window state along with the form.
            Call posFormSave(Me, Me.WindowState)
        Catch
            ' Errors are only logged here, and e.Cancel is never set, so closing goes ahead.
            errLog(Err.Description)
        End Try

    End Sub

End Class
