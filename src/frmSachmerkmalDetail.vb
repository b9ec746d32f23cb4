''' <summary>
''' Detail form that, on load, hands itself to posForm and then fills the type list; on closing it
''' hands itself and its window state to posFormSave.
''' </summary>
Public Class frmSachmerkmalDetail
  Public iID As Integer = 0

    Private Sub FormLoad(sender As Object, e As System.EventArgs) Handles MyBase.Load
        posForm(Me, 1)
        loadDefaults()
    End Sub

    Private Sub Form_Closing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        posFormSave(Me, Me.WindowState)
    End Sub

    ''' <summary>
    ''' Setzt die Formular-Defaults
    ''' </summary>
    Sub loadDefaults()
        Try
            ' Items are appended in a fixed order, so positions run from Textbox at 0 to
            ' Internetadresse at 9; a second call would add all ten again.
            With tTyp
                .Items.Add("Textbox")
                .Items.Add("Textbox (Mehrzeilig)")
                .Items.Add("Kategorie")
                .Items.Add("Checkbox")
                .Items.Add("Zahlenfeld")
                .Items.Add("Datum")
                .Items.Add("Dateiauswahl")
                .Items.Add("Verzeichnisauswahl")
                .Items.Add("E-Mail")
                .Items.Add("Internetadresse")
                ' SELECTED INDEX MUSS WEGEN CLIENTZUORDUNG SEIN!!!!
                .SelectedIndex = 0
            End With
        Catch ex As Exception
            ' Any failure is only logged, so the form still opens.
            Call errLog(ex.ToString)
        End Try
    End Sub

End Class
