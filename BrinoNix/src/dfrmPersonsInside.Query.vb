' Lists which people are inside or outside a set of doors over a chosen time span, with loaders
' for the door and group pickers, a background query, and grid styling and printing.
' cmdQuery_Click checks that doors are chosen, builds the door list in selectDoor and starts
' startDeal on a background thread. startDeal reads card records newest first, fills the shared
' InOutDetail and OutsideDetail tables of ds, and posts startDeal_Invoker to the UI thread.
' startDeal_Invoker binds copies of those tables to the two grids and then calls _settdbStyle,
' which loads a layout file into each grid. Progress and query-button updates from the worker go
' through _setQueryProgress and _setQueryEnabled, which marshal them to the UI thread.
#Region " Imports "

Imports BrinoNix.iCCardGlobal
Imports System.Data.OleDb.OleDbDataReader
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports C1.Win.C1TrueDBGrid
Imports C1.C1Excel
Imports System.Threading.Thread
Imports System.Globalization

#End Region

Partial Public Class dfrmPersonsInside
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Views over copies of the InOutDetail and OutsideDetail tables, rebuilt by startDeal_Invoker
    ''' after each query. Their underlying tables are cleared and disposed when the next result
    ''' replaces them.
    ''' </summary>
    Private WithEvents dv As DataView
    Private WithEvents dvOutside As DataView

    '消费者(员工信息)
    Private WithEvents dvConsumers As DataView

    '资源信息(包括汉字的)

    ' 当前行位置

    '记录所有返回的资料
    '根据门过滤

    Private Const DEFAULT_ALL As String = "000"

    '计算在门里的员工数

    Private Sub _settdbStyle()
        ' Both grids take their layout from the same lfPersonsInside files, tried in this order: a
        ' .Cust file, a file for the current culture, then the plain default. Merges on columns 0,
        ' 1 and 3 are set only when a non-custom file was loaded, so a custom layout keeps its own
        ' merge settings.
        Try

            '左边表格
            Dim tdb As C1TrueDBGrid = Me.C1TDBMain
            Dim iDockingTab As Integer
            ' Every pass of this loop works on C1TDBMain, so the main grid's layout is loaded once
            ' per docking tab.
            For iDockingTab = 0 To Me.C1DockingTab1.TabCount - 1
                tdb = CType(Me.C1TDBMain, C1TrueDBGrid)

                If iDockingTab = 0 Then
                    tdb = C1TDBMain
                End If

                Dim _Style As String = "lfPersonsInside"

                If FileIsExisted("Style\" + _Style + ".Cust.xml") Then
                    tdb.LoadLayout("Style\" + _Style + ".Cust.xml")
                Else
                    If FileIsExisted("Style\" + _Style + "." + iCCardGlobal.g_CultureInfoStr + ".xml") Then
                        tdb.LoadLayout("Style\" + _Style + "." + iCCardGlobal.g_CultureInfoStr + ".xml")
                    Else
                        tdb.LoadLayout("Style\" + _Style + ".xml")
                    End If
                    Try
                        If iDockingTab = 0 Then
                            tdb.Splits(0).DisplayColumns(0).Merge = True
                            tdb.Splits(0).DisplayColumns(1).Merge = True
                            tdb.Splits(0).DisplayColumns(3).Merge = True
                        End If
                    Catch ex As Exception

                    End Try
                End If

                tdb.Splits(0).HScrollBar.Height = 19
                tdb.Splits(0).ExtendRightColumn = True
                tdb.FetchRowStyles = True
                tdb.AllowUpdate = False

                ' On the second pass, the caption just loaded from the layout is kept in
                ' strDoorStatisticsDefaultName and the statistics note is appended in brackets.
                ' With an empty note the caption stays as loaded.
                If iDockingTab = 1 Then
                    '显示时加入时间段
                    strDoorStatisticsDefaultName = tdb.Splits(0).Caption
                    If strDoorStatisticsNote <> "" Then
                        tdb.Splits(0).Caption = strDoorStatisticsDefaultName + "  [" + strDoorStatisticsNote + "]"
                    End If
                End If

                Call replaceStr4Control(tdb, True)
            Next

            ' The outside grid's caption is read before its layout is loaded and written back at
            ' the end, so the caption it had before this call survives LoadLayout. This also
            ' overwrites the name saved for the main grid above.
            tdb = CType(Me.C1TDBOutside, C1TrueDBGrid)
            strDoorStatisticsDefaultName = tdb.Splits(0).Caption

            For iDockingTab = 0 To 0
                tdb = CType(Me.C1TDBOutside, C1TrueDBGrid)

                If iDockingTab = 0 Then
                    tdb = C1TDBOutside
                End If

                Dim _Style As String = "lfPersonsInside"

                If FileIsExisted("Style\" + _Style + ".Cust.xml") Then
                    tdb.LoadLayout("Style\" + _Style + ".Cust.xml")
                Else
                    If FileIsExisted("Style\" + _Style + "." + iCCardGlobal.g_CultureInfoStr + ".xml") Then
                        tdb.LoadLayout("Style\" + _Style + "." + iCCardGlobal.g_CultureInfoStr + ".xml")
                    Else
                        tdb.LoadLayout("Style\" + _Style + ".xml")
                    End If

                    Try
                        If iDockingTab = 0 Then
                            tdb.Splits(0).DisplayColumns(0).Merge = True
                            tdb.Splits(0).DisplayColumns(1).Merge = True
                            tdb.Splits(0).DisplayColumns(3).Merge = True
                        End If
                    Catch ex As Exception

                    End Try
                End If

                tdb.Splits(0).HScrollBar.Height = 19
                tdb.Splits(0).ExtendRightColumn = True
                tdb.FetchRowStyles = True
                tdb.AllowUpdate = False


                Call replaceStr4Control(tdb, True)
            Next

            ' The outside grid loads the same layout file as the main grid, so columns 4 and 5 are
            ' hidden here after the load.
            tdb.Splits(0).DisplayColumns(4).Visible = False
            tdb.Splits(0).DisplayColumns(5).Visible = False
            tdb.Splits(0).Caption = strDoorStatisticsDefaultName

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' Runs even when styling failed, so the form's texts are still replaced.
        Call replaceStr4Control(Me, True)
    End Sub

    ''' <summary>
    ''' Fills three door sources: doorTable and dvDoorTable2 get doors whose controller is enabled,
    ''' and the two pickers get door names whose controller ID is below 600000. One connection is
    ''' shared; each reader block opens and closes it itself, and the adapter's Fill opens and
    ''' closes it on its own.
    ''' </summary>
    Private Sub _allDoordataRefresh()
        '数据连接对象
        '显示到列表

        Dim cnAccess As OleDb.OleDbConnection = New OleDb.OleDbConnection(g_cnStrAcc)

        Try
            Dim sql As String = " SELECT *  FROM [v_b_door]  WHERE (v_b_Door.f_ControllerEnabled=1)"
            'cmdSelect 建立查询命令对象
            Dim cmdSelect As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql, cnAccess)
            'dsSelect 建立数据集对象
            Dim dsSelect As DataSet = New DataSet("v_b_door")
            'daSelect 建立数据适配器对象
            Dim daSelect As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(cmdSelect)
            'daSelect 填充数据集对象，数据集表名必须与填充语句相一致。
            daSelect.Fill(dsSelect, "alldoor")
            doorTable = dsSelect.Tables("alldoor").Copy()
            dvDoorTable2 = New DataView(doorTable)

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        'comobox选择按钮按照单个的门的位置名称
        Try
            Me.cboReader.Items.Clear()
            Dim cmdSelect As New OleDbCommand("Select * from v_b_door  WHERE v_b_door.f_ControllerID < 600000 ", cnAccess)
            Dim dtr As OleDbDataReader
            Try
                Dim sDoorName As String
                cnAccess.Open()
                dtr = cmdSelect.ExecuteReader()
                While dtr.Read()
                    sDoorName = wgTools.SetObjToStr(dtr.Item("f_DoorName"))
                    ' A name is added only when no existing item equals it, so repeated door names
                    ' are listed once.
                    If Not Me.cboReader.Items.Contains(sDoorName) Then
                        Me.cboReader.Items.Add(sDoorName)
                    End If
                End While
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                cnAccess.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        'checklistbox的按门的位置名称
        Try
            clbReader.Items.Clear()

            bControlByDoors = True

            ' When the operator has a door restriction, str is appended right after IN, so it must
            ' already be a parenthesised list of names. An empty string means no restriction, and
            ' every door under the ID limit is listed.
            Dim str As String = mdlGroupsManager.getDoorName4OperatorStr()

            Dim cmdSelect As New OleDbCommand("Select * from v_b_door  WHERE v_b_door.f_ControllerID < 600000 ", cnAccess)
            If str <> "" Then
                bControlByDoors = True
                Me.clbReader.Items.Clear()

                cmdSelect = New OleDbCommand("Select * from v_b_door  WHERE v_b_door.f_ControllerID < 600000  and  v_b_door.f_DoorName IN " + str, cnAccess)
            End If
            Dim dtr As OleDbDataReader
            Try
                Dim sDoorName As String
                cnAccess.Open()
                dtr = cmdSelect.ExecuteReader()
                While dtr.Read()
                    sDoorName = wgTools.SetObjToStr(dtr.Item("f_DoorName"))
                    If Not Me.clbReader.Items.Contains(sDoorName) Then
                        Me.clbReader.Items.Add(sDoorName)
                    End If
                End While
                dtr.Close()
                Dim i As Integer
                ' All doors start unchecked, so cmdQuery_Click refuses to run until the user ticks
                ' at least one.
                For i = 0 To clbReader.Items.Count - 1
                    clbReader.SetItemChecked(i, False)
                Next
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                cnAccess.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    '结束startDealThread线程(调入信息): 这个方法必须在同一线程中完成
    Private Sub StopStartDealThread()
        ' Thread.Interrupt only takes effect when the thread blocks in a wait, sleep or join. A
        ' worker busy reading records keeps running, and only the reference is dropped here.
        If Not (startDealThread Is Nothing) Then
            startDealThread.Interrupt()
            startDealThread = Nothing
        End If
    End Sub

    Private Delegate Sub _setQueryProgressDelegate(ByVal iValue As Integer, ByVal iMaximum As Integer)
    Private Delegate Sub _setQueryEnabledDelegate(ByVal bEnabled As Boolean)

    ''' <summary>
    ''' Called from the worker thread; BeginInvoke posts the update to the UI thread without
    ''' waiting. Maximum is set before Value, and Value is clamped because a ProgressBar rejects a
    ''' Value above its Maximum: (5, 3) shows 3 of 3.
    ''' </summary>
    Private Sub _setQueryProgress(ByVal iValue As Integer, ByVal iMaximum As Integer)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New _setQueryProgressDelegate(AddressOf _setQueryProgress), iValue, iMaximum)
        Else
            ProgressBar1.Maximum = iMaximum
            ProgressBar1.Value = Math.Min(iValue, iMaximum)
        End If
    End Sub

    ''' <summary>
    ''' Marshals the same way as _setQueryProgress. startDeal disables the query button while it
    ''' runs and re-enables it in its Finally.
    ''' </summary>
    Private Sub _setQueryEnabled(ByVal bEnabled As Boolean)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New _setQueryEnabledDelegate(AddressOf _setQueryEnabled), bEnabled)
        Else
            Me.cmdQuery.Enabled = bEnabled
        End If
    End Sub
    ''' <summary>
    ''' Validates the selection, builds selectDoor and restarts the worker thread. Any exception
    ''' here is swallowed without logging.
    ''' </summary>
    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdQuery.Click

        '查询一个时段的记录

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            Dim i As Integer

            ' With auto-refresh on, an empty selection exits silently instead of showing a message
            ' box on each refresh.
            If clbReader.CheckedItems.Count <= 0 Then
                ' 提示先选择门
                If chkAutoRefresh.Checked = False Then
                    MsgBox(resStr.GetString("strSelectDoorInAdvance"), MsgBoxStyle.Information, MSGTITLE)
                End If

                Exit Sub
            End If

            Me.Label1.Select()

            If Not iCCardGlobal.checkUserValid(cbof_ConsumerName) Then
                Exit Sub
            End If

            ' Prepared here on the UI thread so startDeal_Invoker can show it when nobody is found
            ' inside.
            Me.msgNoRec = Me.Label6.Text + " " & Me.NumericUpDown1.Value & " " + Me.Label7.Text() + ControlChars.CrLf + ControlChars.CrLf + "--" + resStr.GetString("strNoPersonInTheDoor")

            Me.clbReader.Select()
            ' 计算所选择的读卡器
            selectDoor = wgTools.PrepareStr(clbReader.CheckedItems(0), False, "")
            If (clbReader.CheckedItems.Count > 1) Then
                For i = 1 To clbReader.CheckedItems.Count - 1
                    selectDoor = selectDoor + "," + wgTools.PrepareStr(clbReader.CheckedItems(i), False, "")
                Next
            End If

            StopStartDealThread()
            startDealThread = New System.Threading.Thread(AddressOf startDeal)
            startDealThread.IsBackground = True

            ' The worker gets the application's UI culture, so resource strings read on that
            ' thread match the form's language.
            startDealThread.CurrentUICulture = New CultureInfo(iCCardGlobal.g_CultureInfoStr, False)
            '开始执行线程

            startDealThread.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread, posted by startDeal after both result tables are filled. The grids
    ''' are bound to copies, so the next query can clear ds's tables without changing what is shown.
    ''' </summary>
    Public Sub startDeal_Invoker()
        Try
            Dim dtAllow As DataTable = ds.Tables("InOutDetail").Copy()

            '显示
            CType(Me.C1TDBMain, C1TrueDBGrid).DataSource = Nothing
            CType(Me.C1TDBOutside, C1TrueDBGrid).DataSource = Nothing

            If Not dv Is Nothing Then
                dv.Table.Clear()
                dv.Table.Dispose()
            End If

            dv = New DataView(dtAllow)
            dv.RowFilter = ""

            '显示
            Dim dtAllowOutside As DataTable = ds.Tables("OutsideDetail").Copy()


            If Not dvOutside Is Nothing Then
                dvOutside.Table.Clear()
                dvOutside.Table.Dispose()
            End If

            dvOutside = New DataView(dtAllowOutside)
            Me.C1TDBMain.DataSource = dv
            CM = CType(Me.C1TDBMain.BindingContext(dv), CurrencyManager)

            Me.C1TDBOutside.DataSource = dvOutside
            Me.txtPersonsOutSide.Text = CStr(CountOutsideTheDoor)

            ' The door-name filter applies only to the inside list. Print and export are enabled
            ' by the filtered row count, not by CountInsideTheDoor.
            dv.RowFilter = moreDoorNameFilter

            If dv.Count <= 0 Then
                Me.cmdPrint.Enabled = False
                Me.cmdExportToExcel.Enabled = False
            Else
                Me.cmdPrint.Enabled = True
                Me.cmdExportToExcel.Enabled = True
            End If

            ' The layout is reapplied after each rebinding, so merges, hidden columns and captions
            ' are set again on the new data.
            Call _settdbStyle()

            Me.txtPersons.Text = CStr(CountInsideTheDoor)

            '提示
            If CountInsideTheDoor = 0 Then
                If chkAutoRefresh.Checked = False Then
                    MsgBox(msgNoRec, MsgBoxStyle.Information, MSGTITLE)
                End If

                Me.clbReader.Select()
            End If

            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception

            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    '这个方法必须在同一线程中完成
    Public Sub startDeal()
        ' Worker body: reads card records for readers on the selected doors between the start and
        ' end date/time, skipping records with no consumer or with f_Character not above 0. Each
        ' consumer's newest record decides their status. They count as inside when that record's
        ' reader is found in v_b_reader and its f_ReaderNO is neither R1-B nor R2-B. Every other
        ' consumer, including those with no record in the span, is listed outside.
        Dim cancelQueryThread As System.Windows.Forms.MethodInvoker = New System.Windows.Forms.MethodInvoker(AddressOf startDeal_Invoker)

        _setQueryEnabled(False)

        Dim currentCursor As Cursor = Windows.Forms.Cursor.Current
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        _setQueryEnabled(False)
        Try

            Dim strSQLSelect As String

            '步骤1:查询指定时间区间的刷卡者
            '==============================================
            Dim cn As OleDb.OleDbConnection = Nothing
            Try

                Dim dtInsideCard As DataTable
                Dim dtOutsideCard As DataTable
                Dim drNew As DataRow

                _setQueryProgress(0, 100)
                _setQueryProgress(30, 100)

                cn = New OleDb.OleDbConnection(g_cnStrAcc)

                Dim strDoorNO As String = DEFAULT_ALL

                _setQueryProgress(30, 100)
                If cn.State <> ConnectionState.Open Then
                    cn.Open()
                End If

                Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
                cmd.Connection = cn


                strSQLSelect = " SELECT * FROM t_d_CardRecord WHERE 1>0 AND "
                ' 计算所选择的读卡器
                strSQLSelect = strSQLSelect + " f_ReaderID IN (SELECT f_ReaderID FROM v_b_Reader WHERE f_DoorName IN ( " + Me.selectDoor + "))"

                ' The date of one picker and the time of another are joined into a single
                ' yyyy-MM-dd H:mm:ss value. Both bounds are inclusive.
                strSQLSelect = strSQLSelect + " AND ([f_ReadDate]>= " + wgTools.PrepareStr(Format(Me.dtpStartDate.Value, "yyyy-MM-dd") & " " & Format(Me.dtpStartTime.Value, "H:mm:ss"), True, "yyyy-MM-dd H:mm:ss") & ")"
                strSQLSelect = strSQLSelect + " AND ([f_ReadDate]<= " + wgTools.PrepareStr(Format(Me.dtpEndDate.Value, "yyyy-MM-dd") & " " & Format(Me.dtpEndTime.Value, "H:mm:ss"), True, "yyyy-MM-dd H:mm:ss") & ")"
                strSQLSelect = strSQLSelect & " AND NOT ( f_ConsumerID IS NULL) "
                strSQLSelect = strSQLSelect & " AND f_Character >0  "

                ' Newest-first order is what makes the first record seen for a consumer their
                ' latest swipe.
                strSQLSelect = strSQLSelect & " ORDER BY f_ReadDate DESC "

                cmd.CommandText = strSQLSelect
                cmd.CommandTimeout = 180

                Dim rdInsideCard As OleDb.OleDbDataReader = cmd.ExecuteReader()

                Dim iInside As Integer

                ' 重置多次刷卡标记
                Me.dvConsumers.RowFilter = ""
                ' bHave marks each consumer: 0 means no record seen yet, 1 means their latest
                ' record was at an R1-B or R2-B reader or an unknown reader, and 2 means counted
                ' inside. The filter is cleared first so every consumer is reset, because
                ' dvConsumers keeps these marks between queries.
                For iInside = 0 To Me.dvConsumers.Count - 1
                    Me.dvConsumers(iInside).Item("bHave") = 0
                Next


                '显示进度
                _setQueryProgress(0, 100)
                _setQueryProgress(0, Me.dvConsumers.Count)

                Dim strFoundConsumers As String
                strFoundConsumers = ""

                dtInsideCard = ds.Tables("InOutDetail")
                dtInsideCard.Clear()

                Dim dvReaderInfo As DataView
                dvReaderInfo = New DataView(ds.Tables("v_b_reader"))

                '最大检查人数
                Dim maxConsumersReadCount As Integer = Me.dvConsumers.Count()

                ' Nobody is counted inside twice, so once the count reaches the number of
                ' consumers, further records cannot change the result and the loop stops early.
                Me.CountInsideTheDoor = 0
                While rdInsideCard.Read

                    '找到所刷卡的员工
                    Me.dvConsumers.RowFilter = "f_ConsumerID = " & rdInsideCard.Item("f_ConsumerID")
                    '不允许多次刷卡
                    If (Me.dvConsumers.Count > 0 AndAlso Me.dvConsumers(0).Item("bHave") = 0) Then
                        ' Only a consumer still at 0 is handled, so older records of the same
                        ' person are ignored. Example: consumer 7 swiped at an R1-B reader at
                        ' 10:05 and an R1-A reader at 09:00. The 10:05 record is read first and
                        ' leaves bHave at 1, the 09:00 record is then skipped, and consumer 7 ends
                        ' up outside.
                        Me.dvConsumers(0).Item("bHave") = 1

                        '找到相应的读卡器是进门还是出门
                        dvReaderInfo.RowFilter = "f_ReaderID =" & rdInsideCard.Item("f_ReaderID")
                        ' A record whose reader is missing from v_b_reader also leaves bHave at 1.
                        If dvReaderInfo.Count > 0 AndAlso (dvReaderInfo(0).Item("f_ReaderNO") <> "R1-B" AndAlso dvReaderInfo(0).Item("f_ReaderNO") <> "R2-B") Then
                            Me.dvConsumers(0).Item("bHave") = 2

                            drNew = dtInsideCard.NewRow
                            drNew.Item("f_TotalStay") = 0

                            drNew.Item("f_GroupName") = Me.dvConsumers(0).Item("f_GroupName")
                            drNew.Item("f_ConsumerNO") = Me.dvConsumers(0).Item("f_ConsumerNO")
                            drNew.Item("f_WorkNo") = Me.dvConsumers(0).Item("f_WorkNo")

                            drNew.Item("f_ConsumerID") = Me.dvConsumers(0).Item("f_ConsumerID")
                            drNew.Item("f_ConsumerName") = Me.dvConsumers(0).Item("f_ConsumerName")
                            ' The inside row carries the time and door of that latest swipe.
                            drNew.Item("f_ReadDateIn") = rdInsideCard.Item("f_ReadDate")
                            drNew.Item("f_DoorName") = dvReaderInfo(0).Item("f_DoorName")

                            '加入到结果列表中
                            dtInsideCard.Rows.Add(drNew)

                            Me.CountInsideTheDoor += 1
                            '显示进度.
                            _setQueryProgress(Me.CountInsideTheDoor, maxConsumersReadCount)
                            If Me.CountInsideTheDoor >= maxConsumersReadCount Then
                                Exit While
                            End If
                        End If
                    End If
                End While
                rdInsideCard.Close()

                _setQueryProgress(Me.CountInsideTheDoor, maxConsumersReadCount)

                dtOutsideCard = ds.Tables("OutsideDetail")
                Me.dvConsumers.RowFilter = ""
                dtOutsideCard.Clear()

                Me.CountOutsideTheDoor = 0
                ' Every consumer not marked 2 is listed here, including those who had no record at
                ' all.
                For iInside = 0 To Me.dvConsumers.Count - 1
                    If (Me.dvConsumers(iInside).Item("bHave") <> 2) Then
                        drNew = dtOutsideCard.NewRow
                        drNew.Item("f_TotalStay") = 0
                        drNew.Item("f_GroupName") = Me.dvConsumers(iInside).Item("f_GroupName")
                        drNew.Item("f_ConsumerNO") = Me.dvConsumers(iInside).Item("f_ConsumerNO")
                        drNew.Item("f_WorkNo") = Me.dvConsumers(iInside).Item("f_WorkNo")
                        drNew.Item("f_ConsumerID") = Me.dvConsumers(iInside).Item("f_ConsumerID")
                        drNew.Item("f_ConsumerName") = Me.dvConsumers(iInside).Item("f_ConsumerName")
                        dtOutsideCard.Rows.Add(drNew)
                        Me.CountOutsideTheDoor += 1
                    End If
                Next

                _setQueryProgress(0, maxConsumersReadCount)

                ' The UI refresh is posted only when both tables were built. After an exception,
                ' the grids keep the previous result.
                Me.BeginInvoke(cancelQueryThread)
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                If Not cn Is Nothing Then
                    cn.Close()
                End If
            End Try

        Finally
            ' Runs on every exit path, so the query button is re-enabled even after a failure.
            _setQueryEnabled(True)
            Windows.Forms.Cursor.Current = currentCursor
        End Try
    End Sub

    ''' <summary>
    ''' Fills the group combo and arrGroupID in step. Index 0 is the all-groups entry with an empty
    ''' ID. Each later index pairs a name from column 1 with the ID from column 0 of t_b_Group,
    ''' ordered by name. Both lists are then passed to mdlGroupsManager.getGroups.
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand

        cn = New OleDbConnection(g_cnStrAcc)

        Try
            cmd = New OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cn)

            Dim rd As OleDbDataReader
            Try
                Dim strGroupName As String
                Dim strGroupID As String

                cn.Open()
                rd = cmd.ExecuteReader()

                Me.cbof_Group.Items.Add(resStr.GetString("strALL"))
                Me.arrGroupID.Add("")

                While rd.Read
                    strGroupName = wgTools.SetObjToStr(rd.Item(1))
                    strGroupID = wgTools.SetObjToStr(rd.Item(0))
                    Me.cbof_Group.Items.Add(strGroupName)
                    Me.arrGroupID.Add(strGroupID)
                End While
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                cn.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try


        '为部门和班级选择框提供组选择数据。
        mdlGroupsManager.getGroups(Me.cbof_Group, arrGroupID)

    End Sub

    ''' <summary>
    ''' Opens a print preview of the main grid. TopMost is lifted so the preview window can come to
    ''' the front, and it is restored in Finally.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Try
            TopMost = False
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim tdb As C1TrueDBGrid
            tdb = CType(Me.C1TDBMain, C1TrueDBGrid)
            ' Both branches select C1TDBMain.
            If Me.C1DockingTab1.SelectedTab Is Me.C1DockingTabPage1 Then
                tdb = Me.C1TDBMain
            End If

            With tdb.PrintInfo
                .PageHeaderHeight = 40
                .RepeatGridHeader = True
                .RepeatColumnHeaders = True
                .UseGridColors = True
                .ShowOptionsDialog = False
                .VarRowHeight = CType(1, PrintInfo.RowHeightEnum)

                ' Printing margins are in hundredths of an inch: 31 left and right, 100 top and
                ' bottom.
                Dim mm As New System.Drawing.Printing.Margins(31, 31, 100, 100)
                .PageSettings.Margins = mm

                ' The working directory is saved and restored around the preview because the
                ' Style\ layout paths used by _settdbStyle are relative to it.
                Dim strDir As String = Environment.CurrentDirectory
                .PrintPreview()
                Environment.CurrentDirectory = strDir
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
            TopMost = True
        End Try
    End Sub

End Class
