Imports System.Text.RegularExpressions

Public Class frmSQL

    Private Sub c2Excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c2Excel.Click
        Call ExportGrid2Excel(Me.gridSQL, "Abfrage")
    End Sub


    Private Sub cRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cRun.Click
        Dim szSQL As String
        Dim szFilter As String
        Dim szCheck As String
        Dim szRest As String

        szSQL = Me.tSQL.Text
        'Sicherstellen das keiner in der Datenbank rummurxt: nur eine einzelne Abfrage, select ohne into
        szFilter = "#" & Now.Year & "-" & Now.Month & "-" & Now.Day & "#"
        ' An empty text runs nothing and shows no message.
        If szSQL.Length > 0 Then
            ' Geprüft wird der Text ohne seine Zeichenketten.
            szCheck = Regex.Replace(szSQL, "'[^']*'|""[^""]*""", "''")
            ' The text must start with select, hold no semicolon, and contain into nowhere as a
            ' whole word.
            If Not Regex.IsMatch(szCheck, "^\s*select\b[^;]*$", RegexOptions.IgnoreCase) OrElse Regex.IsMatch(szCheck, "\binto\b", RegexOptions.IgnoreCase) Then
                MessageBox.Show("Es sind nur Abfragen (select) erlaubt.", sApp, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' Die Einschränkung auf heute steht vor group by und order by, eine eigene Bedingung
            ' des Anwenders kommt mit and dazu.
            szRest = Regex.Match(szSQL, "\s(group|order)\s+by\s.*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline).Value
            szSQL = szSQL.Substring(0, szSQL.Length - szRest.Length)
            Dim mWhere As Match = Regex.Match(szSQL, "\swhere\s", RegexOptions.IgnoreCase)
            If mWhere.Success Then
                ' The user's condition is put in parentheses so that an or inside it stays bound
                ' by the date, e.g. where a=1 or b=2 becomes where fDate1 >= szFilter and (a=1 or
                ' b=2).
                szSQL = szSQL.Insert(mWhere.Index + mWhere.Length, "fDate1 >= " & szFilter & " and (") & ")"
            Else
                szSQL = szSQL & " where fDate1 >= " & szFilter
            End If
            Call gridSQL.FillGrid(szSQL & szRest, "dummy", 5000)
        End If
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim szFilter As String
        Dim szSQL As String
        ' Unlike the typed query, this fixed query starts at yesterday rather than today.
        Dim dYesterday As Date = Now.AddDays(-1)
        szFilter = "#" & dYesterday.Year & "-" & dYesterday.Month & "-" & dYesterday.Day & "#"
        szSQL = "Select * from tTickets where fDate1 >= " & szFilter

        Me.gridSQL.FillGrid(szSQL, "dummy", 5000)
    End Sub
End Class
