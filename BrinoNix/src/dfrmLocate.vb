''' <summary>
''' Shows where a selected card holder last was, judged from their two latest card swipes, as text.
''' On load a background thread fills a consumer table, a reader view and an empty card-record
''' schema. It then hands back to the UI thread to fill the group list, and the group chosen there
''' filters the consumer list. The consumer combo's items are added in dvConsumers row order, so its
''' SelectedIndex is used directly as a row index there. The query button starts startDeal on a
''' worker thread, which reports progress through setDealProgress and posts the finished text back
''' through startDeal_Invoker while Timer1 animates the bar.
''' </summary>
Public Class dfrmLocate

    Public Sub New()
        MyBase.New()

        'Windows 窗体设计器需要此调用。
        InitializeComponent()

        ' Strings come from the resource set named after the form, "BrinoNix.dfrmLocateStr". Key
        ' case is ignored.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    Private resStr As System.Resources.ResourceManager

    ''' <summary>
    ''' Reader rows from v_b_reader; startDeal narrows its RowFilter to one reader ID per card
    ''' record to find that record's door name and reader number.
    ''' </summary>
    Private WithEvents dv As System.Data.DataView
    ''' <summary>
    ''' Consumer rows filtered by the selected group; its row order is the order of
    ''' cbof_ConsumerName items, so an index in one is an index in the other.
    ''' </summary>
    Private WithEvents dvConsumers As System.Data.DataView

    ''' <summary>
    ''' Enables the query button only when a particular consumer is chosen: an empty list or the
    ''' all-entry text leaves it disabled. Returns at once while bStarting is set, so selections
    ''' made during start-up don't change the button.
    ''' </summary>
    Public Sub queryChange()
        Dim strWhere As String
        Try
            If bStarting Then Return
            If cbof_ConsumerName.Items.Count <= 0 Then
                btnQuery.Enabled = False
                Exit Sub
            End If

            strWhere = "  1>0 "

            btnQuery.Enabled = False
            ' A typed name that matches no item leaves SelectedIndex at -1, so the button stays
            ' disabled.
            If cbof_ConsumerName.Text <> resStr.GetString("strALL") Then
                If cbof_ConsumerName.SelectedIndex >= 0 Then
                    strWhere += " AND ([f_ConsumerID]= " & dvConsumers.Item(cbof_ConsumerName.SelectedIndex).Item("f_ConsumerID") & ")  "
                    btnQuery.Enabled = True
                End If

            Else
                If cbof_Group.Text <> resStr.GetString("strALL") And cbof_Group.Text <> "" Then
                    strWhere += " AND ((f_GroupName = '" & cbof_Group.Text.Replace("'", "''") & "' ) OR (f_GroupName like '" & cbof_Group.Text.Replace("'", "''") & "\%'))"
                End If
            End If

            Me.Refresh()

        Catch eX As Exception
            iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Group IDs kept parallel to cbof_Group items; slot 0 holds the empty ID of the all-groups
    ''' entry that _dataTableLoad adds first.
    ''' </summary>
    Private arrGroupID As New ArrayList
    ''' <summary>
    ''' Positions in dvConsumers, one per item in cbof_ConsumerName, in the same order.
    ''' </summary>
    Private arrConsumerCMIndex As New ArrayList
    Private ds As DataSet
    ''' <summary>
    ''' True until startSlow_Invoker finishes; queryChange ignores calls while it is set.
    ''' </summary>
    Private bStarting As Boolean = True
    Private dvDoorTable2 As DataView
    Private doorTable As DataTable
    Private bControlByDoors As Boolean = False
    Dim da As OleDb.OleDbDataAdapter
    Private cardRecIDMax As Int64 = 0
    Private cardRecIDMin As Int64 = 0
    Private cardRecCount As Int64 = 0
    Private sqlcmdGetRec As OleDb.OleDbCommand
    Private loadDataThread As System.Threading.Thread
    Private dsAll() As DataSet
    Private bDsAllLoaded() As Boolean
    Private bAllDataLoaded As Boolean
    Private loadedDsIndex As Int64
    Private Const LOC_READERNAME As Int32 = 0
    Private Const LOC_STARTID As Int32 = 1
    Private Const LOC_ENDID As Int32 = 2
    Private Const LOC_STARTDATETIME As Int32 = 3
    Private Const LOC_ENDDATETIME As Int32 = 4
    Private Const LOC_GROUPNAME As Int32 = 5
    Private Const LOC_USERID As Int32 = 6

    Private Const DEFAULT_ALL As String = "000"
    Private moreReaderNameFilter As String = ""

    Private startSlowThread As System.Threading.Thread
    Public Delegate Sub LoadDataCompleteHandler_Invoker(ByVal bSuccess As Boolean, ByVal strDesc As String)
    Private bDontDisplayMsg As Boolean = True
    Private dfrmFind1 As New dfrmFind

    Private dsConsumers As DataSet
    Dim CM As CurrencyManager
    Dim CMConsumers As CurrencyManager
    Private daConsumers As OleDb.OleDbDataAdapter
    Dim dtConsumers As DataTable
    Private startDealThread As System.Threading.Thread
    Private strInOutInfo As String
    ''' <summary>
    ''' Held for the whole of startDeal so two queries never build strInOutInfo or fill the shared
    ''' rows at once; a new run waits for an interrupted one to leave the lock.
    ''' </summary>
    Private ReadOnly startDealLock As New Object
    Private Delegate Sub SetDealProgress_Invoker(ByVal iValue As Int32, ByVal iMaximum As Int32)

    ''' <summary>
    ''' Runs on the UI thread. Fills cbof_Group with the all-groups entry followed by every group
    ''' sorted by name, adding each group's ID to arrGroupID at the same position; column 1 is read
    ''' as the name and column 0 as the ID. On a read failure the combo keeps what was added so far,
    ''' and getGroups still runs.
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim cn2 As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim dr2 As OleDb.OleDbDataReader
        Dim sqlctDr2 As OleDb.OleDbCommand
        Dim groupName As String
        Dim groupID As String

        Try
            sqlctDr2 = New OleDb.OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cn2)
            Try
                cn2.Open()
                dr2 = sqlctDr2.ExecuteReader()
                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")
                While dr2.Read()
                    groupName = wgTools.SetObjToStr(dr2.Item(1))
                    groupID = wgTools.SetObjToStr(dr2.Item(0))
                    cbof_Group.Items.Add(groupName)
                    arrGroupID.Add(groupID)
                End While
            Catch eX As Exception
                iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
            Finally
                cn2.Close()
            End Try

        Catch eX As Exception
            iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
        End Try
        getGroups(cbof_Group, arrGroupID)
    End Sub

    ''' <summary>
    ''' Thread entry for start-up: data loading runs here on the worker thread, then the control
    ''' work is queued to the UI thread with BeginInvoke, so startSlow_Invoker only runs after the
    ''' tables exist.
    ''' </summary>
    Public Sub startSlow()
        Dim startSlowInvoker As New MethodInvoker(AddressOf startSlow_Invoker)
        Try
            startSlow_NoControl()
            Me.BeginInvoke(startSlowInvoker)
        Catch eX As Exception
            iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the consumer table, the reader view and the card-record schema. Each stage logs and
    ''' swallows its own errors, so a failure leaves the later fields Nothing or partly filled
    ''' instead of stopping start-up.
    ''' </summary>
    Public Sub startSlow_NoControl()
        Dim cur As Cursor = Cursor.Current

        Try
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()

            Dim cn As New OleDb.OleDbConnection(g_cnStrAcc)
            Dim sqlcmdUser As OleDb.OleDbCommand
            Dim sqlcText As String

            dsConsumers = New DataSet("Users")

            ' f_UserFullName joins name, work number and card number with dashes, and a missing
            ' number becomes an empty part, so a consumer with no work number gives name--cardno.
            ' SQL Server and Access need different null tests and conversions.
            If wgTools.isSqlServer Then
                sqlcText = " SELECT *,  [f_ConsumerName] + '-' + CASE WHEN [f_WorkNo]  IS NULL THEN '' ELSE  CONVERT(nvarchar(50),[f_WorkNo])   END +'-' + CASE WHEN [f_CardNO]  IS NULL THEN '' ELSE  CONVERT(nvarchar(50),[f_CardNO])   END  "
                sqlcText += " as [f_UserFullName]  FROM [v_b_ConsumerIDCard] "
            Else
                sqlcText = " SELECT *,  [f_ConsumerName] +  '-' +  IIF(ISNULL([f_WorkNo]), '',[f_WorkNo]) + '-' + IIF(ISNULL([f_CardNO]),'',([f_CardNO]))    "
                sqlcText += " as [f_UserFullName]  FROM [v_b_ConsumerIDCard]  "

            End If

            sqlcmdUser = New OleDb.OleDbCommand(sqlcText, cn)

            daConsumers = New OleDb.OleDbDataAdapter(sqlcmdUser)
            Try
                dsConsumers.Clear()
                daConsumers.Fill(dsConsumers, "Consumers")

                dtConsumers = dsConsumers.Tables("Consumers")
                dvConsumers = New DataView(dtConsumers)
                dvConsumers.RowFilter = ""
                Try
                    Dim PrimaryKeyColumns(1) As DataColumn
                    '设置数据列的主键

                    PrimaryKeyColumns(0) = dtConsumers.Columns("f_UserFullName")
                    ' The key needs f_UserFullName to be unique; if two consumers collide the
                    ' assignment throws, is logged, and the table is left without a key.
                    dtConsumers.PrimaryKey = PrimaryKeyColumns
                    dtConsumers.AcceptChanges()
                Catch eX As Exception
                    iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
                End Try
            Catch eX As Exception
                iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
            Finally

            End Try

            Try

                ds = New DataSet("ReaderAndCardRecordtable")
                ' Only readers on controllers with IDs below 600000 are listed, so swipes on other
                ' readers are never matched in startDeal.
                sqlcmdUser = New OleDb.OleDbCommand("Select * from v_b_reader  WHERE v_b_Reader.f_ControllerID < 600000 ", cn)
                da = New OleDb.OleDbDataAdapter(sqlcmdUser)
                da.Fill(ds, "reader")
                dv = New DataView(ds.Tables("reader"))
                ' 1<0 returns no rows; the fill only creates an empty cardrecord table with the
                ' card-record columns, from which startDeal makes rows to copy records into by
                ' column position.
                sqlcmdUser = New OleDb.OleDbCommand(" SELECT * FROM t_d_CardRecord WHERE 1<0 ", cn)
                da = New OleDb.OleDbDataAdapter(sqlcmdUser)
                da.Fill(ds, "cardrecord")
            Catch eX As Exception
                iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
            Finally
            End Try
        Catch eX As Exception
            iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the data load. Selecting index 0 raises
    ''' cbof_Group_SelectedIndexChanged, which fills the consumer list while bStarting is still set.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Dim cur As Cursor = Cursor.Current
        Try
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()

            _dataTableLoad()
            cbof_Group.SelectedIndex = 0
            replaceStr4Control(Me, True)

            bDontDisplayMsg = True

        Catch eX As Exception
            iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
        Finally
            ' The finally block ends the start-up state even when loading failed, so the wait
            ' cursor goes away and gBDealing is released.
            Cursor.Current = cur
            ' TimerStartSlow only forces the wait cursor on each tick; it is switched off here.
            TimerStartSlow.Enabled = False

            Cursor.Current = Cursors.Default
            bStarting = False '处于正常工作状态。
            gBDealing = False
        End Try
    End Sub

    Private Sub dfrmLocate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gBDealing = True '正在处理事务，不得退出"正在读卡。。。"  窗体。Like dfrmGatheringRecords
        replaceStr4Control(Me, True)
        ' Loading runs on a background thread so the form appears at once; the thread uses the
        ' application's culture, which resource look-ups follow.
        startSlowThread = New Threading.Thread(AddressOf startSlow)
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
    End Sub

    ''' <summary>
    ''' Index 0 with an empty ID is the all-groups entry and removes the filter.
    ''' </summary>
    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Dim I As Int32

        Try
            If cbof_Group.SelectedIndex = 0 AndAlso arrGroupID.Item(0) = "" Then
                dvConsumers.RowFilter = "" '置数据行过滤方式
            Else
                ' The filter keeps the group and its subgroups: for a group named Sales it matches
                ' Sales exactly and any name starting with Sales\ such as Sales\East. Single
                ' quotes are doubled for the filter syntax.
                dvConsumers.RowFilter = " (f_GroupName = '" & cbof_Group.Text.Replace("'", "''") & "' ) OR (f_GroupName like '" & cbof_Group.Text.Replace("'", "''") & "\%')" '置数据行过滤方式
            End If

            ' The consumer list is rebuilt from the filtered view in view order, which keeps the
            ' combo index equal to the dvConsumers row index.
            cbof_ConsumerName.Items.Clear()
            arrConsumerCMIndex.Clear()

            For I = 0 To dvConsumers.Count - 1
                cbof_ConsumerName.Items.Add(dvConsumers.Item(I).Item("f_UserFullName"))
                arrConsumerCMIndex.Add(I)
            Next
            queryChange()
        Catch eX As Exception
            iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub dfrmLocate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cbof_ConsumerName.KeyDown, cbof_Group.KeyDown
        Try
            ' And binds tighter than OrElse, so the find dialog opens on Ctrl+F or on F3 alone.
            If e.Control And e.KeyCode = Keys.F OrElse e.KeyCode = Keys.F3 Then
                ' One find dialog is reused; a second request while it is showing is ignored.
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    If dfrmFind1.Visible Then Return
                End If

                ' The search targets the focused list or combo; failing that, the control that
                ' raised the key event, but never the form itself.
                If TypeOf Me.ActiveControl Is ListBox OrElse TypeOf Me.ActiveControl Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    If Not sender Is Me Then
                        dfrmFind1.setObjtoFind(sender)
                        dfrmFind1.Show()
                    End If
                End If

            End If
            ' Enter in the consumer combo runs the query only after checkUserValid accepts the
            ' text; otherwise focus stays in the combo.
            If e.KeyCode = Keys.Enter Then
                If sender Is cbof_ConsumerName Then
                    If checkUserValid(cbof_ConsumerName) Then
                        queryChange()
                        btnQuery.PerformClick()
                    Else
                        cbof_ConsumerName.Select()
                        Exit Sub
                    End If
                End If
            End If

        Catch eX As Exception
            iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
        End Try
    End Sub


    Private Sub dfrmLocate_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        gRunInfo = ""
        gRunInfoQueryRecordIndex = "" '记录查询在[查询刷卡记录]中的记录号
        gBDealing = False '处理事务完成，允许退出"正在读卡。。。"  窗体。Like dfrmGatheringRecords
    End Sub



    ''' <summary>
    ''' Posted to the UI thread by startDeal once strInOutInfo is built; stops Timer1 and resets the
    ''' bar after showing the text.
    ''' </summary>
    Public Sub startDeal_Invoker()
        Try
            Timer1.Enabled = False
            txtLocate.Text = strInOutInfo
            ProgressBar1.Value = 0
            Timer1.Enabled = False
        Catch eX As Exception
            iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Callable from any thread: on the worker it re-enters itself on the UI thread through Invoke
    ''' and waits for it. A maximum of 0 keeps the current maximum and the value is capped at it, so
    ''' (0,100) then (30,0) shows 30 of 100.
    ''' </summary>
    Private Sub setDealProgress(ByVal iValue As Int32, ByVal iMaximum As Int32)
        If Me.InvokeRequired Then
            Me.Invoke(New SetDealProgress_Invoker(AddressOf setDealProgress), iValue, iMaximum)
        Else
            If iMaximum > 0 Then ProgressBar1.Maximum = iMaximum
            ProgressBar1.Value = Math.Min(iValue, ProgressBar1.Maximum)
        End If
    End Sub

    ''' <summary>
    ''' Worker-thread query for the selected consumer. It reads card records with f_Character above
    ''' 0 newest first and keeps the first two that are at most two days in the future and come from
    ''' a listed reader. These become r(0), the latest, and r(1), the one before, each with its door
    ''' name and reader number. From them it composes strInOutInfo and posts it to the form.
    ''' </summary>
    Public Sub startDeal()

        Dim sqlcmd As OleDb.OleDbCommand
        Dim r() As DataRow
        Dim I As Int32
        Dim invoker As MethodInvoker
        Dim cn As OleDb.OleDbConnection = Nothing
        Dim I2 As Int32
        Dim minStr As String
        Dim tspSpan As TimeSpan
        Dim startDoorArr() As String
        Dim startDoorNoArr() As String
        Try
            SyncLock startDealLock
            strInOutInfo = ""
            ' The combo belongs to the UI thread, so its index is fetched through Invoke.
            Dim iConsumer As Int32 = Me.Invoke(New Func(Of Int32)(Function() cbof_ConsumerName.SelectedIndex))
            invoker = New MethodInvoker(AddressOf startDeal_Invoker)
            cn = New OleDb.OleDbConnection(g_cnStrAcc)
            setDealProgress(0, 100)

            Dim startStr As String = DEFAULT_ALL
            setDealProgress(30, 0)

            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            startStr = dvConsumers.Item(iConsumer).Item("f_ConsumerID")
            sqlcmd = New OleDb.OleDbCommand
            sqlcmd.Connection = cn
            sqlcmd.CommandText = " SELECT * FROM t_d_CardRecord WHERE f_Character >0 AND f_ConsumerID = ? ORDER BY f_ReadDate DESC "
            sqlcmd.Parameters.AddWithValue("f_ConsumerID", dvConsumers.Item(iConsumer).Item("f_ConsumerID"))
            sqlcmd.CommandTimeout = 180
            Dim dr As OleDb.OleDbDataReader
            dr = sqlcmd.ExecuteReader
            I2 = 0
            ReDim r(1)
            ReDim startDoorArr(1)
            ReDim startDoorNoArr(1)
            r(0) = ds.Tables("cardrecord").NewRow
            r(1) = ds.Tables("cardrecord").NewRow

            setDealProgress(40, 0)
            Do While dr.Read
                ' Records dated more than two days ahead are skipped; those up to two days ahead
                ' are kept, which is why the inside case below can report a time later than now.
                If dr.Item("f_ReadDate") <= Now.AddDays(2) Then
                    dv.RowFilter = " f_ReaderID = " & dr.Item("f_ReaderID")

                    ' A record whose reader is not in the reader view is skipped and does not
                    ' count toward the two.
                    If dv.Count > 0 Then
                        For I = 0 To dr.FieldCount - 1

                            ' Fields are copied by position, so this query's column order must
                            ' match the cardrecord schema loaded at start-up.
                            r(I2)(I) = dr.Item(I)

                        Next
                        startDoorArr(I2) = dv.Item(0).Item("f_DoorName")
                        startDoorNoArr(I2) = dv.Item(0).Item("f_readerNO")
                        I2 += 1

                        If I2 >= 2 Then
                            Exit Do
                        End If

                    End If
                End If
            Loop
            dr.Close()
            setDealProgress(80, 0)

            ' Header line: group and name, with two spaces between them only when the group is not
            ' empty, then the card and work numbers.
            minStr = wgTools.SetObjToStr(dvConsumers.Item(iConsumer).Item("f_GroupName"))
            minStr &= IIf(minStr = "", "", "  ") & dvConsumers.Item(iConsumer).Item("f_ConsumerName")
            minStr = minStr & "  " & resStr.GetString("strCardNo") & " " & wgTools.SetObjToStr(dvConsumers.Item(iConsumer).Item("f_CardNO"))
            minStr = minStr & "  " & resStr.GetString("strWorkNo") & " " & wgTools.SetObjToStr(dvConsumers.Item(iConsumer).Item("f_WorkNo"))


            minStr = minStr & vbCrLf
            minStr = minStr & vbCrLf
            If I2 > 0 Then
                '出去
                If I2 = 2 AndAlso startDoorArr(0) = startDoorArr(1) AndAlso r(0).Item("f_ReadDate") > r(1).Item("f_ReadDate") AndAlso ((startDoorNoArr(0) = "R1-B" AndAlso startDoorNoArr(1) = "R1-A") OrElse (startDoorNoArr(0) = "R2-B" AndAlso startDoorNoArr(1) = "R2-A")) Then

                    minStr = minStr & Format(r(1).Item("f_ReadDate"), "yyyy-MM-dd HH:mm:ss") + "   " + resStr.GetString("strEnterInto") + "    " + startDoorArr(0)

                    minStr = minStr & vbCrLf
                    minStr = minStr & vbCrLf
                    minStr = minStr & Format(r(0).Item("f_ReadDate"), "yyyy-MM-dd HH:mm:ss") + "   " + resStr.GetString("strGoOff")
                    minStr = minStr & vbCrLf
                    minStr = minStr & vbCrLf
                    minStr = minStr & resStr.GetString("strStay") & ":  "
                    tspSpan = CDate(r(0).Item("f_ReadDate")).Subtract(r(1).Item("f_ReadDate"))

                    ' The stay shows whole days, then the Hours and Minutes parts of the span;
                    ' zero parts and seconds are left out. For example, 1 day 2 h 5 min 30 s shows
                    ' days, hours and minutes, while 0 h 0 min 40 s shows nothing after the label.
                    If tspSpan.TotalDays >= 1 Then
                        minStr = minStr & Int(tspSpan.TotalDays) & resStr.GetString("strDays") & " "
                    End If


                    If tspSpan.Hours > 0 Then
                        minStr = minStr & CStr(tspSpan.Hours) & resStr.GetString("strHours") & " "
                    End If

                    If tspSpan.Minutes > 0 Then
                        minStr = minStr & CStr(tspSpan.Minutes) & resStr.GetString("strMinutes") & " "
                    End If

                ElseIf startDoorNoArr(0) = "R1-B" OrElse startDoorNoArr(0) = "R2-B" Then
                    minStr = minStr & resStr.GetString("strEnterWithoutSwiping")
                    minStr = minStr & vbCrLf
                    minStr = minStr & vbCrLf
                    minStr = minStr & Format(r(0).Item("f_ReadDate"), "yyyy-MM-dd HH:mm:ss") + "   " + resStr.GetString("strGoOff") + "    " + startDoorArr(0)
                    minStr = minStr & vbCrLf
                    minStr = minStr & vbCrLf
                    minStr = minStr & resStr.GetString("strStay") & ":  "
                Else
                    minStr = minStr & Format(r(0).Item("f_ReadDate"), "yyyy-MM-dd HH:mm:ss") + "   " + resStr.GetString("strEnterInto") + "    " + startDoorArr(0)
                    minStr = minStr & vbCrLf
                    minStr = minStr & vbCrLf
                    minStr = minStr & resStr.GetString("strDontGoOff")
                    minStr = minStr & vbCrLf
                    minStr = minStr & vbCrLf
                    minStr = minStr & resStr.GetString("strStay") & ":  "

                    tspSpan = Now.Subtract(r(0).Item("f_ReadDate"))
                    ' A swipe up to two days in the future gives a negative span, which is shown
                    ' as a marker instead of a time.
                    If tspSpan.TotalSeconds < 0 Then
                        minStr = minStr & "[" & resStr.GetString("strLaterThanNow") & "] "
                    Else
                        If tspSpan.TotalDays >= 1 Then
                            minStr = minStr & Int(tspSpan.TotalDays) & resStr.GetString("strDays") & " "
                        End If

                        If tspSpan.Hours > 0 Then
                            minStr = minStr & CStr(tspSpan.Hours) & resStr.GetString("strHours") & " "
                        End If

                        If tspSpan.Minutes > 0 Then
                            minStr = minStr & CStr(tspSpan.Minutes) & resStr.GetString("strMinutes") & " "
                        End If
                    End If
                End If
            Else
                minStr = minStr & resStr.GetString("strNoSwiping") ' " 没有读磁卡记录"
            End If

            strInOutInfo = minStr

            setDealProgress(100, 0)
            ' Queued rather than invoked, so the worker does not wait for the text to be shown.
            Me.BeginInvoke(invoker)
            End SyncLock
        Catch eX As Exception
            iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
        Finally
            ' The connection is disposed on every path, including when the locked section throws.
            If Not cn Is Nothing Then cn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Simulated progress while startDeal runs: each tick moves the bar a third of the way to the
    ''' maximum. From 10 of 100 that goes 40, 60, 73, 82, 88, 92, 95, 97, 98, 99 and then stays at
    ''' 99, because a gap of one divided by three rounds to nothing when stored as an integer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try

            If ProgressBar1.Value < ProgressBar1.Maximum Then
                ProgressBar1.Value = Math.Min(ProgressBar1.Maximum, ProgressBar1.Value + (ProgressBar1.Maximum - ProgressBar1.Value) / 3)
                Me.Refresh()
            End If
        Catch eX As Exception
            iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Any selection change re-checks whether the query button may be enabled.
    ''' </summary>
    Private Sub cbof_ConsumerName_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.SelectedValueChanged

        queryChange()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub cbof_ConsumerName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Drops the reference after interrupting, so btnQuery_Click always starts a fresh thread; the
    ''' old one may still be finishing, and the lock in startDeal makes the new one wait for it.
    ''' </summary>
    Private Sub StopStartDealThread()
        If Not startDealThread Is Nothing Then
            ' Interrupt only takes effect while the thread waits, sleeps or joins. A query that is
            ' already running stops at its next wait, such as a progress step handed to the form.
            startDealThread.Interrupt()
            startDealThread = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Runs only when checkUserValid accepts the consumer text. Sets the bar to 10 of 100 and
    ''' starts Timer1, then replaces any running query thread with a new one using the application's
    ''' culture, so resource text in the result comes out in that language.
    ''' </summary>
    Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click
        Dim preRecord As String
        Dim endStr As String
        Dim sState As String
        Dim cur As Cursor

        If checkUserValid(cbof_ConsumerName) Then
            preRecord = DEFAULT_ALL
            endStr = DEFAULT_ALL
            sState = ""
            cur = Cursor.Current

            Cursor.Current = Cursors.WaitCursor
            Try
                btnQuery.Enabled = False
                ProgressBar1.Visible = True
                cbof_ConsumerName.Select()
                ProgressBar1.Value = 0
                ProgressBar1.Maximum = 100
                ProgressBar1.Value = 10
                Timer1.Enabled = True
                StopStartDealThread()
                startDealThread = New Threading.Thread(AddressOf startDeal)
                startDealThread.IsBackground = True
                startDealThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
                startDealThread.Start()
            Catch eX As Exception
                iCCardGlobal.wgDebugWrite(eX.ToString, EventLogEntryType.Error)
            Finally
                ' The button is re-enabled as soon as the thread starts, not when the query ends;
                ' a further click replaces the running query.
                btnQuery.Enabled = True
            End Try
            Cursor.Current = cur

        End If
    End Sub

    ''' <summary>
    ''' Keeps the wait cursor on while start-up loading runs; startSlow_Invoker switches this timer
    ''' off.
    ''' </summary>
    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        Cursor.Current = Cursors.WaitCursor
    End Sub
End Class
