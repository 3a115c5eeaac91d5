''' <summary>
''' Lists consumers and their ID cards in a read-only grid, and lets users add, edit, delete, import
''' from Excel, export, print and copy them. Load starts a background thread whose startSlow posts
''' startSlow_Invoker back to the UI thread. That builds the empty table shape, grid layout and
''' permissions, then calls cmdQuery_Click, which reads the ID range and starts loadData on another
''' thread. loadData fills dsAll chunk by chunk and posts updateGrid_Invoker, which merges chunks
''' into ds behind dv. firstRow4Edit and prevPosition carry the scroll position and current row
''' across reloads after edit or delete.
''' </summary>
Public Class frmConsumers
    ' 数据加载/更新相关类
    Private da As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Holds the single table "v_b_ConsumerIDCard" that the grid shows through dv; loaded chunks
    ''' are merged into it, and cmdQuery_Click empties it before each reload.
    ''' </summary>
    Private ds As DataSet

    '与前台数据绑定相关的变量
    Private CM As CurrencyManager
    ''' <summary>
    ''' View over the ds table, sorted by f_ConsumerNo; it is the grid's DataSource and its Count
    ''' drives button states and the scroll test in updateGrid_Invoker.
    ''' </summary>
    Private WithEvents dv As DataView

    '编辑操作相关的变量
    Private firstRow4Edit As Integer = -1, prevPosition As Integer

    ' 用于管理窗体中的字符串
    Private resStr As Resources.ResourceManager

    Sub New()
        MyBase.New()
        InitializeComponent()
        ' This must follow InitializeComponent, which sets Me.Name. Strings come from
        ' "BrinoNix.frmConsumersStr", and keys match without regard to case.
        resStr = New Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    ''' <summary>
    ''' Every change (new, edit, delete, batch edit, import) reloads the whole list by running the
    ''' query handler with no sender or event args.
    ''' </summary>
    Private Sub _dataRefresh()
        cmdQuery_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Loads the grid layout from the culture-specific Style file when it exists, otherwise from
    ''' the generic one, then hides columns according to global display flags and makes the grid
    ''' read-only.
    ''' </summary>
    Private Sub _tdbStyle()
        Try
            With Me.C1TDBMain
                Dim dc As C1.Win.C1TrueDBGrid.C1DisplayColumn
                Dim lang As String = "lfConsumer"

                ' The Style path is relative, so it resolves against the process's current
                ' directory; print, export and import put that directory back after their dialogs.
                If iCCardGlobal.FileIsExisted("Style\" & lang & "." & iCCardGlobal.g_CultureInfoStr & ".xml") Then
                    .LoadLayout("Style\" & lang & "." & iCCardGlobal.g_CultureInfoStr & ".xml")
                Else
                    .LoadLayout("Style\" & lang & ".xml")
                End If

                Dim ii As Integer
                For ii = 0 To .Splits(0).DisplayColumns.Count - 1
                    dc = .Splits(0).DisplayColumns(ii)
                    ' f_bShift stays visible only when both gbShift and gbDisplayAttendance are
                    ' true; either flag being false hides it.
                    If dc.DataColumn.DataField = "f_bShift" Then
                        If Not iCCardGlobal.gbShift Then
                            dc.Visible = False
                        End If
                        If Not iCCardGlobal.gbDisplayAttendance Then
                            dc.Visible = False
                        End If
                    End If

                    If dc.DataColumn.DataField = "f_AttendEnabled" Then
                        If Not iCCardGlobal.gbDisplayAttendance Then
                            dc.Visible = False
                        End If
                    End If

                    If dc.DataColumn.DataField = "f_EndYMD" Then
                        If Not iCCardGlobal.gbDisplayDeactiveDate Then
                            dc.Visible = False
                        End If
                    End If

                Next
                .Splits(0).HScrollBar.Height = 19
                .Splits(0).ExtendRightColumn = True
                ' Cells cannot be edited in place; all changes go through the dialogs opened by
                ' the command handlers.
                .AllowUpdate = False
            End With


        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        ' Runs outside the Try, so control strings are replaced even when loading the layout
        ' failed.
        iCCardGlobal.replaceStr4Control(Me, True)
    End Sub

    ' 数据加载前对窗体的初始化
    ' 主要是打开 Connection, 创建DataAdepter，仅当第一次需要创建，以后都可重复使用
    Public Sub startSlow()
        ' Called on startSlowThread; BeginInvoke queues startSlow_Invoker on the form's UI thread,
        ' because grid and command controls must be touched there, and returns at once so the
        ' thread can end.
        Dim md As New MethodInvoker(AddressOf startSlow_Invoker)

        Try
            Me.BeginInvoke(md)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Order matters: _settdbStyle must create ds, dv and CM before _dataRefresh clears the table
    ''' and starts the loader that merges into it. Then it disables add-by-reader when no controller
    ''' is enabled, hides editing commands for query-only operators, and ends by stopping the
    ''' wait-cursor timer.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Try
            ' Lets pending window messages, such as the first paint of the form, run before the
            ' slower database work.
            Application.DoEvents()
            _settdbStyle()
            _dataRefresh()

            Me.C1CommandHolder1.SetC1ContextMenu(Me.C1TDBMain, C1CMnuMain)

            ' 获取确认是否含有控制器
            Dim sqlConn As OleDb.OleDbConnection
            Dim sqlComm As OleDb.OleDbCommand
            Dim dataReader As OleDb.OleDbDataReader
            Try
                sqlConn = New OleDb.OleDbConnection(g_cnStrAcc)
                ' Only checks whether at least one row exists; the columns are not read.
                sqlComm = New OleDb.OleDbCommand("SELECT *  from  t_b_Controller where f_Enabled=1", sqlConn)

                Try
                    sqlConn.Open()
                    dataReader = sqlComm.ExecuteReader()
                    ' No enabled controller row means reading cards from a device cannot work, so
                    ' the command is disabled but stays visible.
                    If Not dataReader.Read Then
                        Me.cmdAddByReader.Enabled = False
                    End If
                    dataReader.Close()
                    sqlConn.Close()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                Finally
                    ' Closing an already closed OleDbConnection does nothing, so this second Close
                    ' after the one in the Try is harmless.
                    sqlConn.Close()
                End Try
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            End Try

            Dim fullControl As Integer
            Dim query As Integer
            Dim modify As Integer
            ' When the privilege lookup succeeds with fullControl <= 0 and query > 0, all add,
            ' edit, delete and batch commands are hidden.
            If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "frmConsumers", "") _
                AndAlso (fullControl <= 0) AndAlso (query > 0) Then      ' 没有完全控制权限，有查询权限
                cmdAddByReader.Visible = False
                cmdDelete.Visible = False
                cmdEdit.Visible = False
                cmdNew.Visible = False
                cmdBatchEdit.Visible = False
            End If

            iCCardGlobal.replaceStr4Control(Me, True)

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' The timer's Tick keeps the wait cursor up until startup work is done; stopping it here
        ' lets the cursor go back to normal.
        Me.TimerStartSlow.Enabled = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Fills ds with the column layout of v_b_ConsumerIDCard but no rows, using WHERE 0 &gt; 1, so
    ''' the grid gets its columns before any data arrives. ds and da are created on the first call;
    ''' later calls reuse da with the new command.
    ''' </summary>
    Private Sub _settdbStyle()
        Dim preCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Dim sqlComm As OleDb.OleDbCommand
        Try
            Dim sqlConn As OleDb.OleDbConnection, strSelect As String
            sqlConn = New OleDb.OleDbConnection(g_cnStrAcc)
            strSelect = "" & _
                "   SELECT * from v_b_ConsumerIDCard WHERE 0 > 1 "
            sqlComm = New OleDb.OleDbCommand(strSelect, sqlConn)
            ' 加载空数据，用于获取表结构
            If da Is Nothing Then
                ds = New DataSet("v_b_ConsumerIDCard")
                da = New OleDb.OleDbDataAdapter(sqlComm)
            Else
                da.SelectCommand = sqlComm
            End If
            Try
                ' The grid is detached before Clear so it does not react to the table emptying
                ' while still bound.
                Me.C1TDBMain.DataSource = Nothing
                Me.ds.Clear()
                da.Fill(Me.ds, "v_b_ConsumerIDCard")

                ' A new view and currency manager are made each time; edit, delete and
                ' updateGrid_Invoker all read dv and CM, so they must not run before this.
                dv = New DataView(ds.Tables("v_b_ConsumerIDCard"))
                Me.C1TDBMain.DataSource = dv
                Me.CM = Me.C1TDBMain.BindingContext(dv)

                ' Sorting by consumer number keeps merged chunks in number order, even though
                ' loadData fetches them by ID range.
                dv.Sort = "f_ConsumerNo"
                ' 设置表格的显示格式
                _tdbStyle()
                ' gRunInfo2 receives the row count, which is zero here because the schema query
                ' returns no rows.
                gRunInfo2 = dv.Count
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            Finally
            End Try

            ' With zero rows, edit and delete are disabled; cmdNew is only set in the non-empty
            ' branch, so its current state is left alone when the list is empty.
            If dv.Count <= 0 Then
                cmdEdit.Enabled = False
                cmdDelete.Enabled = False
            Else
                cmdEdit.Enabled = True
                cmdDelete.Enabled = True
                cmdNew.Enabled = True
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = preCursor
        End Try
    End Sub

    ''' <summary>
    ''' Posted to the UI thread by loadData after each chunk. Before the final chunk it merges the
    ''' next chunk only when the user has scrolled near the end of what is shown. After the final
    ''' chunk it merges every chunk still waiting. It then restores the scroll position and current
    ''' record saved by edit or delete.
    ''' </summary>
    Private Sub updateGrid_Invoker()
        Dim scrolledToEndOfCurrentData As Boolean = True
        Try
            ' Example: dv.Count 100 and 20 visible rows. FirstRow 50 gives 50+20+1 = 71 <= 100, so
            ' the user is not at the end and no chunk is added yet. FirstRow 80 gives 101 > 100,
            ' so the flag stays True.
            If Not IsNothing(Me.C1TDBMain.FirstRow) AndAlso Me.C1TDBMain.FirstRow >= 0 _
            AndAlso (Me.C1TDBMain.FirstRow + Me.C1TDBMain.VisibleRows + 1) <= Me.dv.Count Then
                scrolledToEndOfCurrentData = False
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try

        Try
            ' Once loadData has set bAllDataLoaded, merging no longer waits for scrolling: every
            ' chunk from loadedDsIndex on is merged, up to the first one not yet filled.
            If bAllDataLoaded Then    ' 数据全部加载
                Dim first As Long = 0
                If Not IsNothing(Me.C1TDBMain.FirstRow) Then
                    first = Me.C1TDBMain.FirstRow
                End If

                Dim ii As Long, recNO As Long
                recNO = dsAll(0).Tables(0).Rows.Count
                For ii = loadedDsIndex To dsAll.Length - 1
                    If Not bDsAllLoaded(ii) Then Exit For
                    recNO += dsAll(ii).Tables(0).Rows.Count
                    ds.Merge(Me.dsAll(ii))
                    ' Clearing the flag marks the chunk as merged; loadedDsIndex is not advanced
                    ' in this branch, so the flag alone stops a later call from merging it twice.
                    bDsAllLoaded(ii) = False
                Next
                Me.C1TDBMain.Refresh()

                If first < 0 Then first = 0
                ' Exit Try skips positioning on an empty grid, but the button update in the next
                ' Try still runs.
                If Me.C1TDBMain.Splits(0).Rows.Count <= 0 Then Exit Try

                ' 定位当前记录
                If firstRow4Edit >= 0 AndAlso firstRow4Edit < Me.C1TDBMain.Splits(0).Rows.Count Then
                    If prevPosition >= 0 Then
                        If prevPosition < Me.C1TDBMain.Splits(0).Rows.Count Then
                            Me.CM.Position = prevPosition
                        Else
                            Me.CM.Position = Me.C1TDBMain.Splits(0).Rows.Count - 1
                        End If
                    End If
                    Me.C1TDBMain.FirstRow = Math.Max(firstRow4Edit, 0)
                Else
                    Me.C1TDBMain.FirstRow = Math.Max(first, 0)
                End If
                ' Both markers are reset so later chunk updates do not move the user again.
                prevPosition = -1

                firstRow4Edit = -1
            Else    ' 数据未全部加载
                ' Merges exactly one chunk, and only if the user is at the end, a later chunk slot
                ' exists, and the chunk at loadedDsIndex has been filled by the loader.
                If scrolledToEndOfCurrentData AndAlso loadedDsIndex < dsAll.Length - 1 AndAlso bDsAllLoaded(loadedDsIndex) Then

                    Dim first As Long = 0
                    If Me.C1TDBMain.FirstRow > 0 Then
                        first = Me.C1TDBMain.FirstRow
                    End If

                    ds.Merge(Me.dsAll(loadedDsIndex))
                    loadedDsIndex += 1
                    Me.C1TDBMain.Refresh()

                    If dv.Count > 0 Then
                        If first < 0 Then first = 0
                        ' 定位当前记录
                        If firstRow4Edit >= 0 AndAlso firstRow4Edit < Me.C1TDBMain.Splits(0).Rows.Count Then
                            ' Here the markers are reset only when prevPosition fits the current
                            ' rows. Otherwise they are kept, so a later call can place the record
                            ' once more rows have been merged.
                            Dim savedFirstRow As Long = firstRow4Edit
                            If prevPosition >= 0 AndAlso prevPosition < Me.C1TDBMain.Splits(0).Rows.Count Then
                                Me.CM.Position = prevPosition
                                prevPosition = -1
                                firstRow4Edit = -1
                            End If

                            Me.C1TDBMain.FirstRow = Math.Max(savedFirstRow, 0)
                        Else
                            Me.C1TDBMain.FirstRow = Math.Max(first, 0)
                        End If
                    End If

                End If
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
        Try
            If dv.Count <= 0 Then
                cmdEdit.Enabled = False
                cmdDelete.Enabled = False
            Else
                cmdEdit.Enabled = True
                cmdDelete.Enabled = True
                cmdNew.Enabled = True
            End If
            ' A trailing "." after the count shows that the whole list has been loaded.
            If bAllDataLoaded Then
                gRunInfo2 = dv.Count & "."
            Else
                gRunInfo2 = dv.Count
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' One DataSet per f_ConsumerID range, filled on the loader thread and merged into ds on the UI
    ''' thread.
    ''' </summary>
    Private dsAll() As DataSet
    ''' <summary>
    ''' Set True by loadData when a chunk is filled; in the all-loaded branch updateGrid_Invoker
    ''' sets it back to False once the chunk is merged.
    ''' </summary>
    Private bDsAllLoaded() As Boolean
    ''' <summary>
    ''' Runs on loadDataThread. It reads f_ConsumerID from RecIDMin to RecIDMax in inclusive ranges:
    ''' first 101 IDs so the first screen appears quickly, then 10001 IDs each. Each filled chunk
    ''' posts updateGrid_Invoker without waiting. Afterwards it warns about consumers that own more
    ''' than one card.
    ''' </summary>
    Private Sub loadData()
        Me.bAllDataLoaded = False
        Dim md As New MethodInvoker(AddressOf updateGrid_Invoker)
        Dim sqlConn As OleDb.OleDbConnection
        Dim sqlCommand As OleDb.OleDbCommand
        sqlConn = New OleDb.OleDbConnection(g_cnStrAcc)
        sqlCommand = sqlcmdGetRec
        sqlCommand.Connection = sqlConn
        Dim idMin As Long = Me.RecIDMin, idMax As Long = Me.RecIDMax
        Dim ii As Long
        Try
            Dim idTopMin As Long, idTopMax As Long
            Try
                Dim ii2 As Long = 0
                idTopMin = idMin
                idTopMax = idTopMin + 100
                ' The quotient is a Double that ReDim rounds to a whole bound. Example: IDs 1 to
                ' 25000 give 24999/10000 + 2 = 4.4999, rounded to 4, so there are five slots. The
                ' chunks used are 1-101, 102-10102, 10103-20103 and 20104-30104, and the last one
                ' ends the loop because 30104 > 25000.
                ReDim dsAll(Math.Max(0, idMax - idMin) / 10000 + 2)
                ReDim bDsAllLoaded(Math.Max(0, idMax - idMin) / 10000 + 2)
                For ii = 0 To bDsAllLoaded.Length - 1
                    bDsAllLoaded(ii) = False
                Next
                Dim str As String = "", strWhere As String = ""
                str = "" & _
                "    SELECT * from v_b_ConsumerIDCard "
                ' The text from getGroupsStr is appended after the ID range on every chunk query.
                strWhere = getGroupsStr()
                sqlCommand.CommandText = str & _
                 " where [f_ConsumerID] >= " & idTopMin.ToString & " AND [f_ConsumerID] <= " & idTopMax.ToString & " " & strWhere
                ' A new adapter over the command built in cmdQuery_Click; only its CommandText
                ' changes between chunks.
                da = New OleDb.OleDbDataAdapter(sqlCommand)
                While 1 = 1
                    dsAll(ii2) = New DataSet
                    If ii2 >= dsAll.Length Then Exit While
                    da.SelectCommand = sqlCommand
                    da.Fill(dsAll(ii2), "v_b_ConsumerIDCard")
                    Dim dvTmp As New DataView(dsAll(ii2).Tables("v_b_ConsumerIDCard"))
                    bDsAllLoaded(ii2) = True

                    ' 检测是否已加载到最后
                    If idTopMax > idMax OrElse ii2 >= dsAll.Length - 1 Then
                        Me.bAllDataLoaded = True
                        Me.BeginInvoke(md)
                        Exit While
                    End If
                    ' BeginInvoke does not wait for the UI, so the next chunk is fetched while the
                    ' grid updates.
                    Me.BeginInvoke(md)

                    ' Ranges are inclusive and start one above the previous maximum, so they
                    ' neither overlap nor leave gaps.
                    idTopMin = idTopMax + 1
                    idTopMax = idTopMin + 10000
                    sqlCommand.CommandText = str & _
                                 " where [f_ConsumerID] >= " & idTopMin.ToString & " AND [f_ConsumerID] <= " & idTopMax.ToString & " " & strWhere
                    ii2 += 1
                End While

                ' 检测拥有多张卡片的用户记录，弹窗提示

                Dim dstwo As New DataSet
                sqlCommand.Connection = sqlConn
                ' The view has one row per card, so a consumer with three cards appears three
                ' times in this list.
                sqlCommand.CommandText = "select * from v_b_ConsumerIDCard Where f_ConsumerID in( SELECT f_ConsumerID FROM v_b_ConsumerIDCard group by f_ConsumerID having count(f_consumerid)>1) ORDER BY f_ConsumerID"
                Dim daTwo As New OleDb.OleDbDataAdapter(sqlCommand)
                daTwo.SelectCommand = sqlCommand
                daTwo.Fill(dstwo, "v_b_ConsumerIDCard_two")
                If dstwo.Tables("v_b_ConsumerIDCard_two").Rows.Count > 0 Then
                    Dim twoNoStr As String = ""
                    For ii = 0 To dstwo.Tables("v_b_ConsumerIDCard_two").Rows.Count - 1
                        twoNoStr &= dstwo.Tables("v_b_ConsumerIDCard_two").Rows(ii).Item("f_ConsumerNO") & "-" & dstwo.Tables("v_b_ConsumerIDCard_two").Rows(ii).Item("f_ConsumerName") & "-" & dstwo.Tables("v_b_ConsumerIDCard_two").Rows(ii).Item("f_CardNO") & ";"
                        twoNoStr &= vbCrLf
                        ' The check comes after the entry is appended, so up to 22 entries
                        ' (indexes 0 to 21) are listed before the overflow text.
                        If ii > 20 Then
                            twoNoStr &= resStr.GetString("strOver20")
                            Exit For
                        End If
                    Next
                    ' Text comes from resStr using this thread's CurrentUICulture, which
                    ' cmdQuery_Click sets to g_CultureInfoStr.
                    MsgBox(resStr.GetString("strConsumersWithMoreCards") & vbCrLf & _
                        twoNoStr & vbCrLf & resStr.GetString("strProcDeal"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                End If

                gDebugTime("_GetRecordc")
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            Finally
            End Try
        Finally
        End Try
    End Sub

    ' 执行查询 / 同步
    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs)
        ' Not bound with Handles; _dataRefresh and cmdAddByReader_Click call it directly. It reads
        ' the ID range, stops any running loader, empties the table and starts a fresh loadData
        ' thread.
        Dim preCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim sqlConn As OleDb.OleDbConnection
            Dim sqlCmd As OleDb.OleDbCommand
            Dim rd As OleDb.OleDbDataReader = Nothing
            sqlConn = New OleDb.OleDbConnection(g_cnStrAcc)
            Try
                If sqlConn.State = ConnectionState.Closed Then sqlConn.Open()
                Dim str As String
                Me.RecIDMax = 0
                Me.RecIDMin = 0
                str = "SELECT MAX(f_ConsumerID) from t_b_Consumer "
                sqlCmd = New OleDb.OleDbCommand(str, sqlConn)
                rd = sqlCmd.ExecuteReader
                If rd.Read Then
                    ' Prefixing "0" turns an empty result (a NULL maximum on an empty table) into
                    ' "0" and so 0; a value of 250 becomes "0250", which is 250.
                    Me.RecIDMax = CLng("0" & wgTools.SetObjToStr(rd(0)))
                End If
                rd.Close()
                str = "SELECT MIN(f_ConsumerID) from t_b_Consumer "
                sqlCmd = New OleDb.OleDbCommand(str, sqlConn)
                rd = sqlCmd.ExecuteReader
                If rd.Read Then
                    Me.RecIDMin = CLng("0" & wgTools.SetObjToStr(rd(0)))
                End If
                rd.Close()
                sqlConn.Close()
            Finally
                ' Closes the reader if an exception left it open; the connection is closed again
                ' for the same reason.
                If rd IsNot Nothing AndAlso Not rd.IsClosed Then rd.Close()
                sqlConn.Close()
            End Try

            ' An unfinished load is aborted and waited for before the old rows are cleared and a new
            ' one starts, because both would write to dsAll, bDsAllLoaded and loadedDsIndex.
            If Not IsNothing(loadDataThread) Then
                If loadDataThread.IsAlive Then
                    loadDataThread.Abort()
                    loadDataThread.Join()
                End If

                loadDataThread = Nothing
            End If

            Try
                Me.loadedDsIndex = 0
                ' Rows are cleared and the changes accepted, so merges from the new load start
                ' with an empty, unchanged table.
                Me.ds.Tables("v_b_ConsumerIDCard").Rows.Clear()
                Me.ds.AcceptChanges()
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            End Try

            ' 创建查询命令
            Dim cmdGetRec As OleDb.OleDbCommand
            ' The text is blank here; loadData sets the connection and the per-chunk SQL itself.
            cmdGetRec = New OleDb.OleDbCommand
            cmdGetRec.CommandText = ""
            sqlcmdGetRec = cmdGetRec

            loadDataThread = New System.Threading.Thread(AddressOf loadData)
            ' Gives the loader the form's culture so resource strings in its messages follow
            ' g_CultureInfoStr.
            loadDataThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
            ' A background thread does not keep the process alive if the application exits during
            ' a load.
            loadDataThread.IsBackground = True
            loadDataThread.Start()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = preCursor
        End Try
    End Sub

    ' 准备：加载前的初始化
    Private loadDataThread As System.Threading.Thread
    ''' <summary>
    ''' Runs startSlow so Load can return and the form can show before the database work starts.
    ''' </summary>
    Private startSlowThread As System.Threading.Thread
    ''' <summary>
    ''' Inclusive bounds of f_ConsumerID written by cmdQuery_Click and read by loadData to size and
    ''' slice the chunks.
    ''' </summary>
    Private RecIDMax As Long = 0, RecIDMin As Long = 0
    ''' <summary>
    ''' The command is handed from cmdQuery_Click to loadData. bAllDataLoaded is written by the
    ''' loader thread and read by updateGrid_Invoker on the UI thread.
    ''' </summary>
    Private sqlcmdGetRec As OleDb.OleDbCommand, bAllDataLoaded As Boolean
    ''' <summary>
    ''' Index of the next chunk to merge while not everything is loaded; cmdQuery_Click resets it to
    ''' 0.
    ''' </summary>
    Private loadedDsIndex As Long
    Private Sub frmConsumers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form handle key presses such as Delete and Ctrl+F before the focused control
        ' does.
        Me.KeyPreview = True

        updateColorOfC1ToolBar(Me.C1ToolBar1)
        iCCardGlobal.replaceStr4Control(Me, True)

        startSlowThread = New System.Threading.Thread(AddressOf Me.startSlow)
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
    End Sub

    ' 导航条目操作
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdNew.Click
        Try
            Dim frm As New dfrmConsumer
            frm.operateMode = "New"
            If frm.ShowDialog(Me) = DialogResult.OK Then
                _dataRefresh()
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the current position and first visible row for updateGrid_Invoker before the dialog
    ''' opens, and puts the view's sort string back after a successful reload.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEdit.Click
        Try
            Dim frm As New dfrmConsumer
            prevPosition = CM.Position
            Dim strSort As String = Me.C1TDBMain.DataSource.sort
            frm.operateMode = "Edit"
            ' Reads the ID of the current row; with an empty view this throws, and the Catch just
            ' logs it.
            frm.consumerID = dv(CM.Position)("f_ConsumerID")
            firstRow4Edit = C1TDBMain.FirstRow
            If frm.ShowDialog(Me) = DialogResult.OK Then
                _dataRefresh()
                Me.C1TDBMain.DataSource.sort = strSort
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes one consumer in a single transaction on one open connection, using BEGIN, COMMIT and
    ''' ROLLBACK as SQL text. bStatus becomes True only after COMMIT and is never set False here, so
    ''' callers must reset it first.
    ''' </summary>
    Private Sub _deleteConsumer(ByVal id As Long, ByRef bStatus As Boolean)
        Dim sqlConn As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim sqlComm As OleDb.OleDbCommand
        Dim ConsumerID As Long = id

        Try
            Dim intCnt As Integer, str As String
            If sqlConn.State <> ConnectionState.Open Then sqlConn.Open()
            str = "BEGIN TRANSACTION"
            sqlComm = New OleDb.OleDbCommand(str, sqlConn)
            sqlComm.ExecuteNonQuery()

            Try
                ' Privilege and card rows that refer to the consumer are removed before the
                ' consumer row itself.
                str = " delete from [t_d_Privilege] "
                str = str & _
                    "  WHERE [f_ConsumerID]=" & ConsumerID.ToString
                sqlComm = New OleDb.OleDbCommand(str, sqlConn)
                intCnt = sqlComm.ExecuteNonQuery

                str = " DELETE FROM [t_b_IDCard] "
                str = str & _
                        "  WHERE [f_ConsumerID]=" & ConsumerID.ToString
                sqlComm = New OleDb.OleDbCommand(str, sqlConn)
                intCnt = sqlComm.ExecuteNonQuery

                str = " DELETE FROM [t_b_Consumer] "
                str = str & _
                        "  WHERE [f_ConsumerID]=" & ConsumerID.ToString
                sqlComm = New OleDb.OleDbCommand(str, sqlConn)
                intCnt = sqlComm.ExecuteNonQuery

                str = "COMMIT TRANSACTION"
                sqlComm = New OleDb.OleDbCommand(str, sqlConn)
                sqlComm.ExecuteNonQuery()
                bStatus = True
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
                ' Any failed statement rolls back all three deletes, so the consumer stays with
                ' its cards and privileges.
                str = "ROLLBACK TRANSACTION"
                sqlComm = New OleDb.OleDbCommand(str, sqlConn)
                sqlComm.ExecuteNonQuery()
                MsgBox(resStr.GetString("strDeleteFailed"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
            End Try
        Catch exp As Exception
            ' Reached when opening the connection or BEGIN fails; the user sees the raw exception
            ' message.
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            MsgBox(exp.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If sqlConn.State <> ConnectionState.Closed Then
                sqlConn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' With zero or one selected rows, the current record is deleted; with more, every selected row
    ''' is, after a count confirmation. Deleting stops at the first failure and the list is reloaded
    ''' at the end.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDelete.Click
        If C1TDBMain.SelectedRows.Count <= 1 Then
            If MsgBox(resStr.GetString("strDelete") & dv(CM.Position)("f_ConsumerNO") & ":" & dv(CM.Position)("f_ConsumerName") & "?", MsgBoxStyle.OkCancel, MSGTITLE) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        Else
            If MsgBox(resStr.GetString("strDeleteSelected") & C1TDBMain.SelectedRows.Count & "?", MsgBoxStyle.OkCancel, MSGTITLE) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        Cursor.Current = Cursors.WaitCursor
        Try
            Dim bStatus As Boolean = False
            ' Saved so updateGrid_Invoker can bring the user back near the same place once the
            ' reload finishes.
            firstRow4Edit = C1TDBMain.FirstRow
            prevPosition = CM.Position
            If C1TDBMain.SelectedRows.Count <= 1 Then
                wgLog(resStr.GetString("strDelete") & dv(CM.Position)("f_ConsumerNO") & ":" & dv(CM.Position)("f_ConsumerName"), EventLogEntryType.Information, Nothing)
                _deleteConsumer(CLng(dv(CM.Position)("f_ConsumerID")), bStatus)
            Else
                wgLog(resStr.GetString("strDeleteSelected") & C1TDBMain.SelectedRows.Count, EventLogEntryType.Information, Nothing)
                ' IDs are all collected before any delete runs, so the deletes do not depend on
                ' grid rows that may change meanwhile.
                Dim rslNoArr(C1TDBMain.SelectedRows.Count) As Object
                Dim intCount As Integer = C1TDBMain.SelectedRows.Count
                Dim ii As Integer
                For ii = 0 To intCount - 1
                    Try
                        ' SelectedRows holds grid row indexes, used here as indexes into dv; a
                        ' failed read stores 0 and stops collecting.
                        rslNoArr(ii) = dv(C1TDBMain.SelectedRows(ii))("f_ConsumerID")
                    Catch ex As Exception
                        rslNoArr(ii) = 0
                        Exit For
                    End Try
                Next
                For ii = 0 To intCount - 1
                    ' A 0 marks where collecting stopped, so later entries are not deleted.
                    If rslNoArr(ii) = 0 Then Exit For
                    bStatus = False
                    _deleteConsumer(CLng(rslNoArr(ii)), bStatus)
                    If Not bStatus Then Exit For
                    ' Shows progress as a count. Example: with three selected and the second
                    ' delete failing, the first is gone, the loop stops and gRunInfo2 stays 1.
                    gRunInfo2 = (ii + 1)
                Next
            End If
            C1TDBMain.SelectedRows.Clear()
            _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub C1TDBMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        cmdEdit.PerformClick()
    End Sub
    ''' <summary>
    ''' Opens the consumer dialog for the current record without an operateMode, and does not reload
    ''' afterwards.
    ''' </summary>
    Private Sub cmdProperty_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdProperty.Click
        Try
            Dim frm As New dfrmConsumer
            frm.consumerID = dv(CM.Position)("f_ConsumerID")
            frm.ShowDialog(Me)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Picks a controller first; on OK its serial number, COM port, IP address and port go to the
    ''' card-watch dialog. After that dialog closes, the list is reloaded whatever it returned.
    ''' </summary>
    Private Sub cmdAddByReader_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdAddByReader.Click
        Try
            Dim frm As New dfrmSelectController
            If frm.ShowDialog(Me) = DialogResult.OK Then
                Dim frm1 As New dfrmWatchCard
                With frm1
                    .gcurIDDeviceSN = frm.gcurIDDeviceSN
                    .gcurComPort = frm.gcurComPort
                    .gcurIPAddr = frm.gcurIPAddr
                    .gcurPort = frm.gcurPort
                End With
                frm1.ShowDialog(Me)
                cmdQuery_Click(Nothing, Nothing)
                frm1 = Nothing
            End If
            frm = Nothing
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a print preview of the grid with headers repeated on each page and rows stretched to
    ''' fit.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            With C1TDBMain.PrintInfo
                .PageHeaderHeight = 40
                .RepeatGridHeader = True
                .RepeatColumnHeaders = True
                .UseGridColors = True
                .ShowOptionsDialog = False
                .VarRowHeight = C1.Win.C1TrueDBGrid.PrintInfo.RowHeightEnum.StretchToFit
                Dim strcurrentdir As String
                ' The current directory is saved and restored around the preview, so relative
                ' paths such as the Style layout files keep resolving against the same folder.
                strcurrentdir = Environment.CurrentDirectory

                .PrintPreview()

                Environment.CurrentDirectory = strcurrentdir
            End With

        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Writes the visible grid columns to a new workbook: captions in row 0 and data from row 1. It
    ''' then asks where to save, with a default name made of the split caption and a timestamp.
    ''' </summary>
    Private Sub cmdExportToExcel_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdExportToExcel.Click
        Dim strFileName As String = ""
        Try

            Dim xlBook As New C1.C1Excel.C1XLBook, sheet1 As C1.C1Excel.XLSheet
            Dim ii As Integer, ColNo As Integer, RowNo As Integer
            Dim dc As C1.Win.C1TrueDBGrid.C1DisplayColumn

            sheet1 = xlBook.Sheets(0)
            ColNo = 0
            For ii = 0 To Me.C1TDBMain.Splits(0).DisplayColumns.Count - 1
                dc = Me.C1TDBMain.Splits(0).DisplayColumns(ii)
                If dc.Visible Then
                    sheet1(0, ColNo).Value = dc.DataColumn.Caption
                    ' The sheet column width is the grid column width scaled by 18.
                    sheet1.Columns(ColNo).Width = dc.Width * 18
                    ColNo += 1
                End If
            Next

            ' Export DataBody
            For RowNo = 0 To Me.C1TDBMain.Splits(0).Rows.Count - 1
                ' Setting Row moves the grid's current row, which is what makes DataColumn.Value
                ' return that row's cell.
                Me.C1TDBMain.Row = RowNo
                ColNo = 0
                For ii = 0 To Me.C1TDBMain.Splits(0).DisplayColumns.Count - 1
                    dc = Me.C1TDBMain.Splits(0).DisplayColumns(ii)
                    If dc.Visible Then
                        ' Numeric values are kept as numbers so the sheet can compute with them;
                        ' everything else is written as text.
                        If IsNumeric(dc.DataColumn.Value) Then
                            sheet1(RowNo + 1, ColNo).Value = dc.DataColumn.Value
                        Else
                            sheet1(RowNo + 1, ColNo).Value = wgTools.SetObjToStr(dc.DataColumn.Value)
                        End If
                        ColNo += 1
                    End If
                Next
            Next
            strFileName = Me.C1TDBMain.Splits(0).Caption & "-" & Format(Now, "yyyy-MM-dd_HHmmss") & ".xls"
            Dim sfd As New SaveFileDialog
            Dim strSavedFile As String = ""
            sfd.FileName = strFileName
            sfd.Filter = " (*.xls)|*.xls"
            If sfd.ShowDialog(Me) = DialogResult.OK Then
                strSavedFile = sfd.FileName
                xlBook.Save(strSavedFile)
                System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
            Else
                ' On cancel the workbook is disposed and nothing is saved; the Finally still
                ' resets the current directory.
                xlBook.Dispose()
                Exit Sub
            End If
            MsgBox(resStr.GetString("strExportToExcel") & " " & strSavedFile, MsgBoxStyle.OkOnly, MSGTITLE)
        Catch exp As Exception
            ' Any failure, including while building the sheet, is reported as the file being open
            ' elsewhere.
            MsgBox(resStr.GetString("strFile") & strFileName & resStr.GetString("strWasOpen"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
        End Try
    End Sub

    Private Sub C1TDBMain_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBMain.DoubleClick
        ' Double-click edits only when the edit command is visible and enabled, so query-only
        ' operators and empty lists cannot open the editor this way.
        If cmdEdit.Visible AndAlso cmdEdit.Enabled Then cmdEdit.PerformClick()
    End Sub

    '---------------------导入
    Public Sub FuncCtrlShiftQ()
        ' Reveals the hidden import and card-check commands and removes "(10)" from the import
        ' caption.
        cmdImportFromExcel.Visible = True
        cmdImportFromExcel.Text = cmdImportFromExcel.Text.Replace("(10)", "")
        cmdCheckCardNO.Visible = True
    End Sub
    Private Sub frmConsumers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' "=" binds tighter than "And", so this reads Shift And Control And (KeyCode = Q).
        ' KeyPreview lets the form see these keys before the grid.
        If e.Shift And e.Control And e.KeyCode = Keys.Q Then
            FuncCtrlShiftQ()
        End If

        If e.Shift And e.Control And e.KeyCode = Keys.I Then
            copyRecord()
        End If

        Try

            ' Ctrl+F or F3 opens the shared find dialog, aimed at a focused list box or combo box
            ' if there is one, otherwise at the grid.
            If (e.Control And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3 Then
                ' Find Dialog
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    ' Only one find dialog is kept; pressing the key again while it is shown does
                    ' nothing.
                    If dfrmFind1.Visible Then Exit Sub
                End If
                If TypeOf Me.ActiveControl Is ListBox OrElse TypeOf Me.ActiveControl Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(Me.C1TDBMain)
                    dfrmFind1.Show()
                End If
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try

        ' Delete follows the same visibility and enabled rules as the delete command, then puts
        ' focus back on the grid.
        If e.KeyCode = Keys.Delete AndAlso (cmdDelete.Enabled And cmdDelete.Visible) Then
            cmdDelete.PerformClick()
            Me.C1TDBMain.Select()
        End If
    End Sub

    ''' <summary>
    ''' Builds tab-separated text with one line per selected row, using the selected columns when
    ''' there are any and all columns otherwise. A row ends with a tab before its line break.
    ''' </summary>
    Public Sub copyRecord()
        Try
            If Me.C1TDBMain.SelectedRows.Count > 0 Then
                Dim dc As C1.Win.C1TrueDBGrid.C1DataColumn, str As String, intN As Integer
                Dim iii As Integer
                ' SelectedRows yields row indexes, which CellText uses to read each cell's
                ' displayed text.
                For Each iii In Me.C1TDBMain.SelectedRows
                    intN = iii

                    If Me.C1TDBMain.SelectedCols.Count > 0 Then
                        ' 导出指定列
                        For Each dc In Me.C1TDBMain.SelectedCols
                            str &= dc.CellText(intN) & vbTab
                        Next
                    Else
                        ' 导出所有列
                        For Each dc In Me.C1TDBMain.Columns
                            str &= dc.CellText(intN) & vbTab
                        Next
                    End If

                    str &= vbCrLf
                Next
                ' Passing False means the clipboard does not keep the data after the application
                ' exits.
                Clipboard.SetDataObject(str, False)
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ' 导入卡片到设备用户
    Private Sub _displayProc()
        ' Creates the progress window only once; recNum must be set before the call because it
        ' becomes the bar's maximum.
        If dfrmProc Is Nothing Then
            Dim frm1 As New dfrmProcess
            frm1.ProgressBar1.Maximum = recNum
            frm1.StartPosition = FormStartPosition.CenterScreen
            frm1.SizeGripStyle = SizeGripStyle.Hide
            frm1.ControlBox = False
            frm1.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
            frm1.TopLevel = True
            frm1.Show()
            dfrmProc = frm1
        End If
    End Sub
    Private Sub _HideProc()
        ' Can be called more than once; import calls it at the end and again in its Finally.
        If Not dfrmProc Is Nothing Then
            dfrmProc.Hide()
            dfrmProc.Close()
            dfrmProc = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Imports consumers from an Excel sheet through the Jet OLE DB driver. It picks the sheet,
    ''' maps columns by their header text and requires a name column. Each row goes through
    ''' addConsumerNew, with missing consumer numbers assigned from the current maximum, and
    ''' failures are reported at the end.
    ''' </summary>
    Private Sub cmdImportFromExcel_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdImportFromExcel.Click
        ' 导入Excel中指定表格的数据到系统
        ' 根据名字确定
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim strFileName As String = ""
            With Me.OpenFileDialog1
                .Filter = " (*.xls)|*.xls| (*.*)|*.*"
                .FilterIndex = 1
                .RestoreDirectory = True
                Try
                    ' Relative to the current directory; a failure to set it is ignored and the
                    ' dialog opens at its default location.
                    .InitialDirectory = ".\REPORT"
                Catch ex As Exception
                End Try

                .Title = Me.resStr.GetString("strImportFile")
                If Me.OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
                    strFileName = Me.OpenFileDialog1.FileName
                Else
                    Exit Sub
                End If
            End With
            Dim xlBook As New C1.C1Excel.C1XLBook
            ' 定位列
            Dim colConsumerNO As Integer = 0, colName As Integer = 1
            Dim colCardNO As Integer = 2, colDeptName As Integer = 3
            Dim colWorkNo As Integer = -1
            ' 开启连接
            Dim sqlConn As New OleDb.OleDbConnection( _
                    "provider=Microsoft.Jet.OLEDB.4.0; data source= " & strFileName & _
                    ";Extended Properties='Excel 8.0;HDR=YES;IMEX=1;MAXSCANROWS=15;READONLY=FALSE'")
            Dim dtExcel As New DataSet
            sqlConn.Open()
            ' Get Sheet Name
            Dim dataSchema As DataTable = sqlConn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing)
            sqlConn.Close()

            Dim sheetName As String = ""
            ' A workbook with no sheets gives an import count of 0 and stops.
            If dataSchema.Rows.Count <= 0 Then
                MsgBox(Me.C1CommandLink14.Text & ": " & 0, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                Exit Sub
            End If
            ' Falls back to the first sheet, unless one with a known user-information name exists,
            ' in which case that one is used.
            sheetName = wgTools.SetObjToStr(dataSchema.Rows(0).Item(2))

            Dim ii As Integer
            For ii = 0 To dataSchema.Rows.Count - 1
                If wgTools.SetObjToStr(dataSchema.Rows(ii)(2)) = "用户信息资料$" _
                    OrElse wgTools.SetObjToStr(dataSchema.Rows(ii)(2)) = "用戶信息資料$" _
                    OrElse wgTools.SetObjToStr(dataSchema.Rows(ii)(2)) = "UserInformation$" Then
                    sheetName = wgTools.SetObjToStr(dataSchema.Rows(ii)(2))
                    Exit For
                End If
            Next

            ' Every column index starts at -1, so only headers actually found are read later.
            colDeptName = -1
            colName = -1
            colConsumerNO = -1
            colWorkNo = -1
            colCardNO = -1

            Dim bFoundNormalFile As Boolean = False
            ' 列：用户编号 工号 姓名 卡号 部门
            Try
                ' Reading only A1:E1 with HDR=YES returns no data, just the five header texts as
                ' column names.
                Dim da As New OleDb.OleDbDataAdapter("select * from [" & sheetName & "A1:E1]", sqlConn)
                da.Fill(dtExcel, "userInfoTitle")
                Dim colTitle As Object
                colTitle = dtExcel.Tables("userInfoTitle").Columns(0).ColumnName
                If Not wgTools.SetObjToStr(colTitle) = "" Then
                    If UCase(wgTools.SetObjToStr(colTitle)) = "NO" OrElse UCase(wgTools.SetObjToStr(colTitle)) = "NO." _
                        OrElse wgTools.SetObjToStr(colTitle) = "用户编号" OrElse wgTools.SetObjToStr(colTitle) = "用戶編號" Then
                        bFoundNormalFile = True
                    End If
                End If
                For ii = 0 To dtExcel.Tables("userInfoTitle").Columns.Count - 1
                    colTitle = dtExcel.Tables("userInfoTitle").Columns(ii).ColumnName
                    If Not wgTools.SetObjToStr(colTitle) = "" Then
                        ' Matching is on the first two characters, upper-cased: "Name" gives "NA",
                        ' "CardNO" gives "CA", "WorkNo" gives "WO". A later header with the same
                        ' prefix overrides an earlier one.
                        Dim s2 As String = Mid(UCase(wgTools.SetObjToStr(colTitle)), 1, 2)
                        If s2 = "NO" OrElse s2 = "用户" OrElse s2 = "用戶" Then
                            ' No
                            colConsumerNO = ii
                        ElseIf s2 = "WO" OrElse s2 = "工号" OrElse s2 = "工號" Then
                            colWorkNo = ii
                        ElseIf s2 = "NA" OrElse s2 = "姓名" Then
                            colName = ii
                        ElseIf s2 = "CA" OrElse s2 = "卡号" OrElse s2 = "卡號" Then
                            colCardNO = ii
                        ElseIf s2 = "DE" OrElse s2 = "部门" OrElse s2 = "部門" Then
                            colDeptName = ii
                        End If
                    End If
                Next
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            End Try
            ' Without a name column the file is rejected with a fixed message.
            If colName < 0 Then
                MsgBox("Failed: 此文件不是用户导入文件.", MsgBoxStyle.OkOnly, MSGTITLE)
                Exit Sub
            End If
            ' 开始导入/更正卡片号码
            Dim rc As Integer = 0, errMsg As String = "", errNum As Object = 0

            Try
                ' Reads at most columns A to E and rows up to 65535; a failure leaves no
                ' "userInfo" table and the DataView below then fails, ending in the outer Catch.
                Dim da As New OleDb.OleDbDataAdapter("select * from [" & sheetName & "A1:E65535]", sqlConn)
                da.Fill(dtExcel, "userInfo")
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            End Try

            Dim dvExcel As New DataView(dtExcel.Tables("userInfo"))

            Dim importedCount As Integer = 0
            recNum = dvExcel.Count
            _displayProc()

            Dim sqlConn1 As OleDb.OleDbConnection
            Dim sqlCommand1 As OleDb.OleDbCommand
            sqlConn1 = New OleDb.OleDbConnection(g_cnStrAcc)
            sqlCommand1 = New OleDb.OleDbCommand

            sqlCommand1.CommandText = "SELECT  max([f_ConsumerNO]) FROM [t_b_Consumer]"
            sqlCommand1.Connection = sqlConn1
            sqlConn1.Open()
            ' The next free consumer number is the current maximum plus one; an empty table gives
            ' "0" and so 1, and a maximum of 57 gives 58.
            Dim NoMax As Integer = CInt("0" & wgTools.SetObjToStr(sqlCommand1.ExecuteScalar)) + 1
            sqlConn1.Close()

            Dim strCardNO As String = "", strUserNO As String = "", strUserName As String = ""
            Dim strDeptNo As String = "", strWorkNo As String = ""

            Dim dp As String = Me.dfrmProc.Text & "[" & recNum & "]  "
            For ii = 0 To dvExcel.Count - 1
                strCardNO = ""
                strUserNO = ""
                strWorkNo = ""
                strDeptNo = ""
                strUserName = Trim(wgTools.SetObjToStr(dvExcel(ii)(colName)))
                If colConsumerNO >= 0 Then strUserNO = Trim(wgTools.SetObjToStr(dvExcel(ii)(colConsumerNO)))
                If colWorkNo >= 0 Then strWorkNo = Trim(wgTools.SetObjToStr(dvExcel(ii)(colWorkNo)))
                If colCardNO >= 0 Then strCardNO = Trim(wgTools.SetObjToStr(dvExcel(ii)(colCardNO)))
                If colDeptName >= 0 Then strDeptNo = Trim(wgTools.SetObjToStr(dvExcel(ii)(colDeptName)))
                ' Rows with a name are imported; a row with other fields but no name is reported
                ' as "L" plus its 1-based data-row number, and fully blank rows are skipped.
                If Not strUserName = "" Then
                    Me.dfrmProc.ProgressBar1.Value = ii
                    Me.dfrmProc.Text = dp & " " & ii
                    ' Example: NoMax 58 and a row numbered "100" raise NoMax to 100, a successful
                    ' insert makes it 101, and the next row without a number gets 101.
                    If strUserNO = "" Then
                        strUserNO = NoMax
                    ElseIf IsNumeric(strUserNO) Then
                        NoMax = Math.Max(NoMax, CLng(strUserNO))
                    End If
                    ' addConsumerNew returns 1 on success; 0 and -1 are both counted as failures
                    ' and listed by name.
                    If addConsumerNew(strUserNO, strUserName, strCardNO, strDeptNo, strWorkNo) > 0 Then
                        importedCount += 1
                        NoMax += 1
                    Else
                        errMsg &= strUserName & ","
                        errNum += 1
                    End If
                Else
                    If Not (strUserNO = "" AndAlso strUserName = "" AndAlso strCardNO = "" AndAlso strDeptNo = "" AndAlso strWorkNo = "") Then
                        errMsg &= "L" & ii + 1 & ","
                        errNum += 1
                    End If
                    ' The 500-character limit is only checked for rows without a name.
                    If errMsg.Length > 500 Then Exit For
                End If
                If ii >= 65535 Then Exit For    ' 65535
            Next
            _HideProc()

            If Not errMsg = "" Then
                ' The same summary goes to the debug log, a message box and the event log,
                ' followed by the registerCardMinNo setting.
                wgDebugWrite(resStr.GetString("strNotImportedUsers") & ": [" & errNum & resStr.GetString("strUnit") & "]" & vbCrLf & errMsg & vbCrLf & vbCrLf & resStr.GetString("strNotes") & wgTools.GetKeyVal("registerCardMinNo"), EventLogEntryType.Error)
                MsgBox(resStr.GetString("strNotImportedUsers") & ": [" & errNum & resStr.GetString("strUnit") & "]" & vbCrLf & errMsg & vbCrLf & vbCrLf & resStr.GetString("strNotes") & wgTools.GetKeyVal("registerCardMinNo"), MsgBoxStyle.OkOnly, MSGTITLE)
                wgLog(resStr.GetString("strNotImportedUsers") & ": [" & errNum & resStr.GetString("strUnit") & "]" & vbCrLf & errMsg & vbCrLf & vbCrLf & resStr.GetString("strNotes") & wgTools.GetKeyVal("registerCardMinNo"), EventLogEntryType.Information, Nothing)
            End If
            wgLog(Me.C1CommandLink14.Text & ": " & importedCount, EventLogEntryType.Information, Nothing)
            MsgBox(Me.C1CommandLink14.Text & ": " & importedCount, MsgBoxStyle.OkOnly, MSGTITLE)

            _dataRefresh()
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            _HideProc()
            System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ' 自动增加消费者，在已知姓名、卡号、部门的时候，分配新的消费者编号、工号、卡片ID
    Public Function addConsumerNew(ByVal no As String, ByVal name As String, ByVal strCard As String, ByVal dept As String, ByVal workNo As String) As Integer
        ' 检测卡号是否为空
        Dim bApprove As Boolean = False
        ' Returns 1 once the consumer is inserted. It returns 0 for a non-numeric card, a card
        ' already active or a work number already in use. It returns -1 for a card in exponent
        ' form, a card at or below registerCardMinNo, or a failed insert.
        If Not strCard = "" Then
            If IsNumeric(strCard) Then
                ' IsNumeric accepts exponent forms such as "1E5", which are refused here.
                If strCard.ToUpper.IndexOf("E") >= 0 Then
                    Return -1
                End If
                Dim cardNum As Long = CLng(strCard)
                ' Normalises the number, so "00123" becomes "123" before the range check and the
                ' insert.
                strCard = cardNum.ToString
                If cardNum <= CDbl(wgTools.GetKeyVal("registerCardMinNo")) Then
                    Return -1
                End If

                Dim sqlComm As OleDb.OleDbCommand
                Dim sqlConn As New OleDb.OleDbConnection(g_cnStrAcc)
                Try
                    sqlConn.Open()
                    Dim strsql As String
                    Dim rslCount As Object
                    ' Counts cards with status '0' and the same number; any match means the card
                    ' is already in use.
                    strsql = "SELECT count(*) FROM t_b_IDCard WHERE f_CardStatusDesc='0' AND f_CardNO=" & wgTools.PrepareStr(strCard, False, "")
                    sqlComm = New OleDb.OleDbCommand(strsql, sqlConn)
                    rslCount = CInt("0" & wgTools.SetObjToStr(sqlComm.ExecuteScalar))
                    If rslCount Is Nothing OrElse rslCount = 0 Then
                        bApprove = True
                    Else
                        Return 0
                    End If
                Catch exp As Exception
                    wgDebugWrite(exp.ToString, EventLogEntryType.Error)
                Finally
                    sqlConn.Close()
                End Try
            Else
                Return 0
            End If
        End If

        ' 检测工号是否为空
        If Not wgTools.SetObjToStr(workNo).Trim = "" Then
            Dim sqlComm As OleDb.OleDbCommand
            Dim sqlConn As New OleDb.OleDbConnection(g_cnStrAcc)
            Try
                sqlConn.Open()
                Dim strsql As String
                Dim rslCount As Object
                strsql = "SELECT count(*) FROM t_b_Consumer WHERE f_WorkNo=" & wgTools.PrepareStr(workNo.Trim, False, "")
                sqlComm = New OleDb.OleDbCommand(strsql, sqlConn)
                rslCount = CInt("0" & wgTools.SetObjToStr(sqlComm.ExecuteScalar))
                If rslCount Is Nothing OrElse rslCount = 0 Then
                    bApprove = True
                Else
                    Return 0
                End If
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            Finally
                sqlConn.Close()
            End Try
        End If

        ' A consumer with neither card nor work number is approved with just a number and a name.
        If strCard = "" AndAlso wgTools.SetObjToStr(workNo).Trim = "" Then
            bApprove = True
        End If

        If Not bApprove Then
            Return -1
        End If
        If _addConsumer4Import(no, name, strCard, dept, workNo) Then
            Return 1
        Else : Return -1
        End If
    End Function
    ''' <summary>
    ''' Inserts the consumer and, if given, the card in one transaction; the consumer number must be
    ''' numeric. Department, attendance and door flags, a fixed validity range, a fixed password and
    ''' the work number come from literals and arguments. The new ID is then read back by consumer
    ''' number to link the card.
    ''' </summary>
    Private Function _addConsumer4Import(ByVal no As String, ByVal name As String, ByVal strCard As String, ByVal dept As String, ByVal workNo As String) As Boolean
        Dim ConsumerID As Long, cmdInsert As OleDb.OleDbCommand, sqlConn As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim bStatus As Boolean = False

        ' 用户编号必须为数字
        If Not IsNumeric(no) Then Return False

        Try
            Dim intCnt As Integer, str As String
            If sqlConn.State <> ConnectionState.Open Then sqlConn.Open()

            str = "BEGIN TRANSACTION"
            cmdInsert = New OleDb.OleDbCommand(str, sqlConn)
            cmdInsert.ExecuteNonQuery()
            Try
                str = " INSERT INTO [t_b_Consumer]([f_ConsumerNO], [f_ConsumerName], [f_GroupID], "
                str = str & "[f_AttendEnabled], [f_DoorEnabled], [f_BeginYMD], [f_EndYMD],[f_Password], [f_WorkNo])"
                str = str & "VALUES(?"
                str = str & "  ," & wgTools.PrepareStr(name, False, "")
                If dept = "" Then
                    str = str & "  , NULL"
                Else : Dim deptID As Integer = getDeptId(dept)
                    If deptID >= 0 Then
                        str = str & "  , " & wgTools.PrepareStr(deptID, False, "")
                    Else : str = str & "  , NULL"
                    End If
                End If
                str = str & "  ,1"
                str = str & "  ,1"
                str = str & "  ," & wgTools.PrepareStr("2000-01-01", True, "")
                str = str & "  ," & wgTools.PrepareStr("2020-12-31", True, "")
                str = str & "  ," & wgTools.PrepareStr("123456", False, "")
                str = str & "  ," & wgTools.PrepareStr(workNo, False, "")
                str = str & "  )"

                cmdInsert = New OleDb.OleDbCommand(str, sqlConn)
                ' OleDb binds "?" placeholders by position, so this value fills the first column,
                ' f_ConsumerNO.
                cmdInsert.Parameters.AddWithValue("@ConsumerNO", CLng(no))
                intCnt = cmdInsert.ExecuteNonQuery
                str = "SELECT * from [t_b_Consumer] where f_ConsumerNo = ?"
                cmdInsert = New OleDb.OleDbCommand(str, sqlConn)
                cmdInsert.Parameters.AddWithValue("@ConsumerNO", CLng(no))
                ' ExecuteScalar returns the first column of the first matching row, which is used
                ' as the new consumer's ID.
                ConsumerID = CInt("0" & wgTools.SetObjToStr(cmdInsert.ExecuteScalar))

                If Not strCard = "" Then
                    str = "Insert Into [t_b_IDCard] ([f_Cardno], [f_ConsumerID], [f_CardStatusDesc]) "
                    str = str & " values (" & wgTools.PrepareStr(strCard, False, "")
                    str = str & "  , " & ConsumerID.ToString
                    ' The card is stored with status '0', the same status addConsumerNew counts as
                    ' in use.
                    str = str & "  , '0'"
                    str = str & ")"
                    cmdInsert = New OleDb.OleDbCommand(str, sqlConn)
                    intCnt = cmdInsert.ExecuteNonQuery
                End If

                str = "COMMIT TRANSACTION"
                cmdInsert = New OleDb.OleDbCommand(str, sqlConn)
                cmdInsert.ExecuteNonQuery()
                bStatus = True
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
                str = "ROLLBACK TRANSACTION"
                cmdInsert = New OleDb.OleDbCommand(str, sqlConn)
                cmdInsert.ExecuteNonQuery()
            End Try
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            MsgBox(exp.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If sqlConn.State <> ConnectionState.Closed Then
                sqlConn.Close()
            End If
            ' Set in Finally so the function returns bStatus whatever path was taken, False unless
            ' COMMIT ran.
            _addConsumer4Import = bStatus
        End Try
    End Function

    ' 根据部门名称获取部门ID，不存在时自动创建
    Private Function getDeptId(ByVal deptName As String) As Integer
        ' Returns the group ID for an exact name, creating the group when it is missing, and -1 on
        ' any failure. For "Sales\East" the part before the first backslash, "Sales", is created
        ' first if absent, then "Sales\East" itself.
        Dim sqlComm As OleDb.OleDbCommand
        Dim sqlConn As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim deptID As Integer = -1
        Try
            sqlConn.Open()
            Dim rd As OleDb.OleDbDataReader
            Dim strSql As String = " SELECT * FROM [t_b_Group]  WHERE [f_GroupName]=" & wgTools.PrepareStr(deptName, False, "")
            sqlComm = New OleDb.OleDbCommand(strSql, sqlConn)
            rd = sqlComm.ExecuteReader()
            If rd.Read() Then
                deptID = CInt(rd("f_GroupID"))
                rd.Close()
                ' Exit Try skips creation; Finally still closes the connection.
                Exit Try
            End If
            rd.Close()

            ' 上级部门不存在时先创建
            If deptName.IndexOf("\") >= 0 Then
                Dim parentName As String = deptName.Substring(0, deptName.IndexOf("\"))
                If parentName <> "" Then
                    strSql = " SELECT * FROM [t_b_Group]  WHERE [f_GroupName]=" & wgTools.PrepareStr(parentName, False, "")
                    sqlComm = New OleDb.OleDbCommand(strSql, sqlConn)
                    rd = sqlComm.ExecuteReader()
                    If rd.Read() Then
                        rd.Close()
                    Else
                        rd.Close()
                        strSql = " INSERT INTO [t_b_Group]( "
                        strSql = strSql & " [f_GroupName], [f_Notes]) "
                        strSql = strSql & " VALUES(" & wgTools.PrepareStr(parentName, False, "")
                        strSql = strSql & "  ," & wgTools.PrepareStr("", False, "")
                        strSql = strSql & "  )"
                        sqlComm = New OleDb.OleDbCommand(strSql, sqlConn)
                        sqlComm.ExecuteNonQuery()
                    End If
                End If
            End If

            strSql = " INSERT INTO [t_b_Group]( "
            strSql = strSql & " [f_GroupName], [f_Notes]) "
            strSql = strSql & " VALUES(" & wgTools.PrepareStr(deptName, False, "")
            strSql = strSql & "  ," & wgTools.PrepareStr("", False, "")
            strSql = strSql & "  )"
            sqlComm = New OleDb.OleDbCommand(strSql, sqlConn)
            ' The new row's ID is read back by name below, since the insert itself does not return
            ' it.
            sqlComm.ExecuteNonQuery()

            strSql = " SELECT * FROM [t_b_Group]  WHERE [f_GroupName]=" & wgTools.PrepareStr(deptName, False, "")
            sqlComm = New OleDb.OleDbCommand(strSql, sqlConn)
            rd = sqlComm.ExecuteReader()
            If rd.Read() Then
                deptID = CInt(rd("f_GroupID"))
                rd.Close()
            Else
                rd.Close()
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            sqlConn.Close()
        End Try
        Return deptID
    End Function

    ' 批量编辑
    Private Sub cmdBatchEdit_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdBatchEdit.Click
        Try
            Dim frm As New dfrmConsumerBatchUpdate
            ' Reloads only when the batch update dialog returns OK.
            If frm.ShowDialog(Me) = DialogResult.OK Then
                _dataRefresh()
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ' 查询
    Private Sub cmdFind_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdFind.Click
        Try
            ' Reuses one find dialog and does not open it again while it is visible.
            If dfrmFind1 Is Nothing Then
                dfrmFind1 = New dfrmFind
            Else
                If dfrmFind1.Visible Then Exit Sub
            End If
            dfrmFind1.setObjtoFind(Me.C1TDBMain)
            dfrmFind1.Show()
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdCheckCardNO_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdCheckCardNO.Click
        Try
            ' The card-check dialog is created on first use and then reused; it works against the
            ' grid.
            If dfrmCheck Is Nothing Then
                dfrmCheck = New dfrmCheckCardNO
            Else
                If dfrmCheck.Visible Then Exit Sub
            End If
            dfrmCheck.setObjtoFind(Me.C1TDBMain)
            dfrmCheck.Show()
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ' 卡遗失处理
    Private Sub cmdCardLost_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdCardLost.Click
        Try
            ' Assumes the parent form is frmMainMj; the lost-card dialog is shown through that
            ' parent's dispDfrm.
            Dim frmP As frmMainMj = Me.ParentForm()
            Dim newForm As Object = New dfrmCardLostRegister
            frmP.dispDfrm(newForm)
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Created at declaration and shared by the toolbar Find command and the Ctrl+F/F3 keys.
    ''' </summary>
    Private dfrmFind1 As New dfrmFind
    ''' <summary>
    ''' Not Nothing only while the import progress window is shown.
    ''' </summary>
    Private dfrmProc As dfrmProcess
    ''' <summary>
    ''' Number of Excel rows to import, used as the progress bar maximum.
    ''' </summary>
    Private recNum As Integer
    Private dfrmCheck As dfrmCheckCardNO
    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        ' Keeps the wait cursor up while startup work runs; startSlow_Invoker disables this timer
        ' when done.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
    End Sub
End Class
