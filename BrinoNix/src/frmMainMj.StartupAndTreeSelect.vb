' Sets up the main MDI window in two stages and turns tree selections into menu commands. The Load
' handler sizes and titles the window, loads the background image, sets first menu visibility from
' the global feature flags, and starts a background thread. startSlow_Invoker finishes the work:
' it builds and selects the navigation tree, creates the status bar panels, and re-applies menu
' visibility after operator privileges are loaded. TreeView1_AfterSelect closes every open child
' window, then clicks the menu command that matches the selected node's formName. The exit command
' logs the caller's text, sets the confirm-close flag and closes the form.
Imports iCCard
Imports System.Threading

Partial Public Class frmMainMj
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the tree and status bar, then sets menu and toolbar visibility from the global flags
    ''' and operator privileges. It ends by switching TimerStartSlow off and restoring the default
    ''' cursor.
    ''' </summary>
    Public Sub startSlow_Invoker()

        ' Lets queued window messages run before the slower tree build starts.
        System.Windows.Forms.Application.DoEvents()

        _getDefaultTree()
        TreeView1.ExpandAll()
        ' Leaves the fourth root node's children folded after ExpandAll. If the tree has fewer
        ' than four roots, the index throws and the exception is ignored.
        Try
            Dim tNode As TreeNode
            For Each tNode In TreeView1.Nodes(3).Nodes
                tNode.Collapse()
            Next tNode
        Catch ex As Exception
        End Try

        Refresh()

        ' The order of these eight panels fixes the indexes used below: 0 operator, 1 version, 2
        ' COM, 3 to 6 run info, 7 time.
        stbRunInfo.Panels.Add("Operator")
        stbRunInfo.Panels.Add("SoftwareVer")
        stbRunInfo.Panels.Add("COM")
        stbRunInfo.Panels.Add("Runinfo1")
        stbRunInfo.Panels.Add("runinfo2")
        stbRunInfo.Panels.Add("runinfo3")
        stbRunInfo.Panels.Add("runinfo4")
        stbRunInfo.Panels.Add("TimeDate")
        Dim i As Integer
        For i = 0 To stbRunInfo.Panels.Count - 1
            stbRunInfo.Panels.Item(i).AutoSize = StatusBarPanelAutoSize.Contents
        Next
        registeredCompanyName = iCCardGlobal.getSystemParam(36, "")
        If registeredCompanyName <> "" Then
            ' Shows the operator's priority and name, separated by ":", and appends the registered
            ' company name only when system parameter 36 is not empty.
            stbRunInfo.Panels.Item(0).Text = iCCardGlobal.currentOperatorPriority & ":" & iCCardGlobal.currentOperatorName & ":" & registeredCompanyName
        Else
            stbRunInfo.Panels.Item(0).Text = iCCardGlobal.currentOperatorPriority & ":" & iCCardGlobal.currentOperatorName
        End If

        stbRunInfo.Panels.Item(1).Text = "Ver: " & Application.ProductVersion.Substring(0, Application.ProductVersion.LastIndexOf("."))

        If stbRunInfo.Panels.Item(1).Text.Substring(stbRunInfo.Panels.Item(1).Text.Length - 1) Mod 2 = 0 Then
            stbRunInfo.Panels.Item(1).Text = "Ver: " & Application.ProductVersion
        End If

        stbRunInfo.Panels.Item(2).Text = "   "
        ' Panel 3 takes the leftover width. Panels 5 and 6 below stay fixed at 48 pixels.
        stbRunInfo.Panels.Item(3).AutoSize = StatusBarPanelAutoSize.Spring
        stbRunInfo.Panels.Item(3).BorderStyle = StatusBarPanelBorderStyle.Raised
        stbRunInfo.Panels.Item(3).Text = ""
        stbRunInfo.Panels.Item(4).Text = ""
        stbRunInfo.Panels.Item(5).AutoSize = StatusBarPanelAutoSize.None
        stbRunInfo.Panels.Item(5).Width = 48
        stbRunInfo.Panels.Item(5).Text = ""
        stbRunInfo.Panels.Item(6).AutoSize = StatusBarPanelAutoSize.None
        stbRunInfo.Panels.Item(6).Width = 48
        stbRunInfo.Panels.Item(6).Text = ""
        stbRunInfo.Panels.Item(7).Text = Now()

        stbRunInfo.ShowPanels = True

        mnuControlSeg.Visible = iCCardGlobal.gbControlTimeSegEnabled
        cmdDataManage.Visible = False

        mnuTaskList.Visible = iCCardGlobal.gbTaskList

        mnuControllerCommPasswordSet.Visible = iCCardGlobal.gbControllerCommPassword
        ' Log query needs both a super manager and the feature flag. This is stricter than the
        ' value set during Load.
        mnuLogQuery.Visible = iCCardGlobal.isSuperManager(iCCardGlobal.currentOperatorPriority) AndAlso iCCardGlobal.gbLogQuery
        Try
            Dim fullControl, query, modify As Integer
            ' An operator whose privilege row for the task-list form has fullControl = 0 loses
            ' automatic record fetching. The flag has to be cleared here, before the menu
            ' visibility below reads it.
            If (iCCardGlobal.getOperatorPrivilege(fullControl, query, modify, iCCardGlobal.currentOperatorID, "dfrmGetRecordTaskList", "") AndAlso fullControl = 0) Then
                iCCardGlobal.gbAutoGetRecord = False
            End If
            ' Works the same way for automatic privilege upload. It runs before
            ' mnuAutoUploadPrivilege is shown or hidden.
            If (iCCardGlobal.getOperatorPrivilege(fullControl, query, modify, iCCardGlobal.currentOperatorID, "dfrmUploadPrivilegeTaskList", "") AndAlso fullControl = 0) Then
                iCCardGlobal.gbAutoUploadPrivilege = False
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        mnuGetRecordTaskList.Visible = iCCardGlobal.gbAutoGetRecord

        mnu1ConstMeal.Visible = iCCardGlobal.gbConstMeal
        mnu1Patrol.Visible = iCCardGlobal.gbPatrol
        mnu1Attendence.Visible = iCCardGlobal.gbDisplayAttendance
        mnu1DoorControl.Visible = iCCardGlobal.gbDisplayAccessControl
        mnu1Report.Visible = iCCardGlobal.gbDisplayAttendance
        mnuSetWarnOutput.Visible = False 'dfrmSetWarnOutput
        mnuPCCheckAccess.Visible = iCCardGlobal.isSuperManager(iCCardGlobal.currentOperatorPriority) AndAlso iCCardGlobal.gbPCCheckAccess
        mnu1Meeting.Visible = iCCardGlobal.gbMeetingSign

        mnuShiftRule.Visible = iCCardGlobal.gbShift
        mnuShiftSet.Visible = iCCardGlobal.gbShift
        mnuShiftArrange.Visible = iCCardGlobal.gbShift

        mnuAutoUploadPrivilege.Visible = iCCardGlobal.gbAutoUploadPrivilege
        mnuCameraManage.Visible = iCCardGlobal.gbCameraWatch

        ' The visibility checks that follow run after _privilegeLoad. The mnuControllers test
        ' below reads the state as it stands once that call has returned.
        _privilegeLoad()
        If iCCardGlobal.isSuperManager(iCCardGlobal.currentOperatorPriority) Then
            ' The beginner toolbar appears only for super managers who have not set the
            ' notdisplayBeginner key to "1". When the key is "1", both "next time" boxes start
            ' checked instead.
            If wgTools.GetKeyVal("notdisplayBeginner") <> "1" Then
                Try
                    C1ToolBar1.Visible = True
                Catch ex As Exception
                    iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                End Try
                chkNextTime.Visible = True
            Else
                chkNextTime.Checked = True
                chkNextTime2.Checked = True
            End If
        End If
        ' When the controllers menu is hidden, the beginner toolbars, the beginner menu and the
        ' second docking tab are hidden with it.
        If Not mnuControllers.Visible Then
            C1ToolBar1.Visible = False
            C1ToolBar2.Visible = False
            mnuBeginner.Visible = False
            C1DockingTabPage2.Visible = False
            C1DockingTab1.TabPages(1).TabVisible = False
        End If

        ' Selects the basic configuration node so the window opens on a known page.
        SelectWgTreeNode("", resStr.GetString("strBasicConfigure"))

        Timer1.Interval = 300
        Timer1.Enabled = True


        ' With direct-to-console login, the window may start minimized, and the total control view
        ' opens at once. The same check is repeated below for direct real-time fetching.
        If iCCardGlobal.gbDirectToConsole Then
            If wgTools.GetKeyVal("autologinMinimized") = "1" Then
                Me.WindowState = FormWindowState.Minimized
            End If
            mnuTotalControl.PerformClick()
            mnuAutoLoginSet.Text = resStr.GetString("strDisableAutoLoginSet")

        End If
        If iCCardGlobal.gbDirectToRealtimeGet Then
            If wgTools.GetKeyVal("autologinMinimized") = "1" Then
                Me.WindowState = FormWindowState.Minimized
            End If
            mnuTotalControl.PerformClick()
        End If

        If iCCardGlobal.isSuperManager(iCCardGlobal.currentOperatorPriority) Then

            ' Adds a door-as-switch command at run time. The command is registered in the main
            ' menu's command list, and a link to it is placed in the tool menu so it can be
            ' reached from there.
            If iCCardGlobal.gbDoorAsSwitch Then
                mnuNew = New C1.Win.C1Command.C1Command
                mnuNew.Text = resStr.GetString("strDoorAsSwitch")
                mnuNew.ToolTipText = resStr.GetString("strDoorAsSwitch")
                AddHandler mnuNew.Click, AddressOf Me.mnuDoorAsSwitch_Click
                C1mainmenu.Commands.Add(mnuNew)
                C1CommandLinkNew = New C1.Win.C1Command.C1CommandLink
                C1CommandLinkNew.Command = mnuNew
                C1CommandLinkNew.Text = resStr.GetString("strDoorAsSwitch")
                mnu1Tool.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {C1CommandLinkNew})
            End If
        End If

        iCCardGlobal.ch4E()
        ' Runs again here, after the run-time menu command and the other text changes made by this
        ' method.
        iCCardGlobal.replaceStr4Control(C1mainmenu, True)
        iCCardGlobal.replaceStr4Control(Me, True)
        TimerStartSlow.Enabled = False
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs the fast part of startup. The slower setup is passed to a background thread started at
    ''' the end.
    ''' </summary>
    Private Sub frmMainMj_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Routes unhandled UI-thread exceptions to the global handler.
        AddHandler Application.ThreadException, AddressOf iCCardGlobal.GlobalExceptionHandler
        iCCardGlobal.updateColorOfC1ToolBar(C1ToolBar1)
        iCCardGlobal.updateColorOfC1ToolBar(C1ToolBar2)
        ' Maximizes the window unless an auto-login mode is on and the autologinMinimized key is
        ' "1". In that case startSlow_Invoker minimizes it later.
        If Not ((iCCardGlobal.gbDirectToConsole Or iCCardGlobal.gbDirectToRealtimeGet) And wgTools.GetKeyVal("autologinMinimized") = "1") Then
            Me.WindowState = FormWindowState.Maximized
        End If

        grpNeedUpload.Visible = False
        oldTitle = Me.Text
        Me.Text = oldTitle & Application.ProductVersion.Substring(0, Application.ProductVersion.IndexOf(".", Application.ProductVersion.IndexOf(".", 0) + 1))
        If (iCCardGlobal.gCustomTitle <> "") Then
            Me.Text = iCCardGlobal.gCustomTitle
        End If

        ShowMyImage("backImage.jpg")


        Cursor.Current = Cursors.Default

        mnuControlSeg.Visible = iCCardGlobal.gbControlTimeSegEnabled
        mnuDirectWarnSet.Visible = False
        cmdDataManage.Visible = False
        mnuTaskList.Visible = iCCardGlobal.gbTaskList
        mnuOpenDoorPassword.Visible = False

        mnuLogQuery.Visible = iCCardGlobal.gbLogQuery

        mnuGetRecordTaskList.Visible = iCCardGlobal.gbAutoGetRecord

        mnu1ConstMeal.Visible = iCCardGlobal.gbConstMeal
        mnu1Patrol.Visible = iCCardGlobal.gbPatrol
        mnu1Attendence.Visible = iCCardGlobal.gbDisplayAttendance
        mnu1DoorControl.Visible = iCCardGlobal.gbDisplayAccessControl
        mnu1Report.Visible = iCCardGlobal.gbDisplayAttendance


        mnuControllerCommPasswordSet.Visible = iCCardGlobal.gbControllerCommPassword
        mnuPCCheckAccess.Visible = iCCardGlobal.isSuperManager(iCCardGlobal.currentOperatorPriority) AndAlso iCCardGlobal.gbPCCheckAccess
        mnu1Meeting.Visible = iCCardGlobal.gbMeetingSign
        ' These menus start hidden and are then shown by OR-ing in the matching feature flags.
        ' Only the flags decide the final state.
        mnuWarn.Visible = False
        mnuControllerPassword.Visible = False
        mnuAntiBack.Visible = False
        mnuInterLock.Visible = False
        mnuMoreCards.Visible = False
        mnuFirstCard.Visible = False
        mnuAutoUploadPrivilege.Visible = iCCardGlobal.gbAutoUploadPrivilege
        mnuWarn.Visible = mnuWarn.Visible OrElse iCCardGlobal.gbDirectWarn OrElse iCCardGlobal.gbWarn
        If iCCardGlobal.isSuperManager(iCCardGlobal.currentOperatorPriority) Then
            ' The controller password menu can appear only for super managers. Everyone else has
            ' it hidden whatever the flags say.
            mnuControllerPassword.Visible = mnuControllerPassword.Visible Or iCCardGlobal.gbOpenDoorPassword Or iCCardGlobal.gbPasswordKeypad
        Else
            mnuControllerPassword.Visible = False
        End If
        mnuAntiBack.Visible = mnuAntiBack.Visible Or iCCardGlobal.gbAntiBack
        mnuInterLock.Visible = mnuInterLock.Visible Or iCCardGlobal.gbInterLock
        mnuMoreCards.Visible = mnuMoreCards.Visible Or iCCardGlobal.gbMoreCards
        mnuFirstCard.Visible = mnuFirstCard.Visible Or iCCardGlobal.gbFirstCard

        mnuCameraManage.Visible = iCCardGlobal.gbCameraWatch

        mnuAttendenceStatistic.Visible = False
        iCCardGlobal.replaceStr4Control(C1mainmenu, True)
        iCCardGlobal.replaceStr4Control(Me, True)
        ' The thread gets the configured UI culture so resource strings it loads match the
        ' interface language. It is a background thread so it cannot keep the process alive after
        ' the window closes.
        startSlowThread = New Thread(New ThreadStart(AddressOf startSlow))
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(iCCardGlobal.g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
    End Sub

    ''' <summary>
    ''' Replaces the form background with the named image file. A missing file or any failure leaves
    ''' the current background unchanged, because exceptions are ignored.
    ''' </summary>
    Public Sub ShowMyImage(ByVal fileToDisplay As String)
        Try
            If Not IsNothing(fileToDisplay) AndAlso iCCardGlobal.FileIsExisted(fileToDisplay) Then

                Dim fs As New System.IO.FileStream(fileToDisplay, IO.FileMode.Open, IO.FileAccess.Read)

                ' Reads the whole file into a field buffer. The file handle is then closed, and
                ' the image is decoded from memory.
                ReDim photoImageData(fs.Length - 1)

                fs.Read(photoImageData, 0, fs.Length())
                fs.Close()
                Dim newStream As New IO.MemoryStream(photoImageData)
                Dim newImage As Image = Image.FromStream(newStream)
                ' Image.FromStream needs its stream to stay open for the image's lifetime. The new
                ' stream is kept in photoMemoryStream, and the stream held from the previous call
                ' is closed.
                If Not photoMemoryStream Is Nothing Then
                    Try
                        photoMemoryStream.Close()
                    Catch ex As Exception
                    End Try
                    photoMemoryStream = Nothing
                End If
                photoMemoryStream = newStream

                Try ' memory leak
                    ' Disposes the previous background before assigning the new one, so its GDI+
                    ' resources are released.
                    If Not Me.BackgroundImage Is Nothing Then
                        Me.BackgroundImage.Dispose()
                    End If
                Catch ex As Exception
                End Try


                Me.BackgroundImage = newImage
            End If
        Catch ex As Exception

        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Before a new page opens, closes the tracked child form and all MDI children. Nodes that are
    ''' not wgTreeNodeWithName, or whose formName matches nothing below, therefore just leave an
    ''' empty workspace.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim theNode As wgTreeNodeWithName
        If Not childForm Is Nothing Then
            Try
                childForm.Close()
            Catch ex As Exception
                iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            ' Cleared even if Close threw, so the next selection does not try to close it again.
            childForm = Nothing
        End If
        Dim i As Integer
        Dim tmpCF As Form
        Try
            If MdiChildren.Length > 0 Then
                Dim allChildren As Form() = MdiChildren
                For i = 0 To allChildren.Length - 1
                    ' MdiChildren is read once before the loop, and children are closed from the
                    ' last array entry toward the first.
                    tmpCF = allChildren(allChildren.Length - 1 - i)
                    tmpCF.Close()
                    tmpCF = Nothing
                Next
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        ' Each test stands alone and clicks the matching menu command, so the menu handlers are
        ' the only place pages are opened. Both "dfrmMealReport" and "frmMealReport" lead to
        ' mnuMealReport.
        If TypeOf e.Node Is wgTreeNodeWithName Then
            theNode = CType(e.Node, wgTreeNodeWithName)

            If theNode.formName = "frmControllers" Then
                mnuControllers.PerformClick()
            End If

            If theNode.formName = "frmGroups" Then
                mnuGroups.PerformClick()
            End If

            If theNode.formName = "frmConsumers" Then
                mnuConsumers.PerformClick()
            End If

            If theNode.formName = "dfrmCardLostRegister" Then
                mnuCardLost.PerformClick()
            End If

            If theNode.formName = "frmControlSegs" Then
                mnuControlSeg.PerformClick()
            End If

            If theNode.formName = "frmPrivilege" Then
                mnuPrivilege.PerformClick()
            End If

            If theNode.formName = "dfrmWarnSet" Then
                mnuWarn.PerformClick()
            End If

            If theNode.formName = "dfrmControllerPassword" Then
                mnuControllerPassword.PerformClick()
            End If

            If theNode.formName = "dfrmControllerOtherSet_1" Then
                mnuAntiBack.PerformClick()
            End If

            If theNode.formName = "dfrmControllerOtherSet_2" Then
                mnuInterLock.PerformClick()
            End If

            If theNode.formName = "dfrmControllerOtherSet_3" Then
                mnuMoreCards.PerformClick()
            End If

            If theNode.formName = "dfrmControllerOtherSet_4" Then
                mnuFirstCard.PerformClick()
            End If

            If theNode.formName = "dfrmWorkShedule" Then
                mnuPlan.PerformClick()
            End If

            If theNode.formName = "dfrmHolidaySet" Then
                mnuHolidaySet.PerformClick()
            End If

            If theNode.formName = "frmLeave" Then
                mnuLeave.PerformClick()
            End If

            If theNode.formName = "frmManualCardRecords" Then
                mnuManualCardRecord.PerformClick()
            End If

            If theNode.formName = "dfrmShiftRule" Then
                mnuShiftRule.PerformClick()
            End If
            If theNode.formName = "frmShiftSet" Then
                mnuShiftSet.PerformClick()
            End If
            If theNode.formName = "frmShiftData" Then
                mnuShiftArrange.PerformClick()
            End If
            If theNode.formName = "frmShiftAttReport" Then
                mnuShiftAttReport.PerformClick()
            End If
            If theNode.formName = "frmShiftAttStatistic" Then
                mnuShiftAttStatistic.PerformClick()
            End If


            If theNode.formName = "dfrmMealSetup" Then
                mnuMealSetup.PerformClick()
            End If

            If theNode.formName = "dfrmMealReport" Then
                mnuMealReport.PerformClick()
            End If

            If theNode.formName = "frmMeetings" Then
                mnuMeetingSign.PerformClick()
            End If

            If theNode.formName = "dfrmPatrolParamSet" Then
                mnuPatrolParamSet.PerformClick()
            End If

            If theNode.formName = "dfrmPatrolConsumerSet" Then
                mnuPatrolUser.PerformClick()
            End If

            If theNode.formName = "dfrmPatrolSpotSet" Then
                mnuPatrolSpot.PerformClick()
            End If

            If theNode.formName = "frmPatrolRouteDetail" Then
                mnuPatrolRoute.PerformClick()
            End If

            If theNode.formName = "frmPatrolTask" Then
                mnuPatrolTask.PerformClick()
            End If

            If theNode.formName = "frmPatrolData" Then
                mnuPatrolData.PerformClick()
            End If

            If theNode.formName = "frmPatrolStatistic" Then
                mnuPatrolStatistic.PerformClick()
            End If

            If theNode.formName = "frmTotalControl" Then
                mnuTotalControl.PerformClick()
            End If

            If theNode.formName = "frmDoorInfo" Then
                mnuDoorInfo.PerformClick()
            End If

            If theNode.formName = "frmAdjustTime" Then
                mnuAdjustTime.PerformClick()
            End If

            If theNode.formName = "frmSend" Then
                mnuSend.PerformClick()
            End If

            If theNode.formName = "frmWatch" Then
                mnuWatch.PerformClick()
            End If

            If theNode.formName = "frmGetCardRecords" Then
                mnuGetCardRecords.PerformClick()
            End If

            If theNode.formName = "frmCardRecords" Then
                mnuCardRecords.PerformClick()
            End If

            If theNode.formName = "frmAttendenceData" Then
                mnuAttendenceData.PerformClick()
            End If

            If theNode.formName = "frmAttStatistic" Then
                mnuAttendenceStatistic.PerformClick()
            End If

            If theNode.formName = "frmMealReport" Then
                mnuMealReport.PerformClick()
            End If


        End If
    End Sub

    ''' <summary>
    ''' Writes the caller link's text to the log with a marker for the board-check state. The marker
    ''' is "." when checking is allowed, ".." when it is not allowed and the tick count is above 10,
    ''' and nothing otherwise.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuExit.Click
        Try
            If iCCardGlobal.bEnabledCheckFalseBoard Then
                If Not iCCardGlobal.bAllowCheckCon4E Then
                    If iCCardGlobal.tickAllowCheckCon4E > 10 Then
                        iCCardGlobal.wgLog(e.CallerLink.Text & "..", EventLogEntryType.Information, Nothing)
                    Else
                        iCCardGlobal.wgLog(e.CallerLink.Text, EventLogEntryType.Information, Nothing)
                    End If
                Else
                    iCCardGlobal.wgLog(e.CallerLink.Text & ".", EventLogEntryType.Information, Nothing)
                End If
            Else
                iCCardGlobal.wgLog(e.CallerLink.Text, EventLogEntryType.Information, Nothing)
            End If
        Catch ex As Exception
        End Try
        displayChildWindow("")
        ' Set before Close, so the flag is already true while the closing events run.
        bConfirmClose = True
        Me.Close()
    End Sub

End Class
