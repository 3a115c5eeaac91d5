Imports System.IO
Imports BrinoNix
Imports Mono.Data.Sqlite

' Base of the tests that use the program's global state (the working folder and g_cnStrAcc):
' each test gets a fresh working folder holding the program's settings (iCCardCust.config) and
' schema (iCCard_Default.sql), with its backup folder, as the program's own folder holds them,
' and a database iCCard.mdb created from the schema by the program's first connection.
' Such test classes inherit TestDb and carry <Collection(TestDb.Collection)>, so none of them
' runs beside another test.
<CollectionDefinition(TestDb.Collection, DisableParallelization:=True)>
Public Class TestDb
    Implements IDisposable

    Public Const Collection As String = "Working folder and database"
    Protected ReadOnly WorkFolder As String = Path.Combine(Path.GetTempPath(), "BrinoNix.Tests." & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(WorkFolder, "backup"))
        For Each f As String In {"iCCardCust.config", "iCCard_Default.sql"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f), Path.Combine(WorkFolder, f))
        Next
        ChDir(WorkFolder)
        iCCardGlobal.g_cnStrAcc = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=iCCard.mdb;User ID=admin;Password=;"
        iCCardGlobal.getSystemParam(9, "")
    End Sub

    ''' <summary>Runs SQL (SQLite dialect, values as ? parameters) on the test's database; gives the first value.</summary>
    Public Shared Function Sql(ByVal text As String, ParamArray values() As Object) As Object
        Using cn As New SqliteConnection("Data Source=iCCard.mdb;FailIfMissing=True"), cmd As New SqliteCommand(text, cn)
            For Each v As Object In values
                cmd.Parameters.Add(New SqliteParameter With {.Value = v})
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ChDir(AppDomain.CurrentDomain.BaseDirectory)
        Try
            Directory.Delete(WorkFolder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
