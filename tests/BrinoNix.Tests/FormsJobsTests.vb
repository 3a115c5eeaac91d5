Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports BrinoNix

' Jobs done through the screens of the main window: consumers and their cards, time profiles,
' operators and their rights, the scheduled collection times and the operation log.
<Collection(TestDb.Collection)>
Public Class FormsJobsTests
    Inherits TestDb
    Implements IDisposable

    ''' <summary>
    ''' A fresh Answerer per test instance; its timer is enabled on construction, so from the start
    ''' of the test it answers the modal windows that jobs open, and its 30-second deadline is
    ''' counted from here.
    ''' </summary>
    Private ReadOnly ui As New Answerer
    ''' <summary>
    ''' Taken when the test object is built, so cleanUp can put back the shared options a test
    ''' changes, for example through getFunctionOption.
    ''' </summary>
    Private ReadOnly optionsWere As Boolean() = {gbShift, gbAntiBack}

    ''' <summary>
    ''' Disposes the Answerer first, which stops its timer and disposes every form it answered or
    ''' that is still open, so no window outlives the test before the base teardown runs.
    ''' </summary>
    Private Sub cleanUp() Implements IDisposable.Dispose
        ui.Dispose()
        gbShift = optionsWere(0)
        gbAntiBack = optionsWere(1)
        ' Clears the operator that a login in the test may have left in the shared login state.
        currentOperatorID = 0
        currentOperatorPriority = ""
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Gives the DataView the grid is bound to; a grid not yet bound gives Nothing, and any other
    ''' kind of source throws InvalidCastException.
    ''' </summary>
    Private Shared Function grid(ByVal g As C1.Win.C1TrueDBGrid.C1TrueDBGrid) As DataView
        Return CType(g.DataSource, DataView)
    End Function

    ' Logs in through the login window, as Sub Main does.
    Private Sub login(ByVal name As String, ByVal password As String)
        Dim f As New frmPasswordCheck
        ' Shown first, because PerformClick raises Click only on a button that can be selected,
        ' and that needs a visible form; the other tests Show their dialogs for the same reason.
        f.Show()
        f.txtOperatorName.Text = name
        f.txtPassword.Text = password
        f.btnOK.PerformClick()
        f.Close()
    End Sub

    <Fact>
    Public Sub Consumer_IsAddedWithACard_Edited_AndDeleted_AnEmptyNumberIsRefused()
        Dim list As New frmConsumers
        Dim leftByRefusal As Object = Nothing, cardShown As String = ""
        ' Runs for each modal dialog the list opens: in New mode it first clicks OK with an empty
        ' number, whose refusal box the Answerer clicks, and then fills valid values and clicks OK
        ' again; in Edit mode it records the card shown and changes the name and card.
        ui.Dialog = Sub(f As Form)
                        Dim d As dfrmConsumer = f
                        If d.operateMode = "New" Then
                            d.txtf_ConsumerNO.Text = ""
                            d.btnOK.PerformClick()
                            ' Counted right after the refused OK, so any row written by the
                            ' refusal would show here.
                            leftByRefusal = Sql("SELECT COUNT(*) FROM t_b_Consumer")
                            d.txtf_ConsumerNO.Text = "7"
                            d.txtf_ConsumerName.Text = "Ann"
                            ' Entered with a leading zero; the assertion below expects "765432" to
                            ' be stored, so the zero is dropped.
                            d.txtf_CardNO.Text = "0765432"
                        Else
                            cardShown = d.txtf_CardNO.Text
                            d.txtf_ConsumerName.Text = "Ann B"
                            d.txtf_CardNO.Text = "111222"
                        End If
                        d.btnOK.PerformClick()
                    End Sub
        list.Show()
        ' The grid is not bound right after Show; Until pumps messages until it is.
        Assert.True(ui.Until(Function() list.C1TDBMain.DataSource IsNot Nothing))
        list.cmdNew.PerformClick()
        ' No consumer row was written by the empty number, and the whole job showed exactly one
        ' message box: the refusal.
        Assert.Equal({"0", "1"}, {CStr(leftByRefusal), CStr(ui.Seen.Count)})
        Assert.Equal("765432", Sql("SELECT f_CardNO FROM t_b_IDCard c, t_b_Consumer p WHERE c.f_ConsumerID = p.f_ConsumerID AND f_ConsumerNO = 7 AND f_ConsumerName = 'Ann' AND f_CardStatusDesc = '0'"))
        ' The new consumer must appear as the grid's only row before Edit, which acts on the
        ' current row.
        Assert.True(ui.Until(Function() grid(list.C1TDBMain).Count = 1))
        list.cmdEdit.PerformClick()
        Assert.Equal("765432", cardShown)
        ' The name is changed and the card replaced rather than added: one card row, "111222".
        Assert.Equal("Ann B 111222 1", Sql("SELECT f_ConsumerName || ' ' || group_concat(f_CardNO) || ' ' || COUNT(*) FROM t_b_IDCard c, t_b_Consumer p WHERE c.f_ConsumerID = p.f_ConsumerID"))
        Assert.True(ui.Until(Function() grid(list.C1TDBMain).Count = 1 AndAlso grid(list.C1TDBMain)(0)("f_ConsumerName").ToString = "Ann B"))
        ' Any confirmation box is answered by the Answerer with its OK button or, failing that,
        ' its first one; both the consumer and its card rows must be gone afterwards.
        list.cmdDelete.PerformClick()
        Assert.Equal(0L, Sql("SELECT (SELECT COUNT(*) FROM t_b_Consumer) + (SELECT COUNT(*) FROM t_b_IDCard)"))
    End Sub

    <Fact>
    Public Sub Consumer_ANumberOrCardOfAnotherPerson_OrAnInvalidCard_IsRefused()
        Sql("INSERT INTO t_b_Consumer (f_ConsumerID, f_ConsumerNO, f_ConsumerName) VALUES (1, 7, 'Ann')")
        Sql("INSERT INTO t_b_IDCard (f_CardNO, f_ConsumerID, f_CardStatusDesc) VALUES ('5000', 1, '0')")
        ' Three refusals: number 7 already belongs to Ann; card 5000 is Ann's, offered for a new
        ' number 8; and "12x" is not a number.
        For Each entry As String() In {New String() {"7", "6000"}, New String() {"8", "5000"}, New String() {"8", "12x"}}
            ' Opened with Show rather than modally, so the Dialog handler is not used; only the
            ' message boxes raised by OK are answered, one per entry.
            Dim d As New dfrmConsumer With {.operateMode = "New"}
            d.Show()
            d.txtf_ConsumerNO.Text = entry(0)
            d.txtf_CardNO.Text = entry(1)
            d.btnOK.PerformClick()
            Assert.NotEqual(DialogResult.OK, d.DialogResult)
            d.Close()
        Next
        Assert.Equal(3, ui.Seen.Count)
        ' Only the seeded consumer and card remain.
        Assert.Equal(2L, Sql("SELECT (SELECT COUNT(*) FROM t_b_Consumer) + (SELECT COUNT(*) FROM t_b_IDCard)"))
    End Sub

    <Fact>
    Public Sub TimeProfile_IsAdded_Edited_AndDeleted_OnlyWhenNoPrivilegeNamesIt()
        Dim list As New frmControlSegs
        list.Show()
        ui.Dialog = Sub(f As Form)
                        Dim d As dfrmControlSeg = f
                        d.txtf_ControlSegName.Text = If(d.operateMode = "New", "Office", "Shop")
                        ' Only Sunday is cleared; the assertion expects Monday to stay 1, as the
                        ' dialog sets it.
                        d.chkSunday.Checked = False
                        d.cmdOK.PerformClick()
                    End Sub
        list.cmdNew.PerformClick()
        ' Expects the new profile under ID 2, with Sunday 0 and Monday 1.
        Assert.Equal("Office 0 1", Sql("SELECT f_ControlSegName || ' ' || f_Sunday || ' ' || f_Monday FROM t_b_ControlSeg WHERE f_ControlSegID = 2"))
        list.cmdEdit.PerformClick()
        Assert.Equal("Shop", Sql("SELECT f_ControlSegName FROM t_b_ControlSeg WHERE f_ControlSegID = 2"))
        Sql("INSERT INTO t_d_Privilege (f_ConsumerID, f_DoorID, f_ControlSegID) VALUES (1, 1, 2)")
        ' The delete confirmation is answered Yes, so when the profile survives, it is the
        ' privilege naming it that refuses the delete, not a No.
        ui.Button = "Yes"
        list.cmdDelete.PerformClick()
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM t_b_ControlSeg"))
        ' With no privilege left naming profile 2, the same Delete now removes it.
        Sql("DELETE FROM t_d_Privilege")
        list.cmdDelete.PerformClick()
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM t_b_ControlSeg"))
    End Sub

    <Fact>
    Public Sub Operator_AddedWithRights_SeesTheCommandsOfThoseRightsOnly_AtLogin()
        Dim list As New dfrmOperators
        list.Show()
        ' One handler serves both dialogs: the edit dialog opened by Add, and the rights dialog
        ' opened by btnOperatorMode.
        ui.Dialog = Sub(f As Form)
                        If TypeOf f Is dfrmOperatorEdit Then
                            Dim d As dfrmOperatorEdit = f
                            d.txtf_OperatorName.Text = "ANN"
                            d.txtf_Password.Text = "77"
                            d.txtConfirmPassword.Text = "77"
                            d.cmbPrivilege.SelectedIndex = 1
                            ' The dialog is closed explicitly after btnNew saves.
                            d.btnNew.PerformClick()
                            d.Close()
                        Else
                            CType(f, dfrmOperatorMode).btnFullControOff.PerformClick()
                            CType(f, dfrmOperatorMode).btnOK.PerformClick()
                        End If
                    End Sub
        list.btnAdd.PerformClick()
        Dim operators As DataView = grid(list.C1TDBMain)
        ' Makes the last row current, which the next assertion shows is the added operator, so the
        ' rights command acts on it.
        list.C1TDBMain.BindingContext(operators).Position = operators.Count - 1
        Assert.Equal("ANN", operators(operators.Count - 1)("f_OperatorName"))
        list.btnOperatorMode.PerformClick()

        ' Typed in lower case against the stored "ANN".
        login("ann", "77")
        Dim main As New frmMainMj
        ' The private method that applies the logged-in operator's rights to the menus, called
        ' directly so the window need not be shown.
        main.GetType.GetMethod("_privilegeLoad", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, Nothing)
        ' Without full control the manager loses the full-control commands, keeps those he may
        ' read, and is no super manager.
        Assert.Equal({False, True, False}, {main.mnuWarn.Visible, main.mnuShiftRule.Visible, main.cmdOperatorManage.Visible})
        main.Dispose()
    End Sub

    <Fact>
    Public Sub Operator_EditedAndSaved_KeepsTheStoredPrivilegeCode()
        ' The names of the privileges in the interface's language, as the program's start loads them.
        GetType(iCCardGlobal).GetField("resStr", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, New Resources.ResourceManager("BrinoNix.iCCardGlobalStr", GetType(iCCardGlobal).Assembly))
        ' The privilege code of seeded operator t2 before the edit.
        Dim was As Object = Sql("SELECT f_Privilege FROM t_s_Operator WHERE f_OperatorName = ?", "t2")
        Dim f As New dfrmOperatorEdit
        ' Set before Show so the dialog loads this operator.
        f.operatorID = CInt(Sql("SELECT f_OperatorID FROM t_s_Operator WHERE f_OperatorName = ?", "t2"))
        f.Show()
        ' OK with nothing changed must write back the very same code.
        f.btnOK.PerformClick()
        Assert.Equal(was, Sql("SELECT f_Privilege FROM t_s_Operator WHERE f_OperatorName = ?", "t2"))
    End Sub

    <Fact>
    Public Sub Operator_AddedAsSuperManager_IsStoredWithTheSeededSuperManagerCode()
        GetType(iCCardGlobal).GetField("resStr", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, New Resources.ResourceManager("BrinoNix.iCCardGlobalStr", GetType(iCCardGlobal).Assembly))
        Dim f As New dfrmOperatorEdit
        f.Show()
        f.txtf_OperatorName.Text = "BEN"
        ' Index 2 is the super-manager entry, per the test's name; the stored code must equal that
        ' of the seeded operator "wg".
        f.cmbPrivilege.SelectedIndex = 2
        f.btnNew.PerformClick()
        f.Close()
        Assert.Equal(Sql("SELECT f_Privilege FROM t_s_Operator WHERE f_OperatorName = ?", "wg"), Sql("SELECT f_Privilege FROM t_s_Operator WHERE f_OperatorName = ?", "BEN"))
    End Sub

    ' Ticks off each right ("EName column") in the operator's Rights grid, as Tools > Operators,
    ' Rights and OK do; returns the functions that the grid lists.
    Private Function setRights(ByVal operatorName As String, ByVal ParamArray rightsOff As String()) As String()
        ' Filled inside the Dialog handler, which runs within the PerformClick on btnOperatorMode
        ' below, so it is set by the time the function returns.
        Dim listed As String() = {}
        Dim list As New dfrmOperators
        list.Show()
        ui.Dialog = Sub(f As Form)
                        Dim g As DataGridView = CType(f, dfrmOperatorMode).C1TDBMain2
                        Dim rights As DataView = CType(g.DataSource, DataView)
                        listed = Enumerable.Range(0, rights.Count).Select(Function(i) CStr(rights(i)("f_FunctionName"))).ToArray
                        ' Each entry is "EName column": "frmConsumers f_Read" gives right(0) =
                        ' "frmConsumers" and right(1) = "f_Read".
                        For Each right As String() In rightsOff.Select(Function(x) x.Split(" "c))
                            ' First throws when no row has that function name, failing the test.
                            Dim row As Integer = Enumerable.Range(0, rights.Count).First(Function(i) CStr(rights(i)("f_FunctionEName")) = right(0))
                            g.CurrentCell = g.Rows(row).Cells(g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = right(1)).Index)
                            ' Only when an edit can start is "0" typed and committed; a cell that
                            ' will not enter edit mode is left unchanged.
                            If g.BeginEdit(True) Then
                                g.EditingControl.Text = "0"
                                g.EndEdit()
                            End If
                        Next
                        CType(f, dfrmOperatorMode).btnOK.PerformClick()
                    End Sub
        Dim operators As DataView = grid(list.C1TDBMain)
        ' Makes the named operator's row current; First throws if there is none.
        list.C1TDBMain.BindingContext(operators).Position = Enumerable.Range(0, operators.Count).First(Function(i) CStr(operators(i)("f_OperatorName")) = operatorName)
        list.btnOperatorMode.PerformClick()
        Return listed
    End Function

    ' Logs the operator in and opens the main window, once its tree is built.
    Private Function mainWindowOf(ByVal name As String, ByVal password As String) As frmMainMj
        login(name, password)
        Dim main As New frmMainMj
        main.Show()
        ' WaitFor comes from TestDb; the tree is built only after Show, and the assertion fails
        ' with the given message when the wait gives false.
        Assert.True(WaitFor(Function() main.TreeView1.Nodes.Count > 0), "the tree was not built")
        Return main
    End Function

    ' The forms that the main window's tree names.
    Private Shared Function treeEntries(ByVal main As frmMainMj) As List(Of Object)
        Dim entries As New List(Of Object)
        ' The lambda calls walk itself; this works because it reads the variable when it runs, and
        ' by then walk has been assigned. Nodes of other types are not collected, but their
        ' children are still walked.
        Dim walk As Action(Of TreeNodeCollection) = Sub(nodes As TreeNodeCollection)
                                                        For Each n As TreeNode In nodes
                                                            If TypeOf n Is frmMainMj.wgTreeNodeWithName Then entries.Add(CType(n, frmMainMj.wgTreeNodeWithName).formName)
                                                            walk(n.Nodes)
                                                        Next
                                                    End Sub
        walk(main.TreeView1.Nodes)
        Return entries
    End Function

    ' Read and Full control ticked off in the Rights grid take the entry from the menu
    ' and the tree at the operator's next login; Full control alone keeps it.
    <Fact>
    Public Sub Operator_WithNeitherReadNorFullControl_LosesTheEntry_AtLogin()
        ' getFunctionOption reads these options into shared state, which cleanUp partly restores.
        Sql("UPDATE t_s_FunctionOption SET f_Value = 1 WHERE f_No IN (27, 28)")
        getFunctionOption()
        ' For t2, dfrmControllerOtherSet_1 loses only Read, while dfrmShiftRule loses both Read
        ' and Full control.
        setRights("t2", "dfrmControllerOtherSet_1 f_Read", "dfrmShiftRule f_Read", "dfrmShiftRule f_FullControl")
        Dim main As frmMainMj = mainWindowOf("t2", "123")
        Dim entries As List(Of Object) = treeEntries(main)
        Assert.Equal({False, True}, {main.mnuShiftRule.Visible, main.mnuAntiBack.Visible})
        Assert.Equal({False, True}, {entries.Contains("dfrmShiftRule"), entries.Contains("dfrmControllerOtherSet_1")})
        main.Close()
    End Sub

    ' An operator's Rights list the main screens; Personnel with neither right leaves
    ' the menu and the tree, leaving no gap in the tree (the options loaded as at the
    ' program's start make the tree taller than its view), Controllers with Read alone opens with
    ' no command that changes it.
    <Fact>
    Public Sub Operator_Rights_OfPersonnelAndControllers_HideOneAndMakeTheOtherViewOnly()
        ' t1 loses both rights for Personnel, but only Full control for Controllers.
        Dim listed As String() = setRights("t1", "frmConsumers f_Read", "frmConsumers f_FullControl", "frmControllers f_FullControl")
        Assert.Contains("Personnel", listed)
        Assert.Contains("Controllers", listed)
        getFunctionOption()
        Dim main As frmMainMj = mainWindowOf("t1", "123")
        Dim entries As List(Of Object) = treeEntries(main)
        Assert.Equal({False, True}, {main.mnuConsumers.Visible, main.mnuControllers.Visible})
        Assert.Equal({False, True}, {entries.Contains("frmConsumers"), entries.Contains("frmControllers")})
        ' The two entries that stand on either side of the removed Personnel entry.
        Dim department As TreeNode = main.TreeView1.Nodes(0).Nodes(1), cardLost As TreeNode = main.TreeView1.Nodes(0).Nodes(2)
        Assert.Equal(department.Bounds.Bottom, cardLost.Bounds.Top)
        ' A hit test one pixel inside the node's corner returns that very node, so what is drawn
        ' matches the node.
        Assert.Same(cardLost, main.TreeView1.GetNodeAt(cardLost.Bounds.Left + 1, cardLost.Bounds.Top + 1))
        main.Close()
        Dim list As New frmControllers
        list.Show()
        Assert.True(ui.Until(Function() list.C1TDBmain.DataSource IsNot Nothing))
        ' Read alone: New, Edit and Delete are all hidden.
        Assert.Equal({False, False, False}, {list.cmdNew.Visible, list.cmdEdit.Visible, list.cmdDelete.Visible})
        list.Close()
    End Sub

    <Fact>
    Public Sub CollectionTime_IsStored_ShownAgain_AndHandedToTheMainWindowsTimer()
        Dim f As New dfrmGetRecordTaskList
        f.Show()
        ' Today plus 7.5 hours is 07:30, stored as "07:30:00".
        f.dtpTime.Value = Today.AddHours(7.5)
        f.btnAdd.PerformClick()
        f.Close()
        Assert.Equal("07:30:00", arrGetRecordTaskList(0))
        ' A new dialog lists the stored time again, read back from where Add saved it.
        f = New dfrmGetRecordTaskList
        f.Show()
        Assert.Equal({"07:30:00"}, f.lstTimes.Items.Cast(Of String).ToArray)
        f.Close()
    End Sub

    <Fact>
    Public Sub OperationLog_ListsTheLogins()
        login("wg", "1234")
        Dim f As New dfrmLogQuery
        f.Show()
        Dim log As DataView = grid(f.C1TDBMain)
        ' Only the login above is logged.
        Assert.Equal(1, log.Count)
        Assert.Equal("wg", log(0)("f_UserName"))
        f.Close()
    End Sub

    <Fact>
    Public Sub AlarmFlags_AreSaved_WhenAControllerHasNoNote()
        Sql("INSERT INTO t_b_Controller (f_ControllerNO, f_ControllerSN, f_Enabled) VALUES ('1', '17123', 1), ('2', '23456', 1)")
        Dim f As New dfrmWarnSet
        f.Show()
        ' Row 1 is the second controller, "2"; the flag is set straight in the bound table, as an
        ' edit in the grid would.
        CType(f.C1TDBActiveWarn.DataSource, DataTable).Rows(1)("f_ForceWarn") = 1
        f.btnOK.PerformClick()
        Assert.Equal(1L, Sql("SELECT f_ForceWarn FROM t_b_Controller WHERE f_ControllerNO = '2'"))
    End Sub

    ' A hotkey held with Ctrl and Shift reaches the form's own KeyDown handler.
    <Fact>
    Public Sub Consumers_CtrlShiftQ_ThroughTheFormsKeyDown_ShowsTheImportCommand()
        Dim list As New frmConsumers
        list.Show()
        Assert.False(list.cmdImportFromExcel.Visible)
        ' The key as Mono hands it on: its KeyValue keeps the Ctrl and Shift bits.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(list, {New KeyEventArgs(Keys.Control Or Keys.Shift Or Keys.Q)})
        Assert.True(list.cmdImportFromExcel.Visible)
        list.Close()
    End Sub

    ' Selecting a tree entry closes every window open in the main window, however many.
    <Fact>
    Public Sub TreeSelect_ClosesEveryOpenChildWindow()
        Dim main As frmMainMj = mainWindowOf("wg", "1234")
        ' Four plain forms are made children of the main window and shown.
        Dim children As Form() = Enumerable.Range(0, 4).Select(Function(i) New Form With {.MdiParent = main}).ToArray
        Array.ForEach(children, Sub(c) c.Show())
        ' Setting SelectedNode raises the tree's selection events, as a click would.
        main.TreeView1.SelectedNode = main.TreeView1.Nodes(0).Nodes(1)
        Assert.Equal(0, children.Count(Function(c) main.MdiChildren.Contains(c)))
        main.Close()
    End Sub
End Class

' Answers on the test's thread what a job shows modally, as its user would: a message box with
' the button named Button, else its first one (its text is kept in Seen), any other modal dialog
' once by Dialog. After the deadline it closes every window, so that no test can hang.
Friend Class Answerer
    Implements IDisposable

    ''' <summary>
    ''' Compared with each button's text with "&amp;" removed, so "&amp;Yes" matches "Yes".
    ''' </summary>
    Public Button As String = "OK"
    ' Typed into the text box of an input box before its button is clicked.
    Public Input As String
    ''' <summary>
    ''' By default any other modal dialog is closed without being answered.
    ''' </summary>
    Public Dialog As Action(Of Form) = Sub(f As Form) f.Close()
    ''' <summary>
    ''' Holds the text of each message box answered, and the text of any exception met while
    ''' answering.
    ''' </summary>
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly deadline As Date = Now.AddSeconds(30)
    ''' <summary>
    ''' Keeps each form from being handled twice on later ticks, and lets Dispose reach forms
    ''' already closed.
    ''' </summary>
    Private ReadOnly answered As New List(Of Form)
    ''' <summary>
    ''' A Windows Forms timer: it ticks only while messages are pumped on this thread, by Until or
    ''' by a modal loop.
    ''' </summary>
    Private WithEvents timer As New Timer With {.Interval = 100, .Enabled = True}

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        ' A copy, because closing forms while the loop runs changes Application.OpenForms.
        For Each f As Form In New ArrayList(Application.OpenForms)
            Try
                ' Past the deadline every tick closes each open form, and one still open 5 seconds
                ' later is disposed.
                If Now > deadline Then
                    f.Close()
                    If Now > deadline.AddSeconds(5) Then f.Dispose()
                ElseIf answered.Contains(f) Then
                ElseIf f.GetType.Assembly Is GetType(Form).Assembly Then
                    answered.Add(f)
                    ' A private field holding the message; a form without it has its title
                    ' recorded instead.
                    Dim text As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                    Seen.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                    If Input IsNot Nothing Then f.Controls.OfType(Of TextBox)().ToList.ForEach(Sub(t) t.Text = Input)
                    Dim buttons As Button() = f.Controls.OfType(Of Button)().ToArray
                    Dim named As Button = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = Button)
                    ' With no buttons, buttons(0) throws; the Catch below then records the error
                    ' and closes the form.
                    If named IsNot Nothing Then named.PerformClick() Else buttons(0).PerformClick()
                ElseIf f.Modal Then
                    ' Posted, as a tick that waits in a message box stops the timer.
                    answered.Add(f)
                    ' Posted so that Dialog runs in the dialog's own message loop, and the tick
                    ' returns at once.
                    f.BeginInvoke(New MethodInvoker(Sub()
                                                        Try
                                                            Dialog(f)
                                                        Catch ex As Exception
                                                            ' A failing handler is recorded, and the dialog
                                                            ' closed so the job does not block.
                                                            Seen.Add(ex.ToString)
                                                            f.Close()
                                                        End Try
                                                    End Sub))
                End If
            Catch ex As Exception
                Seen.Add(ex.ToString)
                f.Close()
            End Try
        Next
    End Sub

    ''' <summary>Lets the forms work until done holds or the deadline passes; gives done.</summary>
    Public Function Until(ByVal done As Func(Of Boolean)) As Boolean
        ' DoEvents lets timer ticks, loads and bindings run; the loop stops at the shared
        ' deadline, not after a fixed time per call.
        While Not done() AndAlso Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        ' Tested again, so a false return means the condition never held before the deadline.
        Return done()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
        ' The answered forms plus those still open, copied before any is disposed; a form found in
        ' both lists is disposed twice, which does nothing the second time.
        For Each f As Form In answered.Concat(New ArrayList(Application.OpenForms).Cast(Of Form)).ToArray
            f.Dispose()
        Next
    End Sub
End Class

