' Stand-in for the Jet engine's OLE DB provider (Microsoft.Jet.OLEDB.4.0): the System.Data.OleDb
' classes that ITManager calls, handing every statement on to SQLite through Mono.Data.Sqlite.
' "Data Source=" in the connection string names the SQLite database file; the other parts
' (Provider, Jet OLEDB:Database Password, ...) are ignored. Declared in source, these types win
' over System.Data's OleDb types of the same names, which under Mono only throw.
' Jet SQL that SQLite lacks is translated in JetSql below; Yes/No columns are kept at Jet's
' 0 / -1 by triggers that the connection creates when it opens.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As Guid = Guid.NewGuid()
        Public Shared ReadOnly Columns As Guid = Guid.NewGuid()
    End Class

    Public Class OleDbConnection
        Implements IDisposable

        Friend Sqlite As SqliteConnection
        Private _connectionString As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                _connectionString = value
                If Sqlite IsNot Nothing Then Sqlite.Dispose()
                Sqlite = New SqliteConnection("Data Source=" & JetSql.DatabaseFile(value) & ";FailIfMissing=True")
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                If Sqlite Is Nothing Then Return ConnectionState.Closed
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Sqlite.Open()
            JetSql.EnsureYesNoTriggers(Sqlite)
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
        End Sub

        Private Shared Function JetType(ByVal declared As String) As OleDbType
            Dim d As String = declared.ToUpperInvariant()
            If d.StartsWith("YESNO") OrElse d.StartsWith("BIT") OrElse d.StartsWith("BOOL") OrElse d.StartsWith("LOGICAL") Then Return OleDbType.Boolean
            If d.StartsWith("DATE") Then Return OleDbType.Date
            If d.StartsWith("INT") Then Return OleDbType.Integer
            If d.StartsWith("DOUBLE") OrElse d.StartsWith("REAL") OrElse d.StartsWith("FLOAT") Then Return OleDbType.Double
            Return OleDbType.WChar
        End Function

        ' Tables: one row per user table (TABLE_NAME, TABLE_TYPE "TABLE"); restriction 2 is the
        ' table name, 3 the type. Columns: one row per column (TABLE_NAME, COLUMN_NAME,
        ' ORDINAL_POSITION, DATA_TYPE as Jet's OleDbType number); restriction 2 is the table name, 3 the column.
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            Dim r(3) As String
            If restrictions IsNot Nothing Then
                For i As Integer = 0 To Math.Min(3, restrictions.Length - 1)
                    If restrictions(i) IsNot Nothing AndAlso Not IsDBNull(restrictions(i)) Then r(i) = CStr(restrictions(i))
                Next
            End If
            Dim dt As New DataTable(If(schema = OleDbSchemaGuid.Columns, "Columns", "Tables"))
            dt.Columns.Add("TABLE_NAME", GetType(String))
            Dim tables As New List(Of String)
            Using cmd As SqliteCommand = Sqlite.CreateCommand()
                cmd.CommandText = "SELECT name FROM sqlite_master WHERE type = @t AND name NOT LIKE 'sqlite\_%' ESCAPE '\' ORDER BY name"
                cmd.Parameters.AddWithValue("@t", If(r(3) IsNot Nothing AndAlso schema = OleDbSchemaGuid.Tables AndAlso r(3).ToUpperInvariant() = "VIEW", "view", "table"))
                Using rd As SqliteDataReader = cmd.ExecuteReader()
                    While rd.Read()
                        If r(2) Is Nothing OrElse r(2) = rd.GetString(0) Then tables.Add(rd.GetString(0))
                    End While
                End Using
            End Using
            If schema = OleDbSchemaGuid.Tables Then
                dt.Columns.Add("TABLE_TYPE", GetType(String))
                For Each t As String In tables
                    dt.Rows.Add(t, If(r(3) Is Nothing, "TABLE", r(3).ToUpperInvariant()))
                Next
            ElseIf schema = OleDbSchemaGuid.Columns Then
                dt.Columns.Add("COLUMN_NAME", GetType(String))
                dt.Columns.Add("ORDINAL_POSITION", GetType(Long))
                dt.Columns.Add("DATA_TYPE", GetType(Integer))
                For Each t As String In tables
                    Using cmd As SqliteCommand = Sqlite.CreateCommand()
                        cmd.CommandText = "SELECT name, cid, type FROM pragma_table_info(@t)"
                        cmd.Parameters.AddWithValue("@t", t)
                        Using rd As SqliteDataReader = cmd.ExecuteReader()
                            While rd.Read()
                                If r(3) Is Nothing OrElse r(3) = rd.GetString(0) Then
                                    dt.Rows.Add(t, rd.GetString(0), rd.GetInt64(1) + 1, JetType(rd.GetString(2)))
                                End If
                            End While
                        End Using
                    End Using
                Next
            Else
                Throw New NotSupportedException("Schema " & schema.ToString())
            End If
            Return dt
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Private ReadOnly _cmd As New SqliteCommand()

        Public Property CommandText As String = ""
        Public Property Connection As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Property CommandTimeout As Integer
            Get
                Return _cmd.CommandTimeout
            End Get
            Set(ByVal value As Integer)
                _cmd.CommandTimeout = value
            End Set
        End Property

        ' Rows affected for INSERT, UPDATE and DELETE; -1 for every other statement (SQLite would
        ' otherwise report the count of an earlier statement).
        Public Function ExecuteNonQuery() As Integer
            Prepare()
            Dim n As Integer = _cmd.ExecuteNonQuery()
            AfterExecute()
            If Regex.IsMatch(CommandText, "^\s*(insert|update|delete)\b", RegexOptions.IgnoreCase) Then Return n
            Return -1
        End Function

        ' Nothing when the statement returns no rows (ALTER TABLE, CREATE TABLE, an empty result);
        ' DBNull when the first value is NULL.
        Public Function ExecuteScalar() As Object
            Prepare()
            Dim o As Object = _cmd.ExecuteScalar()
            AfterExecute()
            Return o
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Prepare()
            Return New OleDbDataReader(_cmd.ExecuteReader())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _cmd.Dispose()
        End Sub

        Private Sub Prepare()
            _cmd.Connection = Connection.Sqlite
            _cmd.CommandText = JetSql.Translate(CommandText)
            JetSql.BeforeExecute(Connection.Sqlite, CommandText)
        End Sub

        Private Sub AfterExecute()
            If Regex.IsMatch(CommandText, "^\s*alter\s+table\b", RegexOptions.IgnoreCase) Then
                JetSql.EnsureYesNoTriggers(Connection.Sqlite)
            End If
        End Sub
    End Class

    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly _reader As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            _reader = reader
        End Sub

        Public Function Read() As Boolean
            Return _reader.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return _reader(name)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                Return _reader(index)
            End Get
        End Property

        Public ReadOnly Property FieldCount As Integer
            Get
                Return _reader.FieldCount
            End Get
        End Property

        Public Sub Close()
            _reader.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _reader.Dispose()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Friend ReadOnly Inner As SqliteDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Inner = New SqliteDataAdapter(New SqliteCommand(JetSql.Translate(selectCommandText), selectConnection.Sqlite))
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Fill(dataSet, srcTable)
        End Function

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Return Inner.Fill(dataTable)
        End Function

        Public Function Update(ByVal dataTable As DataTable) As Integer
            Return Inner.Update(dataTable)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    ' Generates the adapter's INSERT, UPDATE and DELETE. Rows are found by their key only:
    ' comparing every original value would miss Yes/No columns, which the adapter writes as 1
    ' while the database holds Jet's -1.
    Public Class OleDbCommandBuilder
        Implements IDisposable

        Private ReadOnly _builder As SqliteCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            _builder = New SqliteCommandBuilder(adapter.Inner)
            _builder.ConflictOption = ConflictOption.OverwriteChanges
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _builder.Dispose()
        End Sub
    End Class

    ' Jet SQL and Jet behaviour that SQLite lacks. A class, not a Module, so that its members do
    ' not come into scope in the files that import System.Data.OleDb.
    Friend NotInheritable Class JetSql

        Private Shared ReadOnly YesNoTypes As String() = {"YESNO", "BIT", "BOOLEAN", "BOOL", "LOGICAL"}
        ' The text form in which Mono.Data.Sqlite stores a DateTime (without its fraction).
        Private Const IsoFormat As String = "yyyy-MM-dd HH:mm:ss"
        Private Shared ReadOnly HashDateFormats As String() = {"yyyy-M-d", "yyyy-M-d H:mm", "yyyy-M-d H:mm:ss", _
                                                        "d.M.yyyy", "d.M.yyyy H:mm", "d.M.yyyy H:mm:ss"}
        Private Shared ReadOnly GermanDateFormats As String() = {"d.M.yyyy", "d.M.yyyy H:mm", "d.M.yyyy H:mm:ss"}

        ' The file after "Data Source=" (OLE DB) or "Dbq=" (ODBC), with '/' for '\': SQLite does
        ' not see MONO_IOMAP.
        Shared Function DatabaseFile(ByVal connectionString As String) As String
            Dim m As Match = Regex.Match(connectionString, "(?:^|;)\s*(?:Data Source|Dbq)\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
            Return m.Groups(1).Value.Trim().Replace("\", "/")
        End Function

        Shared Function Translate(ByVal sql As String) As String
            ' select @@IDENTITY [from table] -> id of the last row inserted on this connection
            If Regex.IsMatch(sql, "^\s*select\s+@@identity\b", RegexOptions.IgnoreCase) Then
                Return "select last_insert_rowid()"
            End If
            ' CREATE TABLE x(ID int IDENTITY(1,1) NOT NULL, CONSTRAINT x_pk PRIMARY KEY (ID))
            If Regex.IsMatch(sql, "^\s*create\s+table\b.*\bidentity\s*\(", RegexOptions.IgnoreCase Or RegexOptions.Singleline) Then
                sql = Regex.Replace(sql, "\b(int|integer|long)\s+identity\s*\(\s*\d+\s*,\s*\d+\s*\)(\s*not\s+null)?", _
                                    "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
                sql = Regex.Replace(sql, ",\s*constraint\s+\S+\s+primary\s+key\s*\([^)]*\)", "", RegexOptions.IgnoreCase)
            End If
            ' ALTER TABLE t ADD c bit NOT NULL DEFAULT '0': a Yes/No column is never NULL.
            Dim m As Match = Regex.Match(sql, "^(\s*alter\s+table\s+\S+\s+add\s+(?:column\s+)?\S+\s+(\w+))(.*)$", _
                                         RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success AndAlso IsYesNoType(m.Groups(2).Value) Then
                Dim rest As String = Regex.Replace(m.Groups(3).Value, "\bnot\s+null\b", " ", RegexOptions.IgnoreCase)
                If Not Regex.IsMatch(rest, "\bdefault\b", RegexOptions.IgnoreCase) Then rest &= " DEFAULT 0"
                sql = m.Groups(1).Value & rest & " NOT NULL ON CONFLICT REPLACE"
            End If
            ' #date# literals, and '15.12.2026' text literals that Jet would have read as a date,
            ' become the ISO text that Mono.Data.Sqlite stores. Brackets are skipped unchanged.
            Return Regex.Replace(sql, "'(?:[^']|'')*'|\[[^\]]*\]|#([^#']*)#", AddressOf TranslateLiteral)
        End Function

        Private Shared Function TranslateLiteral(ByVal m As Match) As String
            Dim d As Date
            Select Case m.Value.Chars(0)
                Case "#"c
                    If Date.TryParseExact(m.Groups(1).Value.Trim(), HashDateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                        Return "'" & d.ToString(IsoFormat, CultureInfo.InvariantCulture) & "'"
                    End If
                Case "'"c
                    Dim s As String = m.Value.Substring(1, m.Value.Length - 2).Trim()
                    If Date.TryParseExact(s, GermanDateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                        Return "'" & d.ToString(IsoFormat, CultureInfo.InvariantCulture) & "'"
                    End If
            End Select
            Return m.Value
        End Function

        Shared Function IsYesNoType(ByVal declared As String) As Boolean
            Dim t As String = declared.Trim().ToUpperInvariant()
            Dim cut As Integer = t.IndexOfAny(New Char() {"("c, " "c})
            If cut >= 0 Then t = t.Substring(0, cut)
            Return Array.IndexOf(YesNoTypes, t) >= 0
        End Function

        ' SQLite refuses to drop a column that a trigger names: drop its Yes/No triggers first.
        Shared Sub BeforeExecute(ByVal con As SqliteConnection, ByVal sql As String)
            Dim m As Match = Regex.Match(sql, "^\s*alter\s+table\s+(\S+)\s+drop\s+(?:column\s+)?([^\s;]+)", RegexOptions.IgnoreCase)
            If Not m.Success Then Return
            Dim table As String = Unquote(m.Groups(1).Value), col As String = Unquote(m.Groups(2).Value)
            Using cmd As SqliteCommand = con.CreateCommand()
                cmd.CommandText = "DROP TRIGGER IF EXISTS " & Quote(TriggerName(table, col, "ins")) & "; " & _
                                  "DROP TRIGGER IF EXISTS " & Quote(TriggerName(table, col, "upd"))
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ' For every Yes/No column (declared YESNO, BIT, BOOLEAN, BOOL or LOGICAL) that has no
        ' triggers yet: triggers that turn any non-zero value into -1 and NULL into 0 after INSERT
        ' and UPDATE, and the same correction of the values already stored.
        Shared Sub EnsureYesNoTriggers(ByVal con As SqliteConnection)
            Dim missing As New List(Of String())
            Using cmd As SqliteCommand = con.CreateCommand()
                cmd.CommandText = "SELECT m.name, p.name, p.type FROM sqlite_master m, pragma_table_info(m.name) p " & _
                                  "WHERE m.type = 'table' AND m.name NOT LIKE 'sqlite\_%' ESCAPE '\' AND NOT EXISTS " & _
                                  "(SELECT 1 FROM sqlite_master g WHERE g.type = 'trigger' AND g.name = 'yesno:' || m.name || '.' || p.name || ':ins')"
                Using rd As SqliteDataReader = cmd.ExecuteReader()
                    While rd.Read()
                        If IsYesNoType(rd.GetString(2)) Then missing.Add(New String() {rd.GetString(0), rd.GetString(1)})
                    End While
                End Using
            End Using
            For Each tc As String() In missing
                Dim t As String = Quote(tc(0)), c As String = Quote(tc(1))
                Dim fix As String = "UPDATE " & t & " SET " & c & " = CASE WHEN NEW." & c & " IS NULL OR NEW." & c & " = 0 THEN 0 ELSE -1 END " & _
                                    "WHERE rowid = NEW.rowid; END; "
                Dim cond As String = " FOR EACH ROW WHEN NEW." & c & " IS NULL OR NEW." & c & " NOT IN (0, -1) BEGIN "
                Using cmd As SqliteCommand = con.CreateCommand()
                    cmd.CommandText = "CREATE TRIGGER " & Quote(TriggerName(tc(0), tc(1), "ins")) & " AFTER INSERT ON " & t & cond & fix & _
                                      "CREATE TRIGGER " & Quote(TriggerName(tc(0), tc(1), "upd")) & " AFTER UPDATE OF " & c & " ON " & t & cond & fix & _
                                      "UPDATE " & t & " SET " & c & " = CASE WHEN " & c & " IS NULL OR " & c & " = 0 THEN 0 ELSE -1 END " & _
                                      "WHERE " & c & " IS NULL OR " & c & " NOT IN (0, -1)"
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Sub

        Private Shared Function TriggerName(ByVal table As String, ByVal col As String, ByVal kind As String) As String
            Return "yesno:" & table & "." & col & ":" & kind
        End Function

        Private Shared Function Quote(ByVal name As String) As String
            Return """" & name.Replace("""", """""") & """"
        End Function

        Private Shared Function Unquote(ByVal name As String) As String
            Return name.Trim("["c, "]"c, """"c, "`"c)
        End Function
    End Class

End Namespace
