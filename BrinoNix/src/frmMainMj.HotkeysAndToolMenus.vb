' Handles the main MDI window's keyboard shortcuts and a set of tool, patrol and getting-started
' menu commands. In KeyDown, any operator can open the manual with F1. Every other shortcut runs
' only for a super manager. All of those except Ctrl+Shift+Q ask for the extended-function
' password through dfrmInputPassword, either directly or through the menu handler they click. Most
' menu handlers open a modal dialog or a child window, and the two options dialogs set gRestart
' and click the Exit menu after an OK. The getting-started buttons click a main menu and then
' drive whatever form that left in childForm by clicking its buttons, so each one depends on the
' menu putting the expected form type there.
Partial Public Class frmMainMj
    Inherits System.Windows.Forms.Form

    '声明窗体上用到的资源文件，主要是String资源

#Region " Windows Form 设计器生成的代码 "

#End Region

    ''' <summary>
    ''' The checks run in a fixed order: plain F1 first, then the super-manager gate, then an
    ''' If/ElseIf chain in which only the first matching key combination runs.
    ''' </summary>
    Private Sub frmMainMj_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Plain F1 (without Shift) opens the manual for everyone and returns before the privilege
        ' check; Shift+F1 falls through to the password branch below.
        If e.Shift = False AndAlso e.KeyCode = Keys.F1 Then
            Call mnuManual.PerformClick()
            Exit Sub
        End If

        ' For operators whose currentOperatorPriority is not super manager, every remaining
        ' shortcut is silently ignored.
        If Not isSuperManager(currentOperatorPriority) Then
            Exit Sub
        End If

        '主窗口的热键处理
        If e.KeyCode = Keys.F1 And e.Shift Then
            ' Shift+F1 only verifies the password and shows a message; it changes no state.
            Try
                Dim myFrm As dfrmInputPassword
                myFrm = New dfrmInputPassword
                myFrm.Text = resStr.GetString("strInputPassword")
                myFrm.ShowDialog(Me)
                ' The typed text is trimmed before the comparison, so surrounding spaces do not
                ' cause a mismatch. The dialog result is not read, so closing the dialog in any
                ' way still leads to this comparison.
                If Trim(myFrm.txtInput.Text) <> gExtendFunctionPassword Then
                    MsgBox(resStr.GetString("strPasswordIsIncorrect"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If
                MsgBox(resStr.GetString("strShiftFunction"), MsgBoxStyle.Information, MSGTITLE)
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        ElseIf e.KeyCode = Keys.F12 And e.Shift Then
            Try
                Dim myFrm As dfrmInputPassword
                myFrm = New dfrmInputPassword
                myFrm.Text = resStr.GetString("strInputPassword")
                myFrm.ShowDialog(Me)
                If Trim(myFrm.txtInput.Text) <> gExtendFunctionPassword Then
                    MsgBox(resStr.GetString("strPasswordIsIncorrect"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If
                Dim sTmpStr As String
                sTmpStr = InputBox(resStr.GetString("strInputNewTitle"), MSGTITLE)
                ' InputBox returns an empty string on Cancel as well as on an empty reply, and in
                ' both cases the title is left alone.
                If sTmpStr = "" Then Exit Sub
                sTmpStr = sTmpStr.Trim
                ' The new title is stored through setSystemParam as parameter 17. It is applied to
                ' the window only when that call returns "1".
                If setSystemParam(17, sTmpStr, "") = "1" Then
                    gCustomTitle = sTmpStr
                    If gCustomTitle <> "" Then
                        Me.Text = gCustomTitle
                    Else
                        Me.Text = oldTitle & Application.ProductVersion.Substring(0, Application.ProductVersion.IndexOf(".", Application.ProductVersion.IndexOf(".", 0) + 1))
                    End If
                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        ElseIf e.KeyCode = Keys.F7 And e.Shift Then
            ' Shift+F7 and Shift+F8 only click the menu items; those handlers ask for the password
            ' themselves.
            Try
                Call mnuDelCardRecord.PerformClick()
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        ElseIf e.KeyCode = Keys.F8 And e.Shift Then
            Try
                Call mnuCommParamSet.PerformClick()
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        ElseIf e.Shift And e.Control And e.KeyCode = Keys.K Then
            Try
                Dim myFrm As dfrmInputPassword
                myFrm = New dfrmInputPassword
                myFrm.Text = resStr.GetString("strInputPassword")
                myFrm.ShowDialog(Me)
                If Trim(myFrm.txtInput.Text) <> gExtendFunctionPassword Then
                    MsgBox(resStr.GetString("strPasswordIsIncorrect"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If
                Dim sTmpStr As String
                sTmpStr = InputBox(resStr.GetString("strInputAllowDays"), MSGTITLE)
                If sTmpStr = "" Then Exit Sub
                sTmpStr = sTmpStr.Trim
                ' Only a numeric reply of at least 1 is accepted. Replies such as "0", "-3" or
                ' "abc" show the failure message and write nothing.
                If IsNumeric(sTmpStr) AndAlso CDbl(sTmpStr) >= 1 Then
                    Dim sSql As String
                    sSql = "UPDATE t_a_SystemParam "
                    ' The stored value is one more than the entry, so typing 30 writes 31 to
                    ' f_Value. f_EName receives today's date formatted as yyyy-MM-dd, and both go
                    ' to the row whose f_No is 12.
                    sSql &= " SET [f_Value] = " & wgTools.PrepareStr(CDbl(sTmpStr) + 1, False, "")
                    sSql &= " , [f_EName] = " & wgTools.PrepareStr(Format(Now, "yyyy-MM-dd"), False, "")
                    sSql &= " WHERE [f_No] = 12 "
                    Call runSql(sSql)
                    MsgBox(resStr.GetString("strSuccess"), MsgBoxStyle.Information, MSGTITLE)
                Else
                    MsgBox(resStr.GetString("strFailed"), MsgBoxStyle.Exclamation, MSGTITLE)
                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        ElseIf e.Shift And e.Control And e.KeyCode = Keys.W Then
            Try
                Dim myFrm As dfrmInputPassword
                myFrm = New dfrmInputPassword
                myFrm.Text = resStr.GetString("strInputPassword")
                myFrm.ShowDialog(Me)
                If Trim(myFrm.txtInput.Text) <> gExtendFunctionPassword Then
                    MsgBox(resStr.GetString("strPasswordIsIncorrect"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If
                ' This inner Try logs a failure raised while walking the menu commands, so that
                ' failure never reaches the outer Catch.
                Try
                    Dim objMnu As Object
                    ' Every C1Command in the main menu's Commands collection is made visible,
                    ' including any that were hidden; entries of other types are skipped.
                    For Each objMnu In C1mainmenu.Commands
                        If TypeOf objMnu Is C1.Win.C1Command.C1Command Then
                            ' objMnu is declared As Object, so the visible property is resolved by
                            ' late binding at run time.
                            objMnu.visible = True
                        End If
                    Next
                Catch ex As Exception
                    wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                End Try
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        ElseIf e.Shift And e.Control And e.KeyCode = Keys.Q Then
            ' Ctrl+Shift+Q asks for no password and has no Try. It calls FuncCtrlShiftQ on every
            ' open MDI child whose Name is frmConsumers, frmControllers or frmPrivilege, and
            ' exceptions from those calls leave KeyDown unhandled.
            Dim iCount As Integer
            For iCount = 0 To Me.MdiChildren.Length - 1
                If Me.MdiChildren(iCount).Name = "frmConsumers" Then
                    ' The cast relies on a child named frmConsumers really being a
                    ' BrinoNix.frmConsumers; a child of another type with that name would raise
                    ' InvalidCastException.
                    Call DirectCast(Me.MdiChildren(iCount), BrinoNix.frmConsumers).FuncCtrlShiftQ()
                End If
                If Me.MdiChildren(iCount).Name = "frmControllers" Then
                    Call DirectCast(Me.MdiChildren(iCount), BrinoNix.frmControllers).FuncCtrlShiftQ()
                End If
                If Me.MdiChildren(iCount).Name = "frmPrivilege" Then
                    Call DirectCast(Me.MdiChildren(iCount), BrinoNix.frmPrivilege).FuncCtrlShiftQ()
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Reached from the menu or from Shift+F7. The record-deletion dialog opens only after the
    ''' trimmed entry matches gExtendFunctionPassword.
    ''' </summary>
    Private Sub mnuDelCardRecord_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuDelCardRecord.Click
        Try
            Dim myFrm As dfrmInputPassword
            myFrm = New dfrmInputPassword
            myFrm.Text = resStr.GetString("strInputPassword")
            myFrm.ShowDialog(Me)
            If Trim(myFrm.txtInput.Text) <> gExtendFunctionPassword Then
                MsgBox(resStr.GetString("strPasswordIsIncorrect"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            Dim mydfrm As dfrmDbDelCardRecord
            mydfrm = New dfrmDbDelCardRecord
            Call mydfrm.ShowDialog(Me)
            mydfrm = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reached from the menu or from Shift+F8, and gated by the same password check as the deletion
    ''' menu.
    ''' </summary>
    Private Sub mnuCommParamSet_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuCommParamSet.Click
        Try
            Dim myFrm As dfrmInputPassword
            myFrm = New dfrmInputPassword
            myFrm.Text = resStr.GetString("strInputPassword")
            myFrm.ShowDialog(Me)
            If Trim(myFrm.txtInput.Text) <> gExtendFunctionPassword Then
                MsgBox(resStr.GetString("strPasswordIsIncorrect"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            Dim mydfrm As dfrmOption
            mydfrm = New dfrmOption
            ' dfrmOption is set up to show only its communication grid, with the function grid
            ' hidden and the window and split captions replaced for parameter setting.
            mydfrm.C1TDBComm.Visible = True
            mydfrm.C1TDBFunction.Visible = False
            mydfrm.Text = resStr.GetString("strSetParameter")
            mydfrm.C1TDBComm.Splits(0).Caption = resStr.GetString("strParameter")
            ' On OK, gRestart is set to True before the Exit menu is clicked, so the application
            ' leaves with the flag already set. Any other result keeps it running.
            If mydfrm.ShowDialog(Me) = DialogResult.OK Then
                gRestart = True
                mnuExit.PerformClick()
            End If
            mydfrm = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' This and the next several dialog menus open directly, without a password check.
    ''' </summary>
    Private Sub mnuDirectWarnSet_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuDirectWarnSet.Click
        Try
            Dim mydfrm As dfrmDirectWarnSet
            mydfrm = New dfrmDirectWarnSet
            Call mydfrm.ShowDialog(Me)
            mydfrm = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub mnuLogQuery_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuLogQuery.Click
        Try
            Dim mydfrm As dfrmLogQuery
            mydfrm = New dfrmLogQuery
            Call mydfrm.ShowDialog(Me)
            mydfrm = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub mnuOpenDoorPassword_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuOpenDoorPassword.Click
        Try
            Dim mydfrm As dfrmControllerPassword
            mydfrm = New dfrmControllerPassword
            Call mydfrm.ShowDialog(Me)
            mydfrm = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub mnuTaskList_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuTaskList.Click
        Try
            Dim mydfrm As dfrmTaskList
            mydfrm = New dfrmTaskList
            Call mydfrm.ShowDialog(Me)
            mydfrm = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub mnuSetWarnOutput_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuSetWarnOutput.Click
        Try
            Dim mydfrm As dfrmWarnOutputSet
            mydfrm = New dfrmWarnOutputSet
            Call mydfrm.ShowDialog(Me)
            mydfrm = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub mnuClearLostCards_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuClearLostCards.Click
        Try
            Dim myFrm As dfrmInputPassword
            myFrm = New dfrmInputPassword
            myFrm.Text = resStr.GetString("strInputPassword")
            myFrm.ShowDialog(Me)
            If Trim(myFrm.txtInput.Text) <> gExtendFunctionPassword Then
                MsgBox(resStr.GetString("strPasswordIsIncorrect"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            ' Nothing is deleted unless the operator confirms with OK.
            If MsgBox(resStr.GetString("strClearLostCards") & "?", MsgBoxStyle.OkCancel, MSGTITLE) = MsgBoxResult.Ok Then
                Dim sSql As String
                ' The delete removes every t_b_IDCard row whose f_CardStatusDesc equals the
                ' current language's text for strCardLostRegistered. Rows stored with a different
                ' text for that status are not matched.
                sSql = " DELETE FROM t_b_IDCard WHERE f_CardStatusDesc=" & wgTools.PrepareStr(resStr.GetString("strCardLostRegistered"), False, "")
                ' runSql returning "1" counts as success; any other value is reported as failure.
                If runSql(sSql) = "1" Then
                    MsgBox(resStr.GetString("strSuccess"), MsgBoxStyle.OkOnly, MSGTITLE)
                Else
                    MsgBox(resStr.GetString("strFailed"), MsgBoxStyle.Exclamation, MSGTITLE)
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub mnuGetRecordTaskList_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuGetRecordTaskList.Click
        Try
            Dim mydfrm As dfrmGetRecordTaskList
            mydfrm = New dfrmGetRecordTaskList
            Call mydfrm.ShowDialog(Me)
            mydfrm = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Locks the application by showing the login dialog modally, with the current operator's name
    ''' filled in and its Exit button disabled while the control box stays available. This handler
    ''' has no Try and does not read the dialog result.
    ''' </summary>
    Private Sub mnuLockApplication_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuLockApplication.Click
        Dim frm As dfrmLogin
        frm = New dfrmLogin
        frm.txtOperatorName.Text = currentOperatorName
        frm.btnExit.Enabled = False
        frm.ControlBox = True
        frm.Text = resStr.GetString("strUnlock")
        frm.ShowDialog(Me)
    End Sub
    Private Sub mnuOption_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuOption.Click
        Try
            Dim mydfrm As dfrmOptionalNew
            mydfrm = New dfrmOptionalNew
            ' Same restart path as the communication-parameter menu: on OK, gRestart is set and
            ' the Exit menu is clicked.
            If mydfrm.ShowDialog(Me) = DialogResult.OK Then
                gRestart = True
                Call mnuExit.PerformClick()
            End If
            mydfrm = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub mnuPatrolUser_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuPatrolUser.Click
        Try
            ' The patrol user, spot and parameter menus pass a fresh dialog instance to dispDfrm.
            ' The route, task, data and statistic menus open child windows by form name through
            ' displayChildWindow.
            Call dispDfrm(New dfrmPatrolConsumerSet)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub mnuPatrolSpot_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuPatrolSpot.Click
        Try
            Call dispDfrm(New dfrmPatrolSpotSet)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub mnuPatrolRoute_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuPatrolRoute.Click
        Try
            Call displayChildWindow("frmPatrolRouteDetail")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub
    Private Sub mnuPatrolTask_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuPatrolTask.Click
        Try
            Call displayChildWindow("frmPatrolTask")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub
    Private Sub mnuPatrolData_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuPatrolData.Click
        Try
            Call displayChildWindow("frmPatrolData")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub
    Private Sub mnuPatrolStatistic_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuPatrolStatistic.Click
        Try
            Call displayChildWindow("frmPatrolStatistic")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub
    Private Sub mnuPatrolParamSet_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuPatrolParamSet.Click
        Try
            Call dispDfrm(New dfrmPatrolParamSet)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub mnuBeginner_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuBeginner.Click
        Try
            ' Switches to the getting-started page at tab index 1; cmdBeginClose returns to tab 0.
            Me.C1DockingTab1.SelectedIndex = 1
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub cmdBeginClose_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdBeginClose.Click
        Try
            ' Closing the guide hides C1ToolBar1 as well as returning to the first tab.
            Me.C1ToolBar1.Visible = False
            Me.C1DockingTab1.SelectedIndex = 0
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Each getting-started step clicks a main menu and then blocks the UI thread for 500 ms. It
    ''' then casts childForm to the form that menu opens; if childForm holds another type,
    ''' DirectCast throws and the error is only logged.
    ''' </summary>
    Private Sub cmdBegin1_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdBegin1.Click
        Try
            Me.mnuControllers.PerformClick()
            Threading.Thread.Sleep(500)
            ' Step 1 opens the controller list and starts adding a new controller there.
            DirectCast(childForm, frmControllers).cmdNew.PerformClick()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub
    Private Sub cmdBegin2_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdBegin2.Click
        Try
            Me.mnuTotalControl.PerformClick()
            Threading.Thread.Sleep(500)
            ' The loop keeps processing messages with DoEvents for as long as bStarting is True,
            ' so the clicks below run only after it turns False. If it never does, this handler
            ' does not return.
            Do While DirectCast(childForm, frmWatch4SingleClient).bStarting = True
                Application.DoEvents()
            Loop
            ' All items are selected before the controller-info button is clicked.
            DirectCast(childForm, frmWatch4SingleClient).cmdSelectAll.PerformClick()
            DirectCast(childForm, frmWatch4SingleClient).cmdControllerInfo.PerformClick()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub cmdBegin3_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdBegin3.Click
        Try
            ' Step 3 opens the consumer list and starts adding consumers by reader.
            Me.mnuConsumers.PerformClick()
            Threading.Thread.Sleep(500)
            DirectCast(childForm, frmConsumers).cmdAddByReader.PerformClick()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub cmdBegin4_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdBegin4.Click
        Try
            ' Step 4 opens the privilege window and starts changing privileges by consumer.
            Me.mnuPrivilege.PerformClick()
            Threading.Thread.Sleep(500)
            DirectCast(childForm, frmPrivilege).cmdChangePrivilegeByConsumer.PerformClick()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub cmdBegin5_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdBegin5.Click
        Try
            Me.mnuTotalControl.PerformClick()
            Threading.Thread.Sleep(500)
            ' Same wait as in step 2 before the window is driven.
            Do While DirectCast(childForm, frmWatch4SingleClient).bStarting = True
                Application.DoEvents()
            Loop
            DirectCast(childForm, frmWatch4SingleClient).cmdSelectAll.PerformClick()
            ' Step 5 selects all items and then clicks Upload.
            DirectCast(childForm, frmWatch4SingleClient).cmdUpload.PerformClick()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub cmdBegin6_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdBegin6.Click
        Try
            Me.mnuTotalControl.PerformClick()
            Threading.Thread.Sleep(500)
            ' Same wait as in steps 2 and 5.
            Do While DirectCast(childForm, frmWatch4SingleClient).bStarting = True
                Application.DoEvents()
            Loop
            DirectCast(childForm, frmWatch4SingleClient).cmdSelectAll.PerformClick()
            ' Step 6 selects all items and then starts watching.
            DirectCast(childForm, frmWatch4SingleClient).cmdWatch.PerformClick()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
End Class
