Imports System.IO
Imports System.Net

Public Class comMjUpdate
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Designer overload: it runs the parameterless constructor first, then adds this component to
    ''' the given container so that the container disposes it along with its other members.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Container.Add(Me) 为必需
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        '在 Windows.Forms 类组件设计器中为必需
        InitializeComponent()

    End Sub

    'Component 重写 Dispose，以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are released only on an explicit Dispose (disposing is True). The
        ' finalizer path leaves them alone and just calls the base class.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Component 设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Component 设计器所必需的
    '可以使用 Component 设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub


    ''' <summary>
    ''' Shared base address that the public methods switch between the primary and backup servers.
    ''' getSoftwareRar reads whatever value the most recent version check left here.
    ''' </summary>
    Private Shared downweb As String = "https://www.update-primary.example/down/"
    ''' <summary>
    ''' Set to the installer path just before the download and reset to "" once DownloadFile
    ''' returns. If the download throws, it keeps the path.
    ''' </summary>
    Public Shared curDownloadFileName As String = ""
    ''' <summary>
    ''' Downloads the version text to a tick-named file under SOUND, reads it, deletes the file and
    ''' returns the text. Any exception, or a missing file, yields "", which callers take as
    ''' failure.
    ''' </summary>
    Private Shared Function GetVersionFile() As String
        Dim versionDate As String = ""
        Dim lfile As String
        Try
            Using webClient As New System.Net.WebClient
            lfile = Application.StartupPath & "\SOUND\mjver" & Now.Ticks & ".txt"
            webClient.DownloadFile(downweb & "mjver.txt", lfile)
            Dim lf As New FileInfo(lfile)
            If lf.Exists Then
                versionDate = wgTools.ReadTextFile(lfile)
                lf.Delete()
                Return versionDate
            End If
            End Using
        Catch ex As Exception
        End Try
        Return versionDate
    End Function

    Private Shared Function getSoftwareRar() As String
        Dim downloadedFile As String = ""
        Dim lfilename As String
        Try
            Using webClient As New System.Net.WebClient
            ' The millisecond timestamp keeps repeated downloads from clashing. The .exe extension
            ' lets Shell run the file later.
            lfilename = Application.StartupPath & "\SOUND\mjsoftsp" & Now.ToString("yyyyMMddHHmmssfff") & ".exe"
            curDownloadFileName = lfilename
            webClient.DownloadFile(downweb & "mjsoftsp.bin", lfilename)
            Dim lf As New FileInfo(lfilename)
            If lf.Exists Then
                downloadedFile = lfilename
            End If
            curDownloadFileName = ""
            End Using
        Catch ex As Exception

        End Try
        Return downloadedFile
    End Function

    ''' <summary>
    ''' The backup server is tried only when the primary returns an empty string. If both fail, the
    ''' result is "".
    ''' </summary>
    Public Shared Function checkNewMjSoftwareVer() As String
        Dim versionDate As String = ""
        Dim lfilename As String = ""
        Try

            downweb = "https://www.update-primary.example/down/"
            versionDate = GetVersionFile()
            If versionDate = "" Then
                downweb = "https://www.update-backup.example/down/"
                versionDate = GetVersionFile()
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Return versionDate
    End Function

    Public Shared Function updateMjSoftware() As Boolean
        Dim versionDate As String = ""
        Dim lfilename As String = ""
        Try

            downweb = "https://www.update-primary.example/down/"
            versionDate = GetVersionFile()
            If versionDate = "" Then
                downweb = "https://www.update-backup.example/down/"
                versionDate = GetVersionFile()
            End If
            ' Continues only when cmpProductVersion returns 1 for the remote version against the
            ' running ProductVersion. An empty version string from both servers goes through this
            ' same comparison.
            If wgTools.cmpProductVersion(versionDate, Application.ProductVersion) <> 1 Then
                Return False
            End If
            ' The installer comes from the server that answered the version check, because downweb
            ' still points there.
            lfilename = getSoftwareRar()
            If lfilename = "" Then
                Return False
            End If
            ' The installer starts hidden and is not waited on. The fixed sleeps give it up to 10
            ' seconds to produce update\mjupdate.exe: one check after 5 seconds, then a Refresh
            ' after 5 more.
            Shell(lfilename, AppWinStyle.Hide, False, -1)
            Threading.Thread.Sleep(5000)
            Dim lpath As String
            Dim linfo As FileInfo
            lpath = Application.StartupPath & "\update\mjupdate.exe"
            linfo = New FileInfo(lpath)
            If (Not linfo.Exists) Then
                Threading.Thread.Sleep(5000)
                linfo.Refresh()
            End If
            ' Success depends only on the updater appearing. A failed delete of the installer is
            ' logged and does not change the True result. If the updater never appears, the method
            ' returns False and leaves the installer on disk.
            If linfo.Exists Then
                iCCardGlobal.UpdateKeyVal("NewSoftwareVersionInfo", versionDate)
                linfo = New FileInfo(lfilename)
                If linfo.Exists Then
                    Try
                        linfo.Delete()
                    Catch ex As Exception
                        iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                    End Try
                End If
                iCCardGlobal.wgLog("GetNewSoft: " & versionDate & "----" & lfilename, EventLogEntryType.Information, Nothing)
                Return True
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Return False
    End Function

End Class
