' Code for the main MDI form that keeps the status bar current on a timer and turns menu commands
' into child windows or modal dialogs. Timer1_Tick rewrites the status-bar panels, animates an
' arrow while gBDealing is set, and when the current HH:mm:ss matches an entry in a scheduled task
' list it raises a flag and clicks mnuTotalControl, which reopens frmWatch4SingleClient. Menu
' handlers that open child windows go through displayChildWindow, which keeps at most one
' childForm: it disposes the old one before building the next by type name with GetFormByName.
' Handlers that reuse frmWatch4SingleClient set its bDisp flags only after the form has been
' shown.
Imports System.Data.SqlClient
Imports C1.C1Excel
Imports System.Threading

Partial Public Class frmMainMj
    Inherits System.Windows.Forms.Form

    '存放程序中用到的Strings的资源文件

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Switching the timer off for the length of the tick stops another Tick from being
            ' queued during Application.DoEvents or the 1500 ms sleeps below. The Finally turns it
            ' back on even when an exception is thrown, and the empty Catch discards that
            ' exception.
            Timer1.Enabled = False '20140503

            ' The clock in panel 7 only gets a suffix while bEnabledCheckFalseBoard is on. It gets
            ' one trailing dot once bAllowCheckCon4E is set, or two dots while tickAllowCheckCon4E
            ' is above 10 and bAllowCheckCon4E is still off. Otherwise the plain time is shown.
            If bEnabledCheckFalseBoard Then
                If bAllowCheckCon4E Then

                    stbRunInfo.Panels(7).Text = Format(Now, "yyyy-MM-dd HH:mm:ss.")

                ElseIf tickAllowCheckCon4E > 10 Then

                    stbRunInfo.Panels(7).Text = Format(Now, "yyyy-MM-dd HH:mm:ss..")

                Else

                    stbRunInfo.Panels(7).Text = Format(Now, "yyyy-MM-dd HH:mm:ss")

                End If
            Else

                stbRunInfo.Panels(7).Text = Format(Now, "yyyy-MM-dd HH:mm:ss")

            End If

            ' Panels 6 and 2 are blanked on every tick, so any text another routine writes there
            ' is gone by the next tick.
            stbRunInfo.Panels(6).Text = "" '可用

            stbRunInfo.Panels(5).Text = gRunInfoQueryRecordIndex
            stbRunInfo.Panels(4).Text = gRunInfo2
            ' This builds a growing progress arrow. The first busy tick (cntDealing 0) sets "==>"
            ' and count 1, and each later tick adds one ">", so at count k the arrow has k+2
            ' characters. When the count reaches 20 (22 characters) the next tick resets it to
            ' "==>". Clearing gBDealing empties the arrow and zeroes the count, so the next busy
            ' period starts again at "==>".
            If gBDealing Then
                If cntDealing >= 20 OrElse cntDealing = 0 Then
                    cntDealing = 1
                    strDealing = "==>"
                Else
                    strDealing = strDealing + ">"
                    cntDealing = cntDealing + 1
                End If

            Else
                strDealing = ""
                cntDealing = 0
            End If

            stbRunInfo.Panels(3).Text = gRunInfo + strDealing
            ' DoEvents lets the status bar repaint before the rest of the tick runs. It can also
            ' dispatch other queued events, which is one reason the timer is disabled at the top.
            Application.DoEvents()

            stbRunInfo.Panels(2).Text = "" '可用

            ' Panel 0 shows priority:name, with ":company" added when registeredCompanyName is not
            ' empty and ":SQL" added for SQL Server. For example, with priority "1", name "admin",
            ' no company and SQL Server, the text is "1:admin:SQL". The text is only assigned when
            ' it differs, so the panel is not rewritten on every tick.
            If wgTools.isSqlServer Then
                If Not registeredCompanyName = "" Then
                    If stbRunInfo.Panels(0).Text <> _
                    currentOperatorPriority & ":" & _
                    currentOperatorName & ":" & _
                    registeredCompanyName & ":SQL" Then

                        stbRunInfo.Panels(0).Text = _
                        currentOperatorPriority & ":" & _
                        currentOperatorName & ":" & _
                        registeredCompanyName & ":SQL"
                    End If
                Else
                    If stbRunInfo.Panels(0).Text <> _
                    currentOperatorPriority & ":" & _
                    currentOperatorName & ":SQL" Then

                        stbRunInfo.Panels(0).Text = _
                        currentOperatorPriority & ":" & _
                        currentOperatorName & ":SQL"
                    End If
                End If
            Else
                If Not registeredCompanyName = "" Then
                    If stbRunInfo.Panels(0).Text <> _
                    currentOperatorPriority & ":" & _
                    currentOperatorName & ":" & _
                    registeredCompanyName Then

                        stbRunInfo.Panels(0).Text = _
                        currentOperatorPriority & ":" & _
                        currentOperatorName & ":" & _
                        registeredCompanyName
                    End If
                Else
                    If stbRunInfo.Panels(0).Text <> _
                    currentOperatorPriority & ":" & _
                    currentOperatorName Then

                        stbRunInfo.Panels(0).Text = _
                        currentOperatorPriority & ":" & _
                        currentOperatorName
                    End If
                End If
            End If

            ' Task times are matched as exact strings against the current time in HH:mm:ss form,
            ' so each list entry must use that format, such as "08:30:00". A task fires only if a
            ' tick lands inside that second.
            If gbAutoGetRecord AndAlso arrGetRecordTaskList.Count > 0 Then
                If arrGetRecordTaskList.IndexOf(Format(Now, "HH:mm:ss")) >= 0 Then
                    gbNowAutoGetRecord = True
                    ' The flag is set before the click, so it is already true when
                    ' mnuTotalControl_Click recreates frmWatch4SingleClient.
                    mnuTotalControl.PerformClick()
                    ' Blocking for 1.5 s moves the next tick into a later second, so the same
                    ' entry cannot match twice.
                    System.Threading.Thread.Sleep(1500)
                End If
            End If

            ' If one time appears in both lists, both flags end up true and the child window is
            ' torn down and recreated twice within the same tick.
            If gbAutoUploadPrivilege AndAlso arrUploadPrivilegeTaskList.Count > 0 Then
                If arrUploadPrivilegeTaskList.IndexOf(Format(Now, "HH:mm:ss")) >= 0 Then
                    gbNowAutoUploadPrivilege = True
                    mnuTotalControl.PerformClick()
                    System.Threading.Thread.Sleep(1500)
                End If
            End If

            If bEnabledCheckFalseBoard Then
                ' tickAllowCheckCon4E only advances here after it is already above 10, so another
                ' routine has to push it past that value first.
                If tickAllowCheckCon4E > 10 Then
                    tickAllowCheckCon4E = tickAllowCheckCon4E + 1
                End If

                ' TickCount / 1000 gives system uptime in seconds as a Double. tickSetFor1024 is
                ' compared with Nothing, which is 0 for an Integer. The first tick past the
                ' threshold stores the current TickCount. Once more than 120 s have passed since
                ' then, bAllowCheckCon4E is set and tickSetFor1024 becomes 1, which stops the
                ' check from firing again. While uptime is below the threshold, the value is reset
                ' to 0.
                If System.Environment.TickCount / 1000 > 864000 Then '10天
                    If tickSetFor1024 = Nothing Then
                        tickSetFor1024 = System.Environment.TickCount
                    Else
                        If tickSetFor1024 <> 1 Then
                            If (System.Environment.TickCount - tickSetFor1024) / 1000 > 120 Then
                                bAllowCheckCon4E = True
                                tickSetFor1024 = 1
                            End If
                        End If
                    End If
                Else
                    tickSetFor1024 = Nothing
                End If

            End If


        Catch ex As Exception

        Finally
            Timer1.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Plain menu handlers like this pass a form class name to displayChildWindow. The name must
    ''' match a type in the namespace that GetFormByName builds.
    ''' </summary>
    Private Sub mnuControllers_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuControllers.Click
        Try
            displayChildWindow("frmControllers")

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' The type name is Application.ProductName &amp; "." &amp; FormName. For example, product "P"
    ''' with "frmGroups" gives "P.frmGroups". Type.GetType is called with throwOnError and
    ''' ignoreCase both True, so a wrong name throws instead of returning Nothing, and letter case
    ''' does not matter. Activator.CreateInstance needs a public parameterless constructor and
    ''' returns a new instance on every call.
    ''' </summary>
    Function GetFormByName(ByVal FormName As String) As Form
        Dim str_Typepath As String                                                                                  '申明Form所在的namespace
        str_Typepath = Application.ProductName & "." & FormName                                                     '加载Form所在的namespace
        Return CType(Activator.CreateInstance(Type.GetType(str_Typepath, True, True)), Form)                        '返回Form类型
    End Function

    ''' <summary>
    ''' Only one child window is open at a time, and it is tracked in childForm. An empty formName
    ''' just closes the current one. If creating the form fails, the exception is logged and
    ''' childForm stays Nothing, because it is cleared before GetFormByName runs. Callers test for
    ''' Nothing to detect this. The previous cursor is restored in Finally whether or not creation
    ''' succeeded.
    ''' </summary>
    Private Sub displayChildWindow(Optional ByVal formName As String = "")
        Dim cursorCurrent As Cursor

        cursorCurrent = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Try

            'First Close Old Child Window If it is valid
            If Not childForm Is Nothing Then
                ' The old form is closed, disposed and released before a new one is built, so two
                ' child windows never coexist.
                childForm.Close()
                childForm.Dispose()
                childForm = Nothing

            End If

            If Not formName = "" Then
                childForm = GetFormByName(formName)

                With childForm
                    .Location = New Point(-4, -32)
                    .ControlBox = False
                    ' MdiParent is assigned before Show so the form opens inside this form's MDI
                    ' client area instead of as a top-level window.
                    .MdiParent = Me
                    .FormBorderStyle = FormBorderStyle.None
                    .StartPosition = FormStartPosition.Manual
                    .Show()
                    ' Dock is set to Fill after Show, so the child ends up covering the MDI client
                    ' area whatever Location was given above.
                    .Dock = DockStyle.Fill
                End With

            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = cursorCurrent
        End Try
    End Sub

    Private Sub mnuGroups_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuGroups.Click
        Try
            displayChildWindow("frmGroups")

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    Private Sub mnuConsumers_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuConsumers.Click
        Try
            displayChildWindow("frmConsumers")

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    Private Sub mnuCardRecords_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuCardRecords.Click
        Try
            displayChildWindow("frmCardRecords")

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    Private Sub mnuAdjustTime_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuAdjustTime.Click
        Try
            ' Every frmWatch4SingleClient handler follows the same pattern: open a fresh instance,
            ' clear its bDisp flags, then turn on the one for this menu. The flags are set after
            ' Show has already run inside displayChildWindow.
            displayChildWindow("frmWatch4SingleClient")
            ' If displayChildWindow could not create the form, childForm is Nothing and the member
            ' assignments below would throw, so the handler stops here.
            If childForm Is Nothing Then Exit Sub
            With CType(childForm, frmWatch4SingleClient)
                .bDispControllerInfo = False
                .bDispAdjustTime = False
                .bDispGetRecord = False
                .bDispUpload = False
                .bDispWatch = False '20080916
                .bDispDirectControlCommand = False '20080916
                .bDispGetProductInfo = False '' 20081112
                .bDispOpenDoor = False ''20090513
            End With
            CType(childForm, frmWatch4SingleClient).bDispAdjustTime = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    Private Sub mnuPrivilege_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuPrivilege.Click
        Try
            displayChildWindow("frmPrivilege")

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    Private Sub mnuSend_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuSend.Click
        Try
            ' A hidden mnuSend does nothing even if it is clicked through code or a shortcut.
            If mnuSend.Visible = False Then Exit Sub
            displayChildWindow("frmWatch4SingleClient")
            If childForm Is Nothing Then Exit Sub
            With CType(childForm, frmWatch4SingleClient)
                .bDispControllerInfo = False
                .bDispAdjustTime = False
                .bDispGetRecord = False
                .bDispUpload = False
                .bDispWatch = False '20080916
                .bDispDirectControlCommand = False '20080916
                .bDispGetProductInfo = False '' 20081112
                .bDispOpenDoor = False ''20090513
            End With
            CType(childForm, frmWatch4SingleClient).bDispUpload = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    Private Sub mnuWatch_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuWatch.Click
        Try
            displayChildWindow("frmWatch4SingleClient")
            If childForm Is Nothing Then Exit Sub
            ' This list does not include bDispOpenDoor, so that flag keeps whatever value the
            ' newly created form starts with.
            With CType(childForm, frmWatch4SingleClient)
                .bDispControllerInfo = False
                .bDispAdjustTime = False
                .bDispGetRecord = False
                .bDispUpload = False
                .bDispWatch = False
                .bDispDirectControlCommand = False '20080916
                .bDispGetProductInfo = False '' 20081112
            End With
            CType(childForm, frmWatch4SingleClient).bDispWatch = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub


    Private Sub mnuGetCardRecords_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuGetCardRecords.Click
        Try
            displayChildWindow("frmWatch4SingleClient")
            ' The same guard as the other frmWatch4SingleClient handlers, written as an If block
            ' instead of an early exit.
            If Not childForm Is Nothing Then
                With CType(childForm, frmWatch4SingleClient)
                    .bDispControllerInfo = False
                    .bDispAdjustTime = False
                    .bDispGetRecord = False
                    .bDispUpload = False
                    .bDispWatch = False
                    .bDispDirectControlCommand = False
                    .bDispGetProductInfo = False
                    .bDispOpenDoor = False
                End With
                CType(childForm, frmWatch4SingleClient).bDispGetRecord = True
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    Private Sub mnuControlSeg_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuControlSeg.Click
        Try
            displayChildWindow("frmControlSegs")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuAbout.Click
        Try
            Dim dlg As New dfrmAbout
            dlg.ShowDialog(Me)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdDataManage_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDataManage.Click
        Try
            Dim dlgDm As dfrmDbmanage

            Dim dlg As New dfrmInputPassword
            dlg.Text = resStr.GetString("strInputPassword")
            dlg.ShowDialog(Me)
            ' Only the trimmed text is compared; the dialog's result is not checked. Closing the
            ' prompt therefore still compares whatever was typed, and any mismatch shows the error
            ' and stops before dfrmDbmanage opens.
            If Trim(dlg.txtInput.Text) <> gExtendFunctionPassword Then
                MsgBox(resStr.GetString("strPasswordIsIncorrect"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            dlgDm = New dfrmDbmanage
            dlgDm.ShowDialog(Me)


        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    Private Sub cmdChangePassword_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdChangePassword.Click
        Try
            Dim dlg As New dfrmOperatorNewPassword
            dlg.ShowDialog(Me)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdOperatorManage_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdOperatorManage.Click
        Try
            Dim dlg As New dfrmOperators
            dlg.ShowDialog(Me)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub mnuDoorInfo_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuDoorInfo.Click
        Try
            displayChildWindow("frmWatch4SingleClient")
            If childForm Is Nothing Then Exit Sub
            With CType(childForm, frmWatch4SingleClient)
                .bDispControllerInfo = False
                .bDispAdjustTime = False
                .bDispGetRecord = False
                .bDispUpload = False
                .bDispWatch = False
                .bDispDirectControlCommand = False '20080916
                .bDispGetProductInfo = False '' 20081112
                .bDispOpenDoor = False ''20090513
            End With
            CType(childForm, frmWatch4SingleClient).bDispControllerInfo = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    Private Sub mnuTotalControl_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuTotalControl.Click
        Try
            ' Timer1_Tick also triggers this handler for scheduled tasks. It only recreates
            ' frmWatch4SingleClient without touching any bDisp flag, so the gbNowAuto flags set by
            ' the timer are the only signal the new form receives.
            displayChildWindow("frmWatch4SingleClient")

            Exit Sub

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try

    End Sub

    Private Sub btnNeedUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNeedUpload.Click
        Call disableNeedUpload()
    End Sub


    Private Sub mnuPlan_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuPlan.Click
        Try
            dispDfrm(New dfrmWorkShedule)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub


    '20081215
    Private Sub mnuAttendenceData_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuAttendenceData.Click
        Try
            displayChildWindow("frmShiftAttReport")

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    Private Sub mnuAttendenceStatistic_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuAttendenceStatistic.Click
        Try
            displayChildWindow("frmShiftAttStatistic")

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    Private Sub mnuLeave_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuLeave.Click
        Try
            displayChildWindow("frmLeave")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub

    '2009
    Private Sub mnuManualCardRecord_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuManualCardRecord.Click
        Try
            displayChildWindow("frmManualCardRecords")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub


    Private Sub mnuHolidaySet_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuHolidaySet.Click
        Try
            dispDfrm(New dfrmHolidaySet)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    '20090720--报失--20090720
    Private Sub mnuCardLost_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuCardLost.Click
        Try
            dispDfrm(New dfrmCardLostRegister)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub


    '.20090724
    Private Sub mnuExtendedFunction_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuExtendedFunction.Click
        Try
            Dim dlg As New dfrmInputPassword
            dlg.Text = resStr.GetString("strInputPassword")
            dlg.ShowDialog(Me)
            ' This uses the same gExtendFunctionPassword check as cmdDataManage_Click, so both
            ' commands are unlocked by one password.
            If Trim(dlg.txtInput.Text) <> gExtendFunctionPassword Then
                MsgBox(resStr.GetString("strPasswordIsIncorrect"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            Dim dlg1 As New dfrmOption
            '修改为只进入新的选项中
            dlg1.C1TDBComm.Visible = False
            dlg1.C1TDBFunction.Visible = True
            If dlg1.ShowDialog(Me) = DialogResult.OK Then
                '重新启动会根据参数进行个性化修改
                gRestart = True
                mnuExit.PerformClick()
                Exit Sub
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    '20091101
    Private Sub mnuDataBaseCompress_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuDBCompact.Click
        Try
            ' The compaction dialog opens modally with this form as its owner, so the main window
            ' is blocked until it closes.
            Dim dlgCompact As New dfrmDbCompact
            dlgCompact.ShowDialog(Me)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

End Class
