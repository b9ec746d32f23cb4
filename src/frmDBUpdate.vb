Imports System.IO
Imports System.Data.OleDb

Public Class frmDBUpdate

    Private Sub cStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cStart.Click
        ListView1.Items.Clear()
        DBUpdate()
    End Sub

    Private Sub cClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Legt jede Tabelle und Spalte der Vorlagedatenbank an, die der geoeffneten Datenbank fehlt,
    ''' und schreibt danach die Programmversion in tConfig.
    ''' </summary>
    Public Sub DBUpdate()
        Dim sTemplate As String = Path.Combine(Path.GetTempPath, "mhitmanager_vorlage.mh")
        Dim con As OleDbConnection = Nothing
        Try
            ' The embedded template is copied to a file because the connection string needs a file
            ' path; a missing resource gives Nothing, and the copy then throws into the Catch
            ' below.
            Using r As Stream = Me.GetType.Assembly.GetManifestResourceStream("ITManager.mhitmanager.mh")
                ' FileMode.Create overwrites any copy left in the temp folder by an earlier run.
                Using w As New FileStream(sTemplate, FileMode.Create)
                    r.CopyTo(w)
                End Using
            End Using
            ' db changes the opened database, while con only reads the template's schema.
            Dim db As New clsDatabase
            con = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sTemplate)
            con.Open()
            ' The restriction array is catalog, schema, table and type, so asking for type TABLE
            ' lists user tables and skips system tables and views.
            For Each t As DataRow In con.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"}).Rows
                Dim sTable As String = t("TABLE_NAME")
                ' A nonzero result from AddTable is taken as a created table, and only then is it
                ' listed.
                If db.AddTable(sTable) <> 0 Then
                    ListView1.Items.Add(sTable & " angelegt")
                End If
                ' The third restriction limits the columns to the current table.
                For Each c As DataRow In con.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, sTable, Nothing}).Rows
                    ' ID is skipped; every other template column goes to AddColumn, which is
                    ' called whether or not the column already exists.
                    If c("COLUMN_NAME") <> "ID" Then
                        ' Template column types map to type names: for example a Boolean column is
                        ' passed YESNO, NOT NULL and 0, and any type not listed, such as Currency,
                        ' falls to TEXT.
                        Select Case CType(c("DATA_TYPE"), OleDbType)
                            Case OleDbType.Boolean
                                db.AddColumn(sTable, c("COLUMN_NAME"), "YESNO", "", "NOT NULL", "0")
                            Case OleDbType.Date
                                db.AddColumn(sTable, c("COLUMN_NAME"), "DATETIME", "", "", "")
                            Case OleDbType.Integer
                                db.AddColumn(sTable, c("COLUMN_NAME"), "INTEGER", "", "", "")
                            Case OleDbType.Double
                                db.AddColumn(sTable, c("COLUMN_NAME"), "DOUBLE", "", "", "")
                            Case Else
                                db.AddColumn(sTable, c("COLUMN_NAME"), "TEXT", "", "", "")
                        End Select
                    End If
                Next
            Next
            db.dbSQL.Close()
            ' Reached only after every table and column was processed; any exception skips it, so
            ' the version is not written after a partial update.
            mhs.saveData2DB("Database", My.Application.Info.Version.ToString)
            ListView1.Items.Add("Datenbank ist aktuell: " & My.Application.Info.Version.ToString)
        Catch ex As Exception
            errLog(ex.ToString)
            MessageBox.Show(ex.Message, sApp, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The template connection is closed on success and on failure, and the temp file stays
            ' in place.
            If con IsNot Nothing Then con.Close()
        End Try
    End Sub

End Class
