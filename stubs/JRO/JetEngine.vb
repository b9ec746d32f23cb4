' Stand-in for the COM class JRO.JetEngine (Jet Replication Objects), which modSys.repairDB makes
' with CreateObject to compact the database: CompactDatabase compacts the SQLite file named by the
' source's Data Source into the file named by the target's.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace JRO

    <ProgId("JRO.JetEngine")>
    Public Class JetEngine

        Public Sub CompactDatabase(ByVal source As String, ByVal target As String)
            Using con As New SqliteConnection("Data Source=" & DataSource(source) & ";FailIfMissing=True")
                con.Open()
                Using cmd As SqliteCommand = con.CreateCommand()
                    cmd.CommandText = "VACUUM INTO @target"
                    cmd.Parameters.AddWithValue("@target", DataSource(target))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        Private Shared Function DataSource(ByVal connection As String) As String
            Return Regex.Match(connection, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Trim().Replace("\", "/")
        End Function

    End Class

End Namespace
