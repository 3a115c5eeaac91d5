''' <summary>
''' Lists access privilege rows from v_d_Privilege, joined with t_b_ControlSeg, in a grid ordered
''' either by door then consumer or by consumer then door, and offers delete, batch change, print,
''' Excel export and search. On load a background thread posts startSlow_Invoker to the UI thread.
''' That method binds an empty table that carries only the schema, applies the column layout, hides
''' commands based on operator rights and may start a query. cmdQuery_Click reads the f_RecID range,
''' clears the bound table and starts loadData on a worker thread. loadData fills the dsAll blocks
''' by f_RecID range and posts updateGrid_Invoker after each block, which merges ready blocks into
''' ds. The threads share dsAll, bDsAllLoaded, bAllDataLoaded, loadedDsIndex and currentStyle, and
''' the grid is bound to ds through dv.
''' </summary>
Public Class frmPrivilege

    ''' <summary>
    ''' Builds the designer controls first, then creates the resource manager that later supplies
    ''' localized message and menu texts through resStr.GetString.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

        '创建资源管理器
        resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())
        ' The resource name is built from the form name, for example "BrinoNix.frmPrivilegeStr".
        resStr.IgnoreCase = True  '忽略大小写
    End Sub

    ''' <summary>
    ''' Adapter created on the first _settdbStyle call and then replaced by loadData on the worker
    ''' thread for each range query.
    ''' </summary>
    Private da As OleDb.OleDbDataAdapter      '数据适配器
    ''' <summary>
    ''' DataSet whose "v_d_Privilege" table backs dv and the grid; updateGrid_Invoker merges each
    ''' loaded block into it.
    ''' </summary>
    Private ds As DataSet   '数据集
    Private CM As CurrencyManager
    ''' <summary>
    ''' View over ds.Tables("v_d_Privilege") that is bound to the grid; it is recreated on every
    ''' _settdbStyle call, and CM tracks its current row.
    ''' </summary>
    Private WithEvents dv As DataView
    ''' <summary>
    ''' Set to "ByDoor" or "ByConsumer" by the two layout methods and read by
    ''' cmdBatchPrivilege_Click to reapply the matching layout.
    ''' </summary>
    Private displayStatus As String
    ''' <summary>
    ''' Either "_tdbStyle" or "_tdbStyleByConsumer"; it picks both the grid layout and the ORDER BY
    ''' used by _settdbStyle, loadData and updateGrid_Invoker.
    ''' </summary>
    Private currentStyle As String = "_tdbStyle"

    ''' <summary>
    ''' Untyped door filter; when it is non-empty, loadData runs one unpaged query restricted to
    ''' this f_DoorFullName instead of the f_RecID blocks.
    ''' </summary>
    Public selectedDoorName
    Private resStr As System.Resources.ResourceManager
    ''' <summary>
    ''' SQL text appended directly after the WHERE condition in loadData, so it must be a fragment
    ''' that can follow a condition.
    ''' </summary>
    Private selectedUsers As String = ""

    Private startSlowThread As System.Threading.Thread

    ''' <summary>
    ''' Reloads the data through cmdQuery_Click with no sender; the grid layout is not reapplied
    ''' here.
    ''' </summary>
    Private Sub _dataRefresh()
        cmdQuery_Click(Nothing, Nothing) '增加QUERY方法
    End Sub

    ''' <summary>
    ''' Applies the by-door layout: it prefers a culture-specific layout file and otherwise falls
    ''' back to the neutral one, then adjusts column visibility.
    ''' </summary>
    Private Sub _tdbStyle()
        Dim cur As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try
            With C1TDBMain
                Dim strStyle As String = "lfPrivilegeByDoor"

                ' For example, with g_CultureInfoStr "en" it first tries
                ' Style\lfPrivilegeByDoor.en.xml, and only if that file is missing it loads
                ' Style\lfPrivilegeByDoor.xml.
                If iCCardGlobal.FileIsExisted("Style\" + strStyle + "." + iCCardGlobal.g_CultureInfoStr + ".xml") Then
                    .LoadLayout("Style\" + strStyle + "." + iCCardGlobal.g_CultureInfoStr + ".xml")
                Else
                    .LoadLayout("Style\" + strStyle + ".xml")
                End If
                ' The last column stretches to fill the grid width, and FetchRowStyles lets the
                ' grid ask for a style for each row.
                .Splits(0).ExtendRightColumn = True
                .FetchRowStyles = True
                .Splits(0).HScrollBar.Height = 19
                displayStatus = "ByDoor"

                Dim c As C1.Win.C1TrueDBGrid.C1DisplayColumn
                ' Each visible column is checked against several data fields, so one column can
                ' match more than one If in a single pass.
                For Each c In .Splits(0).DisplayColumns
                    If c.DataColumn.DataField = "f_ControlSegIDBAK" Then c.Visible = iCCardGlobal.gbControlTimeSegEnabled
                    ' In the door view the raw segment column is rebound to the computed
                    ' f_ControlSegIDBAK field, so it shows the segment id with its name; both
                    ' columns are shown only when time segments are enabled.
                    If c.DataColumn.DataField = "f_ControlSegID" Then
                        c.Visible = iCCardGlobal.gbControlTimeSegEnabled
                        c.DataColumn.DataField = "f_ControlSegIDBAK"
                    End If
                    ' The begin and end date columns are hidden in this view whatever the layout
                    ' file says.
                    If c.DataColumn.DataField = "f_BeginYMD" Then c.Visible = False
                    If c.DataColumn.DataField = "f_EndYMD" Then c.Visible = False
                Next
            End With
        Catch err As Exception
            iCCardGlobal.wgDebugWrite(err.ToString, EventLogEntryType.Error)
        End Try

        ' Restored after the Try block; because the Catch only logs, the cursor is reset even when
        ' the layout load fails.
        System.Windows.Forms.Cursor.Current = cur
    End Sub

    ''' <summary>
    ''' Same steps as _tdbStyle but with the by-consumer layout; here f_ControlSegID keeps its raw
    ''' binding and only its visibility follows gbControlTimeSegEnabled.
    ''' </summary>
    Private Sub _tdbStyleByConsumer()
        Dim cur As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try
            With C1TDBMain
                Dim strStyle As String = "lfPrivilegeByConsumer"

                If iCCardGlobal.FileIsExisted("Style\" + strStyle + "." + iCCardGlobal.g_CultureInfoStr + ".xml") Then
                    .LoadLayout("Style\" + strStyle + "." + iCCardGlobal.g_CultureInfoStr + ".xml")
                Else
                    .LoadLayout("Style\" + strStyle + ".xml")
                End If
                .Splits(0).ExtendRightColumn = True
                .Splits(0).HScrollBar.Height = 19
                .FetchRowStyles = True
                displayStatus = "ByConsumer"
                Dim c As C1.Win.C1TrueDBGrid.C1DisplayColumn
                For Each c In .Splits(0).DisplayColumns
                    If c.DataColumn.DataField = "f_ControlSegID" Then c.Visible = iCCardGlobal.gbControlTimeSegEnabled
                    If c.DataColumn.DataField = "f_BeginYMD" Then c.Visible = False
                    If c.DataColumn.DataField = "f_EndYMD" Then c.Visible = False
                Next
            End With
        Catch err As Exception
            iCCardGlobal.wgDebugWrite(err.ToString, EventLogEntryType.Error)
        End Try

        System.Windows.Forms.Cursor.Current = cur
    End Sub


    ''' <summary>
    ''' Runs on startSlowThread and marshals startSlow_Invoker onto the UI thread, because the
    ''' controls must only be touched there; if BeginInvoke throws, the exception is ignored and the
    ''' setup does not run.
    ''' </summary>
    Public Sub startSlow()
        Dim dlg As New MethodInvoker(AddressOf Me.startSlow_Invoker)
        Try
            Me.BeginInvoke(dlg)
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' UI-thread setup that runs after Load returns: it makes the grid read-only, attaches the
    ''' context menu, binds the empty schema table and trims the commands by operator rights.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Application.DoEvents()
        ' Edits are never made in the grid itself; changes go through dialogs and the delete
        ' command.
        C1TDBMain.AllowUpdate = False
        C1CommandHolder1.SetC1ContextMenu(Me.C1TDBMain, C1CMnuMain)
        ' Binds an empty result that carries only the columns, so the layout files have a schema
        ' to attach to before any rows load.
        _settdbStyle()

        ' The batch command starts hidden; only Ctrl+Shift+Q (FuncCtrlShiftQ) shows it again.
        Me.cmdBatchPrivilege.Visible = False
        Dim fullControl As Integer, query As Integer, modify As Integer
        ' Operators without full control but with the query right lose all editing commands.
        If iCCardGlobal.getOperatorPrivilege(fullControl, query, modify, iCCardGlobal.currentOperatorID, "frmPrivilege", "") AndAlso fullControl <= 0 AndAlso query > 0 Then
            Me.cmdBatchPrivilege.Visible = False
            Me.cmdDeleteOnePrivilege.Visible = False
            Me.cmdChangePrivilegeByConsumer.Visible = False
            Me.cmdUpload.Visible = False
        End If
        ' When the operator is limited by groups or doors, single-row delete is hidden as well.
        If mdlGroupsManager.getGroupsStr <> "" OrElse mdlGroupsManager.getDoors4OperatorStr <> "" Then
            cmdDeleteOnePrivilege.Visible = False
        End If

        ' Lets frmPrivilege_KeyDown see the shortcut keys even while the grid has focus.
        Me.KeyPreview = True
        iCCardGlobal.replaceStr4Control(Me, True)

        ' The first load is skipped when auto-loading of privilege data is switched off, which
        ' leaves the grid empty until a query runs.
        If Not iCCardGlobal.gbDontAutoloadPrivilegeData Then cmdQuery_Click(Nothing, Nothing)


        ' Stopping the timer ends the wait cursor that TimerStartSlow_Tick keeps setting.
        TimerStartSlow.Enabled = False
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    '增加实现 分页显示记录 的数据表状态
    Private Sub _settdbStyle()
        ' Rebuilds the bound table from a query that returns no rows, then reapplies the layout
        ' that matches currentStyle; the real rows arrive later through loadData.
        Dim cur As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try
            Dim cn As New OleDb.OleDbConnection(iCCardGlobal.g_cnStrAcc)
            Dim sql_selection As String
            ' The two branches differ only in ORDER BY; the select list is written once in SQL
            ' Server syntax and once in Access syntax.
            If currentStyle = "_tdbStyle" Then
                'Users
                If wgTools.isSqlServer Then
                    ' The computed f_ControlSegIDBAK shows "id [name]" when the segment has a
                    ' name, otherwise the joined segment id, otherwise the privilege's own segment
                    ' id; for example, segment 3 named X gives "3 [X]", and an unmatched segment 5
                    ' gives "5".
                    sql_selection = "     SELECT v_d_Privilege.*, " _
                        & "CASE WHEN [t_b_ControlSeg].[f_ControlSegName] IS NULL THEN CASE WHEN [t_b_ControlSeg].[f_ControlSegID] IS NULL THEN CONVERT(nvarchar(50),[v_d_Privilege].[f_ControlSegID]) ELSE CONVERT(nvarchar(50),[t_b_ControlSeg].[f_ControlSegID]) END" _
                        & " ELSE CONVERT(nvarchar(50),[t_b_ControlSeg].[f_ControlSegID]) + ' [' + [t_b_ControlSeg].[f_ControlSegName] + ']' END AS f_ControlSegIDBAK "
                Else
                    ' The Access form of the same expression, using IIF, ISNULL, CSTR and & in
                    ' place of CASE, CONVERT and +.
                    sql_selection = "     SELECT v_d_Privilege.*, " _
                        & "IIF(ISNULL([t_b_ControlSeg].[f_ControlSegName]), iif(isnull([t_b_ControlSeg].[f_ControlSegID]),CSTR(v_d_Privilege.f_ControlSegID), CSTR([t_b_ControlSeg].[f_ControlSegID])), CSTR([t_b_ControlSeg].[f_ControlSegID]) & ' [' & [t_b_ControlSeg].[f_ControlSegName] & ']') AS f_ControlSegIDBAK "
                End If
                sql_selection &= " FROM v_d_Privilege LEFT JOIN t_b_ControlSeg ON v_d_Privilege.f_ControlSegID = t_b_ControlSeg.f_ControlSegID "
                ' 0>1 is never true, so Fill returns only the column schema and no rows.
                sql_selection &= "  WHERE 0>1  "
                sql_selection &= "  ORDER BY f_DoorFullName ASC, f_ConsumerName ASC  "
            Else
                If wgTools.isSqlServer Then
                    sql_selection = "     SELECT v_d_Privilege.*, " _
                        & "CASE WHEN [t_b_ControlSeg].[f_ControlSegName] IS NULL THEN CASE WHEN [t_b_ControlSeg].[f_ControlSegID] IS NULL THEN CONVERT(nvarchar(50),[v_d_Privilege].[f_ControlSegID]) ELSE CONVERT(NVARCHAR(50),[t_b_ControlSeg].[f_ControlSegID]) END" _
                        & " ELSE CONVERT(NVARCHAR(50),[t_b_ControlSeg].[f_ControlSegID]) + ' [' + [t_b_ControlSeg].[f_ControlSegName] + ']' END AS f_ControlSegIDBAK "
                Else
                    sql_selection = "     SELECT v_d_Privilege.*, " _
                    & "IIF(ISNULL([t_b_ControlSeg].[f_ControlSegName]), iif(isnull([t_b_ControlSeg].[f_ControlSegID]),CSTR(v_d_Privilege.f_ControlSegID), CSTR([t_b_ControlSeg].[f_ControlSegID])), CSTR([t_b_ControlSeg].[f_ControlSegID]) & ' [' & [t_b_ControlSeg].[f_ControlSegName] & ']') AS f_ControlSegIDBAK "
                End If
                sql_selection &= " FROM v_d_Privilege LEFT JOIN t_b_ControlSeg ON v_d_Privilege.f_ControlSegID = t_b_ControlSeg.f_ControlSegID "
                sql_selection &= "  WHERE 0>1  "
                sql_selection &= "  ORDER BY f_ConsumerName ASC, f_DoorFullName ASC  "
            End If

            Dim cmd As New OleDb.OleDbCommand(sql_selection, cn)

            ' ds and da are created only once; later calls swap in the new select command and
            ' reuse the same DataSet.
            If da Is Nothing Then
                ds = New DataSet("v_d_Privilege")

                da = New OleDb.OleDbDataAdapter(cmd)
            Else
                da.SelectCommand = cmd
            End If
            Try
                ' The grid is detached before the clear and refill, and then bound again to a
                ' fresh DataView.
                Me.C1TDBMain.DataSource = Nothing
                ds.Clear()
                da.Fill(ds, "v_d_Privilege")
                dv = New DataView(ds.Tables("v_d_Privilege"))
                Me.C1TDBMain.DataSource = dv
                ' CM is taken from the grid's BindingContext for this view;
                ' cmdDeleteOnePrivilege_Click uses CM.Position to find the current row.
                CM = CType(Me.C1TDBMain.BindingContext.Item(dv), CurrencyManager)

                If currentStyle = "_tdbStyle" Then
                    _tdbStyle()
                Else
                    _tdbStyleByConsumer()
                End If

                ' Publishes the row count (zero at this point) through gRunInfo2.
                iCCardGlobal.gRunInfo2 = dv.Count
            Catch ex As Exception
                iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
            End Try
            ' Export and print are enabled only while the view has rows.
            If dv.Count <= 0 Then
                cmdExportToExcel.Enabled = False
                cmdPrint.Enabled = False
            Else
                cmdExportToExcel.Enabled = True
                cmdPrint.Enabled = True
            End If
        Catch ex As Exception
        Finally
            ' Restores the cursor on every path, including the failures that the outer Catch
            ' ignores.
            System.Windows.Forms.Cursor.Current = cur
        End Try
    End Sub

#Region "为载入记录 采用分页方式"
    ' For load record by group
    Private sqlcmdGetRec As OleDb.OleDbCommand
    ''' <summary>
    ''' Worker thread that runs loadData; cmdQuery_Click aborts any running instance before it
    ''' starts a new one.
    ''' </summary>
    Private loadDataThread As System.Threading.Thread

    ''' <summary>
    ''' Lowest and highest f_RecID in t_d_Privilege, read by cmdQuery_Click; loadData splits this
    ''' range into blocks.
    ''' </summary>
    Private RecIDMax As Int64 = 0
    Private RecIDMin As Int64 = 0

    '为迁就命名规则 修改_updateGrid 为 updateGrid_Invoker
    Private Sub updateGrid_Invoker()
        ' Runs on the UI thread through BeginInvoke from loadData and merges loaded blocks into
        ' ds. While loading is still going on, it merges only when the user has scrolled to the
        ' last visible rows.
        Dim bAtLastLines As Boolean = True
        Try
            ' bAtLastLines stays true unless at least one row lies beyond the visible window. For
            ' example, FirstRow 0 and VisibleRows 20 give 21, so a count of 21 sets it to false,
            ' while a count of 20 keeps it true.
            If Not IsNothing(C1TDBMain.FirstRow) AndAlso C1TDBMain.FirstRow >= 0 Then
                If C1TDBMain.FirstRow + C1TDBMain.VisibleRows + 1 <= dv.Count Then
                    bAtLastLines = False
                End If
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Try
            ' Once the worker has finished, every consecutive ready block from loadedDsIndex
            ' onward is merged in one pass, and its flag is cleared so a later call does not merge
            ' it again.
            If bAllDataLoaded Then
                Dim prevFirstRow As Int64 = 0
                Dim prevLoadedDsIndex, prevMaxRecCount As Int64
                If Not IsNothing(C1TDBMain.FirstRow) Then prevFirstRow = C1TDBMain.FirstRow
                prevMaxRecCount = dsAll(0).Tables(0).Rows.Count
                For prevLoadedDsIndex = loadedDsIndex To dsAll.Length - 1
                    If Not bDsAllLoaded(prevLoadedDsIndex) Then Exit For
                    prevMaxRecCount += dsAll(prevLoadedDsIndex).Tables(0).Rows.Count
                    ds.Merge(dsAll(prevLoadedDsIndex))
                    bDsAllLoaded(prevLoadedDsIndex) = False
                Next
                If currentStyle = "_tdbStyle" Then
                    ' Merged rows are added to the end of the table, so the sort is set again
                    ' through the late-bound DataSource to restore the order chosen by
                    ' currentStyle.
                    C1TDBMain.DataSource.sort = "f_DoorFullName ASC, f_ConsumerName ASC"
                Else
                    C1TDBMain.DataSource.sort = "f_ConsumerName ASC, f_DoorFullName ASC "
                End If
                C1TDBMain.Refresh()
                ' Puts the scroll position back to where it was before the merge and re-sort.
                C1TDBMain.FirstRow = Math.Max(prevFirstRow, 0)
            ElseIf bAtLastLines AndAlso loadedDsIndex < dsAll.Length - 1 AndAlso bDsAllLoaded(loadedDsIndex) Then
                Dim prevFirstRow As Int64 = 0
                If C1TDBMain.FirstRow > 0 Then prevFirstRow = C1TDBMain.FirstRow
                ds.Merge(dsAll(loadedDsIndex))
                loadedDsIndex += 1
                C1TDBMain.Refresh()

                ' The previous top row is restored only if it still falls inside the view.
                If dv.Count > 0 Then
                    If prevFirstRow < 0 Then prevFirstRow = 0
                    If prevFirstRow < dv.Count Then
                        C1TDBMain.FirstRow = Math.Max(prevFirstRow, 0)
                    End If
                End If
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Try
            If dv.Count <= 0 Then
                cmdExportToExcel.Enabled = False
                cmdPrint.Enabled = False
            Else
                cmdExportToExcel.Enabled = True
                cmdPrint.Enabled = True
            End If
            ' A trailing "." marks that loading has finished; for example, 1234 rows show as
            ' "1234." when done and as "1234" while blocks are still arriving.
            If bAllDataLoaded Then
                iCCardGlobal.gRunInfo2 = CType(dv.Count, String) + "."
            Else
                iCCardGlobal.gRunInfo2 = CType(dv.Count, String)
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' One DataSet per f_RecID range, filled by loadData on the worker thread and merged into ds on
    ''' the UI thread.
    ''' </summary>
    Private dsAll() As DataSet
    ''' <summary>
    ''' Set to True by the worker when its block is filled, and set back to False by
    ''' updateGrid_Invoker when it merges blocks after all data has loaded.
    ''' </summary>
    Private bDsAllLoaded() As Boolean
    ''' <summary>
    ''' Set by the worker once no more blocks will be filled; updateGrid_Invoker then switches to
    ''' merging everything that is ready.
    ''' </summary>
    Private bAllDataLoaded As Boolean
    ''' <summary>
    ''' Index of the next block that updateGrid_Invoker merges in the incremental path;
    ''' cmdQuery_Click resets it to 0.
    ''' </summary>
    Private loadedDsIndex As Int64
    ''' <summary>
    ''' Worker-thread loader. It either runs one door-filtered query, or walks f_RecID from RecIDMin
    ''' in growing inclusive ranges, filling one dsAll slot per range and posting updateGrid_Invoker
    ''' after each slot.
    ''' </summary>
    Private Sub loadData()
        bAllDataLoaded = False
        Dim InvokerDlg As New MethodInvoker(AddressOf updateGrid_Invoker)
        Dim cn As New OleDb.OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Dim cmd As OleDb.OleDbCommand
        Dim LoopRecPos As Int64
        Dim RecBeginPos, RecEndPos As Int64
        Dim blockWidth As Object
        Dim maxRecPos As Int64

        ' The first range spans only 100 ids so the first rows appear quickly; later ranges span
        ' blockWidth ids, which grows at blocks 10 and 20.
        blockWidth = 10000

        cmd = sqlcmdGetRec
        cmd.Connection = cn
        LoopRecPos = Me.RecIDMin
        maxRecPos = Me.RecIDMax
        Try
            Dim dsTmp As DataSet
            Dim dvTmp As DataView
            Dim i As Int64
            Dim totalRecCount, curRecCount, blockRecCount As Int64
            Dim curOffsetBlockNum As Int64
            Dim sql_selection, selectedUsersWithSort As String

            dsTmp = New DataSet
            totalRecCount = 0
            curRecCount = 0
            blockRecCount = 100

            curOffsetBlockNum = 0
            RecBeginPos = LoopRecPos
            RecEndPos = RecBeginPos + 100
            ' Both arrays are sized from the id span divided by 10000 plus two spare slots; for
            ' example, RecIDMin 1 and RecIDMax 1 give 0/10000+2 = 2, which means three slots.
            ReDim dsAll(Math.Max(0, maxRecPos - LoopRecPos) / blockWidth + 2)
            ReDim bDsAllLoaded(Math.Max(0, maxRecPos - LoopRecPos) / blockWidth + 2)
            For i = 0 To bDsAllLoaded.Length - 1
                bDsAllLoaded(i) = False
            Next
            selectedUsersWithSort = ""

            If wgTools.isSqlServer Then
                sql_selection = "     SELECT v_d_Privilege.*, " _
                    & "CASE WHEN [t_b_ControlSeg].[f_ControlSegName] IS NULL THEN CASE WHEN [t_b_ControlSeg].[f_ControlSegID] IS NULL THEN CONVERT(nvarchar(50),[v_d_Privilege].[f_ControlSegID]) ELSE CONVERT(nvarchar(50),[t_b_ControlSeg].[f_ControlSegID]) END" _
                    & " ELSE CONVERT(nvarchar(50),[t_b_ControlSeg].[f_ControlSegID]) + ' [' + [t_b_ControlSeg].[f_ControlSegName] + ']' END AS f_ControlSegIDBAK "
            Else
                sql_selection = "     SELECT v_d_Privilege.*, " _
                    & "IIF(ISNULL([t_b_ControlSeg].[f_ControlSegName]), iif(isnull([t_b_ControlSeg].[f_ControlSegID]),CSTR(v_d_Privilege.f_ControlSegID), CSTR([t_b_ControlSeg].[f_ControlSegID])), CSTR([t_b_ControlSeg].[f_ControlSegID]) & ' [' & [t_b_ControlSeg].[f_ControlSegName] & ']') AS f_ControlSegIDBAK "
            End If
            sql_selection &= " FROM v_d_Privilege LEFT JOIN t_b_ControlSeg ON v_d_Privilege.f_ControlSegID = t_b_ControlSeg.f_ControlSegID "

            ' The filter tail is the groups string, then selectedUsers, then the ORDER BY that
            ' matches currentStyle; it follows the WHERE condition directly.
            selectedUsersWithSort = mdlGroupsManager.getGroupsStr
            If selectedUsers <> "" Then selectedUsersWithSort &= selectedUsers
            If currentStyle = "_tdbStyle" Then
                selectedUsersWithSort &= "  ORDER BY f_DoorFullName ASC, f_ConsumerName ASC  "
            Else
                selectedUsersWithSort &= "  ORDER BY f_ConsumerName ASC, f_DoorFullName ASC  "
            End If
            ' When a door is selected, the whole result goes into slot 0 in one query, the data is
            ' marked fully loaded and a single update is posted.
            If wgTools.SetObjToStr(Me.selectedDoorName) <> "" Then
                cmd.CommandText = sql_selection & " where f_DoorFullName=" + wgTools.PrepareStr(Me.selectedDoorName, False, "") + " " _
                  & selectedUsersWithSort

                da = New OleDb.OleDbDataAdapter(cmd)

                da.SelectCommand = cmd
                Cursor.Current = Cursors.WaitCursor
                dsAll(curOffsetBlockNum) = New DataSet
                da.Fill(dsAll(curOffsetBlockNum), "v_d_Privilege")
                dvTmp = New DataView(dsAll(curOffsetBlockNum).Tables("v_d_Privilege"))
                bDsAllLoaded(curOffsetBlockNum) = True
                bAllDataLoaded = True
                'one update is enough here
                Me.BeginInvoke(InvokerDlg)
                Cursor.Current = Cursors.Default
            Else
                ' The first range is inclusive and runs from RecIDMin to RecIDMin+100.
                cmd.CommandText = sql_selection & " where [f_RecID] >= " & RecBeginPos & " AND [f_RecID] <= " & RecEndPos & " " _
                      & selectedUsersWithSort

                da = New OleDb.OleDbDataAdapter(cmd)
                ' Each pass fills the current slot, marks it loaded and posts a merge, then builds
                ' the next range or stops.
                Do While True
                    dsAll(curOffsetBlockNum) = New DataSet
                    If curOffsetBlockNum >= dsAll.Length Then Exit Do
                    da.SelectCommand = cmd
                    da.Fill(dsAll(curOffsetBlockNum), "v_d_Privilege")
                    dvTmp = New DataView(dsAll(curOffsetBlockNum).Tables("v_d_Privilege"))
                    bDsAllLoaded(curOffsetBlockNum) = True

                    ' The loop stops once the current range end passes RecIDMax or the last slot
                    ' is used; the final post runs with bAllDataLoaded set, so all ready blocks
                    ' get merged.
                    If RecEndPos > maxRecPos OrElse curOffsetBlockNum >= dsAll.Length - 1 Then
                        bAllDataLoaded = True
                        Me.BeginInvoke(InvokerDlg)
                        Exit Do
                    Else
                        Me.BeginInvoke(InvokerDlg)
                        ' Ranges are contiguous and do not overlap; starting from 1 they are
                        ' [1,101], then [102,10102], then [10103,20103], and so on.
                        RecBeginPos = RecEndPos + 1
                        RecEndPos = RecBeginPos + blockWidth
                        If wgTools.SetObjToStr(Me.selectedDoorName) <> "" Then
                            cmd.CommandText = sql_selection & " where [f_RecID] >= " & RecBeginPos & " AND [f_RecID] <= " & RecEndPos & " AND  f_DoorFullName=" + wgTools.PrepareStr(Me.selectedDoorName, False, "") + " " _
                              & selectedUsersWithSort
                            cmd.CommandText = sql_selection & " where [f_RecID] >= " & RecBeginPos & " AND [f_RecID] <= " & RecEndPos & " AND  f_DoorID=201  " _
                              & selectedUsersWithSort
                        Else
                            cmd.CommandText = sql_selection & " where [f_RecID] >= " & RecBeginPos & " AND [f_RecID] <= " & RecEndPos & " " _
                              & selectedUsersWithSort
                        End If
                    End If
                    ' Block widths grow with the block count: 10000 ids for blocks 1 to 9, 100000
                    ' from block 10 and 400000 from block 20.
                    curOffsetBlockNum += 1
                    If curOffsetBlockNum = 10 Then
                        blockWidth = 100000
                    End If
                    If curOffsetBlockNum = 20 Then
                        blockWidth = 400000
                    End If
                Loop
                ' Records a debug timing mark once the range loop ends.
                iCCardGlobal.gDebugTime("_GetRecordc")
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' A single find dialog is created up front and reused; the KeyDown handler recreates it only
    ''' if the field is Nothing.
    ''' </summary>
    Private dfrmFind1 As New dfrmFind()
    ''' <summary>
    ''' Created on the first use of the query command and then only shown again.
    ''' </summary>
    Private dfrmPrivilegeQueryCreate1 As dfrmPrivilegeQueryCreate

    ''' <summary>
    ''' Starts a full reload: it reads the f_RecID bounds, clears the bound rows and starts loadData
    ''' on a new background thread. Other methods call it directly with Nothing arguments.
    ''' </summary>
    Private Sub cmdQuery_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs)
        Dim cur As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
        Dim sql_condition1 As String = "000"
        Dim sql_condition2 As String = "000"
        Dim sql_condition1_backup As String = "000"
        Dim sql_condition2_backup As String = "000"

        '查询
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            Dim cmdGetRec, cmd As OleDb.OleDbCommand
            Dim Con As OleDb.OleDbConnection
            Dim sql_condition As String = " WHERE 1>0 "
            Con = New OleDb.OleDbConnection(iCCardGlobal.g_cnStrAcc)
            Dim dr As OleDb.OleDbDataReader = Nothing
            Try
                ' Uses a short-lived connection only to read the MAX and MIN ids; the connection
                ' is closed in Finally.
                If Con.State = ConnectionState.Closed Then Con.Open()


                'get the maxid and minid
                RecIDMax = 0
                RecIDMin = 0
                Dim sql_selection As String = "SELECT MAX(f_RecID) from t_d_Privilege "
                cmd = New OleDb.OleDbCommand(sql_selection, Con)
                dr = cmd.ExecuteReader

                If dr.Read() Then
                    ' Prefixing "0" turns a NULL maximum on an empty table into "0", which
                    ' converts to 0; a maximum of 57 becomes "057", which converts to 57.
                    RecIDMax = ("0" + (wgTools.SetObjToStr(dr.Item(0))))
                End If
                dr.Close()
                sql_selection = "SELECT MIN(f_RecID) from t_d_Privilege "
                cmd = New OleDb.OleDbCommand(sql_selection, Con)
                dr = cmd.ExecuteReader
                If dr.Read() Then
                    RecIDMin = ("0" + (wgTools.SetObjToStr(dr.Item(0))))
                End If
                dr.Close()
            Finally
                If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
                Con.Close()
            End Try

            ' Empties the bound table before new blocks arrive; if ds does not exist yet, the
            ' exception is only logged.
            Try
                loadedDsIndex = 0
                ds.Tables("v_d_Privilege").Rows.Clear()
                ds.AcceptChanges()
            Catch ex As Exception
                iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try


            ' An empty command is handed to loadData through sqlcmdGetRec; the worker sets its
            ' connection and text itself.
            cmdGetRec = New OleDb.OleDbCommand
            cmdGetRec.CommandText = ""
            sqlcmdGetRec = cmdGetRec

            ' Any earlier loader is aborted first, so only one worker fills dsAll at a time.
            If Not loadDataThread Is Nothing Then
                If loadDataThread.IsAlive Then loadDataThread.Abort()
                loadDataThread = Nothing
            End If
            loadDataThread = New System.Threading.Thread(AddressOf loadData)
            ' The worker uses the application's culture for its UI culture, and as a background
            ' thread it does not keep the process alive.
            loadDataThread.CurrentUICulture = New System.Globalization.CultureInfo(iCCardGlobal.g_CultureInfoStr, False)
            loadDataThread.IsBackground = True
            loadDataThread.Start()
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            System.Windows.Forms.Cursor.Current = cur
        End Try
    End Sub

    ''' <summary>
    ''' Applies the toolbar colour and the localized texts, then moves the slow grid setup to a
    ''' thread that posts it back, so Load returns right away.
    ''' </summary>
    Private Sub frmPrivileges_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iCCardGlobal.updateColorOfC1ToolBar(C1ToolBar1)
        iCCardGlobal.replaceStr4Control(Me, True)
        iCCardGlobal.replaceStr4Control(C1CMnuMain, True)

        startSlowThread = New System.Threading.Thread(AddressOf startSlow)
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(iCCardGlobal.g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()

    End Sub

    ''' <summary>
    ''' Applies the by-door layout, reloads the data and then refreshes the control texts after the
    ''' new layout.
    ''' </summary>
    Private Sub cmdDisplayByDoor_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDisplayByDoor.Click
        currentStyle = "_tdbStyle"
        If currentStyle = "_tdbStyle" Then
            _tdbStyle()
        Else
            _tdbStyleByConsumer()
        End If
        cmdQuery_Click(Nothing, Nothing)
        iCCardGlobal.replaceStr4Control(Me, True)
    End Sub

    ''' <summary>
    ''' Same as the door view switch but for the consumer ordering and layout.
    ''' </summary>
    Private Sub cmdDisplayByConsumer_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDisplayByConsumer.Click
        currentStyle = "_tdbStyleByConsumer"
        If currentStyle = "_tdbStyle" Then
            _tdbStyle()
        Else
            _tdbStyleByConsumer()
        End If
        cmdQuery_Click(Nothing, Nothing)
        iCCardGlobal.replaceStr4Control(Me, True)
    End Sub

    Private Sub cmdChangePrivilegeByConsumer_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdChangePrivilegeByConsumer.Click
        Try
            Dim dlg As New dfrmPrivilegeUpdate
            Cursor.Current = Cursors.WaitCursor
            dlg.ShowDialog(Me)
            ' After the dialog closes, the grid is reloaded unless auto-loading is switched off.
            If iCCardGlobal.gbDontAutoloadPrivilegeData Then Exit Sub
            _dataRefresh()
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Only works when the form is hosted inside frmMainMj, where it selects the tree node whose
    ''' text is the localized "strDownload" string.
    ''' </summary>
    Private Sub cmdUpload_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdUpload.Click
        If Not Me.ParentForm Is Nothing AndAlso TypeOf Me.ParentForm Is frmMainMj Then
            Dim _frmMainMj As frmMainMj = Me.ParentForm
            _frmMainMj.SelectWgTreeNode("", resStr.GetString("strDownload"))
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current grid row after a confirmation, both from the view and from
    ''' t_d_Privilege, and flags that an upload is needed.
    ''' </summary>
    Private Sub cmdDeleteOnePrivilege_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDeleteOnePrivilege.Click
        Try
            If CM.Position >= 0 Then
                If MsgBox(resStr.GetString("strDelete") + "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, iCCardGlobal.MSGTITLE) <> MsgBoxResult.Yes Then Exit Sub
                ' The record id is read before the row is deleted, because the row can no longer
                ' be read once it is gone.
                Dim recid As Integer = dv(CM.Position).Item("f_RecID")
                dv.Delete(CM.Position)
                ' AcceptChanges removes the deleted row from the table instead of leaving it
                ' marked as Deleted.
                ds.Tables("v_d_Privilege").AcceptChanges()
                iCCardGlobal.runSql(" DELETE FROM t_d_Privilege WHERE [f_RecID]= " & recid)
                iCCardGlobal.enableNeedUpload()

                C1TDBMain.Refresh()
                ' Delete, export and print are disabled once the view is empty.
                If dv.Count <= 0 Then
                    cmdExportToExcel.Enabled = False
                    cmdPrint.Enabled = False
                    cmdDeleteOnePrivilege.Enabled = False
                Else
                    cmdExportToExcel.Enabled = True
                    cmdPrint.Enabled = True
                    cmdDeleteOnePrivilege.Enabled = True
                End If

            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the batch dialog, reloads the data and reapplies the layout recorded in displayStatus.
    ''' </summary>
    Private Sub cmdBatchPrivilege_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdBatchPrivilege.Click
        Try

            Dim dlg As New dfrmChangePrivilegeByConsumer
            Cursor.Current = Cursors.WaitCursor
            dlg.ShowDialog(Me)
            _dataRefresh()
            If displayStatus = "ByConsumer" Then
                _tdbStyleByConsumer()
            Else
                _tdbStyle()
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Try
            Dim margin As System.Drawing.Printing.Margins
            Dim PrevDir As String
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With Me.C1TDBMain.PrintInfo
                .PageHeaderHeight = 40
                .RepeatGridHeader = True
                .RepeatColumnHeaders = True
                .UseGridColors = True
                .ShowOptionsDialog = False
                .VarRowHeight = C1.Win.C1TrueDBGrid.PrintInfo.RowHeightEnum.Wrap
                ' Margins are given in hundredths of an inch: 31 on the left and right, 100 at the
                ' top and bottom.
                margin = New Drawing.Printing.Margins(31, 31, 100, 100)
                .PageSettings.Margins = margin

                ' The working directory is saved before the preview and restored afterwards.
                PrevDir = System.Environment.CurrentDirectory
                .PrintPreview()
                'release current directory
                System.Environment.CurrentDirectory = PrevDir
            End With
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Writes the visible columns to an .xls workbook: captions go in row 0 and each grid row goes
    ''' in the sheet row below it. The user then picks the file name.
    ''' </summary>
    Private Sub cmdExportToExcel_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdExportToExcel.Click
        Dim openFileName As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim xlBook As C1.C1Excel.C1XLBook = New C1.C1Excel.C1XLBook
            Dim xlSheet As C1.C1Excel.XLSheet = xlBook.Sheets(0)

            Dim c As C1.Win.C1TrueDBGrid.C1DisplayColumn
            Dim ic, ir, idest_c As Integer

            'Initial empty result
            idest_c = 0
            For ic = 0 To Me.C1TDBMain.Splits(0).DisplayColumns.Count - 1
                c = Me.C1TDBMain.Splits(0).DisplayColumns(ic)
                If c.Visible Then
                    xlSheet(0, idest_c).Value = c.DataColumn.Caption
                    ' The sheet column width is the grid column width multiplied by 18.
                    xlSheet.Columns(idest_c).Width = c.Width * 18
                    idest_c += 1
                End If
            Next
            For ir = 0 To Me.C1TDBMain.Splits(0).Rows.Count - 1
                ' Moving the grid's current row makes DataColumn.Value return that row's cell.
                Me.C1TDBMain.Row = ir
                idest_c = 0
                iCCardGlobal.gRunInfo2 = ir
                For ic = 0 To Me.C1TDBMain.Splits(0).DisplayColumns.Count - 1
                    c = Me.C1TDBMain.Splits(0).DisplayColumns(ic)
                    If c.Visible Then
                        ' Numeric cells keep their value, and all other cells are written as text.
                        If IsNumeric(c.DataColumn.Value) Then
                            xlSheet(ir + 1, idest_c).Value = c.DataColumn.Value
                        Else
                            xlSheet(ir + 1, idest_c).Value = wgTools.SetObjToStr(c.DataColumn.Value)
                        End If
                        idest_c += 1
                    End If
                Next
                ' Every 100 rows the UI is allowed to repaint, so the row count set in gRunInfo2
                ' can be shown.
                If ir Mod 100 = 0 Then
                    Application.DoEvents() '显示“正在处理第 *** 笔数据”
                End If
            Next
            iCCardGlobal.gRunInfo2 = ir

            ' constructs file name
            openFileName = Me.C1TDBMain.Splits(0).Caption & "-" & Format(Now(), "yyyy-MM-dd_HHmmss") & ".xls"

            ' prompts user for a name to save the file, with a default generated above 
            Dim sfd As SaveFileDialog = New SaveFileDialog

            Dim sFile As String = ""
            sfd.FileName = openFileName
            sfd.Filter = " (*.xls)|*.xls"
            ' If the user cancels, the workbook is disposed and the method exits; the Finally
            ' block still resets the directory and the cursor.
            If sfd.ShowDialog(Me) = DialogResult.OK Then
                sFile = sfd.FileName
                xlBook.Save(sFile)
                System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
            Else
                xlBook.Dispose()
                Exit Sub
            End If

            MsgBox(resStr.GetString("strExportToExcel") + " " + sFile, MsgBoxStyle.OkOnly, iCCardGlobal.MSGTITLE)
        Catch ex As Exception
            ' Any failure, including a save failure, is reported with the "file was open" message
            ' for the default file name.
            MsgBox(resStr.GetString("strFile") & openFileName & resStr.GetString("strWasOpen"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Reveals the batch privilege command that startSlow_Invoker hides.
    ''' </summary>
    Public Sub FuncCtrlShiftQ()
        cmdBatchPrivilege.Visible = True
    End Sub

    Private Sub frmPrivilege_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.Shift And e.Control And e.KeyCode = System.Windows.Forms.Keys.Q Then FuncCtrlShiftQ()
            If e.Shift And e.Control And e.KeyCode = System.Windows.Forms.Keys.I Then copyRecord()
            ' Ctrl+F or F3 opens the find dialog, unless it is already visible.
            If (e.Control And e.KeyCode = System.Windows.Forms.Keys.F) OrElse (e.KeyCode = System.Windows.Forms.Keys.F3) Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                ElseIf dfrmFind1.Visible Then
                    Exit Sub
                End If
                ' When the key event comes from the form itself, the grid becomes the search
                ' target.
                If sender Is Me Then
                    dfrmFind1.setObjtoFind(C1TDBMain)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(sender)
                    dfrmFind1.Show()
                End If
            End If


        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the selected rows to the clipboard as text. Each cell is followed by a tab and each
    ''' row ends with a new line; only selected columns are used if any are selected, otherwise all
    ''' columns.
    ''' </summary>
    Public Sub copyRecord()
        Try
            If C1TDBMain.SelectedRows.Count > 0 Then
                Dim col As C1.Win.C1TrueDBGrid.C1DataColumn
                Dim item As Integer
                Dim vStr As String
                For Each item In C1TDBMain.SelectedRows
                    If C1TDBMain.SelectedCols.Count > 0 Then
                        For Each col In C1TDBMain.SelectedCols
                            vStr = vStr & col.CellText(item) & vbTab
                        Next
                    Else
                        For Each col In C1TDBMain.Columns
                            vStr = vStr & col.CellText(item) & vbTab
                        Next
                    End If
                    vStr = vStr & vbNewLine
                Next
                ' With copy set to False, the text stays on the clipboard only while the
                ' application runs.
                Clipboard.SetDataObject(vStr, False)
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A double-click acts as the change-privilege command, but only when that command is visible
    ''' for the current operator.
    ''' </summary>
    Private Sub C1TDBMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBMain.DoubleClick
        If cmdChangePrivilegeByConsumer.Visible Then cmdChangePrivilegeByConsumer.PerformClick()
    End Sub

    ''' <summary>
    ''' Keeps the wait cursor showing until startSlow_Invoker disables the timer.
    ''' </summary>
    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
    End Sub

    ''' <summary>
    ''' Handles the query button by opening the condition dialog, which is reused after the first
    ''' time and only made visible again.
    ''' </summary>
    Private Sub cmdQuery_WithCondition(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdQuery.Click
        Try
            If dfrmPrivilegeQueryCreate1 Is Nothing Then
                dfrmPrivilegeQueryCreate1 = New dfrmPrivilegeQueryCreate
                dfrmPrivilegeQueryCreate1.curObjtoQuery = Me
                dfrmPrivilegeQueryCreate1.Show()
            Else
                dfrmPrivilegeQueryCreate1.Visible = True
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the door and user filters used by loadData, then reloads; a non-empty door name
    ''' switches loadData to a single query.
    ''' </summary>
    Public Sub QueryWithCondition(ByVal selectedDoorName As String, ByVal selectedUserByQuery As String)
        Try
            Me.selectedDoorName = selectedDoorName
            selectedUsers = selectedUserByQuery
            _dataRefresh()
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
End Class
