Public Class frmDebug

    'die von errLog gesammelten Fehlermeldungen laufend anzeigen
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick, MyBase.Load
        If tErr.Text <> sErr Then
            tErr.Text = sErr
        End If
    End Sub

End Class
