' Stand-in for JRO (Jet Replication Objects, msjro.dll), which is not to be had here.
' JetEngine.CompactDatabase copies the database file named by the source connection string
' to the file named by the destination one, then compacts the copy (SQLite VACUUM).
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace JRO

    Public Class JetEngine

        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Dim target As String = DataSource(Destconnection)
            File.Copy(DataSource(SourceConnection), target, False)
            Using cn As New SqliteConnection("Data Source=" & target & ";FailIfMissing=True")
                cn.Open()
                Using cmd As New SqliteCommand("VACUUM", cn)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        Private Shared Function DataSource(ByVal connectionString As String) As String
            Dim b As New DbConnectionStringBuilder()
            b.ConnectionString = connectionString
            Return CStr(b("Data Source")).Trim().Replace("\"c, Path.DirectorySeparatorChar)
        End Function
    End Class

    Public Class JetEngineClass
        Inherits JetEngine
    End Class

End Namespace
