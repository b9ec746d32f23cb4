''' <summary>
''' Builds an HTML table report from a database table, loads it into the WebBrowser control, and
''' opens a print preview or print dialog once the page has loaded. printHtmlReport joins a header
''' row from writeHTMLHeader with data rows from writeHtmlTable. Both read the column list for
''' module iModul from tsFields, ordered by fsort. writeHtmlTable calls getSQLFields, which also
''' sets cSQLFields, the count its cell loop relies on. Callers set iModul, sModul, sTable, sWSQL
''' and sArt before calling printHtmlReport.
''' </summary>
Public Class frmHtmlReport

    Public iModul As Integer = 0        'Komponente
    Public sModul As String = ""        'Text für Titel und Meldungen 
    Public sWSQL As String = ""         'SQL Where
    Public sTable As String = ""        'Tabelle
    ''' <summary>
    ''' Set only by getSQLFields, so it stays 0 until that runs.
    ''' </summary>
    Private cSQLFields As Integer = 0   'Anzahl der Spalten
    ''' <summary>
    ''' Any value other than "v" or "p" opens no dialog, but the form is still hidden after loading.
    ''' </summary>
    Public sArt As String = "v"         'v view und p drucken

    Function printHtmlReport() As Byte
        'schreibt die Tabelle in das Control und gibt sie aus
        Try
            Dim sHtml As String = "<html><head><title>" & System.Net.WebUtility.HtmlEncode(sModul) & "</title></head><body><font face=Arial size=3>"
            sHtml = sHtml & "<table width=800 border=1 style=border-collapse:collapse;><font face=Arial size=2> "
            sHtml = sHtml & "<tr  bgcolor=silver>"
            sHtml = sHtml & writeHTMLHeader()
            sHtml = sHtml & "</tr>"
            sHtml = sHtml & writeHtmlTable()
            sHtml = sHtml & "</table>"
            sHtml = sHtml & "</font></body></html>"

            'schreibt den HTML Text in das Control
            WebBrowser1.DocumentText = sHtml

            ' The dialog opens later, in DocumentCompleted. Errors inside the helper functions are
            ' logged and give empty strings, so the result is still 1 in that case. 0 comes only
            ' from an exception thrown here.
            Return 1
        Catch ex As Exception
            Return 0
        End Try

    End Function
    Function writeHTMLHeader() As String
        'schreibt den Header der Datentabelle in HTML
        Dim sHeader As String = ""
        Dim sReturn As String = ""
        Try

            Dim sSQL As String = "SELECT  fAlias FROM tsFields WHERE fModul = " & iModul & " order by fsort"
            For Each dtRow As DataRow In getDataRowCollection(sSQL, 0, 0)
                sHeader = sHeader & "<td><font face=Arial size=2>" & System.Net.WebUtility.HtmlEncode(getDBText(dtRow("fAlias"))) & "</td></font>"
            Next
            sReturn = sHeader


        Catch ex As Exception
            errLog(ex.ToString)
        End Try
        Return sReturn
    End Function
    Function writeHtmlTable() As String
        'schreibt die Datenzeilen der Tabelle in HTML
        Dim sReturn As String = ""
        Try

            Dim sHTML As String = ""
            Dim sSQL As String = ""
            Dim sValue As String = ""

            ' sWSQL is appended verbatim, so it must be empty or a complete clause such as "WHERE
            ' ...". getSQLFields runs here, before the loop, which sets cSQLFields for the cell
            ' loop.
            sSQL = "SELECT ID,  " & getSQLFields() & " FROM " & sTable & " " & sWSQL
            For Each dtRow As DataRow In getDataRowCollection(sSQL, 0, 0)

                sHTML = sHTML & "<tr>"

                'Loop durch die Felder
                For iCol As Integer = 0 To cSQLFields - 1
                    ' The +1 skips the ID column at index 0. For fields a and b, the row is ID, a,
                    ' b, and iCol 0 reads a.
                    sValue = System.Net.WebUtility.HtmlEncode(getDBText(dtRow(iCol + 1)))
                    sHTML = sHTML & "<td><font face=Arial size=1>" & sValue & "</td></font>"
                Next
                sHTML = sHTML & "</tr>"
            Next

            sReturn = sHTML

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
        Return sReturn

    End Function
    Function getSQLFields() As String
        'gibt alle Feldnamen zurück
        Dim sReturn As String = ""
        Try
            Dim sTemp As String = ""
            Dim sFields As String = ""
            Dim sSQL As String = ""

            ' Reset so that repeated calls do not keep adding to the count.
            cSQLFields = 0
            sFields = ""
            sSQL = "SELECT fField FROM tsFields WHERE fModul = " & iModul & " order by fsort"
            For Each dtRow As DataRow In getDataRowCollection(sSQL, 0, 0)
                cSQLFields = cSQLFields + 1
                ' sTemp is empty for the first field and ", " afterwards. For example, fields x, y
                ' and z give "x, y, z".
                If cSQLFields > 1 Then sTemp = ", "
                sFields = sFields & sTemp & getDBText(dtRow("fField"))
            Next
            sReturn = sFields
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
        Return sReturn

    End Function

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        'Drucken oder anzeigen nach dem Fertigstellen
        Select Case sArt
            Case "v"
                WebBrowser1.ShowPrintPreviewDialog()
            Case "p"
                WebBrowser1.ShowPrintDialog()
        End Select
        ' Runs after either dialog call and for any value of sArt.
        Me.Visible = False
    End Sub
End Class
