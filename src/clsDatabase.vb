' Inspects and changes the database schema over one OleDb connection, which is opened in the
' constructor and kept in dbSQL for every method. The existence checks read the provider's schema
' tables. AddColumn and AddTable use them to skip objects that already exist, while deleteDBColumn
' drops a column without checking. Results come back as integers, and failures are logged instead
' of thrown.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class clsDatabase
    Public dbSQL As OleDbConnection

    ''' <summary>
    ''' The connection is opened at construction and stays open; a failure here reaches the caller
    ''' because New has no handler.
    ''' </summary>
    Public Sub New()
        dbSQL = New OleDbConnection(getOLEDBConnString)
        dbSQL.Open()
    End Sub
    ''' <summary>
    ''' Returns 1 when a table of that name exists and 0 otherwise; after a logged error the default
    ''' 0 is returned.
    ''' </summary>
    Function ExistsTable(ByVal sTable As String) As Integer
        Dim tableSchema As DataTable
        Dim stableName As String
        Dim bTableExists As Boolean
        Dim dr As DataRow
        Try
            bTableExists = False
            'get a list of table names
            tableSchema = dbSQL.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, _
                                                    New Object() {Nothing, Nothing, Nothing, "TABLE"})
            'look for the table in the table collection
            For Each dr In tableSchema.Rows
                ' The restriction array limits the schema rows to base tables, so views and system
                ' tables never match; the first equal name returns 1.
                stableName = CType(dr.Item("TABLE_NAME"), String)
                If stableName = sTable Then
                    ExistsTable = 1
                    Exit Function
                End If
            Next
            ' CInt(False) is 0, so a missing table returns 0.
            ExistsTable = CInt(bTableExists)
        Catch ex As Exception
            errLog(ex.ToString & "Tabelle: " & sTable)
        End Try
    End Function
    Function ExistsColumn(ByVal sTable As String, ByVal sColumn As String) As Integer
        Dim t As DataTable
        Dim sColumnName As String
        Dim b As Integer
        Dim r As DataRow
        Try
            b = 0

            ' Putting the table name in the third restriction slot limits the rows to that table's
            ' columns.
            t = dbSQL.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Columns, _
                                                    New Object() {Nothing, Nothing, sTable, Nothing})
            'look for Column in Table
            For Each r In t.Rows
                sColumnName = CType(r("COLUMN_NAME"), String)
                If sColumn = sColumnName Then
                    ExistsColumn = 1
                    Exit Function
                End If
            Next
            ExistsColumn = b
            Exit Function

        Catch ex As Exception
            errLog(ex.ToString & "Tabelle: " & sTable)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Adds a column only when ExistsColumn finds none, so repeated calls change nothing. It
    ''' returns 1 when the statement ran, and 0 when the column existed or an error was logged.
    ''' </summary>
    Function AddColumn(ByVal sTable As String, ByVal sColumn As String, ByVal sTyp As String, ByVal sLen As String, _
                                        ByVal sDBNull As String, ByVal sDefault As String) As Integer
        Dim b As Integer
        Dim sql As String = ""
        Dim retval As Object
        Dim cmTable As OleDbCommand
        Try
            b = 0
            If ExistsColumn(sTable, sColumn) <= 0 Then
                sql = "Alter TABLE " & sTable
                sql = sql & " ADD " & sColumn & ""
                sql = sql & " " & sTyp & " "
                ' Length is appended for every type except double, compared without regard to
                ' case. Type varchar, length 50, any non-empty sDBNull and default abc give: Alter
                ' TABLE T ADD C varchar (50) NOT NULL DEFAULT 'abc'.
                If sLen.Length > 0 And sTyp.ToLower <> "double".ToLower Then sql = sql & "(" & sLen & ")"
                If sDBNull.Length > 0 Then sql = sql & " NOT NULL "
                If sDefault.Length > 0 Then
                    If sDefault <> "empty" Then
                        sDefault = "'" & Replace(sDefault, "'", "''") & "'"
                    End If
                    ' The keyword empty becomes two double quotes instead of a quoted literal.
                    If sDefault = "empty" Then sDefault = Replace(sDefault, "empty", """""")
                    sql = sql & "DEFAULT " & sDefault
                End If
                cmTable = New OleDbCommand(sql, dbSQL)
                retval = cmTable.ExecuteScalar

                ' ExecuteScalar returns Nothing, not DBNull, for a statement without a result set,
                ' so a completed ALTER reaches the Else branch.
                If retval Is DBNull.Value Then
                    b = 0
                Else
                    b = 1
                    frmDBUpdate.ListView1.Items.Add(sColumn & " angelegt")
                    errLog(sColumn & " angelegt")
                End If
            End If

            AddColumn = b
        Catch ex As Exception
            errLog(ex.ToString & vbCrLf & "SQL-String: " & sql)
        End Try
    End Function
    Function AddTable(ByVal sTable) As Integer
        Dim sql As String
        Dim bRes As Boolean = False
        Try
            If ExistsTable(sTable) <= 0 Then
                sql = "CREATE TABLE " & sTable & "(ID int IDENTITY(1,1) NOT NULL  ,      CONSTRAINT " & sTable & "_pk PRIMARY KEY (ID)                )"
                bRes = execSQL(sql, "") <> 0
            End If
            ' CInt(True) is -1 in Visual Basic, so a created table returns -1 and an existing one
            ' returns 0.
            Return CInt(bRes)
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Function
    Function deleteDBColumn(ByVal sTable As String, ByVal sColumn As String) As Integer
        Dim cmDel As OleDbCommand
        Dim sql As String
        Dim Val As Object
        Try
            Dim a As Integer = 0
            ' The result is judged as in AddColumn, so a statement that completes returns 1.
            sql = "Alter table " & sTable & "  drop " & sColumn
            cmDel = New OleDbCommand(sql, dbSQL)
            Val = cmDel.ExecuteScalar
            If Val Is DBNull.Value Then
                a = 0
            Else
                a = 1
                errLog(sColumn & " gelöscht")
            End If
            Return a
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Function
End Class
