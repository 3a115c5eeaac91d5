Imports System.IO
Imports System.Linq
Imports System.Threading
Imports System.Windows.Forms
Imports BrinoNix

' The start of the program from Sub Main: login refused, login, main window, exit with backup.
<Collection(TestDb.Collection)>
Public Class StartTests
    Inherits TestDb

    ''' <summary>
    ''' runMain runs Sub Main on its own STA thread, where a WinForms timer calls drive or
    ''' driveRestart every 200 ms, also inside the modal dialogs Main waits in. Each tick takes a
    ''' snapshot of the open forms and acts according to stage. Stage advances only when the
    ''' expected window shows up, and each milestone reached is added to seen, which the test
    ''' compares with the expected list. After deadline, gaveUp closes everything so that Main
    ''' returns; an exception in a tick is recorded and brings the deadline forward.
    ''' </summary>
    Private ReadOnly seen As New List(Of String)
    Private stage As Integer
    Private deadline As Date

    ' Past the deadline: closes the dialogs and the main window so that Main returns.
    Private Function gaveUp(ByVal forms As Form(), ByVal main As frmMainMj) As Boolean
        ' Before the deadline nothing is closed.
        If Now <= deadline Then Return False
        ' Reversed so the most recently opened dialog closes first.
        For Each f As Form In forms.Reverse
            If f.Modal Then f.Close()
        Next
        ' Exits through the menu so that Main's own exit path runs.
        If main IsNot Nothing Then main.mnuExit.PerformClick()
        Return True
    End Function

    ' Runs Sub Main on a thread of its own, the driver's timer answering its windows, until it returns.
    Private Sub runMain(ByVal driver As EventHandler)
        Dim ui As New Thread(Sub()
                                 ' The timer is created on Main's thread, so its ticks run there.
                                 Dim t As New Windows.Forms.Timer With {.Interval = 200}
                                 AddHandler t.Tick, driver
                                 t.Start()
                                 Try
                                     iCCardGlobal.Main()
                                 Catch ex As Exception
                                     ' An exception from Main shows up in the Join failure message
                                     ' and in the sequence compared.
                                     seen.Add(ex.ToString)
                                 End Try
                                 t.Stop()
                             End Sub)
        deadline = Now.AddSeconds(60)
        ' Windows Forms needs a single-threaded apartment.
        ui.SetApartmentState(ApartmentState.STA)
        ' A Main that never returns cannot keep the test process alive.
        ui.IsBackground = True
        ui.Start()
        ' Joining for 90 seconds against the 60-second deadline leaves gaveUp 30 seconds to close
        ' the windows.
        Assert.True(ui.Join(TimeSpan.FromSeconds(90)), "Main did not return, stage " & stage & ": " & String.Join(", ", seen))
    End Sub

    <Fact>
    Public Sub Main_RefusesAWrongPassword_LogsIn_ShowsTheMainWindow_AndBacksUpOnExit()
        ' No setting gives the extended-function password, which also opens the trial-day override.
        Dim config As String = Path.Combine(WorkFolder, "iCCardCust.config")
        File.WriteAllText(config, File.ReadAllText(config).Replace("<appSettings>", "<appSettings><add key=""ExtendFunctionPassword"" value=""1234""/>"))
        iCCardGlobal.gExtendFunctionPassword = ""
        runMain(AddressOf drive)
        Assert.Equal({"refused", "main window", "menu", "tree", "status bar"}, seen)
        ' The exit wrote the backup iCCard_000.bak.
        Assert.True(File.Exists(Path.Combine(WorkFolder, "backup", "iCCard_000.bak")))
        Assert.NotEqual("1234", iCCardGlobal.gExtendFunctionPassword)
        Assert.NotEqual("", iCCardGlobal.gExtendFunctionPassword)
    End Sub

    ' Tools > Option, OK, Yes (restart) while a DoEvents is under way, as Timer1_Tick's is: the main
    ' window closes from inside that DoEvents, and Main still comes back to the login, with the
    ' backup of that exit written, and ends after the next exit.
    <Fact>
    Public Sub Main_RestartsAfterTheOptions_AlsoWhenClosedInsideADoEvents_AndEndsAfterTheNextExit()
        runMain(AddressOf driveRestart)
        Assert.Equal({"options", "login again with the backup", "main window again"}, seen)
    End Sub

    Private Sub driveRestart(ByVal sender As Object, ByVal e As EventArgs)
        Dim forms As Form() = Application.OpenForms.Cast(Of Form).ToArray
        Dim login As frmPasswordCheck = forms.OfType(Of frmPasswordCheck).FirstOrDefault(Function(f) f.Visible)
        Dim main As frmMainMj = forms.OfType(Of frmMainMj).FirstOrDefault(Function(f) f.Visible)
        Dim options As dfrmOptionalNew = forms.OfType(Of dfrmOptionalNew).FirstOrDefault(Function(f) f.Visible)
        Dim box As Form = forms.FirstOrDefault(Function(f) f.GetType.Name.Contains("MessageBox"))
        Try
            If gaveUp(forms, main) Then Return
            Select Case stage
                Case 0, 4
                    If login Is Nothing Then Return
                    ' Before the second login, the exit that led to the restart must already have
                    ' written its backup.
                    If stage = 4 AndAlso File.Exists(Path.Combine(WorkFolder, "backup", "iCCard_000.bak")) Then seen.Add("login again with the backup")
                    stage += 1
                    login.txtOperatorName.Text = "wg"
                    login.txtPassword.Text = "1234"
                    ' Posted so the tick returns before the click runs; the click may open modal
                    ' boxes that the following ticks answer.
                    login.BeginInvoke(New MethodInvoker(AddressOf login.btnOK.PerformClick))
                Case 1
                    ' A status bar with panels is taken as the main window having finished
                    ' loading.
                    If main Is Nothing OrElse main.stbRunInfo.Panels.Count = 0 Then Return
                    ' Set before the extra timer starts, so the following ticks wait for the
                    ' options dialog.
                    stage = 2
                    ' The menu click runs inside the DoEvents of another timer's tick.
                    Dim busy As New Windows.Forms.Timer With {.Interval = 50}
                    AddHandler busy.Tick, Sub()
                                              busy.Stop()
                                              ' The menu click is posted and then run by the
                                              ' DoEvents that follows, so the options dialog and
                                              ' the restart happen inside that DoEvents.
                                              main.BeginInvoke(New MethodInvoker(AddressOf main.mnuOption.PerformClick))
                                              Application.DoEvents()
                                          End Sub
                    busy.Start()
                Case 2
                    If options Is Nothing Then Return
                    stage = 3
                    seen.Add("options")
                    options.BeginInvoke(New MethodInvoker(AddressOf options.btnOK.PerformClick))
                Case 3
                    If box Is Nothing Then Return
                    ' The Yes button is found by its text.
                    box.Controls.OfType(Of Button).First(Function(b) b.Text.Contains("Yes")).PerformClick()
                    stage = 4
                Case 5
                    If main Is Nothing OrElse main.stbRunInfo.Panels.Count = 0 Then Return
                    stage = 6
                    seen.Add("main window again")
                    main.BeginInvoke(New MethodInvoker(AddressOf main.mnuExit.PerformClick))
            End Select
        Catch ex As Exception
            seen.Add(ex.ToString)
            ' Makes the next tick give up at once.
            deadline = Now
        End Try
    End Sub

    ' Runs on the program's thread, also inside the message box and the dialogs it waits in.
    Private Sub drive(ByVal sender As Object, ByVal e As EventArgs)
        Dim forms As Form() = Application.OpenForms.Cast(Of Form).ToArray
        Dim login As frmPasswordCheck = forms.OfType(Of frmPasswordCheck).FirstOrDefault(Function(f) f.Visible)
        Dim main As frmMainMj = forms.OfType(Of frmMainMj).FirstOrDefault(Function(f) f.Visible)
        Dim box As Form = forms.FirstOrDefault(Function(f) f.GetType.Name.Contains("MessageBox"))
        Try
            If gaveUp(forms, main) Then Return
            Select Case stage
                Case 0
                    If login Is Nothing Then Return
                    stage = 1
                    login.txtOperatorName.Text = "wg"
                    ' A wrong password, so the login must be refused.
                    login.txtPassword.Text = "4321"
                    login.BeginInvoke(New MethodInvoker(AddressOf login.btnOK.PerformClick))
                Case 1
                    If box Is Nothing Then Return
                    stage = 2
                    box.Close()
                Case 2
                    If login Is Nothing Then Return
                    ' Recorded only if no operator is logged in and no main window exists.
                    If iCCardGlobal.currentOperatorID = 0 AndAlso Not forms.OfType(Of frmMainMj).Any Then seen.Add("refused")
                    stage = 3
                    login.txtPassword.Text = "1234"
                    login.BeginInvoke(New MethodInvoker(AddressOf login.btnOK.PerformClick))
                Case 3
                    If main Is Nothing OrElse main.stbRunInfo.Panels.Count = 0 Then Return
                    stage = 4
                    seen.Add("main window")
                    ' Each milestone is added only if its check holds, so the sequence comparison
                    ' shows which one failed.
                    If main.C1MainMenu1.Visible AndAlso main.C1MainMenu1.Items.Count > 0 Then seen.Add("menu")
                    If main.TreeView1.Visible AndAlso main.TreeView1.Nodes.Count > 0 Then seen.Add("tree")
                    ' Panel 0 ends with the operator's name, wg.
                    If main.stbRunInfo.Visible AndAlso main.stbRunInfo.Panels(0).Text.EndsWith(":wg") Then seen.Add("status bar")
                    main.BeginInvoke(New MethodInvoker(AddressOf main.mnuExit.PerformClick))
            End Select
        Catch ex As Exception
            seen.Add(ex.ToString)
            deadline = Now
        End Try
    End Sub
End Class
