''' <summary>
''' Checks a server for a newer program version, downloads it if there is one, and shows progress in
''' a dialog. Loading the form clears the shared download file name and starts two background
''' threads. getNewSoftware compares versions and runs the download, while displayInfo waits for
''' comMjUpdate to publish a file name and then reports that file's growing size. Both threads
''' change controls only through Invoke. btnOK is enabled only after a successful download and
''' returns OK; Exit returns Cancel and interrupts both threads.
''' </summary>
Public Class dfrmUpdateOnline
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        '此為 Windows Form 設計工具所需的呼叫。
        InitializeComponent()
        ' Strings are looked up in the resource set named after the form plus Str, with keys
        ' matched regardless of case.
        resStr = New Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
        '在 InitializeComponent() 呼叫之後加入任何初始設定

    End Sub

#End Region
    Private resStr As Resources.ResourceManager
    ''' <summary>
    ''' These are the two workers started on load, and btnExit interrupts both.
    ''' </summary>
    Private startSlowThread As Threading.Thread
    Private startDisplayThread As Threading.Thread

    Public Sub getNewSoftware()
        Try
            Dim newVersion As String
            newVersion = comMjUpdate.checkNewMjSoftwareVer
            ' Any result other than 1 means there is nothing newer to fetch; an empty version
            ' string is reported as an unreachable server. This runs on a worker thread, so the
            ' controls are changed through Invoke on the form's thread.
            If wgTools.cmpProductVersion(newVersion, Application.ProductVersion) <> 1 Then
                If comMjUpdate.checkNewMjSoftwareVer = "" Then
                    Me.Invoke(New MethodInvoker(Sub() txtInfo.Text = resStr.GetString("strServerNotConnected")))
                Else
                    Me.Invoke(New MethodInvoker(Sub() txtInfo.Text = resStr.GetString("strCurrentSoftwareNew")))
                End If
                Me.Invoke(New MethodInvoker(Sub()
                                                btnExit.Text = resStr.GetString("strExit")
                                                PictureBox1.Visible = False
                                            End Sub))
                Exit Sub
            End If

            ' This text is normally what displayInfo captures and keeps as the first line above
            ' its size line.
            Me.Invoke(New MethodInvoker(Sub() txtInfo.Text = resStr.GetString("strDownloadingSoftware") & newVersion))
            If comMjUpdate.updateMjSoftware() = True Then
                Me.Invoke(New MethodInvoker(Sub()
                                                txtInfo.Text = resStr.GetString("strDownloadSuccessAndRestart")
                                                ' OK becomes usable here, after a successful
                                                ' download, and focus moves to it.
                                                btnOK.Enabled = True
                                                btnOK.Select()
                                                btnExit.Text = resStr.GetString("strExit")
                                            End Sub))
            Else
                Me.Invoke(New MethodInvoker(Sub() txtInfo.Text = resStr.GetString("strFailedDownload")))
            End If
            Me.Invoke(New MethodInvoker(Sub() PictureBox1.Visible = False))
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Public Sub displayInfo()
        Try
            ' The loop polls every 500 ms until a download file name is published. If no download
            ' starts, it waits until the thread is interrupted or the process ends, which
            ' IsBackground allows.
            Do While comMjUpdate.curDownloadFileName = ""
                Threading.Thread.Sleep(500)
            Loop
            ' If the file does not exist after this pause, the loop below never runs and nothing
            ' is reported.
            Threading.Thread.Sleep(500)
            Dim downloadFile As System.IO.FileInfo = New System.IO.FileInfo(comMjUpdate.curDownloadFileName)
            Dim tmpTxt As String
            ' Keeps the "downloading" text so each pass replaces only the size line instead of
            ' appending to it. The text box is read and changed through Invoke on the form's
            ' thread.
            tmpTxt = Me.Invoke(New Func(Of String)(Function() txtInfo.Text))
            Do While downloadFile.Exists
                Threading.Thread.Sleep(500)
                ' An emptied file name ends the display even if the file is still there.
                If comMjUpdate.curDownloadFileName = "" Then Exit Do
                ' Size is shown in whole thousands of bytes by integer division, so 2,345,678
                ' bytes shows as 2345KB.
                Me.Invoke(New MethodInvoker(Sub() txtInfo.Text = tmpTxt & vbCrLf & resStr.GetString("strDownloaded") & downloadFile.Length \ 1000 & "KB"))
                Application.DoEvents()
                ' A fresh FileInfo is needed because FileInfo caches Exists and Length after its
                ' first read. Reusing the old one would show a frozen size.
                downloadFile = New System.IO.FileInfo(comMjUpdate.curDownloadFileName)
            Loop
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub dfrmUpdateOnline_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The name is cleared before the display thread starts, so it cannot pick up a file name
        ' left from an earlier run.
        comMjUpdate.curDownloadFileName = ""
        txtInfo.Text = resStr.GetString("strCheckingNewSoftwareVersion")
        startSlowThread = New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf getNewSoftware))
        startSlowThread.IsBackground = True
        ' The thread's UI culture comes from g_CultureInfoStr without user overrides. Strings
        ' fetched inside Invoke still use the form thread's culture.
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.Start()
        startDisplayThread = New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf displayInfo))
        startDisplayThread.IsBackground = True
        startDisplayThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startDisplayThread.Start()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            UpdateKeyVal("NewSoftwareVersionInfo", "")
            Me.DialogResult = DialogResult.Cancel
            ' Interrupt makes a thread blocked in Sleep throw ThreadInterruptedException, which
            ' its own Catch logs.
            startSlowThread.Interrupt()
            startDisplayThread.Interrupt()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' Close sits outside the Try, so the dialog closes even when the steps above throw.
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The workers are not interrupted here. As background threads, they do not keep the
            ' process alive.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Me.Close()

    End Sub

End Class
