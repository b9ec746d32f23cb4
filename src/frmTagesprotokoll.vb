' Queries ticket and documentation entries changed within a chosen date range, shows them in
' gridSQL, and exports that grid to Excel or to the clipboard as plain text. On load, both dates
' are set to today and the ticket and detail options are checked. The run handler builds the SQL
' from the checkboxes and fills the grid. Both export handlers read whatever the grid last
' received, and the clipboard text adapts to whether the detail columns were queried.
Option Explicit On

Public Class frmTagesprotokoll
    Private Sub frmTagesprotokoll_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        tDateA.Value = Now.Date : tDateE.Value = Now.Date
        chkTickets.Checked = True
        chkDetail.Checked = True

    End Sub

    Private Sub cRun_Click(sender As System.Object, e As System.EventArgs) Handles cRun.Click
        Dim sqlTickets As String
        Dim sqlDoku As String
        Dim SQL As String
        Dim dateSt As String
        Dim dateEn As String

        Try

            sqlTickets = "" : sqlDoku = ""
            ' The dates become #year-month-day# literals, and the end date gets 23:59, so a range
            ' that starts and ends on the same day still covers that whole day.
            dateSt = "#" & tDateA.Value.Year & "-" & tDateA.Value.Month & "-" & tDateA.Value.Day & "#"
            dateEn = "#" & tDateE.Value.Year & "-" & tDateE.Value.Month & "-" & tDateE.Value.Day & " 23:59#"

            'Tickets
            If chkTickets.Checked Then
                sqlTickets = "select "

                ' Detail mode adds four leading columns here, and the documentation branch adds
                ' the same four, so both selects keep equal column counts and can be joined by
                ' union.
                If chkDetail.Checked Then sqlTickets = sqlTickets & "  fDate1 as [Geändert], id as [ID], 'Ticket' as Modul, fStatus as [Status], "

                sqlTickets = sqlTickets & " fSubject as Betreff, fNetBIOSName as Computer, fAnforderung as Anwender, fSoftware as Software  "
                sqlTickets = sqlTickets & " from tTickets "
                sqlTickets = sqlTickets & " where fDate1 between   " & dateSt & " and " & dateEn & ""

            End If

            If chkDoku.Checked Then
                sqlDoku = "select "
                If chkDetail.Checked Then
                    sqlDoku = sqlDoku & " fDate1 as [Geändert], id as [ID],'Doku' as Modul, 'k. A.' as [Status], "
                End If
                sqlDoku = sqlDoku & " fSubject as Betreff, '' as Computer, '' as Anwender, '' as Software "
                sqlDoku = sqlDoku & " from tDokumentation "
                sqlDoku = sqlDoku & " where fDate1 between   " & dateSt & " and " & dateEn & ""

            End If


            SQL = ""
            If chkTickets.Checked Then SQL = sqlTickets
            ' With one box checked, SQL is that part alone; with neither checked, it stays empty
            ' and only the order clause follows.
            If chkDoku.Checked Then SQL = sqlDoku

            If chkTickets.Checked And chkDoku.Checked Then
                SQL = sqlTickets & " union " & sqlDoku
            End If

            ' Ordering by position 1 sorts by Geändert in detail mode and by Betreff otherwise.
            SQL = SQL & " order by 1 asc "

            gridSQL.FillGrid(SQL, "dummy", 5001)


        Catch ex As Exception
            errLog(ex.ToString)
        End Try


    End Sub


    Private Sub c2Excel_Click(sender As System.Object, e As System.EventArgs) Handles c2Excel.Click
        ExportGrid2Excel(gridSQL, "Protokoll")
    End Sub


    Private Sub butGrid2Clipboard_Click(sender As System.Object, e As System.EventArgs) Handles butGrid2Clipboard.Click
        Dim c As Int32 = 0
        Dim texti As String = ""
        Try
            For Each row As DataGridViewRow In gridSQL.Rows
                c += 1
                ' Geändert, Status and ID come only with the detailed query.
                If gridSQL.Columns.Contains("ID") Then
                    texti += Date.Parse(row.Cells("Geändert").Value).Date & Space(1) & row.Cells("Betreff").Value & vbCrLf
                    texti += "Status: " & row.Cells("Status").Value & " ID: " & row.Cells("ID").Value & vbCrLf
                Else
                    texti += row.Cells("Betreff").Value & vbCrLf
                End If
                ' Computer and Anwender are empty strings for documentation rows, so those rows
                ' get a blank label line.
                texti += "Computer/Anwender: " & row.Cells("Computer").Value & Space(1) & row.Cells("Anwender").Value & vbCrLf
                If row.Cells("Software").Value.ToString.Length > 0 Then texti += "Software: " & row.Cells("Software").Value & vbCrLf
                ' Separators go only between entries: c counts the rows processed, so with 3 rows
                ' a separator follows rows 1 and 2 but not row 3.
                If c < gridSQL.RowCount Then texti &= "---------------------------------------------------------------------------------------------------------------------------------------" & vbCrLf

            Next

            Clipboard.SetText(texti)

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub
End Class
