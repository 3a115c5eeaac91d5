Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports BrinoNix

' The controller jobs of the screens that exist (privileges, lost card, registration by swiping,
' the communication password), each driven through its screen against the controller stand-in
' that the test starts on a free port of 127.0.0.1, with its state in the test's working folder,
' and kills at the end.
<Collection(TestDb.Collection)>
Public Class ControllerJobsTests
    Inherits TestDb
    Implements IDisposable

    Private Const SN As String = "17123"
    ''' <summary>
    ''' Holds every controller's state file and the swipes.txt file that the registration test
    ''' appends to.
    ''' </summary>
    Private ReadOnly stateFolder As String = Path.Combine(WorkFolder, "controller")
    Private controller As Process
    Private ReadOnly messages As New List(Of String)
    ''' <summary>
    ''' Forms already open when the test began. cleanUp closes only the ones opened since.
    ''' </summary>
    Private ReadOnly formsBefore As New ArrayList(Application.OpenForms)
    Private WithEvents answer As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
    Private answerWith As Action(Of Form) = Sub(f As Form)
                                            End Sub
    ' The firmware (hex) that startController gives the stand-in; below 50 the older layout.
    Private firmware As String = "50"

    Public Sub New()
        ' Both consumers end on 2029-12-31, the end date that cardLine writes.
        Sql("INSERT INTO t_b_Consumer (f_ConsumerNO, f_ConsumerName, f_EndYMD) VALUES (1, 'Alice Smith', '2029-12-31 00:00:00')")
        Sql("INSERT INTO t_b_IDCard (f_CardNO, f_ConsumerID) VALUES ('1234567', 1)")
        Sql("INSERT INTO t_b_Consumer (f_ConsumerNO, f_ConsumerName, f_EndYMD) VALUES (2, 'Bob Jones', '2029-12-31 00:00:00')")
        Sql("INSERT INTO t_b_IDCard (f_CardNO, f_ConsumerID) VALUES ('7654321', 2)")
    End Sub

    Private Sub cleanUp() Implements IDisposable.Dispose
        answer.Dispose()
        ' Forms still open from earlier are left alone; only this test's forms are closed.
        For Each f As Form In New ArrayList(Application.OpenForms)
            If Not formsBefore.Contains(f) Then f.Close()
        Next
        If controller IsNot Nothing Then
            controller.Kill()
            controller.WaitForExit(5000)
        End If
        ' Resets the globals that the password tests change.
        gNetControlCurrentPassword = -1
        GlobalVar.gbStopComm = False
        MyBase.Dispose()
    End Sub

    ' Answers every message box with Yes (noting its text) and the dialogs as the test says; a
    ' dialog's command that may show a message box runs after the tick (BeginInvoke), since the
    ' timer does not tick again inside its own handler.
    Private Sub answer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answer.Tick
        For Each f As Form In New ArrayList(Application.OpenForms)
            If f.GetType().Assembly Is GetType(Form).Assembly Then
                Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                If text IsNot Nothing Then messages.Add(CStr(text.GetValue(f)))
                ' Setting DialogResult closes the modal box with Yes.
                f.DialogResult = DialogResult.Yes
            Else
                ' Every other form, the screen under test included, reaches answerWith, which must
                ' check its type.
                answerWith(f)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Starts the stand-in for controller SN (the firmware above, the given password and state
    ''' lines) and enters it in the database with its door, on which the given consumers have
    ''' privileges.
    ''' </summary>
    Private Sub startController(ByVal password As String, ByVal state As String, ParamArray privileged() As Integer)
        Dim port As Integer = FreePort()
        Directory.CreateDirectory(stateFolder)
        File.WriteAllText(Path.Combine(stateFolder, SN & ".state"), state)
        ' Argument order is serial, firmware, password, folder; for example, 17123 50 0 "<folder>"
        ' with the default firmware.
        controller = StartStandIn(port, String.Format("{0} {3} {1} ""{2}""", SN, password, stateFolder, firmware))
        Sql("INSERT INTO t_b_Controller (f_ControllerNO, f_ControllerSN, f_Enabled, f_ControllerName, f_ComPort, f_IP, f_PORT) VALUES ('1', ?, 1, 'Gate', 'IP', '127.0.0.1', ?)", SN, port.ToString)
        Sql("INSERT INTO t_b_Door (f_ControllerID, f_DoorNO, f_DoorName, f_DoorEnabled) VALUES (1, '1', 'Gate door', 1)")
        ' Each consumer given gets a privilege on door 1, control segment 1.
        For Each consumer As Integer In privileged
            Sql("INSERT INTO t_d_Privilege (f_ConsumerID, f_DoorID, f_ControlSegID) VALUES (?, 1, 1)", consumer)
        Next
    End Sub

    ' The cards in the stand-in's state, "card door" each.
    Private Function cards() As String()
        Dim found As New List(Of String)
        For Each line As String In File.ReadAllLines(Path.Combine(stateFolder, SN & ".state"))
            ' A line such as "card 1234567 door 1 begin ..." splits on spaces to card 1234567 and
            ' door 1, giving "1234567 1". Other lines, empty ones included, are skipped.
            Dim f() As String = line.Split(" "c)
            If f(0) = "card" Then found.Add(f(1) & " " & f(3))
        Next
        Return found.ToArray()
    End Function

    Private Shared Function cardLine(ByVal card As String) As String
        ' The trailing line feed lets calls be joined into a multi-line state.
        Return "card " & card & " door 1 begin - end 2029-12-31 seg 1 pin 123456 first 0 group 0" & vbLf
    End Function

    ' The privilege screen, shown with its lists loaded and the door selected.
    Private Function showPrivilegeUpdate() As dfrmPrivilegeUpdate
        Dim frm As New dfrmPrivilegeUpdate
        frm.Show()
        ' Waits until the one door and both users are listed, so the clicks below find their
        ' items.
        Assert.True(waitFor(Function() frm.lstOptionalDoors.Items.Count = 1 AndAlso frm.lstOptionalUsers.Items.Count = 2), "the privilege screen did not load")
        ' Moves the only door into the selection that the buttons act on.
        frm.btnAddAllDoors.PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub PrivilegeUpdate_AddAndUpload_PutsBothCardsIntoTheController()
        startController("0", "")
        ' Alice becomes door 1's first-card user, and Bob does not.
        Sql("INSERT INTO t_d_doorFirstCardUsers (f_DoorID, f_ConsumerID) VALUES (1, 1)")
        Dim frm As dfrmPrivilegeUpdate = showPrivilegeUpdate()
        frm.btnAddAllUsers.PerformClick()
        frm.btnAddPassAndUpload.PerformClick()
        ' Cards appear in their state-file order, each on door 1.
        Assert.Equal({"1234567 1", "7654321 1"}, cards())
        ' Alice is a first card of door 1, Bob is not.
        Dim state As String = File.ReadAllText(Path.Combine(stateFolder, SN & ".state"))
        Assert.Contains(" seg 1 pin 123456 first 1 ", state)
        Assert.Contains(" seg 1 pin 123456 first 0 ", state)
    End Sub

    <Fact>
    Public Sub PrivilegeUpdate_DeleteAndUpload_RemovesTheCardFromTheController()
        startController("0", cardLine("1234567") & cardLine("7654321"), 1, 2)
        Dim frm As dfrmPrivilegeUpdate = showPrivilegeUpdate()
        ' FindString matches the first item starting with "2", so only that user is moved across.
        frm.lstOptionalUsers.SelectedIndex = frm.lstOptionalUsers.FindString("2")
        frm.btnAddOneUser.PerformClick()
        frm.btnDeletePassAndUpload.PerformClick()
        Assert.Equal({"1234567 1"}, cards())
        ' Only one privilege row must remain after the delete.
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM t_d_Privilege")))
    End Sub

    ' Opens the lost-card screen with consumer 1 chosen and 2345678 typed as the new card.
    Private Function showCardLostRegister() As dfrmCardLostRegister
        Dim frm As New dfrmCardLostRegister
        frm.Show()
        Assert.True(waitFor(Function() frm.lstOptionalUsers.Items.Count = 2), "the lost-card screen did not load")
        ' Picks the first item starting with "1".
        frm.lstOptionalUsers.SelectedIndex = frm.lstOptionalUsers.FindString("1")
        frm.txtNewCardNo.Text = "2345678"
        Return frm
    End Function

    <Fact>
    Public Sub CardLostRegister_Upload_MovesThePrivilegesToTheNewCard()
        startController("0", cardLine("1234567") & cardLine("7654321"), 1, 2)
        Sql("INSERT INTO t_d_doorFirstCardUsers (f_DoorID, f_ConsumerID) VALUES (1, 1)")
        Dim frm As dfrmCardLostRegister = showCardLostRegister()
        frm.btnUpload.PerformClick()
        ' The old card 1234567 is replaced by 2345678, and Bob's card stays.
        Assert.Equal({"2345678 1", "7654321 1"}, cards())
        ' The first-card mark moves to the new card as "first 1".
        Assert.Contains("card 2345678 door 1 begin - end 2029-12-31 seg 1 pin 123456 first 1 ", File.ReadAllText(Path.Combine(stateFolder, SN & ".state")))
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM v_d_Privilege WHERE f_CardNO = '2345678'")))
    End Sub

    <Fact>
    Public Sub CardLostRegister_Upload_AnAddThatFailsOnAnOlderControllerIsReportedAsFailed()
        firmware = "40"
        startController("0", cardLine("1234567"), 1)
        ' Without a begin date the new card's record cannot be built, so it is not sent.
        Sql("UPDATE t_b_Consumer SET f_BeginYMD = NULL WHERE f_ConsumerNO = 1")
        Dim frm As dfrmCardLostRegister = showCardLostRegister()
        frm.btnUpload.PerformClick()
        Dim resStr As New Resources.ResourceManager("BrinoNix.dfrmCardLostRegisterStr", GetType(dfrmCardLostRegister).Assembly)
        ' The failure message must be among the texts noted, whatever else was shown.
        Assert.Contains(resStr.GetString("strUploadFail"), messages)
    End Sub

    <Fact>
    Public Sub CardLostRegister_Next_MovesABitmapPhotoToTheNewCardAsABitmap()
        ' A folder named in lower case, since the screen lower-cases the path when it looks for a .bmp.
        Dim photos As String = Path.Combine(Path.GetTempPath(), "brinonix-photo-" & Guid.NewGuid.ToString("N"))
        ' Set with a trailing separator. The finally block puts back the program's usual value.
        gPath4Photo = photos & Path.DirectorySeparatorChar
        Try
            Directory.CreateDirectory(photos)
            Using bmp As New Drawing.Bitmap(64, 48)
                bmp.Save(Path.Combine(photos, "1234567.bmp"), Drawing.Imaging.ImageFormat.Bmp)
            End Using
            Dim frm As dfrmCardLostRegister = showCardLostRegister()
            frm.btnNext.PerformClick()
            ' Only the new card's bitmap may remain; the old name must be gone.
            Assert.Equal({"2345678.bmp"}, Array.ConvertAll(Directory.GetFiles(photos), Function(f) Path.GetFileName(f)))
        Finally
            gPath4Photo = ".\Photo\"
            Directory.Delete(photos, True)
        End Try
    End Sub

    <Fact>
    Public Sub Consumers_AddByReader_RegistersTheSwipedCard()
        startController("0", "")
        Dim shown As Boolean = False
        ' Counted from the handler's creation. After it passes, the watch dialog is closed so the
        ' test cannot hang.
        Dim deadline As Date = Now.AddSeconds(30)
        answerWith = Sub(f As Form)
                         ' OK is queued after the tick, since it may open the watch dialog
                         ' modally.
                         If TypeOf f Is dfrmSelectController Then
                             f.BeginInvoke(New MethodInvoker(AddressOf CType(f, dfrmSelectController).btnOK.PerformClick))
                         ElseIf TypeOf f Is dfrmWatchCard Then
                             Dim watch As dfrmWatchCard = CType(f, dfrmWatchCard)
                             ' Tag carries the handler's progress from one tick to the next:
                             ' empty, then "swiped", then "registered".
                             If watch.Tag Is Nothing Then
                                 watch.Tag = "swiped"
                                 ' The swipe is appended only once the watch dialog is open, so it
                                 ' arrives as a new card.
                                 File.AppendAllText(Path.Combine(stateFolder, "swipes.txt"), SN & " 3456789 1" & vbLf)
                             ElseIf CStr(watch.Tag) = "swiped" AndAlso watch.lstCardRecords.Items.Count > 0 Then
                                 watch.Tag = "registered"
                                 ' The card must appear in the watch list's second column before
                                 ' the new-user button is clicked.
                                 shown = watch.lstCardRecords.Items(0).SubItems(1).Text = "3456789"
                                 watch.BeginInvoke(New MethodInvoker(AddressOf watch.btnAutoNewUser.PerformClick))
                             ElseIf Now > deadline Then
                                 watch.Close()
                             End If
                         End If
                     End Sub
        Dim consumers As New frmConsumers
        consumers.Show()
        ' Returns only after the modal dialogs it opened have closed.
        consumers.cmdAddByReader.PerformClick()
        Assert.True(shown, "the swipe did not appear in the watch dialog")
        ' The new consumer is expected to be named N followed by the card number.
        Assert.Equal("N3456789", Sql("SELECT f_ConsumerName FROM v_b_ConsumerIDCard WHERE f_CardNO = '3456789'"))
    End Sub

    <Fact>
    Public Sub SetCommPassword_AWrongPasswordIsRefusedByTheController()
        ' The controller expects 12345, and consumer 1 has a privilege on its door.
        startController("12345", "", 1)
        Dim pwd As New dfrmSetCommPassword
        pwd.Show()
        ' Saves 54321 as the program's password, which differs from the controller's.
        pwd.txtCurrentPassword.Text = "54321"
        pwd.txtCurrentPasswordConfirm.Text = "54321"
        pwd.btnSave.PerformClick()
        Dim frm As dfrmPrivilegeUpdate = showPrivilegeUpdate()
        frm.btnAddAllUsers.PerformClick()
        frm.btnAddPassAndUpload.PerformClick()
        Dim resStr As New Resources.ResourceManager("BrinoNix.dfrmPrivilegeUpdateStr", GetType(dfrmPrivilegeUpdate).Assembly)
        Assert.Contains(SN & "." & resStr.GetString("strNetControlWrongPassword"), messages)
        ' The refused upload leaves the controller with no cards.
        Assert.Empty(cards())
    End Sub

    <Fact>
    Public Sub SetCommPassword_Save_ReplacesThePasswordInTheReportCopyToo()
        Dim report As String = Path.Combine(WorkFolder, "REPORT", "iCCardCust.config")
        Directory.CreateDirectory(Path.GetDirectoryName(report))
        ' The report copy starts with 12345 as CommCurrent.
        File.WriteAllText(report, "<?xml version=""1.0""?><configuration><appSettings><add key=""CommCurrent"" value=""12345"" /></appSettings></configuration>")
        Dim pwd As New dfrmSetCommPassword
        pwd.Show()
        pwd.txtCurrentPassword.Text = "54321"
        pwd.txtCurrentPasswordConfirm.Text = "54321"
        pwd.btnSave.PerformClick()
        Dim doc As New Xml.XmlDocument
        doc.Load(report)
        ' After the save, the report copy must hold the same value the program's own settings
        ' return.
        Assert.Equal(wgTools.GetKeyVal("CommCurrent"), doc.SelectSingleNode("/configuration/appSettings/add[@key='CommCurrent']/@value").Value)
    End Sub
End Class
