Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Windows.Forms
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
        ' The grid layouts that the screens load (Style\lf*.xml).
        Directory.CreateDirectory(Path.Combine(WorkFolder, "Style"))
        For Each f As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Style"))
            File.Copy(f, Path.Combine(WorkFolder, "Style", Path.GetFileName(f)))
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

    ''' <summary>A TCP port of 127.0.0.1 that nothing listens on.</summary>
    Public Shared Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return port
    End Function

    ''' <summary>Starts the controller stand-in (stubs/Controller) on port with the rest of its arguments; returns once it listens.</summary>
    Public Shared Function StartStandIn(ByVal port As Integer, ByVal arguments As String) As Process
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(root, "stubs/Controller/bin/Debug/net48/Controller.exe"))
            root = Path.GetDirectoryName(root.TrimEnd("/"c))
        Loop
        Dim info As New ProcessStartInfo("mono", String.Format("""{0}"" {1} {2}", Path.Combine(root, "stubs/Controller/bin/Debug/net48/Controller.exe"), port, arguments))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.RedirectStandardInput = True
        Dim ready As New ManualResetEvent(False)
        Dim controller As New Process With {.StartInfo = info}
        AddHandler controller.OutputDataReceived, Sub(s, e)
                                                      If e.Data IsNot Nothing AndAlso e.Data.Contains("127.0.0.1:" & port) Then ready.Set()
                                                  End Sub
        controller.Start()
        controller.BeginOutputReadLine()
        Assert.True(ready.WaitOne(30000), "the controller stand-in did not start")
        Return controller
    End Function

    ''' <summary>Runs the UI until the condition holds; False after the given seconds.</summary>
    Public Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 15) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > deadline Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ChDir(AppDomain.CurrentDomain.BaseDirectory)
        Try
            Directory.Delete(WorkFolder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
