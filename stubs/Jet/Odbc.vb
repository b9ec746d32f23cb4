' Stand-in for the Microsoft Access ODBC driver: the System.Data.Odbc classes that ITManager
' calls, handing on to SQLite through the OLE DB stand-in (OleDb.vb) and Mono.Data.Sqlite.
' "Dbq=" in the connection string names the SQLite database file; Driver, Uid and Pwd are
' ignored. Declared in source, these types win over System.Data's Odbc types of the same names.
Imports System.Data.OleDb

Namespace Global.System.Data.Odbc

    Public Class OdbcConnection
        Implements IDisposable

        Friend ReadOnly Inner As OleDbConnection

        Public Sub New(ByVal connectionString As String)
            Inner = New OleDbConnection(connectionString)
        End Sub

        Public ReadOnly Property ConnectionString As String
            Get
                Return Inner.ConnectionString
            End Get
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OdbcDataAdapter
        Implements IDisposable

        Private ReadOnly _inner As OleDbDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OdbcConnection)
            _inner = New OleDbDataAdapter(selectCommandText, selectConnection.Inner)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return _inner.Fill(dataSet, srcTable)
        End Function

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Return _inner.Fill(dataTable)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _inner.Dispose()
        End Sub
    End Class

End Namespace
