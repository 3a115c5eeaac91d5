' Lets the operator choose patrol-enabled users, a route (or a rest entry) and a start date and
' time, then inserts patrol task rows for those users or deletes their tasks up to the chosen
' date. On load, _dataTableLoad fills one DataSet with the route list and two user tables: an
' optional table holding every patrol-enabled user and a selected table with the same columns but
' no rows. The add and remove buttons move rows between these two tables, which the two list boxes
' show through DataViews, and the group combo filters only the optional view. The insert and
' delete buttons read the selected table and run SQL between BEGIN and COMMIT TRANSACTION
' statements on a fresh connection. usersNum, the patrol-enabled user count taken at load, decides
' when a selection counts as everyone.
Imports System.Data.OleDb
Imports WgToolsRes

Public Class dfrmPatrolTaskUpdate
    Inherits System.Windows.Forms.Form
    Private resStr As System.Resources.ResourceManager
    Private dtOptionalDoors As DataTable
    Private dtSelectedDoors As DataTable
    ''' <summary>
    ''' Group IDs kept in the same order as the cbof_Group items; index 0 holds an empty string to
    ''' match the all-groups entry.
    ''' </summary>
    Dim arrGroupID As New ArrayList
    ''' <summary>
    ''' Both user tables come from queries with the same column list, so ImportRow can move a row
    ''' from either table into the other.
    ''' </summary>
    Private dtOptionalUsers As DataTable
    Private dtSelectedUsers As DataTable
    ''' <summary>
    ''' Both views sort by f_ConsumerNO, so a list index need not equal the row index in the
    ''' underlying table.
    ''' </summary>
    Private dvOptionalUsers As DataView
    Private dvSelectedUsers As DataView
    Dim ds As DataSet
    Dim dsSelectedUser As DataSet
    Private daOptionalDoor As OleDbDataAdapter
    Private daSelectedDoor As OleDbDataAdapter
    Private daOptionalUser As OleDbDataAdapter
    Private daSelectedUser As OleDbDataAdapter
    Private daRoute As OleDbDataAdapter
    ''' <summary>
    ''' Copy of the filled route table plus one added rest row; cboRoute is bound to it through
    ''' dvRoute.
    ''' </summary>
    Private dtRoute As DataTable
    Private dvRoute As DataView

    ''' <summary>
    ''' Number of patrol-enabled users read at load. When the selected table holds exactly this many
    ''' rows, insert and delete use SQL that does not filter by consumer ID.
    ''' </summary>
    Private usersNum As Integer
    Private curControlSegID As Integer = 1
    ''' <summary>
    ''' A single find dialog is reused; the KeyDown handler recreates it only if the field is
    ''' Nothing.
    ''' </summary>
    Private dfrmFind1 As New dfrmFind

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' Loads the form's own strings from "BrinoNix.dfrmPatrolTaskUpdateStr". IgnoreCase lets
        ' keys match regardless of case.
        resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())           'add MultiLanguage
        resStr.IgnoreCase = True

    End Sub

    ''' <summary>
    ''' Builds all adapters on g_cnStrAcc, fills the route and user tables, binds them to the combo
    ''' and list boxes, then reads groups into cbof_Group. Each stage logs its errors and loading
    ''' goes on, so a failed stage leaves its controls empty.
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim oleConnection1 As OleDbConnection
        Dim oleCmd As OleDbCommand
        oleConnection1 = New OleDbConnection(g_cnStrAcc)

        ds = New DataSet("Users-Doors")
        dsSelectedUser = New DataSet("SelectedUsers")

        ' SQL Server and Access need different syntax for f_RouteFullName: with no description the
        ' route name alone is used, otherwise route North with description Night becomes
        ' North-Night.
        If wgTools.isSqlServer Then
            daRoute = New OleDbDataAdapter(New OleDbCommand("Select *, CASE WHEN (f_Description) IS NULL THEN f_RouteName " +
                                                                             "ELSE f_RouteName+ '-' + CONVERT(nvarchar(4000),f_Description) END as f_RouteFullName from t_b_Patrol_RouteList", oleConnection1))
        Else
            daRoute = New OleDbDataAdapter(New OleDbCommand("Select *, iif(isnull(f_Description), f_RouteName, f_RouteName+ '-' + f_Description) as f_RouteFullName from t_b_Patrol_RouteList", oleConnection1))
        End If


        Dim SelectedCmdStr As String
        If wgTools.isSqlServer Then
            ' f_UserFullName joins number and name, so consumer 12 named Guard shows as "12-
            ' Guard". This text is also the optional table's key.
            SelectedCmdStr = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName] " +
                             " FROM [v_b_ConsumerIDCard] " +
                             " WHERE ((v_b_ConsumerIDCard.f_PatrolEnabled)=1)"
        Else
            SelectedCmdStr = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName] " +
                             " FROM [v_b_ConsumerIDCard] " +
                             " WHERE ((v_b_ConsumerIDCard.f_PatrolEnabled)=1)"
        End If

        oleCmd = New OleDbCommand(SelectedCmdStr, oleConnection1)
        daOptionalUser = New OleDbDataAdapter(oleCmd)

        If wgTools.isSqlServer Then
            ' WHERE (1<0) is never true, so this query returns no rows and only supplies the
            ' column layout for the empty selected table.
            SelectedCmdStr = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName]  " +
                             " FROM [v_b_ConsumerIDCard] " +
                             " WHERE (1<0)"
        Else
            SelectedCmdStr = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName]  " +
                             " FROM [v_b_ConsumerIDCard] " +
                             " WHERE (1<0)"
        End If
        oleCmd = New OleDbCommand(SelectedCmdStr, oleConnection1)
        daSelectedUser = New OleDbDataAdapter(oleCmd)
        Try
            ds.Clear()
            dsSelectedUser.Clear()
            ' The route table is filled first because the rest row below is added to a copy of it.
            daRoute.Fill(ds, "Route")
            ''在结果集路由表中加入选择项
            ' The combo binds to a copy so the added rest row never enters ds's Route table.
            dtRoute = ds.Tables("Route").Copy() '复制一个数据表结构用于绑定数据

            ' Adds a rest entry with f_RouteID 0 so a task can be given no route. Sorting dvRoute
            ' by f_RouteID puts it ahead of any route with a positive ID.
            Dim rowR As DataRow = dtRoute.NewRow()
            rowR.Item("f_RouteID") = 0
            rowR.Item("f_RouteName") = resStr.GetString("strRest")              '----10-02
            rowR.Item("f_Description") = ""
            rowR.Item("f_RouteFullName") = resStr.GetString("strRest")              '----10-02
            dtRoute.Rows.Add(rowR)

            dvRoute = New DataView(dtRoute)
            dvRoute.Sort = "f_RouteID"

            ' Marks the added rest row as unchanged; this copy is never written back through
            ' daRoute in this form.
            dtRoute.AcceptChanges()

            cboRoute.DisplayMember = "f_RouteFullName"
            cboRoute.DataSource = dvRoute

            daOptionalUser.Fill(ds, "OptionalUsers")
            daSelectedUser.Fill(ds, "SelectedUsers")

            dtOptionalUsers = ds.Tables("OptionalUsers")
            ' Taken right after the fill, before any user is moved, so it is the full count of
            ' patrol-enabled users.
            usersNum = dtOptionalUsers.Rows.Count
            dtSelectedUsers = ds.Tables("SelectedUsers")


            dvOptionalUsers = New DataView(dtOptionalUsers)
            lstOptionalUsers.DisplayMember = "f_UserFullName"
            lstOptionalUsers.DataSource = dvOptionalUsers
            dvOptionalUsers.RowFilter = ""
            dvOptionalUsers.Sort = "f_ConsumerNO ASC"
            Try
                ' Keying the optional table on f_UserFullName lets the add handlers find a row
                ' with Rows.Find from the display text of a list item.
                Dim PrimaryKeyColumns(1) As DataColumn
                PrimaryKeyColumns(0) = dtOptionalUsers.Columns("f_UserFullName")
                dtOptionalUsers.PrimaryKey = PrimaryKeyColumns
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try

            dvSelectedUsers = New DataView(dtSelectedUsers)
            lstSelectedUsers.DisplayMember = "f_UserFullName"
            lstSelectedUsers.DataSource = dvSelectedUsers
            dvSelectedUsers.RowFilter = ""
            dvSelectedUsers.Sort = "f_ConsumerNO ASC"

            ' Clears row states after the fills so later AcceptChanges calls only commit the moves
            ' made by the buttons.
            dtSelectedUsers.AcceptChanges()
            dtOptionalUsers.AcceptChanges()

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
        ''加载管理组信息
        Try
            ' The reader takes column 0 as the group ID and column 1 as the name, so it depends on
            ' the column order of t_b_Group.
            oleCmd = New OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", oleConnection1)

            Try
                oleConnection1.Open()
                Dim dReader As OleDbDataReader
                Dim strGroupID, strGroupName As String

                dReader = oleCmd.ExecuteReader(CommandBehavior.Default)

                ' The all-groups entry goes first with an empty ID, so every later combo index
                ' matches the same position in arrGroupID.
                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")
                While dReader.Read()
                    strGroupName = wgTools.SetObjToStr(dReader.Item(1))
                    strGroupID = wgTools.SetObjToStr(dReader.Item(0))
                    cbof_Group.Items.Add(strGroupName)

                    arrGroupID.Add(strGroupID)
                End While
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                ' Closed in Finally so a failed read does not leave the connection open.
                oleConnection1.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try

    End Sub

    Private Sub dfrmPatrolTaskUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Lets the form's KeyDown handler see the find shortcuts before the focused control does.
        Me.KeyPreview = True

        ' Must run before cbof_Group.SelectedIndex is set, because the index-change handler uses
        ' dvOptionalUsers, which is created here.
        _dataTableLoad()
        dateBeginHMS1.ShowDropDownButton = False
        dateBeginHMS1.Value = "00:00:00"
        dateBeginMD1.ShowDropDownButton = False
        dateBeginMD1.Value = Today()
        ' Moving from -1 to 0 raises SelectedIndexChanged, which clears the optional filter so
        ' every user is listed.
        cbof_Group.SelectedIndex = 0

        Cursor.Current = System.Windows.Forms.Cursors.Default

        replaceStr4Control(Me, True)                      'add MultiLanguage
    End Sub

    ''' <summary>
    ''' Filters only the optional list; users already moved to the selected list stay there whatever
    ''' group is chosen.
    ''' </summary>
    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Try
            If cbof_Group.SelectedIndex = 0 Then
                dvOptionalUsers.RowFilter = ""
            Else
                ' Matches the group itself and any group whose name starts with it followed by a
                ' backslash: choosing Sales shows Sales and Sales\East. Quotes are doubled so the
                ' name stays inside the literal.
                dvOptionalUsers.RowFilter = " (f_GroupName = '" & cbof_Group.Text.Replace("'", "''") & "' ) OR (f_GroupName like '" & cbof_Group.Text.Replace("'", "''") & "\%')"
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnAddAllDoors_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            Dim localCursor As Cursor = Cursor.Current
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim mDtOptional, mDtSelect As DataTable

            ''方法二
            mDtOptional = dtOptionalDoors
            mDtSelect = dtSelectedDoors
            Dim indexerr As Integer

            For indexerr = 0 To mDtOptional.Rows.Count - 1
                mDtSelect.ImportRow(mDtOptional.Rows(indexerr))
            Next
            mDtOptional.Clear()
            mDtSelect.AcceptChanges()
            mDtOptional.AcceptChanges()
            Cursor.Current = localCursor
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves every user the optional list currently shows into the selected table.
    ''' </summary>
    Private Sub btnAddAllUsers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddAllUsers.Click
        Try
            Dim selectedDisplayMember, selectedDataSource As Object
            ' The selected list is unbound while its table changes and rebound afterward, so it is
            ' not redrawn for each row moved.
            With lstSelectedUsers
                selectedDataSource = .DataSource
                selectedDisplayMember = .DisplayMember
                .DisplayMember = Nothing
                .DataSource = Nothing
            End With

            Try

                Dim localCursor As Cursor = Cursor.Current
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                Dim mDtOptional, mDtSelect As DataTable

                ''方法二
                mDtOptional = dtOptionalUsers
                mDtSelect = dtSelectedUsers
                Dim i As Integer = 0
                ' With no group filter, or when the filtered list still shows every user, both
                ' tables are cleared and the selected table is refilled straight from the
                ' patrol-enabled query in place of moving rows one at a time.
                If dvOptionalUsers.RowFilter = "" Or lstOptionalUsers.Items.Count = usersNum Then
                    mDtSelect.Clear()
                    mDtOptional.Clear()

                    daOptionalUser.Fill(ds, "SelectedUsers")
                Else

                    ' Removing a row from the optional table also removes it from the filtered
                    ' view, so Items(0) is always the next user still to move. The loop ends when
                    ' the view is empty.
                    While lstOptionalUsers.Items.Count > 0
                        Dim row As DataRow = mDtOptional.Rows.Find(lstOptionalUsers.Items(0)("f_UserFullName"))
                        mDtSelect.ImportRow(row)
                        mDtOptional.Rows.Remove(row)
                        mDtSelect.AcceptChanges()
                        mDtOptional.AcceptChanges()
                        i += 1
                        ' Caps the loop at 50000 moves so it cannot run without end if a row fails
                        ' to leave the view.
                        If i > 50000 Then Exit While
                    End While
                End If
                lstSelectedUsers.Refresh()
                lstOptionalUsers.Refresh()
                Cursor.Current = localCursor
            Catch ex As Exception
                wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

            End Try
            With lstSelectedUsers
                .DataSource = selectedDataSource
                .DisplayMember = selectedDisplayMember
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Moves the highlighted optional user into the selected table; with no selection (index -1)
    ''' nothing changes.
    ''' </summary>
    Private Sub btnAddOneUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddOneUser.Click
        Try
            Dim Index As Integer
            Dim selectedDisplayMember, selectedDataSource As Object
            With lstSelectedUsers
                selectedDataSource = .DataSource
                selectedDisplayMember = .DisplayMember
                .DisplayMember = Nothing
                .DataSource = Nothing
            End With

            Try
                Index = lstOptionalUsers.SelectedIndex
                If Index >= 0 Then
                    With lstOptionalUsers
                        Dim localCursor As Cursor = Cursor.Current
                        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                        Dim mDtOptional, mDtSelect As DataTable

                        ''方法二
                        mDtOptional = dtOptionalUsers
                        mDtSelect = dtSelectedUsers
                        ' With no ValueMember set, SelectedValue is the bound DataRowView itself,
                        ' so its f_UserFullName can be read directly.
                        Dim selectedItem As Object = .SelectedValue
                        ' Rows.Find relies on the f_UserFullName key set in _dataTableLoad.
                        Dim row As DataRow = mDtOptional.Rows.Find(selectedItem("f_UserFullName"))
                        ' The copy is made before Remove, because the removed row can no longer be
                        ' imported.
                        mDtSelect.ImportRow(row)
                        mDtOptional.Rows.Remove(row)
                        mDtSelect.AcceptChanges()
                        mDtOptional.AcceptChanges()
                        lstSelectedUsers.Refresh()

                        lstOptionalUsers.Refresh()
                        Cursor.Current = localCursor
                    End With
                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

            End Try
            With lstSelectedUsers
                .DisplayMember = selectedDisplayMember
                .DataSource = selectedDataSource
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Moves the highlighted selected user back to the optional table. Here the optional list is
    ''' the one unbound during the change.
    ''' </summary>
    Private Sub btnDeleteOneUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteOneUser.Click
        Try
            Dim Index, i As Integer
            Dim selectedDisplayMember, selectedDataSource As Object
            With lstOptionalUsers
                selectedDataSource = .DataSource
                selectedDisplayMember = .DisplayMember
                .DisplayMember = Nothing
                .DataSource = Nothing
            End With

            Try
                Index = lstSelectedUsers.SelectedIndex
                If Index >= 0 Then

                    Dim localCursor As Cursor = Cursor.Current
                    Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                    Dim mDtOptional, mDtSelect As DataTable

                    ''方法二
                    mDtSelect = dtSelectedUsers
                    mDtOptional = dtOptionalUsers

                    ' The selected list is sorted by f_ConsumerNO, so list position Index may
                    ' point at a different table row. The first column of that row is compared
                    ' with the list item, and when they differ the table is scanned for the
                    ' matching row.
                    If mDtSelect.Rows(Index).Item(0) = lstSelectedUsers.Items(Index)(0) Then
                        mDtOptional.ImportRow(mDtSelect.Rows(Index))
                        ' Delete only marks the row; the AcceptChanges below removes it from the
                        ' table and from the list.
                        mDtSelect.Rows(Index).Delete()
                    Else
                        For i = 0 To mDtSelect.Rows.Count - 1
                            If mDtSelect.Rows(i).Item(0) = lstSelectedUsers.Items(Index)(0) Then
                                mDtOptional.ImportRow(mDtSelect.Rows(i))
                                mDtSelect.Rows(i).Delete()
                                Exit For
                            End If
                        Next
                    End If


                    mDtOptional.AcceptChanges()
                    mDtSelect.AcceptChanges()
                    lstSelectedUsers.Refresh()
                    lstOptionalUsers.Refresh()
                    Cursor.Current = localCursor

                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

            End Try
            With lstOptionalUsers
                .DisplayMember = selectedDisplayMember
                .DataSource = selectedDataSource
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Returns every user to the optional side by clearing both tables and reloading the optional
    ''' table from the database rather than moving rows back.
    ''' </summary>
    Private Sub btnDeleteAllUsers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteAllUsers.Click
        Try
            Dim selectedDisplayMember, selectedDataSource As Object
            With lstOptionalUsers
                selectedDataSource = .DataSource
                selectedDisplayMember = .DisplayMember
                .DisplayMember = Nothing
                .DataSource = Nothing
            End With

            Try
                Dim localCursor As Cursor = Cursor.Current
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                Dim mDtOptional, mDtSelect As DataTable

                ''方法二
                mDtSelect = dtSelectedUsers
                mDtOptional = dtOptionalUsers

                ''方法一
                mDtOptional.Clear()
                mDtSelect.Clear()

                ' Any group filter already set on dvOptionalUsers still applies to the reloaded
                ' rows.
                daOptionalUser.Fill(ds, "OptionalUsers")

                lstSelectedUsers.Refresh()
                lstOptionalUsers.Refresh()
                Cursor.Current = localCursor
            Catch ex As Exception
                wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

            End Try
            With lstOptionalUsers
                .DisplayMember = selectedDisplayMember
                .DataSource = selectedDataSource
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

        End Try
    End Sub

    Private Sub lstOptionalUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstOptionalUsers.DoubleClick
        btnAddOneUser.PerformClick()
    End Sub

    Private Sub lstSelectedUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelectedUsers.DoubleClick
        btnDeleteOneUser.PerformClick()
    End Sub

    ''' <summary>
    ''' Inserts one task row per chosen patrol-enabled consumer with the chosen route, start date
    ''' and start time, after the user confirms.
    ''' </summary>
    Private Sub btnAddPass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddPass.Click
        ' Without a route choice there is no f_RouteID to insert.
        If cboRoute.SelectedIndex < 0 Then Exit Sub
        If MsgBox(CType(sender, Button).Text & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, MsgTitle) = MsgBoxResult.No Then Exit Sub
        Dim oleConnection1 As New OleDbConnection(g_cnStrAcc)
        Dim oleCmd As OleDbCommand
        Dim result As Boolean = False
        Dim rowsAffected As Integer                     '表示提示语句执行完后所改变的行数

        Try
            Dim selConsumerID As String = ""
            ' Unless every user is selected, the selected IDs are joined into a list for an IN
            ' clause; when all are selected the string stays empty and the unfiltered insert is
            ' used.
            If dtSelectedUsers.Rows.Count <> usersNum Then
                For i As Integer = 0 To dtSelectedUsers.Rows.Count - 1
                    selConsumerID = selConsumerID & dtSelectedUsers.Rows(i)("f_ConsumerID") & ","
                Next
                ' The trailing 0 ends the list after the last comma: IDs 5 and 9 give "5,9,0".
                ' With no user selected the list is just "0".
                selConsumerID = selConsumerID & 0
            End If

            If oleConnection1.State <> ConnectionState.Open Then oleConnection1.Open()
            ' The transaction is driven by SQL text on this one open connection, so BEGIN, the
            ' insert and COMMIT or ROLLBACK must all run before the connection closes.
            Dim trans_cmd As String = "BEGIN TRANSACTION"
            oleCmd = New OleDbCommand(trans_cmd, oleConnection1)
            oleCmd.ExecuteNonQuery()
            Try
                If selConsumerID = "" Then
                    trans_cmd = "INSERT INTO [t_d_Patrol_TaskList] (f_ConsumerID, f_RouteID ,f_StartDate,f_StartTime)"
                    ' cboRoute is bound to dvRoute, so its selected index addresses the same
                    ' sorted row; the rest entry inserts route ID 0.
                    trans_cmd = trans_cmd & " SELECT t_b_Consumer.f_ConsumerID, " & dvRoute.Item(cboRoute.SelectedIndex)("f_RouteID") & " AS f_RouteID "
                    ' Date and time go into separate columns, formatted by wgTools.PrepareStr as
                    ' yyyy-MM-dd and HH:mm:ss.
                    trans_cmd = trans_cmd & " , " & wgTools.PrepareStr(dateBeginMD1.Value, True, "yyyy-MM-dd") & " AS f_StartDate "
                    trans_cmd = trans_cmd & " , " & wgTools.PrepareStr(dateBeginHMS1.Value, True, "HH:mm:ss") & " AS f_StartTime "
                    trans_cmd = trans_cmd & " FROM t_b_Consumer "
                    ' Even the all-users branch inserts only consumers whose f_PatrolEnabled is 1.
                    trans_cmd = trans_cmd & " WHERE  ((t_b_Consumer.f_PatrolEnabled)=1) "
                Else
                    trans_cmd = "INSERT INTO [t_d_Patrol_TaskList] (f_ConsumerID, f_RouteID ,f_StartDate,f_StartTime)"
                    trans_cmd = trans_cmd & " SELECT t_b_Consumer.f_ConsumerID, " & dvRoute.Item(cboRoute.SelectedIndex)("f_RouteID") & " AS f_RouteID "
                    trans_cmd = trans_cmd & " , " & wgTools.PrepareStr(dateBeginMD1.Value, True, "yyyy-MM-dd") & " AS f_StartDate "
                    trans_cmd = trans_cmd & " , " & wgTools.PrepareStr(dateBeginHMS1.Value, True, "HH:mm:ss") & " AS f_StartTime "
                    trans_cmd = trans_cmd & " FROM t_b_Consumer "
                    trans_cmd = trans_cmd & " WHERE [f_ConsumerID] IN ("
                    trans_cmd = trans_cmd & selConsumerID
                    trans_cmd = trans_cmd & " ) "
                    trans_cmd = trans_cmd & " AND  ((t_b_Consumer.f_PatrolEnabled)=1) "
                End If

                oleCmd = New OleDbCommand(trans_cmd, oleConnection1)
                ' The row count is kept for the success message.
                rowsAffected = oleCmd.ExecuteNonQuery

                trans_cmd = "COMMIT TRANSACTION"
                oleCmd = New OleDbCommand(trans_cmd, oleConnection1)
                oleCmd.ExecuteNonQuery()
                result = True
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                ' If the rollback also fails, the outer Catch logs it and shows the error, and
                ' result stays False.
                trans_cmd = "ROLLBACK TRANSACTION"
                oleCmd = New OleDbCommand(trans_cmd, oleConnection1)
                oleCmd.ExecuteNonQuery()
            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MsgTitle)
        Finally
            ' Closed in Finally whether the commit, the rollback or the opening failed.
            If oleConnection1.State <> ConnectionState.Closed Then oleConnection1.Close()
        End Try
        ' result is True only after COMMIT ran, so the count is shown only for committed inserts.
        If result Then
            MsgBox(resStr.GetString("strAdd") & "  " & rowsAffected & "  " & resStr.GetString("strUnit") & "." _
                , MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, resStr.GetString("strOperateSuccess"))
        Else
            MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, MsgTitle)
        End If

    End Sub

    ''' <summary>
    ''' Deletes task rows whose start date is on or before the chosen date, for the selected
    ''' consumers or for everyone.
    ''' </summary>
    Private Sub btnDeletePass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeletePass.Click
        If MsgBox(CType(sender, Button).Text & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, MsgTitle) = MsgBoxResult.No Then Exit Sub
        Dim oleConnection1 As New OleDbConnection(g_cnStrAcc)
        Dim oleCmd As OleDbCommand
        Dim result As Boolean = False
        Dim rowsAffected As Integer                     '表示提示语句执行完后所改变的行数

        Try
            Dim selConsumerID As String = ""
            ' Selecting no one is treated like selecting everyone, so both cases build no ID list
            ' and delete for all consumers.
            If Not (dtSelectedUsers.Rows.Count = usersNum Or dtSelectedUsers.Rows.Count = 0) Then
                For i As Integer = 0 To dtSelectedUsers.Rows.Count - 1
                    selConsumerID = selConsumerID & dtSelectedUsers.Rows(i)("f_ConsumerID") & ","
                Next
                ' Same trailing 0 as in the insert: IDs 5 and 9 give "5,9,0".
                selConsumerID = selConsumerID & 0
            End If

            If oleConnection1.State <> ConnectionState.Open Then oleConnection1.Open()
            Dim trans_cmd As String = "BEGIN TRANSACTION"
            oleCmd = New OleDbCommand(trans_cmd, oleConnection1)
            oleCmd.ExecuteNonQuery()
            Try
                If selConsumerID = "" Then
                    trans_cmd = "DELETE FROM [t_d_Patrol_TaskList] "
                    ' The all-consumers delete compares f_StartDate against the date formatted as
                    ' yyyy-MM-dd only.
                    trans_cmd = trans_cmd & " WHERE  f_StartDate <= " & wgTools.PrepareStr(dateBeginMD1.Value, True, "yyyy-MM-dd")
                Else
                    trans_cmd = "DELETE FROM [t_d_Patrol_TaskList] "
                    ' The per-consumer delete formats the date value with its time part as
                    ' yyyy-MM-dd HH:mm:ss.
                    trans_cmd = trans_cmd & " WHERE  f_StartDate <= " & wgTools.PrepareStr(dateBeginMD1.Value, True, "yyyy-MM-dd HH:mm:ss")
                    trans_cmd = trans_cmd & " and  [f_ConsumerID] IN ("
                    trans_cmd = trans_cmd & selConsumerID
                    trans_cmd = trans_cmd & " ) "
                End If

                oleCmd = New OleDbCommand(trans_cmd, oleConnection1)
                ' The number of deleted rows is kept for the success message.
                rowsAffected = oleCmd.ExecuteNonQuery

                trans_cmd = "COMMIT TRANSACTION"
                oleCmd = New OleDbCommand(trans_cmd, oleConnection1)
                oleCmd.ExecuteNonQuery()
                result = True
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                ' Undoes the delete on any error, so no partial delete remains.
                trans_cmd = "ROLLBACK TRANSACTION"
                oleCmd = New OleDbCommand(trans_cmd, oleConnection1)
                oleCmd.ExecuteNonQuery()
            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MsgTitle)
        Finally
            If oleConnection1.State <> ConnectionState.Closed Then oleConnection1.Close()
        End Try
        ' The count is shown only after a committed delete; any failure shows the generic failure
        ' message.
        If result Then
            MsgBox(resStr.GetString("strDelete") & "  " & rowsAffected & "  " & resStr.GetString("strUnit") & "." _
                , MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, resStr.GetString("strOperateSuccess"))
        Else
            MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, MsgTitle)
        End If


    End Sub


    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ctrl+F or F3 opens the find dialog for the focused list or combo box, falling back to the
    ''' optional user list.
    ''' </summary>
    Private Sub dfrmPatrolTaskUpdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, lstOptionalUsers.KeyDown, lstSelectedUsers.KeyDown, cbof_Group.KeyDown
        Try
            ' The comparison binds tighter than And, so this reads as Control held And the key
            ' being F.
            If (e.Control And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3 Then       '查找
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    ' An already visible dialog is left as it is, so only one find dialog is
                    ' shown.
                    If dfrmFind1.Visible = True Then
                        Exit Sub
                    End If
                End If
                If TypeOf Me.ActiveControl Is ListBox OrElse TypeOf Me.ActiveControl Is ComboBox Then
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
End Class
