' Implements a dialog that records a leave entry for a chosen set of people over a date range,
' with start and end shifts, a holiday type and notes. On load, a background thread runs
' startSlow, which fills the optional and selected user tables. It then marshals startSlow_Invoker
' onto the UI thread, which binds the lists, loads holiday types and groups, and sets date
' defaults. The add and remove buttons move rows between the two in-memory tables while the
' affected list is unbound. btnOK turns the selected rows into one INSERT…SELECT into t_d_Leave,
' wrapped in a SQL transaction.
Imports System.Data.OleDb
Imports BrinoNix.wgTools
Imports System.Resources
Imports System.Reflection.Assembly

Public Class dfrmLeaveAdd

    ''' <summary>
    ''' Builds the localized string lookup after InitializeComponent, so Name already holds the form
    ''' name when the resource base name "BrinoNix.&lt;Name&gt;Str" is formed.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        '在 InitializeComponent() 调用之后添加任何初始化

        resStr = New ResourceManager("BrinoNix." + Name + "Str", GetExecutingAssembly)
        ' Resource keys such as "strALL" or "strNeedType" then match regardless of letter case.
        resStr.IgnoreCase = True
    End Sub

    '同一个互斥文件中的所有窗体Localize相同.
    Private resStr As ResourceManager
    ''' <summary>
    ''' Per-form state shared by the loaders, the move buttons and btnOK. arrGroupID runs parallel
    ''' to cbof_Group.Items: entry i holds the group ID for combo item i.
    ''' </summary>
    Dim dtOptionalDoors, dtSelectedDoors As DataTable
    Dim arrGroupID As New ArrayList

    Dim dtOptionalUsers, dtSelectedUsers As DataTable
    Dim dvOptionalUsers, dvSelectedUsers As DataView
    Dim ds, dsSelectedUser As DataSet
    Dim daOptionalDoor, daSelectedDoor As OleDbDataAdapter
    Dim daOptionalUser, daSelectedUser As OleDbDataAdapter
    ''' <summary>
    ''' Number of users present when the optional table was first filled. btnOK compares against it
    ''' to decide whether every user is selected.
    ''' </summary>
    Dim usersNum As Integer
    '方法：提取DataTable，开始前初始化
    Dim curControlSegID As Integer = 1
    ''' <summary>
    ''' Builds the optional and selected user tables and their views; startSlow_Invoker binds
    ''' them to the two list boxes. Both lists are sorted by f_ConsumerNO, and the optional table
    ''' is keyed by full name.
    ''' </summary>
    Private Sub _dataTableLoad()

        Dim cn As New OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDbCommand
        Dim strSql As String

        Try
            ds = New DataSet("Users-Doors")
            dsSelectedUser = New DataSet("SelectedUsers")
            ' isSqlServer picks the SQL dialect: CONVERT to nvarchar on SQL Server, CStr
            ' otherwise. Both give a display name such as "1001- " followed by the consumer name
            ' for f_ConsumerNo 1001.
            If isSqlServer Then
                strSql = " SELECT *, " _
                       & " CONVERT(nvarchar(50),([f_ConsumerNo]))" _
                       & " +'- '+ [f_ConsumerName] as [f_UserFullName] " _
                       & " FROM [v_b_ConsumerIDCard]  "
            Else
                strSql = " SELECT *, CStr([f_ConsumerNo])" _
                       & " +'- '+ [f_ConsumerName] as [f_UserFullName] " _
                       & " FROM [v_b_ConsumerIDCard]  "
            End If

            cmd = New OleDbCommand(strSql, cn)
            daOptionalUser = New OleDbDataAdapter(cmd)

            If isSqlServer Then
                strSql = " SELECT *, " _
                       & " CONVERT(nvarchar(50),([f_ConsumerNo]))" _
                       & " +'- '+ [f_ConsumerName] as [f_UserFullName]  " _
                       & " FROM [v_b_ConsumerIDCard] " _
                       & " WHERE (1<0)"
            Else
                ' The always-false WHERE (1<0) returns no rows but the same columns. The selected
                ' table therefore starts empty with a schema that matches the optional table, so
                ' ImportRow can move rows between them.
                strSql = " SELECT *, CStr([f_ConsumerNo])" _
                       & " +'- '+ [f_ConsumerName] as [f_UserFullName]  " _
                       & " FROM [v_b_ConsumerIDCard] " _
                       & " WHERE (1<0)"
            End If
            cmd = New OleDbCommand(strSql, cn)
            daSelectedUser = New OleDbDataAdapter(cmd)

            ds.Clear()
            dsSelectedUser.Clear()
            ' Both tables go into the same DataSet ds, which _dataTableGroupLoad later reuses for
            ' t_a_HolidayType. This method must therefore run first.
            daOptionalUser.Fill(ds, "OptionalUsers")
            daSelectedUser.Fill(ds, "SelectedUsers")

            dtOptionalUsers = ds.Tables("OptionalUsers")
            usersNum = dtOptionalUsers.Rows.Count
            dtSelectedUsers = ds.Tables("SelectedUsers")

            dvOptionalUsers = New DataView(dtOptionalUsers)
            dvOptionalUsers.RowFilter = ""
            dvOptionalUsers.Sort = "f_ConsumerNO ASC"
            Try
                ' The full name becomes the primary key so the add handlers can use Rows.Find on
                ' it. If keying fails, for example on duplicate full names, the error is only
                ' logged, and Rows.Find will then throw in those handlers.
                Dim arrColumns(0) As DataColumn
                arrColumns(0) = dtOptionalUsers.Columns("f_UserFullName")
                dtOptionalUsers.PrimaryKey = arrColumns
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            dvSelectedUsers = New DataView(dtSelectedUsers)
            dvSelectedUsers.RowFilter = ""
            dvSelectedUsers.Sort = "f_ConsumerNO ASC"
            dtSelectedUsers.AcceptChanges()
            dtOptionalUsers.AcceptChanges()

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Fills the holiday type combo and the group combo. Called from startSlow_Invoker on the UI
    ''' thread, after _dataTableLoad has created ds.
    ''' </summary>
    Private Sub _dataTableGroupLoad()

        Dim cn As New OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDbCommand
        Dim strSql As String
        Try


            strSql = " SELECT *  FROM [t_a_HolidayType]"
            cmd = New OleDbCommand(strSql, cn)
            Dim adp As New OleDbDataAdapter(cmd)
            adp.Fill(ds, "t_a_HolidayType")
            Dim iLoop As Integer
            ' The holiday type rows are passed to localizedHolidayType before their f_HolidayType
            ' values are copied into the combo, so the combo shows whatever that call leaves in
            ' the table.
            localizedHolidayType(ds.Tables("t_a_HolidayType"))
            cboHolidayType.Items.Clear()
            For iLoop = 0 To ds.Tables("t_a_HolidayType").Rows.Count - 1
                cboHolidayType.Items.Add(ds.Tables("t_a_HolidayType").Rows(iLoop).Item("f_HolidayType"))
            Next
            ' An empty type list is allowed here. startSlow_Invoker and btnOK both warn with
            ' strNeedType when no type exists.
            If cboHolidayType.Items.Count > 0 Then
                cboHolidayType.SelectedIndex = 0
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
        Try
            cmd = New OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cn)

            Try
                cn.Open()
                Dim r As OleDbDataReader = cmd.ExecuteReader(CommandBehavior.Default)
                Dim strName, strValue As String
                ' Item 0 is the localized "all" entry, paired with an empty ID so both lists stay
                ' index-aligned. A group read as column 0 ID 7 and column 1 name "Sales" lands at
                ' the same index in cbof_Group and arrGroupID.
                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")
                While r.Read
                    strName = SetObjToStr(r(1))
                    strValue = SetObjToStr(r(0))
                    cbof_Group.Items.Add(strName)
                    arrGroupID.Add(strValue)
                End While
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                cn.Close()
            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
        ' Runs after the connection is closed, with both parallel lists already filled.
        getGroups(cbof_Group, arrGroupID)

    End Sub
    ''' <summary>
    ''' Runs on the background thread started in dfrmLeave_Load. Only the database fill happens
    ''' here. All control work is posted to the UI thread through BeginInvoke, because WinForms
    ''' controls must be touched on the thread that created them.
    ''' </summary>
    Public Sub startSlow()
        Dim d As New MethodInvoker(AddressOf Me.startSlow_Invoker)
        Dim myOld As System.Windows.Forms.Cursor = Cursor.Current
        Try
            Cursor.Current = Cursors.WaitCursor
            _dataTableLoad()
            Me.BeginInvoke(d)
        Catch ex As Exception

        End Try

        Cursor.Current = myOld
    End Sub
    ''' <summary>
    ''' Runs on the UI thread once the user tables exist. bFirstGroupChanged is held True while the
    ''' group combo is filled and its index set, which keeps cbof_Group_SelectedIndexChanged from
    ''' filtering too early. The filter is then applied once, explicitly, at the end.
    ''' </summary>
    Public Sub startSlow_Invoker()

        Dim myOld As System.Windows.Forms.Cursor = Cursor.Current

        Try
            Cursor.Current = Cursors.WaitCursor
            lstOptionalUsers.DisplayMember = "f_UserFullName"
            lstOptionalUsers.DataSource = dvOptionalUsers
            lstSelectedUsers.DisplayMember = "f_UserFullName"
            lstSelectedUsers.DataSource = dvSelectedUsers
            bFirstGroupChanged = True
            _dataTableGroupLoad()
            cbof_Group.SelectedIndex = 0
            ' The formatted string converts implicitly to a Date, so both pickers start at today's
            ' midnight.
            dtpStartDate.Value = Format(Today(), "yyyy-MM-dd 00:00:00")
            dtpEndDate.Value = Format(Today(), "yyyy-MM-dd 00:00:00")
            cboStart.SelectedIndex = 0 '上班
            cboEnd.SelectedIndex = 1 '下班
            bFirstGroupChanged = False
            cbof_Group_SelectedIndexChanged(Nothing, Nothing)
            If cboHolidayType.Items.Count = 0 Then
                MsgBox(resStr.GetString("strNeedType"), MsgBoxStyle.OkOnly, MSGTITLE)
                Return
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = myOld
            ' Stops the timer that kept showing the wait cursor during loading, whether or not
            ' setup succeeded.
            TimerStartSlow.Enabled = False
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    Private Sub dfrmLeave_Load(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' KeyPreview lets the form receive Ctrl+F and F3 in dfrmLeaveAdd_KeyDown before the
            ' focused control does.
            KeyPreview = True
            startSlowThread = New System.Threading.Thread(AddressOf Me.startSlow)
            ' The loading thread gets the application's UI culture, so culture-dependent lookups
            ' on that thread match the rest of the program. As a background thread, it cannot keep
            ' the process alive.
            startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
            startSlowThread.IsBackground = True
            startSlowThread.Start()

            Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try

        replaceStr4Control(Me, True)


    End Sub

    Dim startSlowThread As Threading.Thread
    Dim bFirstGroupChanged As Boolean = True

    ''' <summary>
    ''' Ignored while bFirstGroupChanged is True, during startSlow_Invoker's setup. After that,
    ''' every group change is handed to Group_SelectedIndexChanged with the parallel ID list and the
    ''' optional list box.
    ''' </summary>
    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        If bFirstGroupChanged Then Return 'first Time , DB record-dealt 'true'

        Group_SelectedIndexChanged(cbof_Group, arrGroupID, lstOptionalUsers)

    End Sub


    ''' <summary>
    ''' Moves everything the optional list currently shows into the selected table. The selected
    ''' list is unbound during the move and rebound afterwards.
    ''' </summary>
    Private Sub btnAddAllUsers_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnAddAllUsers.Click
        '从Table中将所有行复制到SelectedTable中
        Dim objDS, objDM, objLstCtrl As Object
        Try
            objLstCtrl = lstSelectedUsers
            objDS = objLstCtrl.DataSource
            objDM = objLstCtrl.DisplayMember

            objLstCtrl.DisplayMember = Nothing
            objLstCtrl.DataSource = Nothing

            Try
                Dim myOld As System.Windows.Forms.Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                Dim dtAll, dtGroup As DataTable

                Dim r As DataRow
                Dim i As Integer

                dtAll = dtOptionalUsers
                dtGroup = dtSelectedUsers

                i = 0
                ' With no row filter, or when the list shows all usersNum users, both tables are
                ' cleared and the selected table is refilled straight from the all-users query.
                ' Otherwise the visible rows are moved one at a time.
                If dvOptionalUsers.RowFilter = "" _
                Or lstOptionalUsers.Items.Count = usersNum Then
                    dtGroup.Clear()
                    dtAll.Clear()
                    daOptionalUser.Fill(ds, "SelectedUsers")

                Else

                    '增加dtGroup中的记录
                    '找到属于这个组的记录，导入dtGroup中
                    '读取所有的记录，和Group联接，将属于这个组的记录，读出，
                    While lstOptionalUsers.Items.Count > 0
                        '找到行后，导入另一个表                

                        r = dtAll.Rows.Find(lstOptionalUsers.Items(0)("f_UserFullName"))
                        ' Removing the row from dtAll also drops it from the view bound to
                        ' lstOptionalUsers. Items(0) is then the next visible user, so the loop
                        ' ends when the list is empty, or after 50000 moves as a hard cap.
                        dtGroup.ImportRow(r)
                        dtAll.Rows.Remove(r)
                        dtGroup.AcceptChanges()
                        dtAll.AcceptChanges()
                        i += 1
                        If i > 50000 Then Exit While
                    End While

                End If

                lstSelectedUsers.Refresh()
                lstOptionalUsers.Refresh()
                Cursor.Current = myOld
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            '恢复绑定
            objLstCtrl.DisplayMember = objDM
            objLstCtrl.DataSource = objDS
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Moves the row highlighted in the optional list, found by its full-name key, into the
    ''' selected table. Nothing happens when no row is highlighted (SelectedIndex -1).
    ''' </summary>
    Private Sub btnAddOneUser_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnAddOneUser.Click
        Dim idx As Integer
        Dim objDS, objDM, objLstCtrl As Object
        Try
            objLstCtrl = lstSelectedUsers
            objDS = objLstCtrl.DataSource
            objDM = objLstCtrl.DisplayMember

            objLstCtrl.DisplayMember = Nothing
            objLstCtrl.DataSource = Nothing

            Try
                idx = lstOptionalUsers.SelectedIndex

                If idx >= 0 Then
                    Dim myOld As System.Windows.Forms.Cursor = Cursor.Current
                    Cursor.Current = Cursors.WaitCursor
                    'from full to group, used to update
                    Dim dtAll, dtGroup As DataTable

                    Dim r As DataRow

                    dtAll = dtOptionalUsers
                    dtGroup = dtSelectedUsers

                    '增加dtGroup中的记录
                    '找到属于这个组的记录，导入dtGroup中
                    '找到行后，导入另一个表。使用索引看是哪一个行

                    r = dtAll.Rows.Find(lstOptionalUsers.SelectedValue("f_UserFullName"))
                    ' ImportRow copies the values and row state into dtSelectedUsers.
                    ' AcceptChanges then commits both tables, so the Remove on dtAll leaves no
                    ' pending deleted rows.
                    dtGroup.ImportRow(r)

                    dtAll.Rows.Remove(r)

                    dtGroup.AcceptChanges()
                    dtAll.AcceptChanges()

                    lstSelectedUsers.Refresh()
                    lstOptionalUsers.Refresh()
                    Cursor.Current = myOld

                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            '恢复绑定
            objLstCtrl.DisplayMember = objDM
            objLstCtrl.DataSource = objDS
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the highlighted selected row to the optional table. Here the optional list is the
    ''' one unbound during the change.
    ''' </summary>
    Private Sub btnDeleteOneUser_Click(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles btnDeleteOneUser.Click
        Dim idx As Integer
        Dim objDS, objDM, objLstCtrl As Object
        Try
            objLstCtrl = lstOptionalUsers
            objDS = objLstCtrl.DataSource
            objDM = objLstCtrl.DisplayMember

            objLstCtrl.DisplayMember = Nothing
            objLstCtrl.DataSource = Nothing

            Try
                idx = lstSelectedUsers.SelectedIndex
                If idx >= 0 Then
                    Dim myOld As System.Windows.Forms.Cursor = Cursor.Current
                    Cursor.Current = Cursors.WaitCursor
                    Dim dtGroup, dtAll As DataTable
                    Dim i As Integer
                    dtGroup = dtSelectedUsers
                    dtAll = dtOptionalUsers

                    '将对应的Group从Selected中删除

                    If dtGroup.Rows(idx).Item(0) = lstSelectedUsers.Items(idx)(0) Then
                        dtAll.ImportRow(dtGroup.Rows(idx))
                        dtGroup.Rows(idx).Delete()

                    Else
                        For i = 0 To dtGroup.Rows.Count - 1
                            If dtGroup.Rows(i).Item(0) = lstSelectedUsers.Items(idx)(0) Then
                                dtAll.ImportRow(dtGroup.Rows(i))
                                dtGroup.Rows(i).Delete()
                                Exit For
                            End If
                        Next
                    End If
                    ' AcceptChanges turns the Delete into an actual removal from dtSelectedUsers.
                    dtAll.AcceptChanges()
                    dtGroup.AcceptChanges()

                    lstSelectedUsers.Refresh()
                    lstOptionalUsers.Refresh()
                    Cursor.Current = myOld
                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            '恢复绑定
            objLstCtrl.DisplayMember = objDM
            objLstCtrl.DataSource = objDS
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub
    Private Sub lstOptionalUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstOptionalUsers.DoubleClick
        btnAddOneUser.PerformClick()
    End Sub

    Private Sub lstSelectedUsers_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSelectedUsers.DoubleClick
        btnDeleteOneUser.PerformClick()
    End Sub

    ''' <summary>
    ''' Saves the leave for the selected people and closes with DialogResult.OK on success. It
    ''' returns silently when nothing is selected and warns when no holiday type exists.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim idx As Integer
        If lstSelectedUsers.Items.Count <= 0 Then
            Return
        End If
        If cboHolidayType.Items.Count = 0 Then
            MsgBox(resStr.GetString("strNeedType"), MsgBoxStyle.OkOnly, MSGTITLE)
            Return
        End If

        '生成用户列表UserIDs
        '使用BeginTransaction, 
        'SQL语句：Insert Into Table Select From..
        'Rollback if execv error
        'Commit if OK.

        Dim bSaved As Boolean
        Dim userIDs As String
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDbCommand
        Dim iRowCount As Integer
        Dim strSql As String
        bSaved = False

        Try

            userIDs = ""
            ' userIDs stays empty only when the selected count equals usersNum. In that case the
            ' INSERT reads every t_b_Consumer row. Otherwise 3 selected IDs 5, 9 and 12 give
            ' "5,9,12,0" for the IN list.
            If dtSelectedUsers.Rows.Count <> usersNum Then
                For idx = 0 To dtSelectedUsers.Rows.Count - 1
                    userIDs = userIDs _
                        & dtSelectedUsers.Rows(idx).Item("f_ConsumerID") _
                        & ","
                Next
                '增加一个ID，不属于任何人
                userIDs = userIDs & 0
            End If


            If cn.State <> ConnectionState.Open Then cn.Open()
            ' The transaction is opened with plain SQL text on cn. The INSERT and the COMMIT or
            ' ROLLBACK must run on this same open connection to fall inside it.
            strSql = "BEGIN TRANSACTION"

            cmd = New OleDbCommand(strSql, cn)
            cmd.ExecuteNonQuery()

            ' Any failure in the INSERT or COMMIT rolls back, so either every selected person gets
            ' a record or none does. bSaved stays False and the failure message is shown.
            Try
                If userIDs = "" Then
                    ' The dialog values become constant columns of a SELECT over t_b_Consumer, so
                    ' one statement writes one t_d_Leave row per matched person. Dates are sent as
                    ' yyyy-MM-dd strings, and the shift and type values as their displayed texts.
                    strSql = "INSERT INTO [t_d_Leave] (f_ConsumerID, f_Value ,f_Value1,f_Value2,f_Value3,f_HolidayType,f_Notes)"
                    strSql &= " SELECT t_b_Consumer.f_ConsumerID " _
                    & ", " & PrepareStr(Format(dtpStartDate.Value, "yyyy-MM-dd"), False, "") & " AS [f_Value] " _
                    & ", " & PrepareStr(cboStart.Text, False, "") & " AS [f_Value1] " _
                    & ", " & PrepareStr(Format(dtpEndDate.Value, "yyyy-MM-dd"), False, "") & " AS [f_Value2] " _
                    & ", " & PrepareStr(cboEnd.Text, False, "") & " AS [f_Value3] " _
                    & ", " & PrepareStr(cboHolidayType.Text, False, "") & " AS [f_HolidayType] " _
                    & ", " & PrepareStr(txtf_Notes.Text, False, "") & " AS [f_Notes] " _
                    & " FROM t_b_Consumer"
                Else

                    strSql = "INSERT INTO [t_d_Leave] (f_ConsumerID, f_Value ,f_Value1,f_Value2,f_Value3,f_HolidayType,f_Notes)"
                    strSql &= " SELECT t_b_Consumer.f_ConsumerID " _
                    & ", " & PrepareStr(Format(dtpStartDate.Value, "yyyy-MM-dd"), False, "") & " AS [f_Value] " _
                    & ", " & PrepareStr(cboStart.Text, False, "") & " AS [f_Value1] " _
                    & ", " & PrepareStr(Format(dtpEndDate.Value, "yyyy-MM-dd"), False, "") & " AS [f_Value2] " _
                    & ", " & PrepareStr(cboEnd.Text, False, "") & " AS [f_Value3] " _
                    & ", " & PrepareStr(cboHolidayType.Text, False, "") & " AS [f_HolidayType] " _
                    & ", " & PrepareStr(txtf_Notes.Text, False, "") & " AS [f_Notes] " _
                    & " FROM t_b_Consumer" _
                    & " WHERE [f_ConsumerID] IN (" _
                    & userIDs _
                    & " ) "
                End If
                cmd = New OleDbCommand(strSql, cn)
                ' iRowCount holds the number of inserted rows and appears in the success message.
                iRowCount = cmd.ExecuteNonQuery()


                strSql = "COMMIT TRANSACTION"
                cmd = New OleDbCommand(strSql, cn)
                cmd.ExecuteNonQuery()
                bSaved = True
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                ' If the ROLLBACK itself fails, the outer Catch logs it and shows the error text.
                ' bSaved is still False.
                strSql = "ROLLBACK TRANSACTION"
                cmd = New OleDbCommand(strSql, cn)
                cmd.ExecuteNonQuery()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            ' Closes the connection on every path, including after a failed rollback.
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try

        ' Example: 12 rows inserted shows the strAdd text, then 12, then the strUnit text, under
        ' the strOperateSuccess title.
        If bSaved = True Then
            MsgBox(resStr.GetString("strAdd") & "  " _
            & iRowCount & "  " _
            & resStr.GetString("strUnit") & ".", _
            MsgBoxStyle.Information, resStr.GetString("strOperateSuccess"))
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.Critical, MSGTITLE)
        End If

    End Sub


    ''' <summary>
    ''' Keeps the end date no earlier than the start. Raising MinDate above the end picker's value
    ''' moves that value up to the new start. When the start passes the end, the end shift text is
    ''' set to the localized strPM value.
    ''' </summary>
    Private Sub dtpStartDate_ValueChanged(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        Try
            If dtpStartDate.Value > dtpEndDate.Value Then
                cboEnd.Text = resStr.GetString("strPM")
            End If
            dtpEndDate.MinDate = dtpStartDate.Value
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Restores the initial state. Both tables are emptied and the optional table is refilled with
    ''' every user from the all-users query, while the optional list is unbound.
    ''' </summary>
    Private Sub btnDeleteAllUsers_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnDeleteAllUsers.Click
        Dim objDS, objDM, objLstCtrl As Object
        Try
            objLstCtrl = lstOptionalUsers
            objDS = objLstCtrl.DataSource
            objDM = objLstCtrl.DisplayMember

            objLstCtrl.DisplayMember = Nothing
            objLstCtrl.DataSource = Nothing

            Try
                Dim myOld As System.Windows.Forms.Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                Dim dtAll, dtGroup As DataTable
                dtGroup = dtSelectedUsers
                dtAll = dtOptionalUsers

                dtAll.Clear()
                dtGroup.Clear()
                daOptionalUser.Fill(ds, "OptionalUsers")
                lstSelectedUsers.Refresh()
                lstOptionalUsers.Refresh()


                Cursor.Current = myOld
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            '恢复绑定
            objLstCtrl.DisplayMember = objDM
            objLstCtrl.DataSource = objDS
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Handles the key on the form and on the group combo. A second press while the find window is
    ''' visible does nothing.
    ''' </summary>
    Private Sub dfrmLeaveAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, cbof_Group.KeyDown
        Try
            ' The find window opens on Ctrl+F or F3. KeyPreview lets the form see these keys
            ' first.
            If (e.Control And e.KeyCode = Keys.F) _
           OrElse e.KeyCode = Keys.F3 Then

                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind

                ElseIf dfrmFind1.Visible Then
                    Return
                End If
                '如果有lstOptionalUsers , lstSelectedUsers , 
                If TypeOf (Me.ActiveControl) Is ListBox _
                OrElse TypeOf (Me.ActiveControl) Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(lstOptionalUsers)
                    dfrmFind1.Show()
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private dfrmFind1 As New dfrmFind
    ''' <summary>
    ''' Keeps the wait cursor showing on each tick while loading. startSlow_Invoker disables the
    ''' timer when setup ends.
    ''' </summary>
    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
    End Sub
End Class
