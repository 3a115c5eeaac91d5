' Stand-in for JRO (Jet Replication Objects, msjro.dll), which is not to be had here.
' JetEngine.CompactDatabase copies the database file named by the source connection string
' to the file named by the destination one; the real compaction comes with a later issue.
Imports System.Data.Common
Imports System.IO

Namespace JRO

    Public Class JetEngine

        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            File.Copy(DataSource(SourceConnection), DataSource(Destconnection), False)
        End Sub

        Private Shared Function DataSource(ByVal connectionString As String) As String
            Dim b As New DbConnectionStringBuilder()
            b.ConnectionString = connectionString
            Return CStr(b("Data Source")).Replace("\"c, Path.DirectorySeparatorChar)
        End Function
    End Class

    Public Class JetEngineClass
        Inherits JetEngine
    End Class

End Namespace
