' Loads what a privilege-update form needs and moves doors and users between its "optional" and
' "selected" lists. That data is the control time segments, the doors the operator may use, the
' door-enabled users, the user groups and the serials of enabled controllers. The Load handler
' fills the time-segment combo on the UI thread, then starts a background thread in startSlow,
' which runs _dataTableLoad and posts startSlow_Invoker back to the UI thread to load groups, bind
' the list boxes and apply the group filter. Doors are held in two separate DataTables, and a move
' copies rows between them. Users live in one table, dtOptionalUsers, shown through two DataViews
' split by the bSelected flag, so a move only flips that flag.
Imports Microsoft.VisualBasic
Imports System
Imports System.Globalization
Imports System.Collections
Imports System.Data
Imports System.Data.OleDb
Imports System.Threading
Partial Public Class dfrmPrivilegeUpdate
    Inherits System.Windows.Forms.Form

    ' optional doors

    ' selected doors

    Private Sub _getControlSegID()
        Dim cmd As OleDbCommand
        Dim cn As New OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Try
            ' clear cbControlSeg
            cbof_ControlSegID.Items.Clear()
            ' Combo index 0 is the free-time entry, and slot 0 of controlSegIDList maps it to
            ' segment ID 1; curControlSegID is set to 1 at the end to match.
            cbof_ControlSegID.Items.Add(resStr.GetString("strFreeTime")) ' invalid or free time-seg

            controlSegIDList(0) = 1

            Dim dr As OleDb.OleDbDataReader
            ' Each row gives the raw ID as f_ControlSegIDBak and a display label as
            ' f_ControlSegID: ID 3 named Night becomes "3 [Night]", and an unnamed ID 3 becomes
            ' just "3".
            Dim strQuery As String = " SELECT "
            strQuery &= " [t_b_ControlSeg].[f_ControlSegID] as f_ControlSegIDBak, "
            ' The SQL Server branch builds zero-padded HH:MM:SS text with RIGHT('00'+x,2), so
            ' 7:05:00 becomes "07:05:00". The Access branch below uses IIF/ISNULL and Format
            ' 'Short Time' instead. Only the label and the raw ID are read back here.
            If wgTools.isSqlServer Then
                strQuery &= "   CASE WHEN [f_ControlSegName] IS NULL THEN CONVERT(nvarchar(50),  "
                strQuery &= "     ([t_b_ControlSeg].[f_ControlSegID])) ELSE (CONVERT(nvarchar(50), "
                strQuery &= "     ([t_b_ControlSeg].[f_ControlSegID])) + ' [' + [f_ControlSegName] + ']') "
                strQuery &= "    END AS f_ControlSegID, [f_Monday], [f_Tuesday], [f_Wednesday], [f_Thursday], "
                strQuery &= "   [f_Friday], [f_Saturday], [f_Sunday], "
                strQuery &= " RIGHT('00'+CONVERT(nvarchar(2), DATEPART(hh, [f_BeginHMS1])),2) "
                strQuery &= "    + ':' + RIGHT('00'+CONVERT(nvarchar(2), DATEPART(mi, [f_BeginHMS1])),2) + ':' + RIGHT('00'+CONVERT(nvarchar(2),   DATEPART(ss, [f_BeginHMS1])),2) AS [f_BeginHMS1A], "
                strQuery &= " RIGHT('00'+CONVERT(nvarchar(2), DATEPART(hh, [f_EndHMS1])),2) "
                strQuery &= "    + ':' + RIGHT('00'+CONVERT(nvarchar(2), DATEPART(mi, [f_EndHMS1])),2) + ':' + RIGHT('00'+CONVERT(nvarchar(2),   DATEPART(ss, [f_EndHMS1])),2) AS [f_EndHMS1A], "
                strQuery &= " RIGHT('00'+CONVERT(nvarchar(2), DATEPART(hh, [f_BeginHMS2])),2) "
                strQuery &= "    + ':' + RIGHT('00'+CONVERT(nvarchar(2), DATEPART(mi, [f_BeginHMS2])),2) + ':' + RIGHT('00'+CONVERT(nvarchar(2),   DATEPART(ss, [f_BeginHMS2])),2) AS [f_BeginHMS2A], "
                strQuery &= " RIGHT('00'+CONVERT(nvarchar(2), DATEPART(hh, [f_EndHMS2])),2) "
                strQuery &= "    + ':' + RIGHT('00'+CONVERT(nvarchar(2), DATEPART(mi, [f_EndHMS2])),2) + ':' + RIGHT('00'+CONVERT(nvarchar(2),   DATEPART(ss, [f_EndHMS2])),2) AS [f_EndHMS2A], "
                strQuery &= " RIGHT('00'+CONVERT(nvarchar(2), DATEPART(hh, [f_BeginHMS3])),2) "
                strQuery &= "    + ':' + RIGHT('00'+CONVERT(nvarchar(2), DATEPART(mi, [f_BeginHMS3])),2) + ':' + RIGHT('00'+CONVERT(nvarchar(2),   DATEPART(ss, [f_BeginHMS3])),2) AS [f_BeginHMS3A], "
                strQuery &= " RIGHT('00'+CONVERT(nvarchar(2), DATEPART(hh, [f_EndHMS3])),2) "
                strQuery &= "    + ':' + RIGHT('00'+CONVERT(nvarchar(2), DATEPART(mi, [f_EndHMS3])),2) + ':' + RIGHT('00'+CONVERT(nvarchar(2),   DATEPART(ss, [f_EndHMS3])),2) AS [f_EndHMS3A] "
                strQuery &= "  FROM [t_b_ControlSeg] ORDER BY [t_b_ControlSeg].[f_ControlSegID] ASC  "
            Else
                strQuery &= "  IIF(ISNULL([f_ControlSegName]), CSTR([t_b_ControlSeg].[f_ControlSegID]), CSTR([t_b_ControlSeg].[f_ControlSegID]) & ' [' & [f_ControlSegName] & ']') AS f_ControlSegID, "
                strQuery &= " [f_Monday], [f_Tuesday], [f_Wednesday]"
                strQuery &= " , [f_Thursday], [f_Friday], [f_Saturday], [f_Sunday] "
                strQuery &= " , Format([f_BeginHMS1],'Short Time')  as [f_BeginHMS1A]"
                strQuery &= ",Format([f_EndHMS1],'Short Time')  as [f_EndHMS1A]"
                strQuery &= ", Format([f_BeginHMS2],'Short Time')  as [f_BeginHMS2A]"
                strQuery &= ",Format([f_EndHMS2],'Short Time')  as [f_EndHMS2A]"
                strQuery &= ", Format([f_BeginHMS3],'Short Time')  as [f_BeginHMS3A]"
                strQuery &= ",Format([f_EndHMS3],'Short Time')  as [f_EndHMS3A]"
                strQuery &= " "
                strQuery &= "  FROM [t_b_ControlSeg] ORDER BY [t_b_ControlSeg].[f_ControlSegID] ASC  "
            End If

            ' The connection is opened only when closed, so a second Open on an already open
            ' connection cannot occur.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            cmd = New OleDbCommand(strQuery, cn)
            dr = cmd.ExecuteReader
            Dim j As Long
            ' j starts at 1 because slot 0 already holds the free-time entry, which keeps combo
            ' item i and controlSegIDList(i) aligned: the first database row becomes combo item 1
            ' and list slot 1.
            j = 1
            While dr.Read
                cbof_ControlSegID.Items.Add(dr("f_ControlSegID"))
                controlSegIDList(j) = dr("f_ControlSegIDBak")
                j = j + 1
            End While
            dr.Close()
        Catch ex As Exception
            ' A failure is logged, not rethrown, so the combo may keep only the free-time entry or
            ' a partial list.
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If Not cn.State = ConnectionState.Closed Then
                cn.Close()
            End If
        End Try
        ' This runs outside the Try, so the free-time entry is selected even when the query
        ' failed.
        cbof_ControlSegID.SelectedIndex = 0
        curControlSegID = 1
    End Sub

    ''' <summary>
    ''' Reattaches both door lists after _unbindDoor; DisplayMember is set before DataSource so the
    ''' lists show f_DoorFullName as soon as binding takes effect.
    ''' </summary>
    Private Sub _bindDoor()
        Try
            'Optional Doors
            lstOptionalDoors.DisplayMember = "f_DoorFullName"
            lstOptionalDoors.DataSource = dtOptionalDoors
            'Selected Doors
            lstSelectedDoors.DisplayMember = "f_DoorFullName"
            lstSelectedDoors.DataSource = dtSelectedDoors
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Used around bulk door moves so that the tables are edited while no list box is bound to
    ''' them; _bindDoor restores the binding afterwards.
    ''' </summary>
    Private Sub _unbindDoor()
        ' Clear ListBox bindings
        Try
            lstOptionalDoors.DataSource = Nothing
            lstOptionalDoors.DisplayMember = Nothing
            lstSelectedDoors.DataSource = Nothing
            lstSelectedDoors.DisplayMember = Nothing
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the user lists to the two DataViews. Both views share dtOptionalUsers, so changing a
    ''' row's bSelected moves it from one list to the other without copying it.
    ''' </summary>
    Private Sub _bindConsumer()
        Try
            'Optional Users
            lstOptionalUsers.DisplayMember = "f_UserFullName"
            lstOptionalUsers.DataSource = dvOptionalUsers
            'Selected Users
            lstSelectedUsers.DisplayMember = "f_UserFullName"
            lstSelectedUsers.DataSource = dvSelectedUsers
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub _unbindConsumer()
        ' Clear ListBox bindings
        Try
            lstOptionalUsers.DataSource = Nothing
            lstOptionalUsers.DisplayMember = Nothing
            lstSelectedUsers.DataSource = Nothing
            lstSelectedUsers.DisplayMember = Nothing
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the door and user adapters, fills the data, and collects enabled controller serials.
    ''' It runs on the background thread and logs its own errors, so startSlow continues even after
    ''' a failed load.
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        cn = New OleDbConnection(iCCardGlobal.g_cnStrAcc)

        ds = New DataSet("Users-Doors")
        dsSelectedUser = New DataSet("SelectedUsers")
        'Doors
        daSelectedDoor = New OleDbDataAdapter(New OleDbCommand("Select * from v_b_door where 1<0 ", cn))
        Dim strDoorID As String
        Dim strQry As String
        ' An empty string means no per-operator restriction; otherwise the value is appended after
        ' IN, so it has to be a parenthesized ID list.
        strDoorID = mdlGroupsManager.getDoors4OperatorStr()
        If strDoorID = "" Then
            strQry = "Select * from v_b_door where f_doorEnabled=1 and f_ControllerEnabled=1 "
        Else
            strQry = "Select * from v_b_door where f_doorEnabled=1 and f_ControllerEnabled=1 and  f_DoorID IN " & strDoorID
        End If
        ' Orders doors by numeric controller number, with a missing number treated as 0. In
        ' Access, CLNG(0 & x) prefixes "0", so Null becomes "0" → 0 and "12" becomes "012" → 12.
        If wgTools.isSqlServer Then
            strQry = strQry & " ORDER BY  CONVERT(Integer , ISNULL(f_ControllerNO,0)), f_DoorNO"
        Else
            strQry = strQry & " ORDER BY CLNG(0 & [f_ControllerNO]), f_DoorNO"
        End If
        daOptionalDoor = New OleDbDataAdapter(strQry, cn)
        'Users
        Dim strSqlQry As String


        If wgTools.isSqlServer Then

            ' The display text is consumer number, tab, name, an extra tab when the name's byte
            ' length is under 8, then tab, "-", the card number or eight spaces, " -", and the
            ' work number or eight spaces. bSelected starts at 0 for every user, so all users
            ' begin in the optional list.
            strSqlQry = " SELECT f_ConsumerID,f_ConsumerNO,f_GroupName,f_CardNO, 0 as bSelected, CONVERT(nvarchar(50),([f_ConsumerNo]))  + char(9)+ [f_ConsumerName] + CASE WHEN Datalength([f_ConsumerName])<8 THEN char(9) ELSE '' END"
            strSqlQry &= " +  char(9) + '-'  + CASE WHEN [f_CardNO]  IS NULL THEN '        ' ELSE  [f_CardNO]   END  "
            strSqlQry &= " +  ' -' + CASE WHEN [f_WorkNo]  IS NULL THEN '        ' ELSE  CONVERT(nvarchar(50),[f_WorkNo])   END  "
            strSqlQry &= " as [f_UserFullName]  FROM [v_b_ConsumerIDCard]  WHERE ((v_b_ConsumerIDCard.f_DoorEnabled)=1) and  [f_ConsumerName] is not null "
            ' Left-padding the card number to 20 characters makes the text sort follow numeric
            ' order for digit-only cards. "100" has '1' where "99" still has a space, so 100 sorts
            ' before 99 in this descending order.
            strSqlQry &= " ORDER BY  Right('                    ' + [f_CardNO],20) DESC "
        Else
            strSqlQry = " SELECT f_ConsumerID,f_ConsumerNO,f_GroupName,f_CardNO, 0 as bSelected,  CStr([f_ConsumerNo]) + chr(9) + [f_ConsumerName]  + IIF(LENB([f_ConsumerName]) < 8, chr(9),'') "
            strSqlQry &= " + chr(9) + '-'  +  IIF(ISNULL([f_CardNO]),'        ',[f_CardNO])   "
            strSqlQry &= " +  ' -' +  IIF(ISNULL([f_WorkNo]),'        ',[f_WorkNo])   "
            strSqlQry &= " as [f_UserFullName]  FROM [v_b_ConsumerIDCard]  WHERE ((v_b_ConsumerIDCard.f_DoorEnabled)=1) and  [f_ConsumerName] is not null "
            strSqlQry &= " ORDER BY  Right('                    ' + [f_CardNO],20) DESC "
        End If
        cmd = New OleDbCommand(strSqlQry, cn)
        ' Both adapters run the same user query; daOptionalUser is also refilled into a
        ' "SelectedUsersTemp" table in startSlow_Invoker.
        daOptionalUser = New OleDbDataAdapter(cmd)
        'selectUser
        cmd = New OleDbCommand(strSqlQry, cn)
        daSelectedUser = New OleDbDataAdapter(cmd)

        Try
            ds.Clear()
            dsSelectedUser.Clear()
            'Get Doors
            daOptionalDoor.Fill(ds, "OptionalDoors")
            daSelectedDoor.Fill(ds, "SelectedDoors")

            ' The door tables are copies, detached from ds, so later imports and clears do not
            ' touch ds; AcceptChanges leaves their rows Unchanged.
            dtOptionalDoors = ds.Tables("OptionalDoors").Copy
            dtSelectedDoors = ds.Tables("SelectedDoors").Copy
            dtSelectedDoors.AcceptChanges()
            dtOptionalDoors.AcceptChanges()

            'get Users
            daOptionalUser.Fill(ds, "OptionalUsers")
            ' Unlike the doors, the users table is ds's own table, not a copy, and usersNum counts
            ' all loaded users before any filter.
            dtOptionalUsers = ds.Tables("OptionalUsers")
            usersNum = dtOptionalUsers.Rows.Count
            dvOptionalUsers = New DataView(dtOptionalUsers)
            ' The optional view hides rows with bSelected=1 through optionalUserRowfilter, which
            ' cbof_Group_SelectedIndexChanged later rebuilds for the chosen group.
            dvOptionalUsers.RowFilter = optionalUserRowfilter
            dvOptionalUsers.Sort = "f_ConsumerNO ASC"
            ' A primary key on f_ConsumerID is what lets btnAddAllUsers call Rows.Find by ID; if
            ' setting it fails, for example on duplicate IDs, only a log entry is written.
            Try
                Dim pk(1) As DataColumn
                pk(0) = dtOptionalUsers.Columns("f_ConsumerID")
                dtOptionalUsers.PrimaryKey = pk
            Catch ex As Exception
                iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            ' All three views sit over the same table; the selected view keeps only bSelected=1
            ' rows, while every optional filter requires bSelected=0, so a user appears in at most
            ' one list.
            dvSelectedUsers = New DataView(dtOptionalUsers)
            dvSelectedUsers4upload = New DataView(dtOptionalUsers)
            dvSelectedUsers.RowFilter = "bSelected = 1"
            dvSelectedUsers.Sort = "f_ConsumerNO ASC"
            dtOptionalUsers.AcceptChanges()

        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try


        Dim dr As OleDbDataReader

        Dim i As Integer
        Try
            'get controllerSN
            cmd = New OleDbCommand("SELECT * from t_b_Controller  WHERE f_Enabled=1 ", cn)
            Try
                cn.Open()

                dr = cmd.ExecuteReader(CommandBehavior.Default)

                While dr.Read
                    Me.arrControlSN.Add(dr("f_ControllerSN"))
                End While


                'get the finished time-seg
                arrControlAllowAccess(0) = ALLOWACCESS_NOT_CONNECTED
                arrControlAllowAccessStartTime(0) = Now

                If arrControlSN.Count > 0 Then

                    ReDim arrControlAllowAccess(arrControlSN.Count - 1)
                    ReDim arrControlAllowAccessStartTime(arrControlSN.Count - 1)
                    For i = 0 To arrControlSN.Count - 1
                        arrControlAllowAccess(i) = ALLOWACCESS_NOT_CONNECTED
                        arrControlAllowAccessStartTime(i) = Now
                    Next
                End If

            Catch ex As Exception
                iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                ' Closing the connection in Finally happens whether the controller read succeeded
                ' or not.
                cn.Close()

            End Try

        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the group combo with an "ALL" entry at index 0, paired with an empty ID, then one
    ''' entry per group. arrGroupID stays parallel to the combo items, so item i's ID is
    ''' arrGroupID(i).
    ''' </summary>
    Private Sub _dataTableGroupLoad()
        Dim cmd As OleDbCommand
        Dim cn As New OleDbConnection(iCCardGlobal.g_cnStrAcc)

        Try

            cmd = New OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cn)
            Try
                Dim str As String
                Dim GroupName As String
                Dim dr As OleDbDataReader

                cn.Open()
                dr = cmd.ExecuteReader(CommandBehavior.Default)

                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")
                While dr.Read
                    ' Columns are read by position, with 1 as the name and 0 as the ID, so this
                    ' depends on t_b_Group's column order.
                    GroupName = wgTools.SetObjToStr(dr.Item(1))
                    str = wgTools.SetObjToStr(dr.Item(0))
                    cbof_Group.Items.Add(GroupName)
                    arrGroupID.Add(str)
                End While

            Catch ex As Exception
                iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                cn.Close()

            End Try

        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' The combo and ID list are then passed to mdlGroupsManager.getGroups; the If body is
        ' empty, so only the call's own effect on them matters.
        If mdlGroupsManager.getGroups(cbof_Group, arrGroupID) Then

        End If
    End Sub

    ''' <summary>
    ''' Runs as the background thread's entry point: the slow database load happens off the UI
    ''' thread, and BeginInvoke queues startSlow_Invoker onto the UI thread, where the controls may
    ''' be touched.
    ''' </summary>
    Public Sub startSlow()
        Dim updateFormDelegate As New MethodInvoker(AddressOf startSlow_Invoker)
        ' Entry point for the thread. 
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            _dataTableLoad()

            Me.BeginInvoke(updateFormDelegate)
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' bFirstGroupChanged is True while SelectedIndex is set to 0, so the change handler skips
    ''' filtering before the lists are bound. It is then cleared and the handler called directly to
    ''' apply the group filter once.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Try
            iCCardGlobal.gDebugTime("test1")

            _dataTableGroupLoad()
            bFirstGroupChanged = True
            cbof_Group.SelectedIndex = 0


            'Optional Doors
            lstOptionalDoors.DisplayMember = "f_DoorFullName"
            lstOptionalDoors.DataSource = dtOptionalDoors

            'Selected Doors
            lstSelectedDoors.DisplayMember = "f_DoorFullName"
            lstSelectedDoors.DataSource = dtSelectedDoors

            'Optional Users
            lstOptionalUsers.DisplayMember = "f_UserFullName"
            lstOptionalUsers.DataSource = dvOptionalUsers

            'Selected Users
            lstSelectedUsers.DisplayMember = "f_UserFullName"
            lstSelectedUsers.DataSource = dvSelectedUsers
            ' Fills a separate "SelectedUsersTemp" table in ds with the same user query; the bound
            ' views are not affected.
            daOptionalUser.Fill(ds, "SelectedUsersTemp")
            iCCardGlobal.gDebugTime("test2")
            TimerStartSlow.Enabled = False


            System.Windows.Forms.Cursor.Current = Cursors.Default

            bFirstGroupChanged = False
            cbof_Group_SelectedIndexChanged(Nothing, Nothing)

        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try


    End Sub

    Private Sub dfrmPrivilegeUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Time segments load synchronously, before the worker thread starts, so the combo is ready
        ' when the form first shows.
        _getControlSegID()
        System.Windows.Forms.Cursor.Current = Cursors.Default
        lblControlTimeSeg.Visible = iCCardGlobal.gbControlTimeSegEnabled
        Me.cbof_ControlSegID.Visible = iCCardGlobal.gbControlTimeSegEnabled
        btnClearPrivilege.Visible = False
        Me.KeyPreview = True
        lstOptionalUsers.SelectionMode = SelectionMode.MultiExtended
        lstOptionalDoors.SelectionMode = SelectionMode.MultiExtended
        lstSelectedUsers.SelectionMode = SelectionMode.MultiExtended
        iCCardGlobal.replaceStr4Control(Me, True)

        ' The worker is given the configured UI culture instead of the default one, and as a
        ' background thread it does not keep the process alive when the application exits.
        startSlowThread = New System.Threading.Thread(AddressOf startSlow)
        startSlowThread.CurrentUICulture = New CultureInfo(iCCardGlobal.g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
    End Sub

    ''' <summary>
    ''' Rebuilds the optional-users filter for the chosen group. Index 0 with an empty ID means all
    ''' unselected users. Otherwise, for the group Sales, the filter matches "Sales" and
    ''' "Sales\East" but not "SalesX". Single quotes are doubled so the name stays a valid filter
    ''' literal.
    ''' </summary>
    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Try
            If Not bFirstGroupChanged Then
                If cbof_Group.SelectedIndex = 0 AndAlso arrGroupID.Item(0) = "" Then
                    optionalUserRowfilter = " bSelected =0 "
                Else
                    optionalUserRowfilter = " bSelected =0  AND ((f_GroupName = '" & Replace(cbof_Group.Text, "'", "''") & "' ) OR (f_GroupName like '" & Replace(cbof_Group.Text, "'", "''") & "\%'))"
                End If
                dvOptionalUsers.RowFilter = optionalUserRowfilter
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Imports every optional door into the selected table and then clears the optional table, with
    ''' both lists unbound during the edit.
    ''' </summary>
    Private Sub btnAddAllDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAllDoors.Click
        Try
            Dim curCursor As Cursor
            curCursor = System.Windows.Forms.Cursor.Current
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            _unbindDoor()

            Dim dtSourceDoors As DataTable
            Dim dtTargetDoors As DataTable
            dtSourceDoors = dtOptionalDoors
            dtTargetDoors = dtSelectedDoors
            Dim i As Integer
            For i = 0 To dtSourceDoors.Rows.Count - 1
                dtTargetDoors.ImportRow(dtSourceDoors.Rows(i))
            Next i
            dtSourceDoors.Clear()
            dtTargetDoors.AcceptChanges()
            dtSourceDoors.AcceptChanges()

            lstSelectedDoors.Refresh()
            lstOptionalDoors.Refresh()
            _bindDoor()
            System.Windows.Forms.Cursor.Current = curCursor
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the chosen door(s) through mdlGroupsManager.lst_UpdateOne, source first and target
    ''' second; the delete button passes the same tables in reverse.
    ''' </summary>
    Private Sub btnAddOneDoor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOneDoor.Click
        mdlGroupsManager.lst_UpdateOne(dtOptionalDoors, dtSelectedDoors, lstOptionalDoors, lstSelectedDoors)
    End Sub

    Private Sub btnDeleteOneDoor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteOneDoor.Click
        mdlGroupsManager.lst_UpdateOne(dtSelectedDoors, dtOptionalDoors, lstSelectedDoors, lstOptionalDoors)
    End Sub

    Private Sub btnDeleteAllDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAllDoors.Click
        Try
            Dim curCursor As Cursor
            curCursor = System.Windows.Forms.Cursor.Current
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            _unbindDoor()

            Dim dtSourceDoors As DataTable
            Dim dtTargetDoors As DataTable
            dtSourceDoors = dtSelectedDoors
            dtTargetDoors = dtOptionalDoors
            Dim i As Integer
            For i = 0 To dtSourceDoors.Rows.Count - 1
                dtTargetDoors.ImportRow(dtSourceDoors.Rows(i))
            Next i
            dtSourceDoors.Clear()
            dtSourceDoors.AcceptChanges()
            dtTargetDoors.AcceptChanges()
            lstSelectedDoors.Refresh()
            lstOptionalDoors.Refresh()
            _bindDoor()
            System.Windows.Forms.Cursor.Current = curCursor
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub lstSelectedDoors_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelectedDoors.DoubleClick
        ' Double-clicking a list routes through the matching button, so both paths run the same
        ' move.
        Me.btnDeleteOneDoor.PerformClick()
    End Sub

    Private Sub lstOptionalDoors_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstOptionalDoors.DoubleClick
        Me.btnAddOneDoor.PerformClick()
    End Sub

    ''' <summary>
    ''' Moves every user visible in the optional list to the selected list. Only users passing the
    ''' current group filter are visible, so only they are moved, each by setting its bSelected flag
    ''' to 1.
    ''' </summary>
    Private Sub btnAddAllUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAllUsers.Click
        Try
            If lstOptionalUsers.Items.Count > 0 Then
                Dim i, j, k As Integer
                Dim curCursor As Cursor
                Dim dtRow As DataRow
                Dim arrValue() As Integer

                curCursor = System.Windows.Forms.Cursor.Current
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                ' The IDs are captured before _unbindConsumer, because the list has no items once
                ' its DataSource is cleared. Each item is a DataRowView, so indexing by column
                ' name reads f_ConsumerID.
                j = lstOptionalUsers.Items.Count
                ReDim arrValue(j - 1)
                For i = 0 To j - 1
                    arrValue(i) = lstOptionalUsers.Items(j - 1 - i)("f_ConsumerID") ' use ("f_ConsumerID") as the value of the SelectedUsers listbox
                Next

                _unbindConsumer()
                ' When nothing is selected yet, both views are disposed and rebuilt after all
                ' flags are set. Otherwise the flags are set with the existing views left in
                ' place.
                If dvSelectedUsers.Count = 0 Then
                    ' if the group filter is change to ALL then perform full update of the optional users
                    dvOptionalUsers.Dispose()
                    dvSelectedUsers.Dispose()
                    For i = 0 To j - 1
                        k = arrValue(i)
                        If k >= 0 Then
                            ' Find depends on the primary key set in _dataTableLoad, and only IDs
                            ' of 0 or more are looked up.
                            dtRow = dtOptionalUsers.Rows.Find(k)
                            dtRow.Item("bSelected") = 1
                        End If
                    Next

                    dvOptionalUsers = New DataView(dtOptionalUsers)
                    dvOptionalUsers.RowFilter = optionalUserRowfilter
                    dvOptionalUsers.Sort = " f_ConsumerNO "
                    dvSelectedUsers = New DataView(dtOptionalUsers)
                    dvSelectedUsers.RowFilter = "bSelected = 1"

                    dvSelectedUsers.Sort = " f_ConsumerNO "
                Else
                    For i = 0 To j - 1
                        k = arrValue(i)
                        If k >= 0 Then
                            dtRow = dtOptionalUsers.Rows.Find(k)
                            dtRow.Item("bSelected") = 1
                        End If
                    Next
                End If


                _bindConsumer()
                System.Windows.Forms.Cursor.Current = curCursor

            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

End Class
