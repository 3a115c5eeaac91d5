' Builds and prunes the main form's navigation tree. Each leaf node carries the name of a form
' class, which _GetFormByName can create by reflection. _getDefaultTree rebuilds the tree from the
' global feature flags and from the Visible state of several menu items, so the tree reflects
' those menus as they stand at the moment it runs. _privilegeLoad checks the operator's rights per
' form name through _delOneForm, which hides the matching control and removes the tree entry via
' delwgTreeNode. SelectWgTreeNode finds an entry by display text or form name, and startSlow
' queues startSlow_Invoker onto the form's UI thread.
Imports BrinoNix.WGComDll
Imports C1.C1Excel

Partial Public Class frmMainMj
    Inherits System.Windows.Forms.Form


#Region "子窗体载入"

    ''' <summary>
    ''' Turns a bare class name into a new, not yet shown form instance. The name is prefixed with
    ''' Application.ProductName and a dot, so "frmGroups" becomes ProductName &amp; ".frmGroups".
    ''' The class needs a public parameterless constructor, and DirectCast throws
    ''' InvalidCastException if the type found is not a Form.
    ''' </summary>
    Public Function _GetFormByName(ByVal FormName As String) As Form
        'Get form to show
        Dim formToShow As String = Application.ProductName & "." & FormName
        ' throwOnError True makes an unknown name throw rather than return Nothing, and ignoreCase
        ' True tolerates case differences in FormName. The name carries no assembly part, so only
        ' the calling assembly and mscorlib are searched.
        Return DirectCast(System.Activator.CreateInstance(System.Type.GetType(formToShow, True, True)), Form)
    End Function

    ''' <summary>
    ''' Rebuilds TreeView1 from scratch with at most three levels. Top-level groups use the
    ''' parameterless wgTreeNodeWithName, leaves pair display text with a form class name, and the
    ''' multi-function container holds whole sub-groups. Every node gets selected image 29.
    ''' </summary>
    Private Sub _getDefaultTree()
        ' Hiding the tree while it is rebuilt avoids drawing each addition; the Finally block
        ' shows it again even if building fails.
        TreeView1.Visible = False
        TreeView1.ImageList = Me.imgTool
        Try
            ' Clearing first makes the method repeatable: a second call rebuilds the tree instead
            ' of appending duplicate groups.
            TreeView1.Nodes.Clear()
            Dim FatherNode As New wgTreeNodeWithName
            Dim node As wgTreeNodeWithName
            FatherNode.ImageIndex = -1
            FatherNode.SelectedImageIndex = 29
            FatherNode.Text = resStr.GetString("strBasicConfigure")

            ' The second argument is the form class name that delwgTreeNode and SelectWgTreeNode
            ' match against and that _GetFormByName can resolve.
            node = New wgTreeNodeWithName(resStr.GetString("strController"), "frmControllers")
            node.ImageIndex = 8
            node.SelectedImageIndex = 29
            FatherNode.Nodes.Add(node)

            node = New wgTreeNodeWithName(resStr.GetString("strDepartment"), "frmGroups")
            node.ImageIndex = 17
            node.SelectedImageIndex = 29
            FatherNode.Nodes.Add(node)

            node = New wgTreeNodeWithName(resStr.GetString("strPersonnel"), "frmConsumers")
            node.ImageIndex = 24
            node.SelectedImageIndex = 29
            FatherNode.Nodes.Add(node)

            node = New wgTreeNodeWithName(resStr.GetString("strCardLost"), "dfrmCardLostRegister")
            node.ImageIndex = -1
            node.SelectedImageIndex = 29
            FatherNode.Nodes.Add(node)

            ' The basic configuration group always has these four entries, whatever the feature
            ' flags say.
            TreeView1.Nodes.Add(FatherNode)

            ' The access-control group appears only with gbDisplayAccessControl; its time-profile
            ' entry additionally needs gbControlTimeSegEnabled.
            If gbDisplayAccessControl Then
                FatherNode = New wgTreeNodeWithName
                FatherNode.ImageIndex = -1
                FatherNode.SelectedImageIndex = 29
                FatherNode.Text = resStr.GetString("strAccessControl")
                FatherNode.ImageIndex = -1
                node.SelectedImageIndex = 29
                If gbControlTimeSegEnabled Then
                    node = New wgTreeNodeWithName(resStr.GetString("strTimeProfile"), "frmControlSegs")
                    node.ImageIndex = -1
                    node.SelectedImageIndex = 29
                    FatherNode.Nodes.Add(node)
                End If
                node = New wgTreeNodeWithName(resStr.GetString("strAccessPrivilege"), "frmPrivilege")
                node.ImageIndex = 12
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)

                ' The group is put into the tree before its optional entries. The later Nodes.Add
                ' calls still extend it because it is the same node object now held by the tree.
                TreeView1.Nodes.Add(FatherNode)

                ' Each optional entry follows the current Visible value of its menu item. If
                ' mnuControllerPassword was hidden by _privilegeLoad's super-manager block before
                ' this runs, that entry is left out.
                If mnuWarn.Visible Then
                    node = New wgTreeNodeWithName(resStr.GetString("strWarn"), "dfrmWarnSet")
                    node.ImageIndex = -1
                    node.SelectedImageIndex = 29
                    FatherNode.Nodes.Add(node)
                End If

                If mnuControllerPassword.Visible Then
                    node = New wgTreeNodeWithName(resStr.GetString("strControllerPassword"), "dfrmControllerPassword")
                    node.ImageIndex = -1
                    node.SelectedImageIndex = 29
                    FatherNode.Nodes.Add(node)
                End If

                If mnuAntiBack.Visible Then
                    node = New wgTreeNodeWithName(resStr.GetString("strAntiBack"), "dfrmControllerOtherSet_1")
                    node.ImageIndex = -1
                    node.SelectedImageIndex = 29
                    FatherNode.Nodes.Add(node)
                End If

                If mnuInterLock.Visible Then
                    node = New wgTreeNodeWithName(resStr.GetString("strInterLock"), "dfrmControllerOtherSet_2")
                    node.ImageIndex = -1
                    node.SelectedImageIndex = 29
                    FatherNode.Nodes.Add(node)
                End If

                If mnuMoreCards.Visible Then
                    node = New wgTreeNodeWithName(resStr.GetString("strMoreCards"), "dfrmControllerOtherSet_3")
                    node.ImageIndex = -1
                    node.SelectedImageIndex = 29
                    FatherNode.Nodes.Add(node)
                End If

                If mnuFirstCard.Visible Then
                    node = New wgTreeNodeWithName(resStr.GetString("strFirstCard"), "dfrmControllerOtherSet_4")
                    node.ImageIndex = -1
                    node.SelectedImageIndex = 29
                    FatherNode.Nodes.Add(node)
                End If
            End If

            ' The basic operation group always gets its seven entries, from console to card-record
            ' query.
            FatherNode = New wgTreeNodeWithName
            FatherNode.ImageIndex = -1
            FatherNode.SelectedImageIndex = 29
            FatherNode.Text = resStr.GetString("strBasicOperate")
            FatherNode.ImageIndex = -1
            node.SelectedImageIndex = 29

            node = New wgTreeNodeWithName(resStr.GetString("strConsole"), "frmTotalControl")
            node.ImageIndex = 35
            node.SelectedImageIndex = 29
            FatherNode.Nodes.Add(node)

            node = New wgTreeNodeWithName(resStr.GetString("strDoorInformation"), "frmDoorInfo")
            node.ImageIndex = 14
            node.SelectedImageIndex = 29
            FatherNode.Nodes.Add(node)

            node = New wgTreeNodeWithName(resStr.GetString("strAdjustTime"), "frmAdjustTime")
            node.ImageIndex = 10
            node.SelectedImageIndex = 29
            FatherNode.Nodes.Add(node)

            node = New wgTreeNodeWithName(resStr.GetString("strDownload"), "frmSend")
            node.ImageIndex = 16
            node.SelectedImageIndex = 29
            FatherNode.Nodes.Add(node)

            node = New wgTreeNodeWithName(resStr.GetString("strRealtimeWatch"), "frmWatch")
            node.ImageIndex = 11
            node.SelectedImageIndex = 29
            FatherNode.Nodes.Add(node)

            node = New wgTreeNodeWithName(resStr.GetString("strGetCardRecords"), "frmGetCardRecords")
            node.ImageIndex = 18
            node.SelectedImageIndex = 29
            FatherNode.Nodes.Add(node)

            node = New wgTreeNodeWithName(resStr.GetString("strQueryCardRecords"), "frmCardRecords")
            node.ImageIndex = 26
            node.SelectedImageIndex = 29
            FatherNode.Nodes.Add(node)

            TreeView1.Nodes.Add(FatherNode)

            ' This container collects the attendance, meal, patrol and meeting groups, each a
            ' whole group node rather than a leaf, which makes the third level of the tree.
            Dim FatherNodeOneCardMultiFunc As New wgTreeNodeWithName
            FatherNodeOneCardMultiFunc.ImageIndex = -1
            FatherNodeOneCardMultiFunc.SelectedImageIndex = 29
            FatherNodeOneCardMultiFunc.Text = resStr.GetString("strOneCardMultiFunc")
            FatherNodeOneCardMultiFunc.ImageIndex = -1
            FatherNodeOneCardMultiFunc.SelectedImageIndex = 29

            If gbDisplayAttendance Then
                FatherNode = New wgTreeNodeWithName
                FatherNode.ImageIndex = -1
                FatherNode.SelectedImageIndex = 29
                FatherNode.Text = resStr.GetString("strAttendanceSetup")
                FatherNode.ImageIndex = -1
                node.SelectedImageIndex = 29

                node = New wgTreeNodeWithName(resStr.GetString("strAttendancePlan"), "dfrmWorkShedule")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)

                ' gbShift inserts three shift entries between the plan and the holiday entries.
                ' Without it the attendance group has five entries; with it, eight.
                If gbShift Then
                    node = New wgTreeNodeWithName(resStr.GetString("strShiftRule"), "dfrmShiftRule")
                    node.ImageIndex = -1
                    node.SelectedImageIndex = 29
                    FatherNode.Nodes.Add(node)

                    node = New wgTreeNodeWithName(resStr.GetString("strShiftSet"), "frmShiftSet")
                    node.ImageIndex = -1
                    node.SelectedImageIndex = 29
                    FatherNode.Nodes.Add(node)

                    node = New wgTreeNodeWithName(resStr.GetString("strShiftData"), "frmShiftData")
                    node.ImageIndex = -1
                    node.SelectedImageIndex = 29
                    FatherNode.Nodes.Add(node)
                End If

                node = New wgTreeNodeWithName(resStr.GetString("strHoliday"), "dfrmHolidaySet")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)

                node = New wgTreeNodeWithName(resStr.GetString("strLeaveBusinessTrip"), "frmLeave")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)

                node = New wgTreeNodeWithName(resStr.GetString("strSignIn"), "frmManualCardRecords")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)

                node = New wgTreeNodeWithName(resStr.GetString("strAttDetailReport"), "frmAttendenceData")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)
                FatherNodeOneCardMultiFunc.Nodes.Add(FatherNode)
            End If

            If gbConstMeal Then
                FatherNode = New wgTreeNodeWithName
                FatherNode.ImageIndex = -1
                FatherNode.SelectedImageIndex = 29
                FatherNode.Text = resStr.GetString("strConstMeal")
                FatherNode.ImageIndex = -1
                node.SelectedImageIndex = 29

                node = New wgTreeNodeWithName(resStr.GetString("strMealSetup"), "dfrmMealSetup")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)

                node = New wgTreeNodeWithName(resStr.GetString("strMealReport"), "frmMealReport")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)
                FatherNodeOneCardMultiFunc.Nodes.Add(FatherNode)
            End If

            If gbPatrol Then
                FatherNode = New wgTreeNodeWithName
                FatherNode.ImageIndex = -1
                FatherNode.SelectedImageIndex = 29
                FatherNode.Text = resStr.GetString("strPatrol")
                FatherNode.ImageIndex = -1
                node.SelectedImageIndex = 29

                node = New wgTreeNodeWithName(resStr.GetString("strPatrolParamSet"), "dfrmPatrolParamSet")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)

                node = New wgTreeNodeWithName(resStr.GetString("strPatrolUser"), "dfrmPatrolConsumerSet")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)

                node = New wgTreeNodeWithName(resStr.GetString("strPatrolSpot"), "dfrmPatrolSpotSet")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)

                node = New wgTreeNodeWithName(resStr.GetString("strPatrolRouteDetail"), "frmPatrolRouteDetail")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)

                node = New wgTreeNodeWithName(resStr.GetString("strPatrolTask"), "frmPatrolTask")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)

                node = New wgTreeNodeWithName(resStr.GetString("strPatrolData"), "frmPatrolData")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)

                node = New wgTreeNodeWithName(resStr.GetString("strPatrolStatistic"), "frmPatrolStatistic")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)

                FatherNodeOneCardMultiFunc.Nodes.Add(FatherNode)
            End If

            If gbMeetingSign Then
                FatherNode = New wgTreeNodeWithName
                FatherNode.ImageIndex = -1
                FatherNode.SelectedImageIndex = 29
                FatherNode.Text = resStr.GetString("strMeeting")
                FatherNode.ImageIndex = -1
                node.SelectedImageIndex = 29

                node = New wgTreeNodeWithName(resStr.GetString("strMeetingSign"), "frmMeetings")
                node.ImageIndex = -1
                node.SelectedImageIndex = 29
                FatherNode.Nodes.Add(node)
                FatherNodeOneCardMultiFunc.Nodes.Add(FatherNode)
            End If

            ' The container reaches the tree only if some flag added a group. With
            ' gbDisplayAttendance, gbConstMeal, gbPatrol and gbMeetingSign all False, Count is 0,
            ' so the container is dropped and mnu1MultiFunc is hidden to match.
            If FatherNodeOneCardMultiFunc.Nodes.Count > 0 Then
                TreeView1.Nodes.Add(FatherNodeOneCardMultiFunc)
            Else
                Me.mnu1MultiFunc.Visible = False
            End If
        Catch ex As Exception
            ' A failure is shown in full, and the tree keeps whatever nodes were added before it.
            MessageBox.Show(ex.ToString())
        Finally
            TreeView1.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' Removes the first node whose formName equals ename. It searches top-level nodes, then their
    ''' children, then grandchildren, which is the full depth _getDefaultTree builds. If nothing
    ''' matches, the tree is left unchanged. If names repeat, only the first match found is removed.
    ''' </summary>
    Public Sub delwgTreeNode(ByVal ename As String)
        Dim ParentNode As TreeNode
        Dim node As TreeNode
        Dim node2 As TreeNode
        Try
            For Each ParentNode In TreeView1.Nodes
                If TypeOf ParentNode Is wgTreeNodeWithName Then
                    If CType(ParentNode, wgTreeNodeWithName).formName = ename Then
                        ParentNode.Remove()
                        ' Leaving right after Remove keeps the loop from walking on over a
                        ' collection that has just changed.
                        Exit Sub
                    End If
                End If

                If ParentNode.GetNodeCount(True) > 0 Then
                    For Each node In ParentNode.Nodes
                        If TypeOf node Is wgTreeNodeWithName Then
                            If CType(node, wgTreeNodeWithName).formName = ename Then
                                node.Remove()
                                ' Collapsing and expanding the parent again lays the rows out anew: Mono's
                                ' TreeView otherwise keeps a blank row where the node was, and clicks
                                ' below it land one entry lower.
                                If ParentNode.IsExpanded Then ParentNode.Collapse() : ParentNode.Expand()
                                Exit Sub
                            End If
                        End If

                        ' This third level reaches the entries inside the multi-function
                        ' sub-groups, such as frmLeave or frmMealReport.
                        If node.GetNodeCount(True) > 0 Then
                            For Each node2 In node.Nodes
                                If TypeOf node2 Is wgTreeNodeWithName Then
                                    If CType(node2, wgTreeNodeWithName).formName = ename Then
                                        node2.Remove()
                                        If node.IsExpanded Then node.Collapse() : node.Expand()
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Works in two modes. A non-empty cname wins and selects the node whose Text, the localized
    ''' display text, equals it. Otherwise the node whose formName equals ename is marked Checked.
    ''' Only top-level nodes and their direct children are searched, so entries inside the
    ''' multi-function sub-groups are not reached by either mode.
    ''' </summary>
    Public Sub SelectWgTreeNode(Optional ByVal ename As String = "", Optional ByVal cname As String = "")
        Dim ParentNode As TreeNode
        Dim node As TreeNode
        Dim selNode As wgTreeNodeWithName
        Try
            If cname <> "" Then
                For Each ParentNode In TreeView1.Nodes
                    If TypeOf ParentNode Is wgTreeNodeWithName Then
                        selNode = CType(ParentNode, wgTreeNodeWithName)
                        If selNode.Text = cname Then
                            ' Assigning only when it differs leaves an already selected node as it
                            ' is.
                            If TreeView1.SelectedNode IsNot ParentNode Then
                                TreeView1.SelectedNode = ParentNode
                            End If
                            Exit Sub
                        End If
                    End If

                    ' GetNodeCount(True) counts all descendants, and the test is > 0. Any parent
                    ' with at least one descendant is therefore searched.
                    If ParentNode.GetNodeCount(True) > 0 Then
                        For Each node In ParentNode.Nodes
                            If TypeOf node Is wgTreeNodeWithName Then
                                selNode = CType(node, wgTreeNodeWithName)
                                If selNode.Text = cname Then
                                    If TreeView1.SelectedNode IsNot node Then
                                        TreeView1.SelectedNode = node
                                    End If
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If
                Next
            Else
                For Each ParentNode In TreeView1.Nodes
                    If TypeOf ParentNode Is wgTreeNodeWithName Then
                        selNode = CType(ParentNode, wgTreeNodeWithName)
                        If selNode.formName = ename Then
                            ' This mode sets Checked rather than the selection. That raises the
                            ' TreeView's BeforeCheck and AfterCheck events, while a visible box
                            ' depends on the tree's CheckBoxes setting.
                            ParentNode.Checked = True
                            Exit Sub
                        End If
                    End If

                    If ParentNode.GetNodeCount(True) > 0 Then
                        For Each node In ParentNode.Nodes
                            If TypeOf node Is wgTreeNodeWithName Then
                                selNode = CType(node, wgTreeNodeWithName)
                                If selNode.formName = ename Then
                                    node.Checked = True
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub


    ''' <summary>
    ''' If getOperatorPrivilege returns False, nothing is hidden. With onlyFullControlEnabled
    ''' the entry needs fullControl nonzero. Otherwise either fullControl or query (the Read right)
    ''' keeps it.
    ''' </summary>
    Private Sub _delOneForm(ByVal formName As String, ByVal ctrl As Object, Optional ByVal onlyFullControlEnabled As Boolean = False)
        Dim fullControl As Integer, query As Integer, modify As Integer
        Try
            ' Nothing is hidden unless this call returns True. The test below then uses
            ' fullControl and query as they stand after the call, for the current operator and
            ' this form name.
            If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, formName, "") Then
                ' With fullControl 0 and query 1, frmWatch (passed without the flag) stays
                ' visible, while frmSend (passed True) loses both its menu item and its tree
                ' entry.
                If onlyFullControlEnabled Then
                    If fullControl = 0 Then
                        ' ctrl is typed Object, so Visible is set by late binding, and menu items
                        ' and command buttons alike work. An object without Visible throws here,
                        ' and the Catch below logs it.
                        ctrl.Visible = False

                        ' For forms that have no tree entry, such as dfrmOperators, this removal
                        ' finds nothing and only the control is hidden.
                        delwgTreeNode(formName)
                    End If
                Else
                    ' This hides the entry only when both full control and read rights are zero.
                    If fullControl = 0 And query = 0 Then
                        ctrl.Visible = False
                        delwgTreeNode(formName)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Failures go to the debug log instead of a message box, so one failing form does not
            ' stop the other _delOneForm calls.
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the rights check to every guarded form, then strips admin-only controls from
    ''' operators who are not super managers. delwgTreeNode only removes nodes that already exist,
    ''' so these removals take effect only on a tree built beforehand. A later rebuild by
    ''' _getDefaultTree brings back unconditional entries like frmSend, while menu-gated ones stay
    ''' out.
    ''' </summary>
    Private Sub _privilegeLoad()
        Try
            _delOneForm("frmControllers", Me.mnuControllers)
            _delOneForm("frmGroups", Me.mnuGroups)
            _delOneForm("frmConsumers", Me.mnuConsumers)
            _delOneForm("frmControlSegs", Me.mnuControlSeg)
            _delOneForm("frmPrivilege", Me.mnuPrivilege)

            _delOneForm("dfrmWarnSet", Me.mnuWarn, True)
            _delOneForm("dfrmControllerPassword", Me.mnuControllerPassword, True)
            _delOneForm("dfrmControllerOtherSet_1", Me.mnuAntiBack, True)
            _delOneForm("dfrmControllerOtherSet_2", Me.mnuInterLock, True)
            _delOneForm("dfrmControllerOtherSet_3", Me.mnuMoreCards, True)
            _delOneForm("dfrmControllerOtherSet_4", Me.mnuFirstCard, True)
            _delOneForm("dfrmCameraManage", Me.mnuCameraManage, True)

            _delOneForm("dfrmWorkShedule", Me.mnuPlan)
            _delOneForm("dfrmHolidaySet", Me.mnuHolidaySet)
            _delOneForm("frmLeave", Me.mnuLeave)
            _delOneForm("frmManualCardRecords", Me.mnuManualCardRecord)
            _delOneForm("frmTotalControl", Me.mnuTotalControl)
            _delOneForm("frmDoorInfo", Me.mnuDoorInfo)
            ' The entries passed True stay visible only with full control rights, while the
            ' rest also stay visible with read rights.
            _delOneForm("frmAdjustTime", Me.mnuAdjustTime, True)
            _delOneForm("frmSend", Me.mnuSend, True)
            _delOneForm("frmWatch", Me.mnuWatch)
            _delOneForm("frmGetCardRecords", Me.mnuGetCardRecords, True)
            _delOneForm("frmCardRecords", Me.mnuCardRecords)
            _delOneForm("frmAttendenceData", Me.mnuAttendenceData)
            _delOneForm("dfrmCardLostRegister", Me.mnuCardLost, True)
            ' These commands, like dfrmCameraManage and the database entries, have no tree node,
            ' so only their controls are affected.
            _delOneForm("dfrmInputPassword", Me.cmdChangePassword, True)
            _delOneForm("dfrmOperators", Me.cmdOperatorManage, True)
            _delOneForm("dfrmDbCompact", Me.mnuDBCompact)

            _delOneForm("dfrmDbDelCardRecord", Me.mnuDelCardRecord, True)
            _delOneForm("dfrmOption", Me.mnuExtendedFunction, True)

            _delOneForm("dfrmDbmanage", Me.cmdDataManage, True)

            _delOneForm("dfrmShiftRule", Me.mnuShiftRule)
            _delOneForm("frmShiftSet", Me.mnuShiftSet)
            _delOneForm("frmShiftData", Me.mnuShiftArrange)

            ' For operators who are not super managers, these controls are hidden whatever their
            ' per-form rights. The global flags gbAutoGetRecord and gbAutoUploadPrivilege are
            ' forced False. No tree node is touched in this block.
            If Not isSuperManager(currentOperatorPriority) Then
                Me.cmdOperatorManage.Visible = False
                Me.mnuOption.Visible = False
                Me.mnuOpenDoorPassword.Visible = False
                Me.mnuControllerPassword.Visible = False
                Me.mnuControllerCommPasswordSet.Visible = False
                Me.mnuTaskList.Visible = False
                Me.mnuGetRecordTaskList.Visible = False
                Me.mnuAutoUploadPrivilege.Visible = False
                gbAutoGetRecord = False
                gbAutoUploadPrivilege = False
                Me.C1ToolBar1.Visible = False
                Me.C1ToolBar2.Visible = False
                Me.mnuBeginner.Visible = False
                Me.C1DockingTabPage2.Visible = False  ''  没有管理权限不能看到该页
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region ""
    ''' <summary>
    ''' BeginInvoke posts startSlow_Invoker to the form's UI thread and returns without waiting. The
    ''' caller goes on at once, and the work runs once the message loop reaches it; the method can
    ''' be called from other threads. If the form has no window handle yet, BeginInvoke throws, and
    ''' the empty Catch means nothing is queued and no message appears.
    ''' </summary>
    Public Sub startSlow()
        Dim meth As New MethodInvoker(AddressOf startSlow_Invoker)
        Try
            Me.BeginInvoke(meth)
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " 菜单Designer处理代码 "


#End Region

End Class
