Public Class frmSQL

    Private Sub c2Excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c2Excel.Click
        Call ExportGrid2Excel(Me.gridSQL, "Abfrage")
    End Sub


    Private Sub cRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cRun.Click
        Dim szSQL As String
        Dim szFilter As String

        szSQL = Me.tSQL.Text
        'Sicherstellen das keiner in der Datenbank rummurxt
        szFilter = "#" & Now.Year & "-" & Now.Month & "-" & Now.Day & "#"
        If szSQL.Length > 0 Then
            szSQL = szSQL.ToLower
            szSQL = szSQL.Replace("update", "")
            szSQL = szSQL.Replace("delete", "")
            szSQL = szSQL.Replace("drop", "")
            szSQL = szSQL & " where fDate1 >= " & szFilter
            Call gridSQL.FillGrid(szSQL, "dummy", 5000)
        End If
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim szFilter As String
        Dim szSQL As String
        Dim dYesterday As Date = Now.AddDays(-1)
        szFilter = "#" & dYesterday.Year & "-" & dYesterday.Month & "-" & dYesterday.Day & "#"
        szSQL = "Select * from tTickets where fDate1 >= " & szFilter

        Me.gridSQL.FillGrid(szSQL, "dummy", 5000)
    End Sub
End Class
