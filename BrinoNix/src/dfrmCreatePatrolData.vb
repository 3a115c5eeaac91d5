' Builds per-day patrol records for a chosen date range and for one group or one person, then
' writes per-person totals. On load, _dataTableLoad fills the group list and the people view, and
' the group handler fills the person list from that view. The create button reads the parameters,
' loads card reads, tasks and route checkpoints, and drops repeated reads. It then empties both
' result tables. For each person and day it inserts either a rest row or one row per checkpoint,
' graded by the earliest read near the planned time. Finally it writes the totals, logs the run
' and closes with OK.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports BrinoNix.WgTools

Public Class dfrmCreatePatrolData : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' People view behind cbof_ConsumerName: item k+1 of the combo is row k of this view (item 0 is
    ''' the "all" entry), which is why the create handler indexes it with SelectedIndex - 1 while
    ''' the group filter is still applied.
    ''' </summary>
    Private WithEvents dvConsumers As DataView
    Private WithEvents dv As DataView
    Private resStr As System.Resources.ResourceManager

    ''' <summary>
    ''' Parallel to cbof_Group items: entry 0 is "" for the "all" item, and later entries hold each
    ''' group's ID in the same order the names were added.
    ''' </summary>
    Dim arrGroupID As New ArrayList
    ''' <summary>
    ''' Parallel to cbof_ConsumerName items: entry 0 is "" for "all", and entry i+1 holds i, the
    ''' row's position in dvConsumers.
    ''' </summary>
    Dim arrConsumerCMIndex As New ArrayList
    Private da As OleDbDataAdapter
    Private daConsumers As OleDbDataAdapter
    Private ds As DataSet
    Private dsConsumers As DataSet
    Private CM As CurrencyManager
    Private CMConsumers As CurrencyManager

    Private dtConsumers As DataTable

    '全局参数们
    Dim tLateTimeout As Integer
    Dim tlateAbsenceTimeout As Integer
    Dim tLateAbsenceDay As Double
    Dim tLeaveTimeout As Integer
    Dim tLeaveAbsenceTimeout As Integer
    Dim tLeaveAbsenceDay As Double
    Dim tOvertimeTimeout As Integer
    Dim tOnduty0, tOffduty0 As Date
    Dim tOnduty1, tOffduty1 As Date
    Dim tOnduty2, tOffduty2 As Date
    ''' <summary>
    ''' Filled from t_a_Attendence by getPatrolParam. The values here are only defaults, used when
    ''' no row with the matching f_No exists.
    ''' </summary>
    Dim tReadCardTimes As Integer = 2
    ''' <summary>
    ''' Seconds, not minutes: a card read this close to the previous kept read of the same person is
    ''' discarded before the grading pass. It is overwritten by f_No 16.
    ''' </summary>
    Dim tTwoReadMintime As Integer = 60
    ''' <summary>
    ''' Minutes on each side of a planned checkpoint time in which a read counts at all. With 30 and
    ''' a plan of 08:00, only reads from 07:30 to 08:30 are looked at, and anything else leaves the
    ''' checkpoint absent. Loaded from system parameter 27.
    ''' </summary>
    Dim tNotPatrolTimeout As Short = 30
    ''' <summary>
    ''' Minutes of tolerance for an on-time visit. With 10 and a plan of 08:00, a read at 07:45 is
    ''' early, 08:05 is normal and 08:20 is late. Loaded from system parameter 28.
    ''' </summary>
    Dim tOnTimePatrolTimeout As Integer = 10

    ''' <summary>
    ''' Progress window. It is Nothing whenever none is shown; _displayProc creates it and _HideProc
    ''' closes it and resets it.
    ''' </summary>
    Dim dfrmProc As dfrmProcess

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        dtpEndDate.Enabled = True
        ' The end date defaults to today and the start date to the first day of the current month.
        ' The start date is set through Text, so the picker must parse that yyyy-MM-01 string.
        dtpEndDate.Value = Today
        dtpStartDate.Text = Microsoft.VisualBasic.Format(Today, "yyyy-MM-01")
        ' The resource set is found from the form's Name plus "Str", so renaming the form changes
        ' which localized strings (strALL, strRest and so on) are loaded.
        resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    ''' <summary>
    ''' Loads every person with a display name "number- name" into dsConsumers and dvConsumers, then
    ''' fills cbof_Group with the "all" item followed by every group sorted by name.
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim dbConnection As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        dsConsumers = New DataSet("Users")
        Dim saSelectCmd As OleDbCommand
        Dim sql As String
        ' Only the syntax for turning the number into text differs between SQL Server and Access;
        ' both produce the same f_UserFullName column.
        If wgTools.isSqlServer Then
            sql = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName]  FROM [v_b_ConsumerIDCard]"
        Else
            sql = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName]  FROM [v_b_ConsumerIDCard]"
        End If
        saSelectCmd = New OleDbCommand(sql, dbConnection)
        daConsumers = New OleDbDataAdapter(saSelectCmd)
        Try
            dsConsumers.Clear()
            daConsumers.Fill(dsConsumers, "Consumers")
            dtConsumers = dsConsumers.Tables("Consumers")
            dvConsumers = New DataView(dtConsumers)
            dvConsumers.RowFilter = ""

            Try
                Dim pk(0) As DataColumn
                ' Making the full name the key fails if two people share the same number and name.
                ' The failure is only logged, and the table stays loaded without a key.
                pk(0) = dtConsumers.Columns("f_UserFullName")
                dtConsumers.PrimaryKey = pk
                dtConsumers.AcceptChanges()
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        Catch ee As Exception
            wgDebugWrite(ee.ToString, EventLogEntryType.Error)
        Finally

        End Try

        Try
            Dim cmdGetGroup As OleDbCommand = New OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", dbConnection)
            Dim DR As OleDb.OleDbDataReader
            Try
                dbConnection.Open()
                DR = cmdGetGroup.ExecuteReader()

                Dim strGroupName As String
                Dim strOptID As String
                ' The "all" entry must be item 0, because cbof_Group_SelectedIndexChanged treats
                ' index 0 as "no group filter".
                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")
                While DR.Read
                    ' Columns are taken by position: column 0 is used as the ID and column 1 as
                    ' the name, so the column order of t_b_Group matters here.
                    strGroupName = WgTools.SetObjToStr(DR.Item(1))
                    strOptID = WgTools.SetObjToStr(DR.Item(0))
                    cbof_Group.Items.Add(strGroupName)
                    arrGroupID.Add(strOptID)
                End While
            Catch Excp As Exception
                wgDebugWrite(Excp.ToString, EventLogEntryType.Error)
            Finally
                ' Closing the connection in Finally also ends the reader, and the group list stays
                ' as far as it got if reading failed part-way.
                dbConnection.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Public Sub getPatrolParam()
        ' Both values come from system parameters 28 and 27. A value that cannot be converted
        ' throws before the table below is read, and the error is only logged.
        tOnTimePatrolTimeout = CInt(getSystemParam(28, "")) '指定上下班允许打卡的时间段
        tNotPatrolTimeout = CShort(getSystemParam(27, "")) '指定上下班允许打卡的时间段

        Dim dbConnection As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDb.OleDbCommand
        Dim DR As OleDb.OleDbDataReader
        Dim strSQL As String = "SELECT * FROM t_a_Attendence"
        Try
            If dbConnection.State <> ConnectionState.Open Then dbConnection.Open()
            cmd = New OleDb.OleDbCommand(strSQL, dbConnection)
            DR = cmd.ExecuteReader
            ' Each row's f_No picks which field its f_Value goes into. Numbers not listed, such as
            ' 15 or anything above 16, are ignored. With Option Strict Off, each assignment
            ' converts f_Value implicitly to the field's type. A failed conversion jumps to the
            ' Catch, so later rows are left unread and keep their earlier values.
            While DR.Read()
                Dim fNo As Object = DR("f_No")
                If fNo = 1 Then
                    tLateTimeout = DR("f_Value")
                ElseIf fNo = 2 Then
                    tlateAbsenceTimeout = DR("f_Value")
                ElseIf fNo = 3 Then
                    tLateAbsenceDay = DR("f_Value")
                ElseIf fNo = 4 Then
                    tLeaveTimeout = DR("f_Value")
                ElseIf fNo = 5 Then
                    tLeaveAbsenceTimeout = DR("f_Value")
                ElseIf fNo = 6 Then
                    tLeaveAbsenceDay = DR("f_Value")
                ElseIf fNo = 7 Then
                    tOvertimeTimeout = DR("f_Value")
                ElseIf fNo = 8 Then
                    tOnduty0 = DR("f_Value")
                ElseIf fNo = 9 Then
                    tOffduty0 = DR("f_Value")
                ElseIf fNo = 10 Then
                    tOnduty1 = DR("f_Value")
                ElseIf fNo = 11 Then
                    tOffduty1 = DR("f_Value")
                ElseIf fNo = 12 Then
                    tOnduty2 = DR("f_Value")
                ElseIf fNo = 13 Then
                    tOffduty2 = DR("f_Value")
                ElseIf fNo = 14 Then
                    tReadCardTimes = DR("f_Value")
                ElseIf fNo = 16 Then
                    tTwoReadMintime = DR("f_Value")
                End If
            End While
            DR.Close()
        Catch Exp As Exception
            wgDebugWrite(Exp.ToString, EventLogEntryType.Error)
        Finally
            If dbConnection.State <> ConnectionState.Closed Then dbConnection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of t_d_Patrol_Data, not only those of the chosen range or person. Errors
    ''' are logged and swallowed, so the caller goes on even if nothing was deleted.
    ''' </summary>
    Public Sub _clearPatrolData()
        Dim dbConnection As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDb.OleDbCommand
        Dim strSQL As String = "delete from t_d_Patrol_Data"
        Try
            If dbConnection.State <> ConnectionState.Open Then dbConnection.Open()
            cmd = New OleDb.OleDbCommand(strSQL, dbConnection)
            cmd.ExecuteNonQuery()
        Catch Exp As Exception
            wgDebugWrite(Exp.ToString, EventLogEntryType.Error)
        Finally
            If dbConnection.State <> ConnectionState.Closed Then dbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same as _clearPatrolData, but for the statistic table.
    ''' </summary>
    Public Sub _clearPatrolStatistic()
        Dim dbConnection As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDb.OleDbCommand
        Dim strSQL As String = "delete from t_d_Patrol_Statistic"
        Try
            If dbConnection.State <> ConnectionState.Open Then dbConnection.Open()
            cmd = New OleDb.OleDbCommand(strSQL, dbConnection)
            cmd.ExecuteNonQuery()
        Catch Exp As Exception
            wgDebugWrite(Exp.ToString, EventLogEntryType.Error)
        Finally
            If dbConnection.State <> ConnectionState.Closed Then dbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Progress bar maximum. It must be set to the number of people before _displayProc runs,
    ''' because the bar's Maximum is fixed only when the window is created.
    ''' </summary>
    Private recNum As Integer
    ''' <summary>
    ''' Creates and shows the progress window only if none exists, so repeated calls keep the first
    ''' window and its maximum.
    ''' </summary>
    Private Sub _displayProc()
        If dfrmProc Is Nothing Then
            Dim frm As New dfrmProcess
            frm.ProgressBar1.Maximum = recNum
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.SizeGripStyle = SizeGripStyle.Hide
            frm.ControlBox = False
            frm.FormBorderStyle = FormBorderStyle.FixedToolWindow
            frm.TopLevel = True
            frm.Show()
            dfrmProc = frm
        End If
    End Sub
    ''' <summary>
    ''' Does nothing when no window is shown, so it can be called at the end of the create handler,
    ''' again in its cleanup, and once more from the Closed handler.
    ''' </summary>
    Private Sub _HideProc()
        If Not dfrmProc Is Nothing Then
            dfrmProc.Hide()
            dfrmProc.Close()
            dfrmProc = Nothing
        End If
    End Sub
    Private Sub cmdCreatePatrolData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateAttendenceData.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim strFilter As String
        Dim strFilter4Card As String
        Dim strGroupName As String = ""
        Dim blnGroupFilter As Boolean = False
        Try
            getPatrolParam()
            ' The always-true "1>0" lets every later condition be appended with a leading AND,
            ' whichever filters are chosen.
            strFilter = " WHERE 1>0 "
            strFilter4Card = " WHERE 1>0 "
            If cbof_Group.Text <> resStr.GetString("strALL") Then
                strGroupName = cbof_Group.Text
                blnGroupFilter = True
                ' Matches the chosen group exactly, or any group whose name starts with that name
                ' followed by a backslash. The two ? markers are OleDb positional parameters,
                ' bound in this order at 267–270.
                strFilter += " AND (" + _
                "(f_GroupName = ? ) " + _
                "OR " + _
                "(f_GroupName like ?)" + _
                ")"

                strFilter4Card += " AND (" + _
                "(f_GroupName = ? ) " + _
                "OR " + _
                "(f_GroupName like ?)" + _
                ")"

            End If
            If cbof_ConsumerName.Text <> resStr.GetString("strALL") Then
                ' Item 0 is "all", so person item k maps to dvConsumers row k-1. The ID is placed
                ' straight into the SQL text, unlike the group name.
                strFilter &= " AND ([f_ConsumerID]= " & dvConsumers(cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID") & ")  "
                strFilter4Card &= " AND ([f_ConsumerID]= " & dvConsumers(cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID") & ")  "
            End If
            ' The read range runs from the start date at 00:00:00 to the end date at 23:59:59, so
            ' both end days are included in full.
            strFilter += " AND ([f_ReadDate]>= " + WgTools.PrepareStr(Microsoft.VisualBasic.Format(Me.dtpStartDate.Value, "yyyy-MM-dd") + " 00:00:00", True, "yyyy-MM-dd H:mm:ss") + ")"
            strFilter += " AND ([f_ReadDate]<= " + WgTools.PrepareStr(Microsoft.VisualBasic.Format(Me.dtpEndDate.Value, "yyyy-MM-dd") + " 23:59:59", True, "yyyy-MM-dd H:mm:ss") + ")"
            ' Only the people list is restricted to patrol-enabled people; card reads are not
            ' filtered by this flag.
            strFilter4Card += " AND [f_PatrolEnabled] =1"

        Catch Exp As Exception
            wgDebugWrite(Exp.ToString, EventLogEntryType.Error)
            ' Leaves before the form is disabled, so nothing has to be restored on this path.
            Exit Sub
        End Try

        Dim dbConnection As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        ' Blocks input on this form for the whole run. This matters because DoEvents below keeps
        ' pumping messages. It is re-enabled at 551.
        Me.Enabled = False
        Dim da1 As New OleDbDataAdapter("SELECT * FROM v_d_CardRecord4Patrol  " + strFilter, dbConnection) '卡记录，将按照读卡流水排序
        Dim daConsumers As New OleDbDataAdapter("SELECT * FROM v_b_ConsumerIDCard " + strFilter4Card, dbConnection) '员工表，将按照员工编号排序
        ' The "1<0" condition returns no rows and loads only the column layout, so dtData gives
        ' correctly typed rows to fill before each INSERT.
        Dim daData As New OleDbDataAdapter("SELECT * FROM t_d_Patrol_Data WHERE 1<0", dbConnection) '拟创建的汇总表
        Dim daLeave As New OleDbDataAdapter("SELECT * FROM t_d_Leave", dbConnection) '请假记录
        Dim daTaskList As New OleDbDataAdapter("SELECT * FROM v_d_Patrol_TaskList", dbConnection) '任务列表，将按照起始日期反向排序
        Dim daRouteDetail As New OleDbDataAdapter("SELECT * FROM v_b_Patrol_RouteList", dbConnection) '考勤规则
        Dim daStatistic As New OleDbDataAdapter(" SELECT * FROM t_d_Patrol_Statistic ", dbConnection)
        Dim daPatrolData4Statistic As New OleDbDataAdapter(" SELECT * FROM v_d_Patrol_Data4Statistic ", dbConnection)
        ' Parameters are added only when the group conditions exist, so the placeholder count
        ' matches the text.
        If blnGroupFilter Then
            da1.SelectCommand.Parameters.AddWithValue("@GroupName", strGroupName)
            da1.SelectCommand.Parameters.AddWithValue("@GroupLike", strGroupName + "\%")
            daConsumers.SelectCommand.Parameters.AddWithValue("@GroupName", strGroupName)
            daConsumers.SelectCommand.Parameters.AddWithValue("@GroupLike", strGroupName + "\%")
        End If
        Try
            Dim ds As New DataSet("Attendance")
            Dim dt As DataTable
            Dim dv As DataView
            ds.Clear()

            da1.Fill(ds, "CardRecords")
            dt = ds.Tables("CardRecords")
            dv = New DataView(dt)
            dv.RowFilter = ""
            ' With reads in ascending time order, dv(0) in the grading loop is always the earliest
            ' read still matching the filter.
            dv.Sort = " f_ReadDate ASC "
            daConsumers.Fill(ds, "Consumers")
            Dim dtConsumers As DataTable = ds.Tables("Consumers")

            daTaskList.Fill(ds, "TaskList") '加载任务列表
            Dim dvTaskList As New DataView(ds.Tables("TaskList")) '创建任务列表视图
            ' Newest start date first, so once the filter keeps tasks started on or before a day,
            ' row 0 is the task in effect that day.
            dvTaskList.Sort = " f_StartDate DESC "

            daRouteDetail.Fill(ds, "RouteDetail") '加载考勤规则
            Dim dvRouteDetail As New DataView(ds.Tables("RouteDetail")) '创建考勤规则视图
            ' Checkpoints come out per route in f_Sn order, which sets the order in which
            ' intervals add up at 410.
            dvRouteDetail.Sort = " f_RouteID ASC, f_Sn  ASC "

            daData.Fill(ds, "PatrolData")
            Dim dtData As DataTable = ds.Tables("PatrolData")
            getPatrolParam()
            ' Drops repeated reads per person. Each read is compared with the last kept read; a
            ' read within tTwoReadMintime seconds is deleted, otherwise it becomes the new
            ' reference. With 60 s and reads at 08:00:00, 08:00:40 and 08:01:30, the 40 s read
            ' goes, and 08:01:30 is 90 s after 08:00:00 and stays.
            For i As Integer = 0 To dtConsumers.Rows.Count - 1
                dv.RowFilter = " f_ConsumerID = " & dtConsumers.Rows(i)("f_ConsumerID")
                If dv.Count > 0 Then
                    Dim index As Integer = 0
                    Dim d1 As Date = dv(index)("f_ReadDate")
                    index += 1
                    While dv.Count > 1
                        Dim d2 As Date = dv(index)("f_ReadDate")
                        Dim tsp As TimeSpan = d2.Subtract(d1)
                        If tsp.TotalSeconds <= tTwoReadMintime Then
                            ' Deleting and accepting removes the row from the table and the view,
                            ' so the same index now points at the next read and index is not
                            ' advanced.
                            dv(index).Delete()
                            dv.Table.AcceptChanges()
                        Else
                            d1 = d2
                            index += 1
                        End If
                        ' Stops once the last read has been compared. The Count > 1 condition
                        ' covers a person with a single read.
                        If index = dv.Count Then Exit While
                    End While
                End If
            Next
            ' Both result tables are emptied in full before any row is written, so their contents
            ' reflect only this run.
            _clearPatrolData()
            _clearPatrolStatistic()
            ' 32 slots, reset for each person along with the other running totals.
            Dim TaskStatistic(31) As Double
            Dim dr1 As DataRow
            Dim j1 As Integer
            Dim tNextRecDateTime As Date
            Dim DayBegin As Integer
            Dim DayEnd As Integer
            Dim tTotalEarly As Integer
            Dim tTotalLate As Integer
            Dim tBegin As Date
            Dim tStart As Date
            Dim tEnd As Date
            Dim i1 As Integer
            Dim tTotalOvertime As Double
            Dim tTotalStartOvertimeMinute As Double
            Dim tTotalLeave As Integer
            Dim dr As DataRow
            Dim df_ReadCount As Integer
            Dim iArr As Integer

            recNum = dtConsumers.Rows.Count
            _displayProc()
            For dr1Index As Integer = 0 To dtConsumers.Rows.Count - 1
                ' Reports the 1-based position of the current person to the progress window
                ' through the shared gProcVal.
                gProcVal = dr1Index + 1
                tBegin = Microsoft.VisualBasic.Format(dtpStartDate.Value, "yyyy-MM-dd 00:00:00")
                tEnd = Microsoft.VisualBasic.Format(dtpEndDate.Value, "yyyy-MM-dd 23:59:59")
                ' Day cursor. It starts at midnight of the start date and moves one day per pass
                ' (479) while it is on or before the end date at 23:59:59. So the range from the
                ' 1st to the 3rd gives three passes.
                tNextRecDateTime = Microsoft.VisualBasic.Format(dtpStartDate.Value, "yyyy-MM-dd 00:00:00")
                DayBegin = 0
                DayEnd = 0
                tTotalLate = 0
                tTotalEarly = 0
                tTotalOvertime = 0
                tTotalStartOvertimeMinute = 0
                tTotalLeave = 0
                For iArr = 0 To TaskStatistic.Length - 1
                    TaskStatistic(iArr) = 0
                Next
                While tNextRecDateTime <= Microsoft.VisualBasic.Format(dtpEndDate.Value, "yyyy-MM-dd 23:59:59")
                    '##### 添加非巡更的统计
                    dr = dtData.NewRow

                    dr("f_ConsumerID") = dtConsumers.Rows(dr1Index)("f_ConsumerID")
                    dr("f_PatrolDate") = tNextRecDateTime

                    '##### 检索排班列表，以判定是否排班。如果排班，获取路线ID
                    dvTaskList.RowFilter = "f_ConsumerID= " + WgTools.PrepareStr(dtConsumers.Rows(dr1Index)("f_ConsumerID"), False, "") + " AND f_StartDate <= " + Microsoft.VisualBasic.Format(tNextRecDateTime, "#yyyy-MM-dd 23:59:59#")
                    '##### 检索路线中已经包含的读卡器ID，并按顺序进行排序,
                    If dvTaskList.Count <= 0 OrElse dvTaskList(0)("f_RouteID") = 0 Then
                        '##### 找不到排班，该天将该员工列入公休
                        '排班列表的路线ID 是0，此时表示公休 ，将公休的读卡器参数更新为0
                        dr("f_TaskID") = 0
                        ' A rest row is written when no task has started by this day or the newest
                        ' task's route is 0. Its task ID and reader ID are both 0.
                        dr("f_EventDesc") = resStr.GetString("strRest")
                        dr("f_ReaderID") = 0

                        ' Rows are written by direct INSERT, not through daData; dr only holds the
                        ' values for the SQL text. For a rest day the plan and real times are left
                        ' unset.
                        Dim tSQL As String = ""
                        tSQL = " INSERT INTO t_d_Patrol_Data "
                        tSQL += " ([f_ConsumerID], [f_PatrolDate],[f_TaskID],[f_ReaderID],"
                        tSQL += "[f_PlanPatrolTime],[f_RealPatrolTime], [f_EventDesc]"
                        tSQL += " ) "
                        tSQL &= " VALUES ( " & dr("f_ConsumerID")
                        tSQL += " , " + PrepareStr(dr("f_PatrolDate"), True, "yyyy-MM-dd HH:mm:ss")
                        tSQL &= " , " & dr("f_TaskID")
                        tSQL &= " , " & dr("f_ReaderID")
                        tSQL += " , " + PrepareStr(dr("f_PlanPatrolTime"), True, "yyyy-MM-dd HH:mm:ss")
                        tSQL += " , " + PrepareStr(dr("f_RealPatrolTime"), True, "yyyy-MM-dd HH:mm:ss")
                        tSQL += " , " + PrepareStr(dr("f_EventDesc"), False, "")
                        tSQL += " ) "
                        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(tSQL, dbConnection)
                        ' The connection is opened at the first insert and kept open for the rest
                        ' of the run; it is closed at 535 or in the cleanup at 550.
                        If dbConnection.State = ConnectionState.Closed Then
                            dbConnection.Open()
                        End If
                        cmd.ExecuteNonQuery()

                    Else
                        '##### 找到排班，将排班ID写入任务列表
                        dr("f_TaskID") = dvTaskList(0)("f_TaskID")
                        '##### 检索路线，并按照出勤时间安排的顺序存在“执行列表”中
                        dvRouteDetail.RowFilter = "f_RouteID = " & dvTaskList(0)("f_RouteID")
                        If dvRouteDetail.Count > 0 Then
                            ' The first planned time is this day's date joined with the task's
                            ' start time of day.
                            tStart = Microsoft.VisualBasic.Format(tNextRecDateTime, "yyyy-MM-dd") + " " + Microsoft.VisualBasic.Format(dvTaskList(0)("f_StartTime"), "HH:mm:ss")
                            For j1 = 0 To dvRouteDetail.Count - 1
                                '“执行列表”逐条写入数据库
                                dr1 = dtData.NewRow

                                dr1("f_TaskID") = dr("f_TaskID")
                                ' dr has no event text on this path; the copy is replaced by one
                                ' of the grades set below.
                                dr1("f_EventDesc") = dr("f_EventDesc")
                                dr1("f_ConsumerID") = dr("f_ConsumerID")
                                dr1("f_PatrolDate") = tNextRecDateTime


                                dr1("f_ReaderID") = dvRouteDetail(j1)("f_ReaderID")

                                ' Intervals add up: each checkpoint's planned time is the previous
                                ' one plus its f_Interval minutes. Starting at 20:00 with
                                ' intervals 0, 30 and 45 gives 20:00, 20:30 and 21:15, and times
                                ' may run past midnight.
                                tStart = tStart.AddMinutes(dvRouteDetail(j1)("f_Interval"))
                                dr1("f_PlanPatrolTime") = tStart

                                ' The view is cut to this person and this reader within
                                ' ±tNotPatrolTimeout minutes of the plan. The #...# form is the
                                ' date literal syntax of DataView filters.
                                dv.RowFilter = "f_ConsumerID = " & dr1("f_ConsumerID") & " AND f_ReaderID = " & dr1("f_ReaderID") & " AND f_ReadDate >= " & Microsoft.VisualBasic.Format(tStart.AddMinutes(-tNotPatrolTimeout), "#yyyy-MM-dd HH:mm:ss#") & " AND f_ReadDate <= " & Microsoft.VisualBasic.Format(tStart.AddMinutes(tNotPatrolTimeout), "#yyyy-MM-dd HH:mm:ss#")
                                If dv.Count > 0 Then
                                    '##### 排序查询到的结果，以获取最近的记录
                                    Dim blnFirstFind As Boolean = False
                                    ' Fixes the loop count up front, because each pass deletes the
                                    ' read it looked at and the view shrinks.
                                    df_ReadCount = dv.Count
                                    For i1 = 0 To df_ReadCount - 1
                                        ' Takes the earliest remaining read. Early reads are
                                        ' graded and deleted without stopping the loop, so a later
                                        ' read can still give normal or late. If every read is
                                        ' early, the last grade is early. With plan 08:00 and
                                        ' tolerance 10, reads at 07:35 and 08:04 give early, then
                                        ' normal, and the loop stops.
                                        dr1("f_RealPatrolTime") = dv(0)("f_ReadDate")
                                        If tStart.AddMinutes(0 - tOnTimePatrolTimeout) > dr1("f_RealPatrolTime") Then
                                            dr1("f_EventDesc") = resStr.GetString("strEarly")
                                        ElseIf tStart.AddMinutes(tOnTimePatrolTimeout) < dr1("f_RealPatrolTime") Then
                                            dr1("f_EventDesc") = resStr.GetString("strLate")
                                            blnFirstFind = True
                                        Else
                                            dr1("f_EventDesc") = resStr.GetString("strNormal")
                                            blnFirstFind = True
                                        End If
                                        ' Removing each used read from the in-memory table stops
                                        ' the same read from counting for a later checkpoint at
                                        ' the same reader.
                                        dv(0).Delete()
                                        dv.Table.AcceptChanges()
                                        If blnFirstFind Then Exit For
                                    Next
                                Else
                                    ' No read inside the window: f_RealPatrolTime stays unset and
                                    ' the checkpoint is absent.
                                    dr1("f_EventDesc") = resStr.GetString("strAbsence")
                                End If
                                Dim tSQL1 As String = ""
                                tSQL1 = " INSERT INTO t_d_Patrol_Data "
                                tSQL1 += " ([f_ConsumerID], [f_PatrolDate],[f_TaskID],[f_ReaderID],"
                                tSQL1 += "[f_PlanPatrolTime],[f_RealPatrolTime], [f_EventDesc]"
                                tSQL1 += " ) "
                                tSQL1 &= " VALUES ( " & dr1("f_ConsumerID")
                                tSQL1 += " , " + PrepareStr(dr1("f_PatrolDate"), True, "yyyy-MM-dd HH:mm:ss")
                                tSQL1 &= " , " & dr1("f_TaskID")
                                tSQL1 &= " , " & dr1("f_ReaderID")
                                tSQL1 += " , " + PrepareStr(dr1("f_PlanPatrolTime"), True, "yyyy-MM-dd HH:mm:ss")
                                tSQL1 += " , " + PrepareStr(dr1("f_RealPatrolTime"), True, "yyyy-MM-dd HH:mm:ss")
                                tSQL1 += " , " + PrepareStr(dr1("f_EventDesc"), False, "")
                                tSQL1 += " ) "
                                Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(tSQL1, dbConnection)
                                If dbConnection.State = ConnectionState.Closed Then
                                    dbConnection.Open()
                                End If
                                cmd.ExecuteNonQuery()
                            Next
                        Else
                            '路线中没有读卡器，此时表示公休 ，将公休的读卡器参数更新为0
                            dr("f_EventDesc") = resStr.GetString("strRest")
                            ' A route with no checkpoints also counts as rest, but unlike the
                            ' no-task case the row keeps the task's ID.
                            dr("f_ReaderID") = 0
                            Dim tSQL As String = ""
                            tSQL = " INSERT INTO t_d_Patrol_Data "
                            tSQL += " ([f_ConsumerID], [f_PatrolDate],[f_TaskID],[f_ReaderID],"
                            tSQL += "[f_PlanPatrolTime],[f_RealPatrolTime], [f_EventDesc]"
                            tSQL += " ) "
                            tSQL &= " VALUES ( " & dr("f_ConsumerID")
                            tSQL += " , " + PrepareStr(dr("f_PatrolDate"), True, "yyyy-MM-dd HH:mm:ss")
                            tSQL &= " , " & dr("f_TaskID")
                            tSQL &= " , " & dr("f_ReaderID")
                            tSQL += " , " + PrepareStr(dr("f_PlanPatrolTime"), True, "yyyy-MM-dd HH:mm:ss")
                            tSQL += " , " + PrepareStr(dr("f_RealPatrolTime"), True, "yyyy-MM-dd HH:mm:ss")
                            tSQL += " , " + PrepareStr(dr("f_EventDesc"), False, "")
                            tSQL += " ) "
                            Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(tSQL, dbConnection)
                            If dbConnection.State = ConnectionState.Closed Then
                                dbConnection.Open()
                            End If
                            cmd.ExecuteNonQuery()
                        End If
                    End If
                    tNextRecDateTime = tNextRecDateTime.AddDays(1)

                    ' Lets the progress window repaint during the long loop; the disabled form
                    ' ignores clicks in the meantime.
                    System.Windows.Forms.Application.DoEvents()

                End While
            Next
            ' Read only after all inserts, so the per-person counts in v_d_Patrol_Data4Statistic
            ' reflect the rows just written.
            daStatistic.Fill(ds, "statistic")
            daPatrolData4Statistic.Fill(ds, "patroldata4stat")
            Dim dv1 As DataView = New DataView(ds.Tables("patroldata4stat"))
            ' One detached row is reused as a value holder for every person and is never added to
            ' the table. The totals are reset to 0 each time, so an event type with no rows is
            ' written as 0.
            dr = ds.Tables("statistic").NewRow
            dr("f_PatrolDateStart") = Microsoft.VisualBasic.Format(dtpStartDate.Value, "yyyy-MM-dd")
            dr("f_PatrolDateEnd") = Microsoft.VisualBasic.Format(dtpEndDate.Value, "yyyy-MM-dd")
            For i As Integer = 0 To dtConsumers.Rows.Count - 1
                dr("f_ConsumerID") = dtConsumers.Rows(i)("f_ConsumerID")
                dr("f_TotalRest") = 0
                dr("f_TotalNormal") = 0
                dr("f_TotalEarly") = 0
                dr("f_TotalLate") = 0
                dr("f_TotalAbsence") = 0
                dv1.RowFilter = " f_ConsumerID = " & dr("f_ConsumerID")
                For index As Integer = 0 To dv1.Count - 1
                    Dim obj As Object = dv1(index)("f_EventDesc")
                    ' Matching works only because the same resource strings were written as
                    ' f_EventDesc above. Each view row carries one event text and its count in
                    ' f_Times.
                    If obj = resStr.GetString("strRest") Then
                        dr("f_TotalRest") = dv1(index)("f_Times")
                    ElseIf obj = resStr.GetString("strNormal") Then
                        dr("f_TotalNormal") = dv1(index)("f_Times")
                    ElseIf obj = resStr.GetString("strEarly") Then
                        dr("f_TotalEarly") = dv1(index)("f_Times")
                    ElseIf obj = resStr.GetString("strLate") Then
                        dr("f_totalLate") = dv1(index)("f_Times")
                    ElseIf obj = resStr.GetString("strAbsence") Then
                        dr("f_TotalAbsence") = dv1(index)("f_Times")
                    End If
                Next
                ' One statistic row per person in dtConsumers, including people with no patrol
                ' rows, whose totals are all 0.
                Dim tSQL As String = ""
                tSQL = " Insert Into t_d_Patrol_Statistic "
                tSQL += " (f_ConsumerID, f_PatrolDateStart, f_PatrolDateEnd, f_TotalLate "
                tSQL += " , f_TotalEarly, f_TotalAbsence, f_TotalRest, f_TotalNormal "
                tSQL += " ) "
                tSQL &= " Values( " & dr("f_ConsumerID")
                tSQL += " , " + PrepareStr(dr("f_PatrolDateStart"), True, "yyyy-MM-dd")
                tSQL += " , " + PrepareStr(dr("f_PatrolDateEnd"), True, "yyyy-MM-dd")
                tSQL &= " , " & dr("f_TotalLate")
                tSQL &= " , " & dr("f_TotalEarly")
                tSQL &= " , " & dr("f_TotalAbsence")
                tSQL &= " , " & dr("f_TotalRest")
                tSQL &= " , " & dr("f_TotalNormal")
                tSQL += " )"
                Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(tSQL, dbConnection)
                If dbConnection.State = ConnectionState.Closed Then
                    dbConnection.Open()
                End If
                cmd.ExecuteNonQuery()
            Next


            If dbConnection.State = ConnectionState.Open Then
                dbConnection.Close()
            End If
            ' Runs only after every insert succeeded; its own errors are logged and do not stop
            ' the close.
            logCreateReport()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            _HideProc()
            ' The form closes with OK only when everything succeeded. On an exception it stays
            ' open and the error is logged and shown.
            Me.DialogResult = DialogResult.OK
            Me.Close()

        Catch ex As Exception
            ' On failure the rows already inserted stay in the tables; the message is shown and
            ' the form stays open.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        If dbConnection.State <> ConnectionState.Closed Then dbConnection.Close()
        ' Close may already have disposed the form on the success path, and touching Enabled then
        ' is skipped.
        If Not Me.IsDisposed Then Me.Enabled = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        _HideProc()
    End Sub
    ''' <summary>
    ''' Records the run in system parameter 29. f_Value holds the range as "yyyy-MM-dd--yyyy-MM-dd",
    ''' and f_Notes holds a multi-line text with the run time, range, group and person as shown in
    ''' the combos.
    ''' </summary>
    Private Sub logCreateReport()
        Try
            Dim tReportLog As String = resStr.GetString("strCreateLog") + "" + vbTab + _
            "[" + resStr.GetString("strOperateDate") + CStr(Now()) + "]"
            tReportLog += vbCrLf + _
            "       " + resStr.GetString("strFrom") + Microsoft.VisualBasic.Format(Me.dtpStartDate.Value, "yyyy-MM-dd") + _
             resStr.GetString("strTo") + Microsoft.VisualBasic.Format(Me.dtpEndDate.Value, "yyyy-MM-dd")
            tReportLog += vbCrLf + _
            "       " + resStr.GetString("strDepartment") + Me.cbof_Group.Text + vbTab + vbTab + "        " + resStr.GetString("strUser") + " " + Me.cbof_ConsumerName.Text
            Dim reportPeriod As String = Microsoft.VisualBasic.Format(Me.dtpStartDate.Value, "yyyy-MM-dd") + "--" + Microsoft.VisualBasic.Format(Me.dtpEndDate.Value, "yyyy-MM-dd")
            Dim strSQL As String = "UPDATE t_a_SystemParam "
            strSQL += " SET [f_Value]=" + PrepareStr(reportPeriod, False, "")
            strSQL += " , [f_Notes] = " + PrepareStr(tReportLog, False, "")
            strSQL += " WHERE [f_NO]= 29 "
            runSql(strSQL)
        Catch ex As Exception
            wgDebugWrite(ex.Message, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub dfrmCreatePatrolData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' KeyPreview lets the form's KeyDown handler see Ctrl+F and F3 whichever control has
            ' focus.
            KeyPreview = True
            _dataTableLoad()

            ' Setting index 0 raises cbof_Group_SelectedIndexChanged, which fills
            ' cbof_ConsumerName. So the people list must be loaded first, and the person index can
            ' be set only afterwards.
            cbof_Group.SelectedIndex = 0
            cbof_ConsumerName.SelectedIndex = 0
        Catch ee As Exception
            wgDebugWrite(ee.ToString, EventLogEntryType.Error)
        End Try
        replaceStr4Control(Me, True)
    End Sub

    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Try
            ' Index 0 is the "all" item placed first by _dataTableLoad.
            If cbof_Group.SelectedIndex = 0 Then
                dvConsumers.RowFilter = ""
            Else
                ' Single quotes are doubled for the filter syntax. The second clause picks up
                ' subgroups whose names start with the group name and a backslash, the same rule
                ' the create handler uses in SQL.
                dvConsumers.RowFilter = " (f_GroupName = '" + cbof_Group.Text.Replace("'", "''") + "' ) OR (f_GroupName like '" + cbof_Group.Text.Replace("'", "''") + "\%')"
            End If
            cbof_ConsumerName.Items.Clear()
            arrConsumerCMIndex.Clear()
            cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))
            arrConsumerCMIndex.Add("")
            ' Rebuilds the person items and the index list in view order, keeping the k+1 ↔ row k
            ' mapping that the create handler relies on.
            For i As Integer = 0 To dvConsumers.Count - 1
                cbof_ConsumerName.Items.Add(dvConsumers(i)("f_UserFullName"))
                arrConsumerCMIndex.Add(i)
            Next
            cbof_ConsumerName.SelectedIndex = 0
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub dfrmCreatePatrolData_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Removes a progress window left open if the form closes while it is shown.
        _HideProc()
    End Sub

    ''' <summary>
    ''' One find window is created with the form and reused for each request.
    ''' </summary>
    Private dfrmFind1 As New dfrmFind
    Private Sub dfrmCreatePatrolData_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cbof_Group.KeyDown, cbof_ConsumerName.KeyDown
        Try
            ' Ctrl+F or F3 opens the find window on the focused list or combo, or on the person
            ' combo otherwise. With KeyPreview both the form and a combo handler can fire for one
            ' key press. The Visible check makes the second call do nothing.
            If (e.Control And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                ElseIf dfrmFind1.Visible Then
                    Exit Sub
                End If
                If TypeOf Me.ActiveControl Is ListBox OrElse TypeOf Me.ActiveControl Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(cbof_ConsumerName)
                    dfrmFind1.Show()
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cbof_ConsumerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.Leave
        checkUserValid(cbof_ConsumerName)
    End Sub

End Class
