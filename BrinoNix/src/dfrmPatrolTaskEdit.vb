' Loads a patrol task by its ID and lets the user change its route, patrol user, start date and
' start time. On load, _dataTableLoad fills a DataSet with routes, patrol-enabled users and the
' one task row. It binds the two combo boxes to DataViews and preselects the task's current
' values. The OK button reads the chosen rows back from those same views by combo index and writes
' an UPDATE for the task. Ctrl+F or F3 opens a shared find dialog on the active list or combo box.
' _dataTableLoad2 builds a similar users table, plus an empty selected-users table with the same
' columns.
Imports Microsoft.Win32
Imports System.Reflection
Imports System.Data.OleDb
Public Class dfrmPatrolTaskEdit

    ''' <summary>
    ''' The caller must set this before the form loads, because the Load handler closes the form
    ''' while it is still negative (the default of -1 does that).
    ''' </summary>
    Public taskId As Integer = -1
    Private resStr As System.Resources.ResourceManager
    Private dtOptionalDoors As DataTable
    Private dtSelectedDoors As DataTable
    Private arrGroupID As New ArrayList
    Private dtOptionalUsers, dtSelectedUsers As DataTable
    Private dvOptionalUsers, dvSelectedUsers As DataView
    Private dsSelectedUser As DataSet
    Dim daOptionalUser, daSelectedUser As OleDbDataAdapter
    Dim daRoute As OleDbDataAdapter
    Private dtRoute As DataTable
    Private dvRoute As DataView
    Private usersNum As Integer
    Private ds As DataSet
    Dim dvPatrolUser As DataView
    Dim dvTask As DataView
    ''' <summary>
    ''' Created up front and reused; the KeyDown handler only makes a new one if this is set to
    ''' Nothing.
    ''' </summary>
    Dim dfrmFind1 As New dfrmFind

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The resource set's name is built from the form's Name, so it is created after
        ' InitializeComponent, and lookups such as "strRest" ignore case.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    Private Sub _dataTableLoad()
        'Oledb.connection
        Dim cn As New OleDbConnection(g_cnStrAcc)
        ds = New DataSet("Patrol")
        Dim cmPatrolUsers As OleDbCommand
        Dim cmd As String
        ' The task ID is joined straight into the SQL, so it must be a real task ID; no matching
        ' row makes the load close the form.
        Dim daTask As New OleDbDataAdapter(New OleDbCommand("SELECT * FROM t_d_Patrol_TaskList WHERE f_TaskID= " & taskId, cn))
        If wgTools.isSqlServer Then
            ' SQL Server and Access need different syntax. The route's full name is its name alone
            ' when f_Description is null, otherwise "name-description".
            daRoute = New OleDbDataAdapter(New OleDbCommand("Select *, CASE WHEN [f_Description] IS NULL THEN f_RouteName ELSE f_RouteName+ '-' + CONVERT(nvarchar(4000),f_Description)  END as f_RouteFullName from t_b_Patrol_RouteList", cn))
            cmd = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName]  FROM [v_b_ConsumerIDCard]  WHERE ((v_b_ConsumerIDCard.f_PatrolEnabled)=1)"
        Else
            daRoute = New OleDbDataAdapter(New OleDbCommand("Select *, iif(isnull(f_Description), f_RouteName, f_RouteName+ '-' + f_Description) as f_RouteFullName from t_b_Patrol_RouteList", cn))
            cmd = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName]  FROM [v_b_ConsumerIDCard]  WHERE ((v_b_ConsumerIDCard.f_PatrolEnabled)=1)"
        End If
        '属性未设置的暂时全部显示

        cmPatrolUsers = New Data.OleDb.OleDbCommand(cmd, cn)
        Dim daPatrolUsers As New OleDbDataAdapter(cmPatrolUsers)
        Try
            ds.Clear()

            ' 填充cboRoute
            daRoute.Fill(ds, "Route")
            ' Copied so the extra row added next goes into the combo's own table and not into ds.
            dtRoute = ds.Tables("Route").Copy()
            Dim newRow As DataRow = dtRoute.NewRow()
            ' A row with route ID 0 is added, labelled with the "strRest" resource text. The sort
            ' by f_RouteID places it ahead of any positive route ID.
            newRow("f_RouteID") = 0
            newRow("f_RouteName") = resStr.GetString("strRest")
            newRow("f_Description") = ""
            newRow("f_RouteFullName") = resStr.GetString("strRest")
            dtRoute.Rows.Add(newRow)
            dvRoute = New DataView(dtRoute)
            dvRoute.Sort = "f_RouteID"
            ' Marks the added row as unchanged, so it is not a pending insert.
            dtRoute.AcceptChanges()
            Me.cboRoute.DisplayMember = "f_RouteFullName"
            Me.cboRoute.DataSource = dvRoute
            '加载巡更
            daPatrolUsers.Fill(ds, "PatrolUsers")
            dvPatrolUser = New DataView(ds.Tables("PatrolUsers"))
            '----------------------------------
            Me.cboPatrolUsers.DisplayMember = "f_UserFullName"
            Me.cboPatrolUsers.DataSource = dvPatrolUser
            ''任务时间 等内容


            daTask.Fill(ds, "task")
            dvTask = New DataView(ds.Tables("task"))
            If dvTask.Count > 0 Then
                Dim i As Integer
                For i = 0 To dvRoute.Count - 1
                    ' The route is matched by ID, then selected by its position in the list.
                    If dvRoute.Item(i).Item("f_RouteID") = dvTask.Item(0).Item("f_RouteID") Then
                        Me.cboRoute.SelectedIndex = i
                        Exit For
                    End If
                Next
                For i = 0 To dvPatrolUser.Count - 1
                    If dvPatrolUser.Item(i).Item("f_ConsumerID") = dvTask.Item(0).Item("f_ConsumerID") Then
                        ' The user is chosen by setting the combo text to the matching full name,
                        ' which selects the first item with that exact display text.
                        Me.cboPatrolUsers.Text = dvPatrolUser.Item(i).Item("f_UserFullName")
                        Exit For
                    End If
                Next

                Me.dateBeginHMS1.Value = dvTask.Item(0).Item("f_StartTime")
                Me.dateBeginMD1.Value = dvTask.Item(0).Item("f_StartDate")
            Else
                ' No row for taskId means there is nothing to edit, so the form closes.
                Me.Close()
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            ' Any load failure is logged and the form closes, so it never shows half-filled
            ' combos.
            Me.Close()
        Finally

        End Try
    End Sub
    Private Sub _dataTableLoad2()
        'Oledb.connection
        Dim cn As New OleDbConnection(g_cnStrAcc)
        ds = New DataSet("Users-Doors")
        dsSelectedUser = New DataSet("SelectedUsers")
        Dim cm As OleDbCommand
        Dim cmd As String
        If wgTools.isSqlServer Then
            ' Unlike _dataTableLoad, this SQL Server query joins f_Description without converting
            ' it to nvarchar.
            daRoute = New OleDbDataAdapter(New OleDbCommand("Select *, CASE WHEN f_Description IS NULL THEN f_RouteName ELSE f_RouteName+ '-' + f_Description END as f_RouteFullName from t_b_Patrol_RouteList", cn))
            cmd = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName]  FROM [v_b_ConsumerIDCard]  WHERE ((v_b_ConsumerIDCard.f_PatrolEnabled)=1)"
        Else
            daRoute = New OleDbDataAdapter(New OleDbCommand("Select *, iif(isnull(f_Description), f_RouteName, f_RouteName+ '-' + f_Description) as f_RouteFullName from t_b_Patrol_RouteList", cn))
            cmd = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName]  FROM [v_b_ConsumerIDCard]  WHERE ((v_b_ConsumerIDCard.f_PatrolEnabled)=1)"
        End If
        '属性未设置的暂时全部显示

        cm = New Data.OleDb.OleDbCommand(cmd, cn)
        daOptionalUser = New OleDbDataAdapter(cm)
        If wgTools.isSqlServer Then
            ' The WHERE (1<0) filter returns no rows. The fill therefore gives an empty
            ' "SelectedUsers" table with the same columns as the optional users.
            cmd = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName]   FROM [v_b_ConsumerIDCard]  WHERE (1<0)"
        Else
            cmd = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName]   FROM [v_b_ConsumerIDCard]  WHERE (1<0)"
        End If

        cm = New Data.OleDb.OleDbCommand(cmd, cn)
        daSelectedUser = New OleDbDataAdapter(cm)
        Try
            ds.Clear()
            dsSelectedUser.Clear()

            ' 填充cboRoute
            daRoute.Fill(ds, "Route")
            dtRoute = ds.Tables("Route").Copy()
            Dim newRow As DataRow = dtRoute.NewRow()
            newRow("f_RouteID") = 0
            newRow("f_RouteName") = resStr.GetString("strRest")
            newRow("f_Description") = ""
            newRow("f_RouteFullName") = resStr.GetString("strRest")
            dtRoute.Rows.Add(newRow)
            dvRoute = New DataView(dtRoute)
            dvRoute.Sort = "f_RouteID"
            dtRoute.AcceptChanges()
            Me.cboRoute.DisplayMember = "f_RouteFullName"
            Me.cboRoute.DataSource = dvRoute

            daOptionalUser.Fill(ds, "OptionalUsers")
            daSelectedUser.Fill(ds, "SelectedUsers")
            dtOptionalUsers = ds.Tables("OptionalUsers")
            ' Holds the count of patrol-enabled users as loaded, before any later changes to the
            ' table.
            usersNum = dtOptionalUsers.Rows.Count
            dtSelectedUsers = ds.Tables("SelectedUsers")
            dvOptionalUsers = New DataView(dtOptionalUsers)

            ''------------------OptionalUsers   -----------------
            Me.cboPatrolUsers.DisplayMember = "f_UserFullName"
            Me.cboPatrolUsers.DataSource = dvOptionalUsers
            dvOptionalUsers.RowFilter = ""
            dvOptionalUsers.Sort = "f_ConsumerNO ASC"

            ''test primary column
            Try
                Dim keys(1) As DataColumn
                keys(0) = dtOptionalUsers.Columns("f_UserFullName")
                ' Makes the full-name text the table key. A failure here is only logged and the
                ' load goes on.
                dtOptionalUsers.PrimaryKey = keys
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            dtSelectedUsers.AcceptChanges()
            dtOptionalUsers.AcceptChanges()

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    Private Sub dfrmPatrolTaskEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's KeyDown handler see Ctrl+F and F3 before the focused control
        ' does.
        Me.KeyPreview = True
        Me.ControlBox = False
        If taskId < 0 Then
            Me.Close()
            Exit Sub
        End If
        ' Loading happens only after the taskId check above, so _dataTableLoad never runs for the
        ' -1 default.
        _dataTableLoad()
        Cursor.Current = Cursors.Default

        ' Runs after the data load, once the controls are filled.
        replaceStr4Control(Me, True)
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Both combos need a selection, because the values are read from the views at their
        ' selected indexes.
        If cboRoute.SelectedIndex < 0 OrElse cboPatrolUsers.SelectedIndex < 0 Then Exit Sub
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Dim cmd As String = " UPDATE t_d_Patrol_TaskList "
        cmd &= " SET f_RouteID =" & dvRoute.Item(cboRoute.SelectedIndex).Item("f_RouteID")
        ' This relies on cboPatrolUsers still being bound to dvPatrolUser in the same order, so
        ' the selected index maps to the right consumer row.
        cmd &= " ,f_ConsumerID=" & dvPatrolUser.Item(cboPatrolUsers.SelectedIndex).Item("f_ConsumerID")
        ' Dates are written as yyyy-MM-dd and times as HH:mm:ss through PrepareStr. Date and time
        ' come from two separate pickers.
        cmd += " ,f_StartDate= " + wgTools.PrepareStr(Me.dateBeginMD1.Value, True, "yyyy-MM-dd")
        cmd += " ,f_StartTime= " + wgTools.PrepareStr(Me.dateBeginHMS1.Value, True, "HH:mm:ss")
        cmd += " WHERE f_TaskID = " & taskId
        Dim cmini As New OleDbCommand(cmd, cn)

        Try
            cn.Open()
            cmini.ExecuteNonQuery()
            ' The form closes only after the update succeeds. On an error it stays open and the
            ' error is logged.
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' The connection is closed whether or not the update succeeded.
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try
    End Sub

    Private Sub dfrmPatrolTaskEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPatrolUsers.KeyDown, cboRoute.KeyDown, MyBase.KeyDown
        Try
            ' With KeyPreview on, this handler can run for the form and again for a combo on one
            ' key press. The Visible check below stops the second call from acting twice.
            If (e.Control And e.KeyCode = Keys.F) Or e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    If dfrmFind1.Visible = True Then
                        Exit Sub
                    End If
                End If
                ' The dialog searches the focused list or combo box. Otherwise it falls back to
                ' the patrol user combo.
                If TypeOf (Me.ActiveControl) Is System.Windows.Forms.ListBox OrElse TypeOf (Me.ActiveControl) Is System.Windows.Forms.ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(cboPatrolUsers)
                    dfrmFind1.Show()
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
End Class
