' Loads card holders who are enabled for doors into one table and shows them in three list boxes.
' Each list box is bound to a DataView over that same table, filtered by the bSelected column: 0
' for optional users, 1 for the target users and 2 for the single user whose privileges are
' copied. The form's Load event starts a background thread. startSlow fills the tables and the
' controller arrays there, then uses BeginInvoke to run startSlow_Invoker on the UI thread, which
' loads groups, binds the lists and applies the first group filter. The add and delete buttons
' only change bSelected values: they unbind the lists, sometimes rebuild the views, then rebind,
' which refreshes all three lists and the copy buttons.
Imports System.Data.OleDb
Imports System.Threading

Partial Public Class dfrmPrivilegeCopy
    Inherits System.Windows.Forms.Form
#Region " Windows 窗体设计器生成的代码 "
#End Region

    '窗体级变量
    '-------------------------------------- 行绑定操作 ------------------------------------
    Private Sub _bindUsers4Copy()
        ' Binds only the copy-source list. DisplayMember is set before DataSource so the list
        ' shows the composed name column as soon as rows arrive.
        Try
			lstSelectedUsers4Copy.DisplayMember = "f_UserFullName"
			lstSelectedUsers4Copy.DataSource = dvSelectedUsers4Copy
        Catch eBind As Exception
            wgDebugWrite(eBind.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the copy-source list's binding in the reverse order of binding: DataSource first,
    ''' then DisplayMember.
    ''' </summary>
    Private Sub _unbindDoor()
        Try
			lstSelectedUsers4Copy.DataSource = Nothing
			lstSelectedUsers4Copy.DisplayMember = Nothing
        Catch eUnBind As Exception
            wgDebugWrite(eUnBind.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Rebinds all three lists to whatever view objects the fields hold now, so it must run after
    ''' any rebuild of the views.
    ''' </summary>
    Private Sub _bindConsumer()
        Try
            lstOptionalUsers.DisplayMember = "f_UserFullName"
            lstOptionalUsers.DataSource = dvOptionalUsers

            lstSelectedUsers.DisplayMember = "f_UserFullName"
            lstSelectedUsers.DataSource = dvSelectedUsers

			lstSelectedUsers4Copy.DisplayMember = "f_UserFullName"
			lstSelectedUsers4Copy.DataSource = dvSelectedUsers4Copy
        Catch eBind As Exception
            wgDebugWrite(eBind.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Detaches all three lists so their views can be disposed or replaced, and bSelected can be
    ''' edited without the lists reacting row by row.
    ''' </summary>
    Private Sub _unbindConsumer()
        Try
            lstOptionalUsers.DataSource = Nothing
            lstOptionalUsers.DisplayMember = Nothing

            lstSelectedUsers.DataSource = Nothing
            lstSelectedUsers.DisplayMember = Nothing

			lstSelectedUsers4Copy.DataSource = Nothing
			lstSelectedUsers4Copy.DisplayMember = Nothing
        Catch eU As Exception
            wgDebugWrite(eU.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the background thread from startSlow. It sets up the dataset, the adapters, the user
    ''' table with its three views and the per-controller arrays.
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim cmdU As OleDbCommand
		Dim cnP As OleDbConnection = New OleDbConnection(g_cnStrAcc)

        '为数据集和数据适配器指定名字
        ds = New DataSet("Users-Doors")
        dsSelectedUser = New DataSet("SelectedUsers")
        ' The condition 1<0 is never true, so this adapter only brings back the columns of
        ' v_b_door, giving an empty SelectedDoors table.
        daSelectedDoor = New OleDbDataAdapter( _
            New OleDbCommand("Select * from v_b_door where 1<0 ", cnP))
        '提取过滤后的表用于填加授权数据
        daOptionalDoor = New OleDbDataAdapter( _
                New OleDbCommand("Select * from v_b_door where f_doorEnabled=1 and f_ControllerEnabled=1", cnP))
        Dim cmdT As String = ""

        ' Both branches build the same f_UserFullName text, in the SQL Server dialect or the
        ' Access dialect. Example: consumer number 12, a 3-character name (6 bytes, under 8) and
        ' no card gives 12, tab, name, an extra tab, tab, '-', eight spaces, ' -', then the work
        ' number or eight spaces. The extra tab keeps short names aligned in the list.
        If wgTools.isSqlServer Then
            ' Every row starts with bSelected 0, so every user starts in the optional list.
            cmdT = " SELECT f_ConsumerID,f_ConsumerNO,f_GroupName,f_CardNO, 0 as bSelected, " & _
            " CONVERT(nvarchar(50),([f_ConsumerNo]))  + char(9)+ [f_ConsumerName] + CASE WHEN Datalength([f_ConsumerName])<8 THEN char(9) ELSE '' END"
            cmdT &= " +  char(9) + '-'  + CASE WHEN [f_CardNO]  IS NULL THEN '        ' ELSE  [f_CardNO]   END  "
            cmdT &= " +  ' -' + CASE WHEN [f_WorkNo]  IS NULL THEN '        ' ELSE  CONVERT(nvarchar(50),[f_WorkNo])   END  "
            cmdT &= " as [f_UserFullName]  FROM [v_b_ConsumerIDCard]  WHERE ((v_b_ConsumerIDCard.f_DoorEnabled)=1) and  [f_ConsumerName] is not null "
        Else
            cmdT = " SELECT f_ConsumerID,f_ConsumerNO,f_GroupName,f_CardNO, 0 as bSelected, " & _
            "CStr([f_ConsumerNo]) + chr(9) + [f_ConsumerName]  + IIF(LENB([f_ConsumerName]) < 8, chr(9),'') "
            cmdT &= " + chr(9) + '-'  +  IIF(ISNULL([f_CardNO]),'        ',[f_CardNO])   "
            cmdT &= " +  ' -' +  IIF(ISNULL([f_WorkNo]),'        ',[f_WorkNo])   "
            cmdT &= " as [f_UserFullName]  FROM [v_b_ConsumerIDCard]  WHERE ((v_b_ConsumerIDCard.f_DoorEnabled)=1) and  [f_ConsumerName] is not null "
        End If
        ' cmdU is reused below for the controller query on the same connection.
        cmdU = New OleDbCommand(cmdT, cnP)
        daOptionalUser = New OleDbDataAdapter(cmdU)
        Try
            '清空组数据集
            ds.Clear()
            dsSelectedUser.Clear()
            daOptionalUser.Fill(ds, "OptionalUsers")
            daSelectedDoor.Fill(ds, "SelectedDoors")
            ' Copy makes SelectedDoors a separate table, detached from ds.
            dtSelectedDoors = ds.Tables("SelectedDoors").Copy
            dtOptionalUsers = ds.Tables("OptionalUsers")  '定位待选人员表
            ' usersNum counts every loaded row, before any group or optional filter.
            usersNum = dtOptionalUsers.Rows.Count
            dvOptionalUsers = New DataView(dtOptionalUsers)
            ' At this point the optional view uses optionalUserRowfilter alone; the group part is
            ' added later through getOptionUserRowfilter.
            dvOptionalUsers.RowFilter = optionalUserRowfilter
            dvOptionalUsers.Sort = "f_ConsumerNO ASC"

            ' The primary key on f_ConsumerID lets the button handlers call Rows.Find with the ID
            ' read from a list item. If setting the key fails, the error is only logged here.
            Try
                Dim pk(1) As DataColumn '主键数组,
                pk(0) = dtOptionalUsers.Columns("f_ConsumerID")
                dtOptionalUsers.PrimaryKey = pk
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try

            ' All three views share dtOptionalUsers. Changing a row's bSelected moves it between
            ' lists without copying any rows: 1 shows it among the targets, 2 shows it as the copy
            ' source.
            dvSelectedUsers = New DataView(dtOptionalUsers)
            dvSelectedUsers.RowFilter = "bSelected = 1"
            dvSelectedUsers.Sort = "f_ConsumerNO ASC"
			dvSelectedUsers4Copy = New DataView(dtOptionalUsers)
			dvSelectedUsers4Copy.RowFilter = "bSelected = 2"
			dvSelectedUsers4Copy.Sort = "f_ConsumerNO ASC"
        Catch eDs As Exception
            wgDebugWrite(eDs.ToString, EventLogEntryType.Error)
        Finally

        End Try
        Dim _drR As OleDbDataReader
        Dim i As Integer

        ' Collects the serial numbers of enabled controllers. The connection is opened only for
        ' this reader and closed in Finally.
        Try
            cmdU = New OleDbCommand( _
             "SELECT * from t_b_Controller  WHERE f_Enabled=1 ", cnP)
            Try
                cnP.Open()
                _drR = cmdU.ExecuteReader(CommandBehavior.Default)
                Do While _drR.Read()
                    ' arrControlSN is only appended to here, never cleared.
                    arrControlSN.Add(_drR("f_ControllerSN"))
                Loop
                ' Slot 0 is filled before the count is known, so it holds a value even when no
                ' controller is enabled.
                arrControlAllowAccess(0) = ALLOWACCESS_NOT_CONNECTED
                arrControlAllowAccessStartTime(0) = Now


                If arrControlSN.Count > 0 Then
                    ' ReDim without Preserve throws away old entries and makes one slot per
                    ' controller. Each slot starts as not connected, with the current time as its
                    ' start time.
                    ReDim arrControlAllowAccess(arrControlSN.Count - 1)
                    ReDim arrControlAllowAccessStartTime(arrControlSN.Count - 1)
                    For i = 0 To arrControlSN.Count - 1
                        arrControlAllowAccess(i) = ALLOWACCESS_NOT_CONNECTED
                        arrControlAllowAccessStartTime(i) = Now
                    Next
                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                cnP.Close()
            End Try
        Catch eDr As Exception
            wgDebugWrite(eDr.ToString, EventLogEntryType.Error)
        End Try
    End Sub
 
    ''' <summary>
    ''' Fills the group combo and arrGroupID in parallel, so combo index i matches arrGroupID(i).
    ''' Index 0 is the "all" entry with an empty ID.
    ''' </summary>
    Private Sub _dataTableGroupLoad()
        '若id为空值 对应未分组
        Dim groupNamex As String
        Dim groupIDx As String

        Dim cmdx As OleDbCommand
		Dim cnx As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim dtrx As OleDbDataReader


        Try
            cmdx = New OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cnx)
            Try
                cnx.Open()
                dtrx = cmdx.ExecuteReader(CommandBehavior.Default)
                '先加入 "所有的人员"
                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")

                Do While dtrx.Read()

                    ' Column 1 is read as the name and column 0 as the ID, so the code depends on
                    ' the column order of t_b_Group.
                    groupNamex = wgTools.SetObjToStr(dtrx(1))
                    groupIDx = wgTools.SetObjToStr(dtrx(0))

                    cbof_Group.Items.Add(groupNamex)
                    arrGroupID.Add(groupIDx)
                Loop
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
				cnx.Close()
            End Try
        Catch e As Exception
            wgDebugWrite(e.ToString, EventLogEntryType.Error)
        Finally
        End Try
		' Runs after the connection is closed, even if the query failed, using whatever entries
		' were added.
		getGroups(cbof_Group, arrGroupID)
    End Sub
 
	''' <summary>
	''' Runs on the background thread so the slow database work does not block the form. Controls
	''' are touched only in startSlow_Invoker, which BeginInvoke posts to the UI thread.
	''' </summary>
	Public Sub startSlow()
		Dim SlowInvoker As MethodInvoker = New MethodInvoker(AddressOf startSlow_Invoker)
		Try
			_dataTableLoad()
            ' A second fill from the same adapter into another table of ds. If it throws,
            ' BeginInvoke is skipped and the lists stay unbound.
            daOptionalUser.Fill(ds, "SelectedUsersTemp")
            Me.BeginInvoke(SlowInvoker)
		Catch c As Exception
			wgDebugWrite(c.ToString, EventLogEntryType.Error)
		End Try

	End Sub
	''' <summary>
	''' Runs on the UI thread. bFirstGroupChanged is True while the combo is filled and set to index
	''' 0, so the handler ignores those events. It is then cleared and the handler is called once
	''' directly to apply the group filter.
	''' </summary>
	Public Sub startSlow_Invoker()
		Try
			gDebugTime("test1")
            bFirstGroupChanged = True

			_dataTableGroupLoad()
			' Binding happens only after _dataTableLoad has created the views on the other thread.
			lstOptionalUsers.DisplayMember = "f_UserFullName" '关联控件到数据源
			lstOptionalUsers.DataSource = dvOptionalUsers

			lstSelectedUsers.DisplayMember = "f_UserFullName"
			lstSelectedUsers.DataSource = dvSelectedUsers

			lstSelectedUsers4Copy.DisplayMember = "f_UserFullName"
			lstSelectedUsers4Copy.DataSource = dvSelectedUsers4Copy
			cbof_Group.SelectedIndex = 0
			gDebugTime("test2")
			' Stops TimerStartSlow once loading has finished.
			TimerStartSlow.Enabled = False
			bFirstGroupChanged = False
            cbof_Group_SelectedIndexChanged(Nothing, Nothing)
			Cursor.Current = Cursors.Default

		Catch c As Exception
			wgDebugWrite(c.ToString, EventLogEntryType.Error)
		End Try
	End Sub
    '-------------------------------------- 行绑定操作 ------------------------------------
    Private Sub dfrmPrivilegeCopy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		btnCopyPassAndUpload.Visible = False '不要批量上传了，免得用户搞不清楚，误导操作错误
		Cursor.Current = Cursors.Default

        ' Only choosing a copy source is possible at first. Removing it and copying stay disabled
        ' until the lists are filled.
        btnAddOneUser4Copy.Enabled = True
		btnDeleteOneUser4Copy.Enabled = False
		btnCopyPass.Enabled = False
		btnCopyPassAndUpload.Enabled = False
		KeyPreview = True
		' The optional and target lists allow multi-select; the copy-source list keeps its
		' designer setting.
		lstOptionalUsers.SelectionMode = SelectionMode.MultiExtended
		lstSelectedUsers.SelectionMode = SelectionMode.MultiExtended
		replaceStr4Control(Me, True)
        ' The thread's UI culture is set so resource lookups on it use the configured culture.
        ' IsBackground lets the process exit while the thread is still loading.
        startSlowThread = New Thread(AddressOf startSlow)
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start() '开始运行线程
    End Sub

	' 记录连接不上 面板的 时长，连续几分钟才认为是通讯失败


    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        ' Group_SelectedIndexChanged leaves a filter on the optional list's data source. That
        ' filter is read back as m_groupFilter and combined with optionalUserRowfilter. It is
        ' reassigned only when it differs, which avoids a needless re-filter.
        If Not bFirstGroupChanged Then  '首次select 进入窗体本身的事件不响应
            Group_SelectedIndexChanged(cbof_Group, arrGroupID, lstOptionalUsers)
            m_groupFilter = CType(lstOptionalUsers.DataSource.RowFilter, String)
            If dvOptionalUsers.RowFilter <> getOptionUserRowfilter() Then
                dvOptionalUsers.RowFilter = getOptionUserRowfilter()
            End If

        End If
    End Sub
	''' <summary>
	''' Example: with m_groupFilter set to a group condition G, the result is G AND
	''' optionalUserRowfilter; with no group filter, the result is optionalUserRowfilter alone. Any
	''' exception is swallowed and s is returned as it was initialised.
	''' </summary>
	Function getOptionUserRowfilter() As String
		Dim s As String = ""
		Try
			If m_groupFilter = "" Then
				s = optionalUserRowfilter
			Else
				s = m_groupFilter + " AND " + optionalUserRowfilter
			End If
		Catch ex As Exception
		End Try
		Return s
	End Function

	''' <summary>
	''' Marks one optional user as the copy source with bSelected 2, then disables itself so only
	''' one source is chosen at a time.
	''' </summary>
	Private Sub btnAddOneUser4Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOneUser4Copy.Click
        Try

            If lstOptionalUsers.SelectedIndices.Count > 0 Then
                Dim mOldCursor As Cursor = Cursor.Current
                Dim i, row As Integer
                Dim drv As Object '新加
                Dim nCount As Integer
                '显示修改记录状态
                Cursor.Current = Cursors.WaitCursor

                ' IDs are stored in reverse order of the selected indices, and only row4Add(0) is
                ' used. Example: with indices 2 and 5 selected, the user at index 5 becomes the
                ' source.
                nCount = lstOptionalUsers.SelectedIndices.Count
                Dim row4Add(nCount - 1) As Integer

                For i = 0 To nCount - 1
                    row4Add(i) = lstOptionalUsers.Items(lstOptionalUsers.SelectedIndices(nCount - 1 - i))("f_ConsumerID")
                Next

				drv = lstOptionalUsers.DataSource
				_unbindConsumer()
				' When the source list is empty, the views are disposed, the row is marked, and
				' new views are built with the same filters and ascending ConsumerNO sort.
				' Otherwise the row is only marked, and rebinding shows the change.
				If dvSelectedUsers4Copy.Count = 0 Then
					dvOptionalUsers.Dispose()
					dvSelectedUsers.Dispose()
					dvSelectedUsers4Copy.Dispose()
					Dim DataRowTemp As DataRow
					row = row4Add(0)
					' Find returns the row by primary key. A missing ID makes the assignment
					' throw, which the outer Catch logs.
					If row >= 0 Then
						DataRowTemp = dtOptionalUsers.Rows.Find(row)
						DataRowTemp("bSelected") = 2
					End If

					dvOptionalUsers = New DataView(dtOptionalUsers)
					dvOptionalUsers.RowFilter = getOptionUserRowfilter()
					dvOptionalUsers.Sort = " f_ConsumerNO "

					dvSelectedUsers = New DataView(dtOptionalUsers)
					dvSelectedUsers.RowFilter = "bSelected = 1"
					dvSelectedUsers.Sort = " f_ConsumerNO "

					dvSelectedUsers4Copy = New DataView(dtOptionalUsers)
					dvSelectedUsers4Copy.RowFilter = "bSelected = 2"
					dvSelectedUsers4Copy.Sort = " f_ConsumerNO "

				Else  '已经有一个了，替换成新的
					Dim DataRowTemp As DataRow
					row = row4Add(0)
					If row >= 0 Then
						DataRowTemp = dtOptionalUsers.Rows.Find(row)
						DataRowTemp("bSelected") = 2
					End If

				End If
				_bindConsumer()

				btnAddOneUser4Copy.Enabled = False
				btnDeleteOneUser4Copy.Enabled = True

				' Copying needs at least one target and one source.
				If lstSelectedUsers.Items.Count > 0 And lstSelectedUsers4Copy.Items.Count > 0 Then
					btnCopyPassAndUpload.Enabled = True
					btnCopyPass.Enabled = True
				End If
				Cursor.Current = mOldCursor
            End If
		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
		Finally

		End Try
	End Sub

    ''' <summary>
    ''' Sets bSelected back to 0 for each selected source row, which returns the user to the
    ''' optional view's data. The add button is enabled again and this one disabled.
    ''' </summary>
    Private Sub btnDeleteOneUser4Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteOneUser4Copy.Click
        Try
            If lstSelectedUsers4Copy.SelectedIndices.Count > 0 Then
                Dim mOldCursor As Cursor = Cursor.Current
                Dim i, row, nCount As Integer
                Dim DataRowTemp As DataRow
                '显示修改记录状态
                Cursor.Current = Cursors.WaitCursor

                nCount = lstSelectedUsers4Copy.SelectedIndices.Count
                Dim row4Delete(nCount - 1) As Integer

                ' IDs are read from the list items before unbinding, because unbinding empties the
                ' list.
                For i = 0 To nCount - 1
                    row4Delete(i) = lstSelectedUsers4Copy.Items(lstSelectedUsers4Copy.SelectedIndices(nCount - 1 - i))("f_ConsumerID")
                Next

                _unbindConsumer()

                '删除目的人员在原来人员列表中的标记
                If dvOptionalUsers.Count = 0 Then
                    dvOptionalUsers.Dispose()
                    dvSelectedUsers.Dispose()
                    dvSelectedUsers4Copy.Dispose()
                    For i = 0 To nCount - 1
                        row = row4Delete(i)

                        If row >= 0 Then
                            DataRowTemp = dtOptionalUsers.Rows.Find(row4Delete(i))
                            DataRowTemp("bSelected") = 0
                        End If
                    Next

                    dvOptionalUsers = New DataView(dtOptionalUsers)
                    dvOptionalUsers.RowFilter = getOptionUserRowfilter()
                    dvOptionalUsers.Sort = " f_ConsumerNO "


                    dvSelectedUsers = New DataView(dtOptionalUsers)
                    dvSelectedUsers.RowFilter = "bSelected = 1"
                    dvSelectedUsers.Sort = " f_ConsumerNO "

                    dvSelectedUsers4Copy = New DataView(dtOptionalUsers)
                    dvSelectedUsers4Copy.RowFilter = "bSelected = 2"
                    dvSelectedUsers4Copy.Sort = " f_ConsumerNO "

                Else
                    For i = 0 To nCount - 1
                        row = row4Delete(i)

                        If row >= 0 Then
                            DataRowTemp = dtOptionalUsers.Rows.Find(row4Delete(i))
                            DataRowTemp("bSelected") = 0
                        End If
                    Next
                End If
                _bindConsumer()

                btnAddOneUser4Copy.Enabled = True
                btnDeleteOneUser4Copy.Enabled = False
                ' If either the target list or the source list is now empty, both copy buttons are
                ' disabled.
                If lstSelectedUsers.Items.Count <= 0 OrElse lstSelectedUsers4Copy.Items.Count <= 0 Then
                    btnCopyPassAndUpload.Enabled = False
                    btnCopyPass.Enabled = False
                End If

                Cursor.Current = mOldCursor
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Makes every row currently shown in the optional list a target (bSelected 1), so the group
    ''' filter in effect decides who is added.
    ''' </summary>
    Private Sub btnAddAllUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAllUsers.Click
        Try
            If lstOptionalUsers.Items.Count > 0 Then '如果控件中有行，则显示修改记录录像
                Dim mOldCursor As Cursor = Cursor.Current
                Dim i, row, nCount As Integer
                Dim DataRowTemp As DataRow
                '显示修改记录状态
                Cursor.Current = Cursors.WaitCursor
                nCount = lstOptionalUsers.Items.Count
                Dim row4Add(nCount - 1) As Integer

                For i = 0 To nCount - 1
                    ' Items is indexed from the end, so row4Add holds the IDs in reverse list
                    ' order. The order does not change the result.
                    row4Add(i) = lstOptionalUsers.Items(nCount - 1 - i)("f_ConsumerID")
                Next

                _unbindConsumer()
                ' Views are rebuilt only when there were no targets before; otherwise marking the
                ' rows is enough before rebinding.
                If dvSelectedUsers.Count = 0 Then
                    dvOptionalUsers.Dispose()
                    dvSelectedUsers.Dispose()
					dvSelectedUsers4Copy.Dispose()
					For i = 0 To nCount - 1

                        row = row4Add(i)
                        If row >= 0 Then
                            DataRowTemp = dtOptionalUsers.Rows.Find(row)
                            DataRowTemp("bSelected") = 1
                        End If

                    Next

                    dvOptionalUsers = New DataView(dtOptionalUsers)
                    dvOptionalUsers.RowFilter = getOptionUserRowfilter()
                    dvOptionalUsers.Sort = " f_ConsumerNO "


                    dvSelectedUsers = New DataView(dtOptionalUsers)
                    dvSelectedUsers.RowFilter = "bSelected = 1"
                    dvSelectedUsers.Sort = " f_ConsumerNO "

					dvSelectedUsers4Copy = New DataView(dtOptionalUsers)
					dvSelectedUsers4Copy.RowFilter = "bSelected = 2"
					dvSelectedUsers4Copy.Sort = " f_ConsumerNO "
				Else

                    For i = 0 To nCount - 1

                        row = row4Add(i)
                        If row >= 0 Then
                            DataRowTemp = dtOptionalUsers.Rows.Find(row)
                            DataRowTemp("bSelected") = 1
                        End If

                    Next
                End If
                _bindConsumer()

                ' As for a single source, the copy buttons are enabled only when both the target
                ' list and the source list have entries.
                If lstSelectedUsers.Items.Count > 0 And lstSelectedUsers4Copy.Items.Count > 0 Then
                    btnCopyPassAndUpload.Enabled = True
                    btnCopyPass.Enabled = True
                End If
                '------------------ 处理界面
                '------------------ 恢复鼠标状态
                Cursor.Current = mOldCursor
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
End Class
