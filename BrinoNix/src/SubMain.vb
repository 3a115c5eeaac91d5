Imports System.Globalization
Imports System.Reflection
Imports System.Threading

' The program's start: settings, splash, global state, database upgrade, login, main window, exit.
Partial Module iCCardGlobal

    <STAThread()> _
    Public Sub Main()
        Do
            gRestart = False
            startUp()
            Dim dlgLogin As New frmPasswordCheck
            dlgLogin.ShowDialog()
            If currentOperatorID = 0 Then Exit Do
            ' Shown modally: a modal loop ends as soon as its window is closed, whereas Mono's
            ' Application.Run waits for a quit message, which a DoEvents under way (Timer1_Tick's)
            ' takes when the window is closed from a click that it dispatched.
            Using frmMain As New frmMainMj
                frmMain.ShowDialog()
            End Using
            backupBeforeExitByJustCopy()
            deleteWglog()
            _HideStartProc()
        Loop While gRestart
    End Sub

    Private Sub startUp()
        Dim sLanguage As String = wgTools.GetKeyVal("Language")
        If sLanguage = "" OrElse Mid(sLanguage, 1, 2) = "en" Then
            g_CultureInfoStr = ""
        Else
            g_CultureInfoStr = sLanguage
        End If
        Thread.CurrentThread.CurrentUICulture = New CultureInfo(g_CultureInfoStr, False)

        g_cnStrAccNotShared = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_DBNAME & ".mdb;User ID=admin;Password=;"
        g_cnStrAcc = wgTools.GetKeyVal("dbConnection")
        If g_cnStrAcc = "" Then g_cnStrAcc = g_cnStrAccNotShared
        wgTools.isSqlServer = (InStr(g_cnStrAcc, "SQLOLEDB", CompareMethod.Text) > 0)

        resStr = New Resources.ResourceManager("BrinoNix.iCCardGlobalStr", Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
        resStr4ReplaceNew = New Resources.ResourceManager("BrinoNix.iCCardGlobalReplaceNewStr", Assembly.GetExecutingAssembly)
        _displayStartProc(resStr.GetString("strStarting"))

        gWgEventLog = New EventLog
        logFileLoad()
        arrGetRecordTaskList = New ArrayList
        arrUploadPrivilegeTaskList = New ArrayList
        upgradeDbData()
        applicationType = getSystemParam(31, "4Office")
        MSGTITLE = resStr4ReplaceNew.GetString("ApplicationTitle" & applicationType)
        getArrGetRecordTaskList()
        getArrUploadPrivilegeTaskList()
        getFunctionOption()
        gbWatchingNewRecordBeeper = (wgTools.GetKeyVal("watchingNewRecordBeeper") = "1")
        If getSystemParam(42, "") <> "" Then gPath4Photo = getSystemParam(42, "") & "\"
        If getSystemParam(43, "") <> "" Then gPath4PhotoAvi = getSystemParam(43, "") & "\"

        ' The extended-function password also opens the trial-day override: no setting, argument or
        ' file gives it, so the gate stays shut behind a value that no one knows.
        If gExtendFunctionPassword = "" Then gExtendFunctionPassword = Guid.NewGuid.ToString

        gNetControlCurrentPassword = -1
        If wgTools.GetKeyVal("CommCurrent") <> "" Then
            If IsNumeric(wgTools.GetKeyVal("CommCurrent")) Then
                gNetControlCurrentPassword = CType(wgTools.GetKeyVal("CommCurrent"), Int64)
            Else
                gNetControlCurrentPassword = decrytPassword(wgTools.GetKeyVal("CommCurrent"), "C"c)
            End If
        End If
    End Sub
End Module
