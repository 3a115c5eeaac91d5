' Builds shift attendance data for one group, one user, all users or a given ID list over a date
' range, with loading and the work kept off the UI thread. On load, a background thread reads the
' attendance-enabled users, then hands control to the UI thread to fill the group list; changing
' the group refilters the user DataView and rebuilds the user combobox. OK copies the control
' values into fields and runs startDeal on a worker thread. For each user whose shift flag is 1,
' startDeal runs comShift's schedule, report and statistic pipeline, then passes the dates and
' selection to comCreateAttendenceData.startCreate. The progress and completion events of that
' object are sent back to the UI thread with BeginInvoke, and Cancel sets the stop flags on both
' workers.
Option Strict Off

Imports ADODB
Imports System.Data.OleDb
Imports System.Threading
Imports System.Globalization

''' <summary>
''' The DialogResult is OK after a successful creation, Abort when Cancel is pressed during a run,
''' and Cancel otherwise.
''' </summary>
Public Class dfrmShiftAttReportCreate
    Inherits System.Windows.Forms.Form


    ' 公共变量定义
    Public groupSelected As String = "" '组名，如果不为空则只创建选中的组
    ''' <summary>
    ''' Applied as the consumer combobox text after the groups load, so it has to match an
    ''' f_UserFullName item of the form "number- name".
    ''' </summary>
    Public userSelected As String = "" '用户名，如果不为空则即显示此用户
    ''' <summary>
    ''' Put as-is inside an IN (...) RowFilter in startDeal and takes precedence over the combobox
    ''' choice; for example "3,7" gives f_ConsumerID IN (3,7).
    ''' </summary>
    Public consumerIDSelected As String = "" '用户ID列表，可能是多个用户，用逗号隔开
    ''' <summary>
    ''' When True, startSlow_Invoker clicks OK itself after loading, so the run starts with no user
    ''' action.
    ''' </summary>
    Public runCreate As Boolean = False '是否运行创建数据过程

    Private comShiftWork As comShift
    ''' <summary>
    ''' Second stage; startDeal sets its dates and selection and calls startCreate, and the
    ''' constructor wires its CreateComplete and DealingNum events to handlers.
    ''' </summary>
    Private WithEvents comCreateData As comCreateAttendenceData '生成总的考勤数据

    Private resStr As System.Resources.ResourceManager


    Private dsSelectedUser As DataSet '只包含选择的用户信息的dataset
    ''' <summary>
    ''' Kept parallel to cbof_Group items; index 0 holds "" for the ALL entry, which the group
    ''' change handler tests to clear the filter.
    ''' </summary>
    Private arrGroupID As New ArrayList
    ''' <summary>
    ''' Combobox index n maps to dvConsumers row n-1 because item 0 is ALL; startDeal relies on this
    ''' offset.
    ''' </summary>
    Private arrConsumerCMIndex As New ArrayList '非ALL时，从1开始，即20001例时，其对应的Index是1
    Private arrShiftID As New ArrayList
    Private arrSelectedShiftID As New ArrayList

    Private da As OleDbDataAdapter
    Private daConsumers As OleDbDataAdapter '必须定义所使用的数据库,如果不定义将会使用Default的Access数据库
    Private ds, dsConsumers As DataSet '定义数据集
    Private dsShift As DataSet '保存取得的班次信息的列表
    Private dtOptionalShift As DataTable
    Private CM As CurrencyManager
    Private CMConsumers As CurrencyManager
    Private dtConsumers As DataTable
    Private WithEvents dv As DataView
    ''' <summary>
    ''' Shared by the group filter on the UI thread and by startDeal on the worker; row indexes
    ''' captured at click time refer to the filter in force at that moment.
    ''' </summary>
    Private WithEvents dvConsumers As DataView
    Private bStarting As Boolean = True

    Private dfrmProc As dfrmProcess

    ''' <summary>
    ''' Set by startDeal for the second stage and used by _displayProc as the progress window
    ''' maximum.
    ''' </summary>
    Private recNum As Integer '需要处理的记录的总数

    ''' <summary>
    ''' Progress reached in the first stage; DealingNumHandler_Realize adds the second stage count
    ''' to it so the bar continues rather than restarting at zero.
    ''' </summary>
    Private shiftConsumerNum As Long '正在处理的人员的数量

    Private startSlowThread As Thread
    Private startDealThread As Thread

    '用以传递变量到线程的参数
    Private cbof_ConsumerName_Text As String
    Private cbof_ConsumerName_SelectedIndex As Long
    Private dtpStartDate_Value As DateTime
    Private dtpEndDate_Value As DateTime
    Private cbof_Group_Text As String
    Private cbof_ConsumerName_Items_Count As Long

    ''' <summary>
    ''' Set when OK is clicked; Timer1_Tick shows the time elapsed since then.
    ''' </summary>
    Private startTime As Date
    Private curTime As Date

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' The resource set name is the namespace, the form name and "Str"; IgnoreCase lets key
        ' lookups succeed regardless of letter case.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
        ' Weekday labels stay blank until a date picker raises ValueChanged.
        lblEndWeekday.Text = ""
        lblStartWeekday.Text = ""

        comCreateData = New comCreateAttendenceData
        comShiftWork = New comShift
        Try
            ' System parameters 45 and 46 override the creator's defaults only when not empty; 46
            ' must be numeric, and any positive value turns bEarliestAsOnDuty on ("1" gives True,
            ' "0" or "-2" gives False). Any failure is logged and the defaults stay.
            If getSystemParam(45, "") <> "" Then
                comCreateData.strAllowOndutyTime = getSystemParam(45, "")
            End If
            If getSystemParam(46, "") <> "" AndAlso IsNumeric(getSystemParam(46, "")) Then
                comCreateData.bEarliestAsOnDuty = IIf(CDbl(getSystemParam(46, "")) > 0, True, False)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        ' Both handlers only post work to the UI thread with BeginInvoke, so the creator may raise
        ' them from any thread.
        AddHandler comCreateData.CreateComplete, AddressOf CreateCompleteHandler
        AddHandler comCreateData.DealingNum, AddressOf DealingNumHandleHandler
    End Sub

    ''' <summary>
    ''' Creates at most one progress window with recNum as its maximum; it does nothing while one is
    ''' already open.
    ''' </summary>
    Private Sub _displayProc()

        If dfrmProc Is Nothing Then
            Dim frmProc As New dfrmProcess
            frmProc.ProgressBar1.Maximum = recNum
            frmProc.StartPosition = FormStartPosition.CenterScreen
            frmProc.SizeGripStyle = SizeGripStyle.Hide
            frmProc.ControlBox = False
            frmProc.FormBorderStyle = FormBorderStyle.FixedToolWindow
            frmProc.TopLevel = True
            frmProc.Show()
            dfrmProc = frmProc
        End If

    End Sub

    ''' <summary>
    ''' Closes the progress window and clears the reference so that _displayProc can create a new
    ''' one later.
    ''' </summary>
    Private Sub _HideProc()

        If Not dfrmProc Is Nothing Then
            dfrmProc.Hide()
            dfrmProc.Close()
            dfrmProc = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Runs on the background load thread; it fills the Consumers table with attendance-enabled
    ''' users and builds f_UserFullName as number, "- " and name, using CONVERT for SQL Server and
    ''' CStr for Access.
    ''' </summary>
    Private Sub _dataTableLoad()
        '加载记录过程
        '加载用户记录
        Dim cnSrc As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim sqlLine As String
        Dim cmdLoadSrc As OleDbCommand

        dsConsumers = New DataSet("Users")
        '加载用户记录
        '并修复:显示行数限制最大值65536时出错问题
        If wgTools.isSqlServer Then
            sqlLine = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName]  " _
                        & " FROM [v_b_ConsumerIDCard] WHERE f_AttendEnabled = 1 "
        Else
            sqlLine = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName]  " _
                        & " FROM [v_b_ConsumerIDCard] WHERE f_AttendEnabled = 1 "
        End If

        cmdLoadSrc = New OleDbCommand(sqlLine, cnSrc)
        daConsumers = New OleDbDataAdapter(cmdLoadSrc)
        Try
            dsConsumers.Clear()
            ' Fill opens and closes the connection itself because it is passed closed.
            daConsumers.Fill(dsConsumers, "Consumers")
            dtConsumers = dsConsumers.Tables("Consumers")
            dvConsumers = New DataView(dtConsumers)
            dvConsumers.RowFilter = ""
            '设置主键
            Try
                ' Keying on f_UserFullName fails if two users share the same full name; the error
                ' is logged and the table stays without a key.
                Dim pk(0) As DataColumn
                pk(0) = dtConsumers.Columns("f_UserFullName")
                dtConsumers.PrimaryKey = pk
            Catch ee As Exception
                wgDebugWrite(ee.ToString, EventLogEntryType.Error)
            End Try
            dtConsumers.AcceptChanges()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub

    '从数据库中读取分组信息
    '根据用户组的内容设置combobox和用户combobox中的内容
    Private Sub _dataTableGroupLoad()

        ' Fills cbof_Group and arrGroupID in step, so a group's combobox index also indexes its
        ' ID.
        Dim cnSrc As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim sqlLine As String
        Dim strGroupID, strGroupName As String
        Dim cmdLoadSrc As OleDbCommand

        Dim myReader As OleDbDataReader

        Try
            '加载用户组记录
            cmdLoadSrc = New OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cnSrc)
            Try
                cnSrc.Open()
                myReader = cmdLoadSrc.ExecuteReader(CommandBehavior.Default)

                ' ALL goes first with an empty ID so that index 0 means no group filter.
                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")

                While myReader.Read
                    ' Column 1 is read as the name and column 0 as the ID, so the column order of
                    ' t_b_Group matters.
                    strGroupName = wgTools.SetObjToStr(myReader.Item(1))
                    strGroupID = wgTools.SetObjToStr(myReader.Item(0))
                    cbof_Group.Items.Add(strGroupName)
                    arrGroupID.Add(strGroupID)
                End While
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                cnSrc.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        mdlGroupsManager.getGroups(cbof_Group, arrGroupID)
    End Sub


    ''' <summary>
    ''' Entry point of startSlowThread: it loads users off the UI thread, then posts
    ''' startSlow_Invoker to the UI thread for all control work; exceptions here are discarded.
    ''' </summary>
    Public Sub startSlow()
        Dim method As New MethodInvoker(AddressOf startSlow_Invoker)
        Try
            _dataTableLoad()
            Me.BeginInvoke(method)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the UI thread after dvConsumers exists, which the group change handler needs to
    ''' build the user list.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Try
            _dataTableGroupLoad()

            ' Moving from no selection to index 0 fires cbof_Group_SelectedIndexChanged, which
            ' fills cbof_ConsumerName before its index is set on the next line.
            cbof_Group.SelectedIndex = 0
            cbof_ConsumerName.SelectedIndex = 0

            If Not groupSelected = "" Then
                ' Setting Text to a listed group selects that item, which refilters and rebuilds
                ' the user list before userSelected is applied.
                cbof_Group.Text = groupSelected
            End If
            If Not userSelected = "" Then
                cbof_ConsumerName.Text = userSelected
            End If

            ' The UI thread pauses half a second before the automatic OK click.
            Thread.Sleep(500)
            If runCreate = True Then btnOK.PerformClick()

            Application.DoEvents()

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' Stops the timer that kept the wait cursor shown while loading.
        TimerStartSlow.Enabled = False
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub dfrmShiftAttReportCreate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            Me.KeyPreview = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try

        '设置控件的语言
        replaceStr4Control(Me, True)

        Cursor.Current = Cursors.WaitCursor
        ' The thread gets the application's UI culture, so culture-dependent lookups on it match
        ' the form.
        startSlowThread = New Thread(AddressOf startSlow)
        startSlowThread.CurrentUICulture = New CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
        Me.Refresh()

    End Sub


    ''' <summary>
    ''' Filters users by the chosen group and rebuilds the user combobox with ALL at index 0 and the
    ''' rows of the view after it.
    ''' </summary>
    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Try
            ' The event can fire before the user table has loaded; the list is built later, once
            ' it exists.
            If dvConsumers Is Nothing Then Exit Sub
            If cbof_Group.SelectedIndex = 0 AndAlso arrGroupID(0) = "" Then
                dvConsumers.RowFilter = ""

            Else
                ' Single quotes are doubled for the RowFilter; the filter matches the group itself
                ' or any name starting with the group and a backslash, so "Sales" matches "Sales"
                ' and "Sales\East".
                Dim groupFilterText As String = Replace(cbof_Group.Text, "'", "''")
                dvConsumers.RowFilter = " (f_GroupName = '" & groupFilterText & "' ) OR (f_GroupName like '" & groupFilterText & "\%')"
            End If

            cbof_ConsumerName.Items.Clear()
            arrConsumerCMIndex.Clear()
            cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))

            arrConsumerCMIndex.Add("")
            Dim i As Integer

            For i = 0 To dvConsumers.Count - 1
                cbof_ConsumerName.Items.Add(dvConsumers(i).Item("f_UserFullName"))
                arrConsumerCMIndex.Add(i)
            Next
            cbof_ConsumerName.SelectedIndex = 0

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub


    ''' <summary>
    ''' resStr is still Nothing when the picker fires during InitializeComponent, so only the
    ''' weekday name is shown then.
    ''' </summary>
    Private Sub dtpStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        Try
            If resStr Is Nothing Then
                lblStartWeekday.Text = wgTools.weekdayToChsName(dtpStartDate.Value.DayOfWeek)
            Else
                lblStartWeekday.Text = resStr.GetString("strWeekday") & wgTools.weekdayToChsName(dtpStartDate.Value.DayOfWeek)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' A disabled OK button means a run is in progress: both workers get their stop flag and
        ' one second to notice it before the form closes with Abort.
        If btnOK.Enabled = False Then
            comShiftWork.bStopCreate = True
            comCreateData.bStopCreate = True
            Thread.Sleep(1000)
            Me.DialogResult = System.Windows.Forms.DialogResult.Abort
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    Private Sub dtpEndDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpEndDate.ValueChanged
        Try
            If resStr Is Nothing Then Exit Sub
            lblEndWeekday.Text = resStr.GetString("strWeekday") & wgTools.weekdayToChsName(dtpEndDate.Value.DayOfWeek)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ' 根据ID列表获取考勤数据
    Public Sub startDeal()
        Dim method As New MethodInvoker(AddressOf startDeal_Invoker)
        Dim shiftOK As Boolean
        Dim i00 As Integer
        Dim shiftWorkSchedule_DT As DataTable
        Dim dtShifAttReport As DataTable
        Dim dtShifAttStatistic As DataTable

        Dim shiftUserID As Long()
        Dim shiftShiftID As String()

        shiftConsumerNum = 0
        Dim lngErr As Long = 0
        Try
            ' Each step runs only while lngErr is 0, so the first nonzero code is kept and
            ' reported after the loop.
            If lngErr = 0 Then lngErr = comShiftWork.shift_work_schedule_cleardb() '做清除工作，清除以前可能出错的东西
            If lngErr = 0 Then lngErr = comShiftWork.shift_AttReport_cleardb()
            If lngErr = 0 Then lngErr = comShiftWork.shift_AttStatistic_cleardb()
            If consumerIDSelected <> "" Then
                ' An explicit ID list replaces the group filter on dvConsumers, and the selection
                ' is taken from the rows that remain.
                dvConsumers.RowFilter = String.Format(" f_ConsumerID IN ({0}) ", consumerIDSelected)
                If dvConsumers.Count > 0 Then

                    '取得用户ID
                    ReDim shiftUserID(dvConsumers.Count - 1)
                    ReDim shiftShiftID(dvConsumers.Count - 1)
                    For i00 = 0 To dvConsumers.Count - 1
                        shiftUserID(i00) = dvConsumers(i00).Item("f_ConsumerID")
                        shiftShiftID(i00) = wgTools.SetObjToStr(dvConsumers(i00).Item("f_bShift"))
                        ' With gbShift False every flag becomes "0", so the loop skips all users
                        ' and the second stage starts at once.
                        If gbShift = False Then
                            shiftShiftID(i00) = "0"
                        End If
                    Next
                Else
                    MsgBox(resStr.GetString("strSelectUser"), MsgBoxStyle.Exclamation, MSGTITLE)
                    GoTo start_deal_end
                End If
            Else

                ' Compared with the localized ALL text captured at click time.
                If cbof_ConsumerName_Text = resStr.GetString("strALL") Then
                    If dvConsumers.Count > 0 Then
                        '取得用户ID
                        ReDim shiftUserID(dvConsumers.Count - 1)
                        ReDim shiftShiftID(dvConsumers.Count - 1)
                        For i00 = 0 To dvConsumers.Count - 1
                            shiftUserID(i00) = dvConsumers(i00).Item("f_ConsumerID")
                            shiftShiftID(i00) = wgTools.SetObjToStr(dvConsumers(i00).Item("f_bShift"))
                            If gbShift = False Then
                                shiftShiftID(i00) = "0"
                            End If
                        Next
                    Else
                        MsgBox(resStr.GetString("strSelectUser"), MsgBoxStyle.Exclamation, MSGTITLE)
                        GoTo start_deal_end
                    End If
                Else
                    ReDim shiftUserID(0)
                    ReDim shiftShiftID(0)
                    ' The captured combobox index minus one is the view row; index 3 gives row 2.
                    shiftUserID(0) = dvConsumers(cbof_ConsumerName_SelectedIndex - 1).Item("f_ConsumerID")
                    shiftShiftID(0) = wgTools.SetObjToStr(dvConsumers(cbof_ConsumerName_SelectedIndex - 1).Item("f_bShift"))
                    If gbShift = False Then
                        shiftShiftID(0) = "0"
                    End If
                End If
            End If

            Dim startDateTime As Date = dtpStartDate_Value
            Dim endDateTime As Date = dtpEndDate_Value

            ' The bar maximum is the number of selected users, whether or not they have a shift
            ' flag.
            Me.BeginInvoke(New setProgress_Invoker(AddressOf setProgressMaximum), New Object() {shiftUserID.Length})

            shiftConsumerNum = 0
            shiftOK = True
            If (lngErr = 0) Then
                '获取考勤参数
                comShiftWork.getAttendenceParam()
            End If

            '再逐个处理选定的用户
            Dim showErr As Integer = 0 '记录是否显示错误已显示过，如果已显示过，则不再显示
            Dim nProgressValue As Integer = 0 ' 逐个累加，当成功执行shift_algorithm后，才加1，否则progressbar里面的值可能会大于等于Maximum值，产生错误
            For i00 = 0 To shiftUserID.Length - 1
                ' Cancel's stop flag is checked before each user; on a stop the run goes straight
                ' to the control reset.
                If comShiftWork.bStopCreate = True Then GoTo start_deal_fail

                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' Posts the number of shift users already processed before this one.
                Me.BeginInvoke(New setProgress_Invoker(AddressOf setProgressValue), New Object() {nProgressValue})
                ' The flag is read as a number; only users with flag 1 go through the first stage,
                ' and the others are passed over.
                If CDbl(shiftShiftID(i00)) = 1 And gbShift = True Then
                    nProgressValue = nProgressValue + 1

                    If lngErr = 0 Then
                        ' The working tables are created on the first shift user, then cleared and
                        ' reused for each later one.
                        If (shiftWorkSchedule_DT Is Nothing) Then
                            lngErr = comShiftWork.shift_work_schedule_create(shiftWorkSchedule_DT)
                        Else
                            shiftWorkSchedule_DT.Rows.Clear()
                        End If
                    End If
                    ' A nonzero showErr from the fill ends the loop with shiftOK False; its bits
                    ' 1, 2 and 4 choose the message shown after the loop.
                    If lngErr = 0 Then lngErr = comShiftWork.shift_work_schedule_fill(shiftUserID(i00), shiftWorkSchedule_DT, startDateTime, endDateTime, showErr)
                    If lngErr = 0 AndAlso showErr <> 0 Then
                        If showErr And 1 Then
                        End If
                        If showErr And 2 Then
                        End If
                        If showErr And 4 Then
                        End If

                        shiftOK = False
                        Exit For
                    End If

                    '处理手工刷卡记录
                    If lngErr = 0 Then lngErr = comShiftWork.shift_work_schedule_updatebyReadcard(shiftUserID(i00), shiftWorkSchedule_DT, startDateTime, endDateTime)
                    If lngErr = 0 Then lngErr = comShiftWork.shift_work_schedule_updatebyManualReadcard(shiftUserID(i00), shiftWorkSchedule_DT, startDateTime, endDateTime)

                    '处理请假信息
                    If lngErr = 0 Then lngErr = comShiftWork.shift_work_schedule_updatebyLeave(shiftUserID(i00), shiftWorkSchedule_DT, startDateTime, endDateTime)

                    If lngErr = 0 Then lngErr = comShiftWork.shift_work_schedule_analyst(shiftWorkSchedule_DT)
                    If lngErr = 0 Then lngErr = comShiftWork.shift_work_schedule_writetodb(shiftWorkSchedule_DT)

                    If lngErr = 0 Then
                        If (dtShifAttReport Is Nothing) Then
                            lngErr = comShiftWork.shift_AttReport_Create(dtShifAttReport)
                        Else
                            dtShifAttReport.Rows.Clear()
                        End If
                    End If
                    If lngErr = 0 Then lngErr = comShiftWork.shift_AttReport_Fill(dtShifAttReport, shiftWorkSchedule_DT)

                    If lngErr = 0 Then lngErr = comShiftWork.shift_AttReport_writetodb(dtShifAttReport)

                    '插入统计表
                    If lngErr = 0 Then
                        If (dtShifAttStatistic Is Nothing) Then
                            lngErr = comShiftWork.shift_AttStatistic_Create(dtShifAttStatistic)
                        Else
                            dtShifAttStatistic.Rows.Clear()
                        End If
                    End If
                    If lngErr = 0 Then lngErr = comShiftWork.shift_AttStatistic_Fill(dtShifAttStatistic, dtShifAttReport)
                    If lngErr = 0 Then lngErr = comShiftWork.shift_AttStatistic_writetodb(dtShifAttStatistic)


                    ' Each processed user adds a log entry with the dates and the captured group
                    ' and user texts.
                    If lngErr = 0 Then lngErr = comShiftWork.logCreateReport(startDateTime, endDateTime, cbof_Group_Text, cbof_ConsumerName_Text)


                    If lngErr <> 0 Then Exit For

                Else

                End If
            Next i00

            If lngErr = 0 Then
                If shiftOK = True Then
                    ' Invoke blocks until the posted bar updates have run, so this reads the last
                    ' value posted; three users all with flag 1 post 0, 1 and 2, which gives 2.
                    shiftConsumerNum = Me.Invoke(New getProgress_Invoker(AddressOf getProgressValue))

                    With comCreateData
                        .startDateTime = dtpStartDate_Value
                        .endDateTime = dtpEndDate_Value

                        ' With explicit IDs the group and user become ALL, userId is 0, the list
                        ' is passed through moreConsumerID and recNum is the filtered row count.
                        If consumerIDSelected <> "" Then
                            .groupName = resStr.GetString("strALL")
                            .consumerName = resStr.GetString("strALL")
                            .userId = 0
                            .moreConsumerID = consumerIDSelected
                            recNum = dvConsumers.Count
                        Else
                            .groupName = cbof_Group_Text
                            .consumerName = cbof_ConsumerName_Text
                            ' A single user is taken from row index minus one and recNum is 1; for
                            ' ALL, recNum is the combobox item count, which includes the ALL entry
                            ' (10 users give 11).
                            If .consumerName <> resStr.GetString("strALL") Then
                                .userId = dvConsumers(cbof_ConsumerName_SelectedIndex - 1).Item("f_ConsumerID")
                                recNum = 1
                            Else
                                recNum = cbof_ConsumerName_Items_Count
                            End If
                        End If
                    End With

                    ' Exit Sub skips the reset, so the controls stay disabled until
                    ' CreateCompleteHandler_Realize enables them.
                    Me.BeginInvoke(New MethodInvoker(AddressOf disableRunControls))
                    comCreateData.startCreate()

                    Exit Sub
                Else
                    ' After Exit For, i00 is the failing user's row; for a single chosen user it
                    ' is set to that user's view row.
                    If consumerIDSelected = "" AndAlso cbof_ConsumerName_Text <> resStr.GetString("strALL") Then i00 = cbof_ConsumerName_SelectedIndex - 1

                    ' Bits are tested in the order 1, 2, 4 and only the first set bit shows a
                    ' message.
                    If showErr And 1 Then
                        MsgBox(dvConsumers(i00).Item("f_ConsumerName") & vbCrLf & resStr.GetString("strNotArrange") & vbCrLf & resStr.GetString("strReArrange"), MsgBoxStyle.Information, MSGTITLE)
                        GoTo start_deal_fail
                    End If
                    If showErr And 2 Then
                        MsgBox(dvConsumers(i00).Item("f_ConsumerName") & vbCrLf & resStr.GetString("strNotArrange") & vbCrLf & resStr.GetString("strReArrange"), MsgBoxStyle.Information, MSGTITLE)
                        GoTo start_deal_fail
                    End If
                    If showErr And 4 Then
                        MsgBox(dvConsumers(i00).Item("f_ConsumerName") & vbCrLf & resStr.GetString("strArrangeShiftIDNotExisted") & vbCrLf & resStr.GetString("strReArrange"), MsgBoxStyle.Information, MSGTITLE)
                        GoTo start_deal_fail
                    End If
                    GoTo start_deal_fail
                End If
            Else
                ' A nonzero code is reported with comShift's description and extra info.
                MsgBox(comShiftWork.errDesc(lngErr) & vbCrLf & comShiftWork.errInfo, MsgBoxStyle.Exclamation, MSGTITLE)
                GoTo start_deal_fail
            End If
' The no-users path jumps here, leaves the Try normally and falls through to the reset below.
start_deal_end:
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
' Every path except the successful handoff re-enables the controls on the UI thread.
start_deal_fail:
        Try
            Me.BeginInvoke(New MethodInvoker(AddressOf resetRunControls))
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Public Sub startDeal_Invoker()
        Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' These delegates let the worker read and set the bar through Invoke and BeginInvoke.
    ''' </summary>
    Private Delegate Sub setProgress_Invoker(ByVal num As Integer)
    Private Delegate Function getProgress_Invoker() As Integer

    Private Sub setProgressMaximum(ByVal num As Integer)
        ProgressBar1.Maximum = num
    End Sub

    Private Sub setProgressValue(ByVal num As Integer)
        ProgressBar1.Value = num
    End Sub

    Private Function getProgressValue() As Integer
        Return ProgressBar1.Value
    End Function

    Private Sub disableRunControls()
        btnOK.Enabled = False
        GroupBox1.Enabled = False
    End Sub

    ''' <summary>
    ''' Restores the idle state after a failed, stopped or empty run.
    ''' </summary>
    Private Sub resetRunControls()
        btnOK.Enabled = True
        GroupBox1.Enabled = True
        System.Windows.Forms.Cursor.Current = Cursors.Default
        ProgressBar1.Value = 0
    End Sub

    ''' <summary>
    ''' Control values are copied into fields here because startDeal runs on its own thread; the
    ''' worker gets the application's UI culture so resStr.GetString there returns the same language
    ''' as the form.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        startTime = Now()
        shiftConsumerNum = 0

        Dim lngErr As Long = 0
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        btnOK.Enabled = False
        GroupBox1.Enabled = False

        '用以传递变量到线程的参数
        cbof_ConsumerName_Text = cbof_ConsumerName.Text
        cbof_ConsumerName_SelectedIndex = cbof_ConsumerName.SelectedIndex
        dtpStartDate_Value = dtpStartDate.Value
        dtpEndDate_Value = dtpEndDate.Value
        cbof_Group_Text = cbof_Group.Text
        cbof_ConsumerName_Items_Count = cbof_ConsumerName.Items.Count

        startDealThread = New Thread(AddressOf startDeal) '开始运行startDeal
        startDealThread.IsBackground = True
        startDealThread.CurrentUICulture = New CultureInfo(g_CultureInfoStr, False)
        startDealThread.Start()
    End Sub


    '生成完成的Handler，主要进行是否成功的显示
    Protected Sub CreateCompleteHandler(ByVal bCreated As Boolean, ByVal strDesc As String)
        Me.BeginInvoke(New CreateCompleteHandler_Invoker(AddressOf CreateCompleteHandler_Realize), New Object() {bCreated, strDesc})
    End Sub

    ''' <summary>
    ''' Success fills the bar, reports and closes the form with OK; failure shows the description
    ''' and leaves the form open for another try.
    ''' </summary>
    Public Sub CreateCompleteHandler_Realize(ByVal bCreated As Boolean, ByVal strDesc As String)
        Try

            btnOK.Enabled = True
            GroupBox1.Enabled = True

            If bCreated Then
                ProgressBar1.Value = ProgressBar1.Maximum
                MsgBox(resStr.GetString("strSuccess"), MsgBoxStyle.Information, MSGTITLE)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                MsgBox(resStr.GetString("strFailed") & vbCrLf & strDesc, MsgBoxStyle.Exclamation, MSGTITLE)
            End If
            ProgressBar1.Value = 0
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Posts the second stage count to the UI thread.
    ''' </summary>
    Protected Sub DealingNumHandleHandler(ByVal num As Long)
        Me.BeginInvoke(New DealingNumHandler_Invoker(AddressOf DealingNumHandler_Realize), New Object() {num})
    End Sub

    ''' <summary>
    ''' The bar shows first stage progress plus num; when that reaches the maximum, the maximum
    ''' grows to 110 percent. For example 2 + 9 = 11 against a maximum of 10 sets the maximum to 12
    ''' (11 × 1.1 = 12.1) and the value to 11.
    ''' </summary>
    Public Sub DealingNumHandler_Realize(ByVal num As Long)
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If shiftConsumerNum + num >= ProgressBar1.Maximum Then
                ProgressBar1.Maximum = (shiftConsumerNum + num) * 1.1
                ProgressBar1.Value = shiftConsumerNum + num
            Else
                ProgressBar1.Value = shiftConsumerNum + num
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Only updates while a run is active (OK disabled), showing the bar value and the elapsed time
    ''' as unpadded hours:minutes:seconds such as 1:5:3.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            Dim RunInfo As String
            If btnOK.Enabled = True Then Exit Sub

            txtRunInfo.Text = ProgressBar1.Value


            curTime = Now()

            Dim sp As TimeSpan = curTime.Subtract(startTime)

            RunInfo = sp.Hours & ":" & sp.Minutes & ":" & sp.Seconds

            lblRunTime.Text = RunInfo
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private dfrmFind1 As New dfrmFind

    ''' <summary>
    ''' Ctrl+F or F3 on the form (KeyPreview) or on either combobox opens the find window, aimed at
    ''' the active list or combobox or else at the user combobox; nothing happens while it is
    ''' already visible.
    ''' </summary>
    Private Sub dfrmShiftAttReportCreate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cbof_ConsumerName.KeyDown, cbof_Group.KeyDown

        Try
            If (e.Control = True And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    If dfrmFind1.Visible = True Then
                        Exit Sub
                    End If
                End If


                If TypeOf Me.ActiveControl Is ListBox _
                    OrElse TypeOf Me.ActiveControl Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()

                Else '默认为用户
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

    ''' <summary>
    ''' Keeps the wait cursor up during loading; startSlow_Invoker disables this timer at the end.
    ''' </summary>
    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        Cursor.Current = Cursors.WaitCursor
    End Sub

    ''' <summary>
    ''' Signatures used to post the creator's events to the UI thread with BeginInvoke.
    ''' </summary>
    Public Delegate Sub CreateCompleteHandler_Invoker(ByVal bCreated As Boolean, ByVal strDesc As String)
    Public Delegate Sub DealingNumHandler_Invoker(ByVal num As Long)
End Class
