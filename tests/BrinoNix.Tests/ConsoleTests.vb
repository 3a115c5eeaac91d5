Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports BrinoNix

' The console's jobs (frmWatch4SingleClient, shown and driven through its own commands) against
' the controller stand-in, which each test starts on a free port of 127.0.0.1 with its state in
' the test's working folder and kills at the end.
<Collection(TestDb.Collection)>
Public Class ConsoleTests
    Inherits TestDb
    Implements IDisposable

    Private Const SN As String = "17123"
    Private Const SN2 As String = "17124"
    ''' <summary>
    ''' state() and the clock test read this file back to see what a command wrote. A second
    ''' controller's file sits in the same folder, named after SN2.
    ''' </summary>
    Private ReadOnly stateFile As String = Path.Combine(WorkFolder, "controller", SN & ".state")
    Private controller As Process
    Private frm As frmWatch4SingleClient
    ''' <summary>
    ''' Ticks every 100 ms on the UI thread, so it still runs while a command's modal message box or
    ''' dialog holds the test inside PerformClick. It is enabled from construction onward.
    ''' </summary>
    Private WithEvents answer As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
    ''' <summary>
    ''' Does nothing by default, so dialogs other than message boxes stay open unless a test sets a
    ''' handler, as answerUploadWith does.
    ''' </summary>
    Private answerWith As Action(Of Form) = Sub(f As Form)
                                            End Sub
    ''' <summary>
    ''' Message box texts in the order answer_Tick closed them.
    ''' </summary>
    Private ReadOnly messages As New List(Of String)

    Public Sub New()
        ' Consumer 1 holds card 1234567, valid to 2030-06-30. The upload and record assertions
        ' below expect exactly this card, name and end date.
        Sql("INSERT INTO t_b_Consumer (f_ConsumerNO, f_ConsumerName, f_EndYMD) VALUES (1, 'Alice Smith', '2030-06-30 00:00:00')")
        Sql("INSERT INTO t_b_IDCard (f_CardNO, f_ConsumerID) VALUES ('1234567', 1)")
        ' The messages of iCCardGlobal, as the program's start loads them.
        GetType(iCCardGlobal).GetField("resStr", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, New Resources.ResourceManager("BrinoNix.iCCardGlobalStr", GetType(iCCardGlobal).Assembly))
    End Sub

    ''' <summary>
    ''' The timer is disposed first so it touches no more forms. Then the console is closed, and the
    ''' process is killed with up to 5 seconds to exit, before the base class is disposed.
    ''' </summary>
    Private Sub cleanUp() Implements IDisposable.Dispose
        answer.Dispose()
        If frm IsNot Nothing Then frm.Close()
        If controller IsNot Nothing Then
            controller.Kill()
            controller.WaitForExit(5000)
        End If
        ' Puts back the stop flag and the communication password that tests change, so the next
        ' test starts from the same globals.
        GlobalVar.gbStopComm = False
        gNetControlCurrentPassword = -1
        MyBase.Dispose()
    End Sub

    ' Closes the message boxes (noting their texts) and answers the dialogs a command shows.
    Private Sub answer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answer.Tick
        ' OpenForms is copied into an ArrayList first, because closing a form while walking the
        ' live collection would change it under the loop.
        For Each f As Form In New ArrayList(Application.OpenForms)
            ' Forms whose type comes from the Windows Forms assembly are treated as message boxes.
            ' Their private msgbox_text field is read only when it exists.
            If f.GetType().Assembly Is GetType(Form).Assembly Then
                Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                If text IsNot Nothing Then messages.Add(CStr(text.GetValue(f)))
                f.Close()
            Else
                ' Every other open form, the console included, reaches answerWith at each tick. A
                ' handler must therefore check the form's type before acting.
                answerWith(f)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Starts the stand-in for controller SN (firmware 56, communication password) with the given
    ''' state lines, unless unreachable, and with SN2 too where its state is given, and enters them
    ''' with their door and reader in the database; then shows the console with every door selected.
    ''' </summary>
    Private Sub startConsole(ByVal state As String, Optional ByVal unreachable As Boolean = False, Optional ByVal password As String = "0", Optional ByVal state2 As String = Nothing)
        Dim port As Integer = FreePort()
        Directory.CreateDirectory(Path.GetDirectoryName(stateFile))
        ' The state is written before the process starts so the process reads the test's lines. An
        ' empty string gives an empty state.
        File.WriteAllText(stateFile, state)
        Dim sns As New List(Of String)({SN})
        If state2 IsNot Nothing Then
            File.WriteAllText(Path.Combine(Path.GetDirectoryName(stateFile), SN2 & ".state"), state2)
            sns.Add(SN2)
        End If
        ' The arguments are the comma-joined serials, firmware 56, the password and the quoted
        ' folder; for example, 17123 56 0 "<folder>". When unreachable, no process starts, yet the
        ' controller is still entered on the free port, so nothing answers there.
        If Not unreachable Then controller = StartStandIn(port, String.Format("{0} 56 {1} ""{2}""", String.Join(",", sns), password, Path.GetDirectoryName(stateFile)))
        For i As Integer = 1 To sns.Count
            ' The door and reader rows refer to controller ID i. That matches the controller row
            ' just added only while t_b_Controller started empty, so the first controller is ID 1
            ' and the second ID 2.
            Sql("INSERT INTO t_b_Controller (f_ControllerNO, f_ControllerSN, f_Enabled, f_ControllerName, f_ComPort, f_IP, f_PORT) VALUES (?, ?, 1, 'Gate', 'IP', '127.0.0.1', ?)", i.ToString, sns(i - 1), port.ToString)
            Sql("INSERT INTO t_b_Door (f_ControllerID, f_DoorNO, f_DoorName, f_DoorEnabled) VALUES (?, '1', 'Gate door', 1)", i)
            Sql("INSERT INTO t_b_Reader (f_ControllerID, f_ReaderNO, f_ReaderName) VALUES (?, 'R1-A', 'Gate door in')", i)
        Next
        ' Runs after every row above exists, so the console is created with its controllers
        ' already in the database.
        showConsole()
    End Sub

    Private Sub showConsole()
        ' Closing any earlier console lets a test reopen it after changing globals, as the
        ' password test does once the right password is set.
        If frm IsNot Nothing Then frm.Close()
        frm = New frmWatch4SingleClient
        frm.Show()
        ' No command may be clicked until bStarting turns false. The assertion fails the test if
        ' the console never gets there.
        Assert.True(waitFor(Function() Not frm.bStarting), "the console did not start")
        ' With every door selected, each command acts on every controller entered, both of them in
        ' the two-controller tests.
        frm.cmdSelectAll.PerformClick()
    End Sub

    ' The newest line of the console's run list.
    Private Function lastInfo() As ListViewItem
        ' Throws when the list is empty, which is why the watch test checks Count before calling
        ' this.
        Return frm.lvwRunInfo.Items(0)
    End Function

    Private Function state() As String
        ' Reads only the first controller's file. The alarm test reads SN2's file itself.
        Return File.ReadAllText(stateFile)
    End Function

    ' Upload's options dialog answered with one choice ticked, and OK.
    Private Sub answerUploadWith(ByVal choice As Func(Of dfrmUploadOption, CheckBox))
        ' Replaces any earlier handler. Ticks that see any other form do nothing with it.
        answerWith = Sub(f As Form)
                         If TypeOf f Is dfrmUploadOption Then
                             ' Only the chosen box is set here. OK then closes the dialog, and the
                             ' upload continues inside the test's PerformClick.
                             choice(CType(f, dfrmUploadOption)).Checked = True
                             CType(f, dfrmUploadOption).btnOK.PerformClick()
                         End If
                     End Sub
    End Sub

    <Fact>
    Public Sub DoorInfo_ShowsTheControllersFirmwareAndClock()
        ' The offset is the number of seconds from now to 2031-02-03 04:05:06, so the controller's
        ' clock reads that moment. The check stops at the minute, which leaves room for the
        ' seconds spent between setup and query.
        startConsole("clockOffset " & CLng(New Date(2031, 2, 3, 4, 5, 6).Subtract(Now).TotalSeconds))
        frm.cmdControllerInfo.PerformClick()
        Assert.Contains("Firmware:56", lastInfo.SubItems(2).Text)
        Assert.Contains("Clock:2031-02-03 04:05", lastInfo.SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub AdjustTime_SetsTheControllersClockToThePCs()
        ' -100000000 seconds is over three years behind the PC, so an upload that kept the old
        ' clock could not pass the check below.
        startConsole("clockOffset -100000000")
        frm.cmdAdjustTime.PerformClick()
        ' Takes the first line starting "clockOffset ", splits it on spaces and reads the number.
        ' If no such line exists, Split gets Nothing and the test fails.
        Dim offset As Long = CLng(Split(Array.Find(File.ReadAllLines(stateFile), Function(s) s.StartsWith("clockOffset ")))(1))
        Assert.InRange(offset, -2, 2)
    End Sub

    <Fact>
    Public Sub Upload_PutsTheDatabasesPrivilegesIntoTheController()
        ' Consumer 1 on door 1 in control segment 1. The expected line carries the end date given
        ' in the constructor.
        Sql("INSERT INTO t_d_Privilege (f_ConsumerID, f_DoorID, f_ControlSegID) VALUES (1, 1, 1)")
        startConsole("")
        answerUploadWith(Function(o) o.chkPrivilege)
        frm.cmdUpload.PerformClick()
        ' The trailing space requires further fields after the pin, so a line that stopped at the
        ' pin would not match.
        Assert.Contains("card 1234567 door 1 begin - end 2030-06-30 seg 1 pin 123456 ", state())
    End Sub

    <Fact>
    Public Sub Watch_ShowsANewSwipeWithThePersonsName()
        startConsole("")
        frm.cmdWatch.PerformClick()
        ' The line is serial, card and door. It is appended only after Watch starts, so it reaches
        ' the console as a new swipe rather than an old record.
        File.AppendAllText(Path.Combine(WorkFolder, "controller", "swipes.txt"), SN & " 1234567 1" & vbLf)
        ' Count is checked first because lastInfo throws on an empty list. The console shows the
        ' card and the name separated by two spaces.
        Assert.True(waitFor(Function() frm.lvwRunInfo.Items.Count > 0 AndAlso lastInfo.SubItems(2).Text.Contains("1234567  Alice Smith"), 10), "no swipe shown")
        ' Stops watching before cleanUp closes the console; cleanUp also resets gbStopComm.
        frm.cmdStop.PerformClick()
    End Sub

    <Fact>
    Public Sub GetRecords_StoresTheControllersRecords_ForQueryCardRecords()
        ' The second card belongs to no consumer and has status 90. The two records are two
        ' seconds apart, which fixes their order in the query screen.
        startConsole("record 1 card 1234567 door 1 status 00 time 2024-06-01 08:00:00" & vbLf & "record 2 card 7654321 door 1 status 90 time 2024-06-01 08:00:02")
        frm.cmdGetRecord.PerformClick()
        Dim records As New frmCardRecords
        records.Show()
        Try
            Assert.True(waitFor(Function() records.CM IsNot Nothing AndAlso records.CM.Count = 2), "Query card records does not list the two records")
            Dim newest As DataRowView = records.CM.List(0)
            Dim oldest As DataRowView = records.CM.List(1)
            ' The later record comes first, and its consumer name is empty because card 7654321
            ' matches no consumer.
            Assert.Equal({"7654321", "2024-06-01 08:00:02", ""}, {newest("f_CardNO"), Format(newest("f_ReadDate"), "yyyy-MM-dd HH:mm:ss"), newest("f_ConsumerName").ToString})
            Assert.Equal({"1234567", "2024-06-01 08:00:00", "Alice Smith"}, {oldest("f_CardNO"), Format(oldest("f_ReadDate"), "yyyy-MM-dd HH:mm:ss"), oldest("f_ConsumerName").ToString})
        Finally
            ' Runs in Finally so a failed assertion does not leave the query screen open for the
            ' next test.
            records.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RemoteOpen_ReachesTheController()
        startConsole("")
        frm.cmdOpenDoor.PerformClick()
        ' The remote open is expected to appear in the state as a record with card 0 and status
        ' 03.
        Assert.Contains("record 1 card 0 door 1 status 03 ", state())
    End Sub

    <Fact>
    Public Sub UnreachableController_GivesTheProgramsFailureMessage()
        ' With unreachable set, no process is started, so the query to the controller's port
        ' fails.
        startConsole("", True)
        frm.cmdControllerInfo.PerformClick()
        ' The expected text comes from the same resources the console uses, so the assertion
        ' follows the program's own wording.
        Dim resStr As New Resources.ResourceManager("BrinoNix.frmWatch4SingleClientStr", GetType(frmWatch4SingleClient).Assembly)
        Assert.StartsWith(resStr.GetString("strCommFailed") & "[", lastInfo.SubItems(2).Text)
        ' A failure line is also expected in red.
        Assert.Equal(Drawing.Color.Red, lastInfo.ForeColor)
    End Sub

    <Fact>
    Public Sub Upload_AWrongCommunicationPasswordIsRefused_TheRightOneUploads()
        Sql("INSERT INTO t_d_Privilege (f_ConsumerID, f_DoorID, f_ControlSegID) VALUES (1, 1, 1)")
        answerUploadWith(Function(o) o.chkPrivilege)
        ' The program's current password, 1111, differs from the controller's, 2222, so the first
        ' upload must be refused.
        gNetControlCurrentPassword = 1111
        startConsole("", False, "2222")
        ' A snapshot of the state. An unchanged state after the click shows the refused upload
        ' wrote nothing.
        Dim before As String = state()
        frm.cmdUpload.PerformClick()
        Dim resStr As New Resources.ResourceManager("BrinoNix.dfrmCardLostRegisterStr", GetType(dfrmCardLostRegister).Assembly)
        ' The message is expected as serial, a dot, then the resource text, for example 17123
        ' followed by "." and the wrong-password string.
        Assert.True(waitFor(Function() messages.Contains(SN & "." & resStr.GetString("strNetControlWrongPassword")), 5), "no wrong-password message")
        Assert.Equal(before, state())
        ' With the passwords matching, the console is reopened and the same upload must now put
        ' the card in.
        gNetControlCurrentPassword = 2222
        showConsole()
        frm.cmdUpload.PerformClick()
        Assert.Contains("card 1234567 door 1 ", state())
    End Sub

    <Fact>
    Public Sub Upload_PutsTheKeypadPasswordsOfTheReadersIntoTheController()
        startConsole("")
        ' The second reader is added after the console is up, and the upload is expected to
        ' include it.
        Sql("INSERT INTO t_b_Reader (f_ControllerID, f_ReaderNO, f_ReaderName) VALUES (1, 'R1-B', 'Gate door out')")
        ' The two passwords go to readers 1 and 2, in the order their rows were inserted.
        Sql("INSERT INTO t_b_ReaderPassword (f_Password, f_BAll, f_ReaderID) VALUES (123456, 0, 1), (654321, 0, 2)")
        answerUploadWith(Function(o) o.chkBasicConfigure)
        frm.cmdUpload.PerformClick()
        Assert.Contains("config 08 01 0140E201", state())
        Assert.Contains("config 08 02 02F1FB09", state())
    End Sub

    <Fact>
    Public Sub Upload_PutsTheAlarmSettingsIntoTheControllers()
        ' An empty state2 gives SN2 an empty state file, and both controllers run in the same
        ' process on one port.
        startConsole("", False, "0", "")
        ' As the Warning screen, the extension-board and the arming dialogs store them.
        Sql("UPDATE t_b_Controller SET f_DoorInvalidOpen = 1 WHERE f_ControllerID = 1")
        Sql("UPDATE t_b_Controller SET f_DoorOpenTooLong = 1, f_ForceWarn = 1, f_InvalidCardWarn = 1 WHERE f_ControllerID = 2")
        ' The threat password and the door-open timeout are set through setSystemParam rather than
        ' per controller.
        setSystemParam(wgParamTypes.ThreatPassword, "24680", "")
        setSystemParam(wgParamTypes.OpenDoorTimeout, "30", "")
        ' Each controller gets one extension-board row with its own port, trigger and timeout.
        Sql("INSERT INTO t_b_ControllerExtensionBoard (f_ControllerID, f_ExtensionBoardNo, f_Port, f_TriggerSource, f_TriggerEvents, f_Timeout) VALUES (2, 1, 1, 1, 17, 10), (1, 1, 2, 16, 14336, 300)")
        Sql("INSERT INTO t_b_Arm (f_ControllerID, f_AlarmTimeout, f_ArmTimeout, f_DisarmTimeout, f_ArmMode) VALUES (1, 300, 30, 30, 126)")
        answerUploadWith(Function(o) o.chkBasicConfigure)
        frm.cmdUpload.PerformClick()
        ' SN2's state is read separately, because state() reads only SN's file.
        Dim state2 As String = File.ReadAllText(Path.Combine(WorkFolder, "controller", SN2 & ".state"))
        Assert.Contains("config 09 00 010000001E00686000", state())
        Assert.Contains("config 09 00 000101011E00686000", state2)
        Assert.Contains("config 0A 02 10000038B80B00", state())
        Assert.Contains("config 0A 01 01001100640000", state2)
        Assert.Contains("config 0B 00 2C01001E1E7E", state())
        ' The second upload runs in the same console. The 09 line is then expected with its first
        ' byte 00 where it was 01.
        Sql("UPDATE t_b_Controller SET f_DoorInvalidOpen = 0 WHERE f_ControllerID = 1")
        frm.cmdUpload.PerformClick()
        Assert.Contains("config 09 00 000000001E00686000", state())
    End Sub

    <Fact>
    Public Sub GetRecords_StoresSwipesOfTheSameSecondOnTwoControllers()
        ' Card 1234567 is swiped at 08:00:05 on both controllers. Three rows are expected, so
        ' records with the same card and second on two controllers must not be merged.
        startConsole("record 1 card 1234567 door 1 status 00 time 2024-06-01 08:00:05", False, "0", _
                     "record 1 card 7654321 door 1 status 00 time 2024-06-01 08:00:00" & vbLf & "record 2 card 1234567 door 1 status 00 time 2024-06-01 08:00:05")
        frm.cmdGetRecord.PerformClick()
        ' Sql returns an object; CLng turns the count into a Long for the comparison.
        Assert.Equal(3L, CLng(Sql("SELECT COUNT(*) FROM t_d_CardRecord")))
    End Sub
End Class
