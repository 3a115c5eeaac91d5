Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports BrinoNix

' The controller dialogs, each job through its screen's own code: the network search
' lists the controller stand-in and adds it, a door-open password is stored and marked for upload,
' first-card users chosen for a door are stored, a protected command refuses a wrong password, and
' the console opens its door settings, who-is-inside and locate screens with the database's data.
' Message boxes and the dialogs the screens open modally are answered from a timer.
<Collection(TestDb.Collection)>
Public Class ControllerDialogsTests
    Inherits TestDb
    Implements IDisposable

    ''' <summary>
    ''' Set only by the search test, which kills this process in cleanUp.
    ''' </summary>
    Private controller As Process
    Private ReadOnly messages As New List(Of String)
    ''' <summary>
    ''' Ticks every 100 ms on the UI thread while a modal dialog holds the test inside PerformClick.
    ''' </summary>
    Private WithEvents answer As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
    ''' <summary>
    ''' Ignores every dialog until a test sets its own handler.
    ''' </summary>
    Private answerWith As Action(Of Form) = Sub(f As Form)
                                            End Sub
    ''' <summary>
    ''' Dialogs already answered. They are skipped so a pending click is not queued a second time
    ''' while the dialog closes.
    ''' </summary>
    Private ReadOnly done As New HashSet(Of Form)
    ''' <summary>
    ''' One deadline for the whole test, counted from construction, not from each dialog.
    ''' </summary>
    Private ReadOnly deadline As Date = Now.AddSeconds(60)

    Public Sub New()
        ' Two consumers. The first-card dialog must list both before its answer goes on.
        Sql("INSERT INTO t_b_Consumer (f_ConsumerNO, f_ConsumerName) VALUES (1, 'Alice'), (2, 'Bob')")
    End Sub

    Private Sub cleanUp() Implements IDisposable.Dispose
        ' The main window asks before it closes: the timer still answers.
        For Each f As Form In New ArrayList(Application.OpenForms)
            ' Forms are closed while the timer still runs, so the main window's closing question
            ' gets answered.
            f.Close()
        Next
        answer.Dispose()
        If controller IsNot Nothing Then
            controller.Kill()
            controller.WaitForExit(5000)
        End If
        MyBase.Dispose()
    End Sub

    ' Message boxes: their text is noted and each is answered with Yes. The topmost other modal
    ' dialog is handed to answerWith at each tick until it is marked done. Past the deadline
    ' every dialog is closed, so that no test waits for ever.
    Private Sub answer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answer.Tick
        ' Ends as the last visible modal form found in OpenForms, and only that one is answered in
        ' this tick.
        Dim top As Form = Nothing
        For Each f As Form In New ArrayList(Application.OpenForms)
            If f.GetType().Assembly Is GetType(Form).Assembly Then
                messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                ' Setting DialogResult closes a modal message box with Yes.
                f.DialogResult = DialogResult.Yes
            ElseIf f.Modal AndAlso f.Visible AndAlso Now > deadline Then
                f.Close()
            ElseIf f.Modal AndAlso f.Visible Then
                top = f
            End If
        Next
        ' At most one dialog is answered per tick; the next one waits for a later tick.
        If top IsNot Nothing AndAlso Not done.Contains(top) Then answerWith(top)
    End Sub

    ' Clicks the button after this tick, so that a dialog it opens is answered too.
    Private Shared Sub later(ByVal b As Button)
        ' BeginInvoke queues the click on the message loop, so PerformClick runs after this tick
        ' returns. A modal dialog it opens then gets ticks of its own.
        b.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
    End Sub

    <Fact>
    Public Sub Search_ListsTheStandIn_AndAddsItWithTheSettingsEntered()
        ' The search goes to port 60000 of the settings' broadcastIP (127.0.0.1), as the code fixes
        ' it: the stand-in answers there for two controllers (no other test uses that port).
        Dim state As String = Path.Combine(WorkFolder, "controller")
        ' Serves two controllers, 17123 and 23456, with firmware 50 and password 0, on the fixed
        ' port 60000.
        controller = StartStandIn(60000, String.Format("17123,23456 50 0 ""{0}""", state))

        Dim frm As New dfrmNetControllerConfig
        frm.Show()
        ' The DataView is taken once. The wait then watches its Count rise to two.
        Dim found As DataView = CType(frm.C1TDBMain.DataSource, DataView)
        Assert.True(waitFor(Function() found IsNot Nothing AndAlso found.Count = 2), "the search did not list both controllers")
        ' Selects the row of 23456 whichever order the search listed the controllers in.
        frm.BindingContext(found).Position = If(CStr(found(0)("f_ControllerSN")) = "23456", 0, 1)
        ' Its port changed through dfrmTCPIPEdit, then added through dfrmController (Next, OK).
        answerWith = Sub(f As Form)
                         If TypeOf f Is dfrmTCPIPEdit Then
                             CType(f, dfrmTCPIPEdit).txtf_tcpport.Text = "60001"
                             later(CType(f, dfrmTCPIPEdit).btnOK)
                             done.Add(f)
                         ElseIf TypeOf f Is dfrmController AndAlso CType(f, dfrmController).btnNext.Enabled Then
                             later(CType(f, dfrmController).btnNext)
                         ElseIf TypeOf f Is dfrmController AndAlso CType(f, dfrmController).btnOK.Enabled Then
                             later(CType(f, dfrmController).btnOK)
                             done.Add(f)
                         End If
                     End Sub
        ' Opens dfrmTCPIPEdit modally, so this returns only after the handler's answers have
        ' closed it.
        frm.btnIPConfigure.PerformClick()
        ' The new network settings are expected in 23456's state file, port 60001 included.
        Assert.Contains("net 7F000001FF0000007F00000161EA", File.ReadAllText(Path.Combine(state, "23456.state")))
        frm.btnAddToSystem.PerformClick()
        ' The columns are joined with "|" into one string, so a single comparison checks serial,
        ' enabled, port type, IP and the port typed earlier.
        Assert.Equal("23456|1|IP|127.0.0.1|60001", Sql("SELECT f_ControllerSN || '|' || f_Enabled || '|' || f_ComPort || '|' || f_IP || '|' || f_PORT FROM t_b_Controller"))
        ' Only checks that some door was added, not how many.
        Assert.True(CLng(Sql("SELECT COUNT(*) FROM t_b_Door WHERE f_ControllerID = (SELECT f_ControllerID FROM t_b_Controller)")) > 0, "no doors added")
    End Sub

    <Fact>
    Public Sub ControllerPassword_IsStored_AndMarkedForUpload_AndAWrongOneRefused()
        Dim main As New frmMainMj
        ' The main window is shown so its grpNeedUpload flag can be checked after the save.
        main.Show()
        Dim frm As New dfrmControllerPassword
        frm.Show()
        frm.chkAllControllers.Checked = True
        frm.txtControllerPassword.Text = "123456"
        frm.btnAddController.PerformClick()
        ' For all controllers, the row is stored with f_BAll 1 and controller ID 0.
        Assert.Equal("123456|1|0", Sql("SELECT f_Password || '|' || f_BAll || '|' || f_ControllerID FROM t_b_ControllerPassword"))
        Assert.True(main.grpNeedUpload.Visible)

        frm.chkAllReaders.Checked = True
        ' "12a" is not accepted as a reader password. messages must hold just that warning, which
        ' also shows no box appeared earlier.
        frm.txtReaderPassword.Text = "12a"
        frm.btnAddReader.PerformClick()
        Dim resStr As New Resources.ResourceManager("BrinoNix.dfrmControllerPasswordStr", GetType(dfrmControllerPassword).Assembly)
        Assert.Equal({resStr.GetString("strPasswordWarn")}, messages)
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM t_b_ReaderPassword")))
    End Sub

    <Fact>
    Public Sub FirstCardUsers_ChosenForADoor_AreStored()
        Sql("INSERT INTO t_b_Controller (f_ControllerNO, f_ControllerSN, f_Enabled, f_ComPort, f_IP, f_PORT) VALUES ('1', '17123', 1, 'IP', '127.0.0.1', '60000')")
        Sql("INSERT INTO t_b_Door (f_ControllerID, f_DoorNO, f_DoorName, f_DoorEnabled) VALUES (1, '1', 'Gate door', 1)")
        Dim frm As New dfrmControllerOtherSet
        ' The first-card tab is selected before Show, so the form opens on it.
        frm.C1DockingTab1.SelectedTab = frm.C1DockingTabPage4
        frm.Show()
        Assert.True(waitFor(Function() frm.btnEditFirstCard.Enabled), "the first-card tab did not load")
        ' dfrmFirstCard is seen twice. The first time, it is switched to active and its user
        ' picker is opened. It is marked done only once both users are listed and OK is queued.
        ' The consumer picker adds all users and then OKs once both are offered.
        answerWith = Sub(f As Form)
                         If TypeOf f Is dfrmFirstCard Then
                             Dim first As dfrmFirstCard = CType(f, dfrmFirstCard)
                             If Not first.chkActive.Checked Then
                                 first.chkActive.Checked = True
                                 later(first.btnSelectUsers)
                             ElseIf first.lstUsers.Items.Count = 2 Then
                                 later(first.btnOK)
                                 done.Add(f)
                             End If
                         ElseIf TypeOf f Is dfrmSelectConsumer AndAlso CType(f, dfrmSelectConsumer).lstOptionalUsers.Items.Count = 2 Then
                             CType(f, dfrmSelectConsumer).btnAddAllUsers.PerformClick()
                             later(CType(f, dfrmSelectConsumer).btnOK)
                             done.Add(f)
                         End If
                     End Sub
        frm.btnEditFirstCard.PerformClick()
        ' The door's first-card flag must be on.
        Assert.Equal(1L, CLng(Sql("SELECT f_FirstCard_Enabled FROM t_b_Door")))
        ' The inner ORDER BY gives group_concat a fixed order, so the result reads "1,2".
        Assert.Equal("1,2", Sql("SELECT group_concat(f_ConsumerID) FROM (SELECT f_ConsumerID FROM t_d_doorFirstCardUsers WHERE f_DoorID = 1 ORDER BY f_ConsumerID)"))
    End Sub

    <Fact>
    Public Sub ProtectedCommand_RefusesAWrongPassword_WithTheProgramsMessage()
        ' The password every protected menu command checks.
        gExtendFunctionPassword = "5678"
        Dim main As New frmMainMj
        main.Show()
        Dim typed As String = "1111"
        answerWith = Sub(f As Form)
                         ' Every modal dialog in this test is taken to be the password dialog, and
                         ' each is answered once.
                         CType(f, dfrmInputPassword).txtInput.Text = typed
                         later(CType(f, dfrmInputPassword).btnOK)
                         done.Add(f)
                     End Sub
        main.mnuClearLostCards.PerformClick()
        ' The right password with spaces around it is expected to pass, so surrounding blanks must
        ' not count.
        typed = " 5678 "
        main.mnuClearLostCards.PerformClick()
        ' The wrong one gets "incorrect"; the right one reaches the command's own question.
        Dim resStr As New Resources.ResourceManager("BrinoNix.frmMainMjStr", GetType(frmMainMj).Assembly)
        ' messages(0) comes from the first click and messages(1) from the second. The timer
        ' answers the command's question with Yes.
        Assert.Equal(resStr.GetString("strPasswordIsIncorrect"), messages(0))
        Assert.Equal(resStr.GetString("strClearLostCards") & "?", messages(1))
    End Sub
    <Fact>
    Public Sub TCPIPEdit_KeepsTheDataServerSettingsRead_WhenTheirSectionStaysHidden()
        ' The data-server fields are given values, then OK is pressed while their section stays
        ' hidden, and the values must come back unchanged.
        Dim d As New dfrmTCPIPEdit With {.strSN = "17123", .strMac = "00-57-47-01-42-E3", .strIP = "127.0.0.1", .strMask = "255.0.0.0", .strGateway = "127.0.0.1", .strTCPPort = "60000",
                                         .strDataserverIP = "0.0.0.0", .strDataserverPort = "62001", .strDataserverRemotePort = "62002", .strDataserverCycle = "5"}
        d.Show()
        d.btnOK.PerformClick()
        Assert.Equal("0.0.0.0 62001 62002 5", String.Join(" ", d.strDataserverIP, d.strDataserverPort, d.strDataserverRemotePort, d.strDataserverCycle))
    End Sub
    <Fact>
    Public Sub Console_OpensDoorSettingsPersonsInsideAndLocate_WithTheDatabasesData()
        Sql("INSERT INTO t_b_IDCard (f_CardNO, f_ConsumerID) VALUES ('1234567', 1)")
        Sql("INSERT INTO t_b_Controller (f_ControllerNO, f_ControllerSN, f_Enabled, f_ControllerName, f_ComPort, f_IP, f_PORT) VALUES ('1', '17123', 1, 'Gate', 'IP', '127.0.0.1', '60000')")
        ' Door control 2 and a 7-second delay are what the door settings dialog must show.
        Sql("INSERT INTO t_b_Door (f_ControllerID, f_DoorNO, f_DoorName, f_DoorEnabled, f_DoorControl, f_DoorDelay) VALUES (1, '1', 'Gate door', 1, 2, 7)")
        Sql("INSERT INTO t_b_Reader (f_ControllerID, f_ReaderNO, f_ReaderName) VALUES (1, 'R1-A', 'Gate door in')")
        ' A swipe five minutes old, so who-is-inside and locate both find Alice at Gate door.
        Sql("INSERT INTO t_d_CardRecord (f_CardNO, f_ReadDate, f_Character, f_ReaderID, f_ConsumerID) VALUES ('1234567', ?, 1, 1, 1)", Format(Now.AddMinutes(-5), "yyyy-MM-dd HH:mm:ss"))
        Dim console As New frmWatch4SingleClient
        console.Show()
        Assert.True(waitFor(Function() Not console.bStarting), "the console did not start")
        console.cmdSelectAll.PerformClick()
        Dim shown As String = ""
        answerWith = Sub(f As Form)
                         If TypeOf f Is dfrmDoorControlSet Then
                             ' Records the selected index and the delay that the dialog shows.
                             ' Exit then closes it without saving.
                             shown = CType(f, dfrmDoorControlSet).cboControlStatus.SelectedIndex & "/" & CType(f, dfrmDoorControlSet).nudDoorDelay.Value
                             later(CType(f, dfrmDoorControlSet).btnExit)
                             done.Add(f)
                         End If
                     End Sub
        console.cmdDoorControlSet.PerformClick()
        Assert.Equal("1/7", shown)

        console.cmdPersonsInside.PerformClick()
        ' Single throws unless exactly one who-is-inside screen is open.
        Dim inside As dfrmPersonsInside = Application.OpenForms.OfType(Of dfrmPersonsInside)().Single()
        Assert.True(waitFor(Function() inside.clbReader.Items.Count = 1), "who-is-inside did not list the door")
        inside.clbReader.SetItemChecked(0, True)
        inside.cmdQuery.PerformClick()
        Assert.True(waitFor(Function() inside.txtPersons.Text = "1"), "who-is-inside did not count the person: " & inside.txtPersons.Text)

        console.cmdLocate.PerformClick()
        Dim locate As dfrmLocate = Application.OpenForms.OfType(Of dfrmLocate)().Single()
        Assert.True(waitFor(Function() locate.cbof_ConsumerName.Items.Count > 0), "locate did not list the consumers")
        ' Sets the text rather than picking a list item, so the query must work from the typed
        ' name.
        locate.cbof_ConsumerName.Text = "Alice"
        locate.btnQuery.PerformClick()
        Assert.True(waitFor(Function() locate.txtLocate.Text.Contains("Gate door")), "locate did not show the door: " & locate.txtLocate.Text)
    End Sub

    <Fact>
    Public Sub Controller_OptionsChangedInAnEdit_AreStored()
        ' The option is switched on before getFunctionOption runs, so the value read afterwards
        ' includes it.
        Sql("UPDATE t_s_FunctionOption SET f_Value = 1 WHERE f_No = 29")
        getFunctionOption()
        Sql("INSERT INTO t_b_Controller (f_ControllerNO, f_ControllerSN, f_Enabled, f_ComPort) VALUES ('1', '27123', 1, 'COM1')")
        Dim frm As New dfrmController
        ' In Edit mode, dfrmController works on controller ID 1, the row just inserted.
        frm.operateMode = "Edit"
        frm.ControllerID = 1
        frm.Show()
        ' Next moves to the page that holds the interlock checkbox.
        frm.btnNext.PerformClick()
        frm.chkInterLock12.Checked = True
        frm.btnOK.PerformClick()
        Assert.Equal(1L, CLng(Sql("SELECT f_InterLock12 FROM t_b_Controller")))
    End Sub

    <Fact>
    Public Sub InterLock_IsStoredAndMarkedForUpload_WhereControllersHaveNoNote()
        Sql("INSERT INTO t_b_Controller (f_ControllerNO, f_ControllerSN, f_Enabled) VALUES ('1', '27123', 1), ('2', '27124', 1)")
        Dim main As New frmMainMj
        main.Show()
        Dim frm As New dfrmControllerOtherSet
        frm.C1DockingTab1.SelectedTab = frm.C1DockingTabPage2
        frm.Show()
        ' The grid's DataTable is edited directly. Only the first row changes, and OK must save
        ' just that one.
        CType(frm.C1TDBInterLock.DataSource, DataTable).Rows(0)("f_InterLock12") = 1
        frm.btnOK.PerformClick()
        ' Ordered by controller number, so "1,0" means only the first controller's interlock was
        ' stored.
        Assert.Equal("1,0", Sql("SELECT group_concat(f_InterLock12) FROM (SELECT f_InterLock12 FROM t_b_Controller ORDER BY f_ControllerNO)"))
        Assert.True(main.grpNeedUpload.Visible)
    End Sub
End Class
