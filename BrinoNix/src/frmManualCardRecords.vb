' Lists manual card records from the v_d_ManualCardRecord4Display view, filtered by group,
' consumer and optional start and end times, and lets the operator add, delete, print, search and
' copy them. Loading is split across threads: the Load handler starts a background thread that
' fills the consumer table, queuing grid styling and then startSlow_Invoker onto the UI thread.
' startSlow_Invoker fills the group combo, picks its first entry (which fills the consumer combo),
' applies privileges and runs the first query. The consumer combo, arrConsumerCMIndex and
' dvConsumers are kept index-aligned, and cmdQuery relies on that when it turns a selected
' consumer into an ID.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports WgDataDef
Public Class frmManualCardRecords
    Private resStr As System.Resources.ResourceManager
    ''' <summary>
    ''' View over the most recent query result that the grid is bound to; cmdDel maps grid row
    ''' indexes through it, so it is replaced only when the grid is rebound.
    ''' </summary>
    Private WithEvents dv As DataView
    ''' <summary>
    ''' Consumers narrowed by the selected group; item i of cbof_ConsumerName (i &gt;= 1) is row i-1
    ''' of this view.
    ''' </summary>
    Private WithEvents dvConsumers As DataView
    ''' <summary>
    ''' Group IDs parallel to cbof_Group.Items; entry 0 is "" for the "all" item.
    ''' </summary>
    Private arrGroupID As New ArrayList
    ''' <summary>
    ''' Parallel to cbof_ConsumerName.Items: "" for the "all" item, then each dvConsumers row index
    ''' in order.
    ''' </summary>
    Private arrConsumerCMIndex As New ArrayList
    Private da As OleDbDataAdapter
    Private daConsumers As OleDbDataAdapter
    Private ds As DataSet
    Private dsConsumers As DataSet
    Private CM As CurrencyManager
    Private CMConsumers As CurrencyManager
    Private dtConsumers As DataTable
    Private startSlowThread As Threading.Thread
    Private dfrmFind1 As New dfrmFind

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' Strings such as strALL come from the BrinoNix.frmManualCardRecordsStr resources, looked
        ' up without regard to case.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

#End Region

    ''' <summary>
    ''' Loads the grid layout, preferring a culture-specific file. With a culture string X it tries
    ''' Style\lfManualCardRecord.X.xml, and falls back to Style\lfManualCardRecord.xml if that file
    ''' is absent. The path is relative to the current directory.
    ''' </summary>
    Private Sub _tdbStyle()
        Try
            With Me.C1TDBMain
                Dim tableName As String = "lfManualCardRecord"
                If FileIsExisted("Style\" + tableName + "." + g_CultureInfoStr + ".xml") Then
                    .LoadLayout("Style\" + tableName + "." + g_CultureInfoStr + ".xml")
                Else
                    .LoadLayout("Style\" + tableName + ".xml")
                End If
                .Splits(0).HScrollBar.Height = 19
                .Splits(0).ExtendRightColumn = True
            End With

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdQuery.Click
        Dim selectStr As String
        Dim selectCmd As String
        Dim cn As OleDbConnection
        Try
            ' Moving focus to the label commits any text still being edited in the filter combos
            ' before they are read.
            Label1.Select()
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' An always-true condition lets every later filter be appended with a leading AND.
            selectStr = " WHERE 1>0 "
            If cbof_Group.Text <> resStr.GetString("strALL") Then
                ' Single quotes are doubled for the SQL literal. A group named Sales matches rows
                ' whose f_GroupName is exactly Sales, and also rows matching the LIKE pattern
                ' Sales\% (names that start with Sales and a backslash).
                selectStr += " AND ((f_GroupName = '" + Replace(cbof_Group.Text, "'", "''") + "' ) OR (f_GroupName like '" + Replace(cbof_Group.Text, "'", "''") + "\%'))"
            End If
            If cbof_ConsumerName.Text <> resStr.GetString("strALL") Then
                ' Subtracting 1 skips the "all" entry at index 0, so the third combo item (index
                ' 2) reads dvConsumers row 1.
                selectStr = selectStr & (" AND ([f_ConsumerID]= " & dvConsumers.Item(cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID") & ")  ")
            End If

            ' Index 1 of cboStart enables the lower bound. The date picker's day and the time
            ' picker's time are joined into one "yyyy-MM-dd H:mm:ss" text before being passed to
            ' wgTools.PrepareStr.
            If cboStart.SelectedIndex = 1 Then
                selectStr += " AND ([f_ReadDate]>= " _
                          + wgTools.PrepareStr(Format(dtpStartDate.Value, "yyyy-MM-dd") + " " + Format(dtpStartTime.Value, "H:mm:ss"), True, "yyyy-MM-dd H:mm:ss") _
                          + ")"
            End If
            If cboEnd.SelectedIndex = 1 Then
                selectStr += " AND ([f_ReadDate]<= " _
                          + wgTools.PrepareStr(Format(dtpEndDate.Value, "yyyy-MM-dd") + " " + Format(dtpEndTime.Value, "H:mm:ss"), True, "yyyy-MM-dd H:mm:ss") _
                          + ")"
            End If

            ' The adapter and dataset are built on the first query only. Later queries reuse them
            ' and swap just the command text, so ds must exist whenever da does.
            If da Is Nothing Then
                cn = New OleDbConnection(g_cnStrAcc)
                selectCmd = "SELECT * from v_d_ManualCardRecord4Display " + selectStr
                Dim cmd As New OleDbCommand(selectCmd, cn)
                ds = New DataSet("CardRecords")
                da = New OleDbDataAdapter(cmd)
            Else
                da.SelectCommand.CommandText = "SELECT * from v_d_ManualCardRecord4Display " + selectStr
            End If

            Try
                ' The grid is detached before the dataset is cleared and refilled, then rebound to
                ' a fresh DataView over the refilled table.
                C1TDBMain.DataSource = Nothing
                ds.Clear()

                da.Fill(ds, "v_d_CardRecord")
                dv = New DataView(ds.Tables("v_d_CardRecord"))
                C1TDBMain.DataSource = dv
                CM = CType(Me.C1TDBMain.BindingContext(dv), CurrencyManager)
                dv.Sort = "f_ManualCardRecordID ASC"
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            Finally
            End Try
            ' The layout is reloaded after each rebind.
            _tdbStyle()
            ' An empty result disables printing and sets gRunInfo2 to 0; otherwise gRunInfo2 holds
            ' the row count.
            If dv.Count <= 0 Then
                Me.cmdPrint.Enabled = False

                gRunInfo2 = 0

            Else
                cmdPrint.Enabled = True
                gRunInfo2 = dv.Count
            End If


        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Dim startPath As String

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With Me.C1TDBMain.PrintInfo
                .PageHeaderHeight = 40
                .RepeatGridHeader = True
                .RepeatColumnHeaders = True
                .UseGridColors = True
                .ShowOptionsDialog = False
                .VarRowHeight = C1.Win.C1TrueDBGrid.PrintInfo.RowHeightEnum.StretchToFit '根据行高分页
                ' The current directory is saved before the print preview and restored afterwards,
                ' so relative paths such as the Style\ layout files still resolve once the preview
                ' closes.
                startPath = Environment.CurrentDirectory
                .PrintPreview()
                Environment.CurrentDirectory = startPath
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Runs on the background thread. It fills the consumer table with an extra f_UserFullName
    ''' column built as number, "- " and name, so consumer 12 named Lee becomes "12- Lee". The
    ''' column is built with CONVERT on SQL Server and with CStr otherwise. f_UserFullName is then
    ''' made the primary key; if the values are not unique, setting the key throws, the error is
    ''' logged, and the table stays loaded without a key.
    ''' </summary>
    Private Sub _dataTableLoad()

        Dim cnConsumers As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        dsConsumers = New DataSet("Users")
        Dim cmdConsumers As OleDbCommand
        Dim strSql As String
        If wgTools.isSqlServer Then
            strSql = " SELECT *, " + _
                                " CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName] " + _
                                " FROM [v_b_ConsumerIDCard]"
        Else
            strSql = " SELECT *, " + _
                                "CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName] " + _
                                " FROM [v_b_ConsumerIDCard]"
        End If


        cmdConsumers = New OleDbCommand(strSql, cnConsumers)
        daConsumers = New OleDbDataAdapter(cmdConsumers)
        Try
            dsConsumers.Clear()
            daConsumers.Fill(dsConsumers, "Consumers")

            dtConsumers = dsConsumers.Tables("Consumers")
            dvConsumers = New DataView(dtConsumers)
            dvConsumers.RowFilter = ""
            Try
                Dim PrimaryKeyColumn(0) As DataColumn
                PrimaryKeyColumn(0) = dtConsumers.Columns("f_UserFullName")
                dtConsumers.PrimaryKey = PrimaryKeyColumn
                dtConsumers.AcceptChanges()
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Fills cbof_Group and arrGroupID in step. Entry 0 is the "all" item with an empty ID,
    ''' followed by each group ordered by name, with column 0 read as the ID and column 1 as the
    ''' name. Both lists are then handed to getGroups.
    ''' </summary>
    Private Sub _dataTableGroupLoad()
        Dim cnGroup As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim cmdGroup As OleDbCommand
        Dim dar As OleDbDataReader
        Dim strGroupID, strGroupName As String
        Try
            cmdGroup = New OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cnGroup)
            Try
                cnGroup.Open()

                dar = cmdGroup.ExecuteReader
                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")

                While dar.Read()
                    strGroupName = wgTools.SetObjToStr(dar(1))
                    strGroupID = wgTools.SetObjToStr(dar(0))
                    cbof_Group.Items.Add(strGroupName)
                    arrGroupID.Add(strGroupID)
                End While
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                ' The connection is closed in Finally whether or not reading succeeded.
                cnGroup.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        getGroups(cbof_Group, arrGroupID)
    End Sub

    ''' <summary>
    ''' Body of the background thread. The style job is queued to the UI thread first. The consumer
    ''' table is loaded here, off the UI thread. startSlow_Invoker is queued only after that load
    ''' returns, because it needs dvConsumers to be ready.
    ''' </summary>
    Public Sub startSlow()
        Dim _dataTableLoad2_Invoker As New System.Windows.Forms.MethodInvoker(AddressOf startSlow_Invoker)
        Dim _tdbStyle_Invoker As New System.Windows.Forms.MethodInvoker(AddressOf Me._tdbStyle)
        Try
            Me.BeginInvoke(_tdbStyle_Invoker)
            _dataTableLoad()

            Me.BeginInvoke(_dataTableLoad2_Invoker)

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Runs on the UI thread through BeginInvoke.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Application.DoEvents()
        _dataTableGroupLoad()
        ' Setting index 0 raises cbof_Group_SelectedIndexChanged, which fills the consumer combo
        ' from dvConsumers; the consumer index can only be set to 0 after that.
        cbof_Group.SelectedIndex = 0
        cbof_ConsumerName.SelectedIndex = 0
        C1TDBMain.AllowUpdate = False
        Dim fullControl, query, modify As Integer
        ' Add and delete are hidden only when the privilege lookup succeeds with fullControl <= 0
        ' and query > 0.
        If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "frmManualCardRecords", "") AndAlso fullControl <= 0 AndAlso query > 0 Then
            Me.cmdDel.Visible = False
            Me.cmdAdd.Visible = False
        End If
        ' Runs the first query now that both filter combos hold their "all" entries.
        Me.cmdQuery.PerformClick()

        replaceStr4Control(Me, True)
        TimerStartSlow.Enabled = False
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmManualCardRecords_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        updateColorOfC1ToolBar(C1ToolBar1)

        ' Both time bounds start switched off, with their pickers disabled; the start date
        ' defaults to the first day of the current month.
        Me.cboEnd.SelectedIndex = 0
        Me.cboEnd.DropDownStyle = ComboBoxStyle.DropDownList
        Me.dtpEndDate.Enabled = False
        Me.dtpEndTime.Enabled = False
        Me.dtpEndDate.Value = Today


        Me.cboStart.SelectedIndex = 0
        Me.cboStart.DropDownStyle = ComboBoxStyle.DropDownList
        Me.dtpStartDate.Enabled = False
        Me.dtpStartTime.Enabled = False
        Me.dtpStartDate.Text = Format(Today, "yyyy-MM-01")
        Me.cmdPrint.Enabled = False
        Me.KeyPreview = True
        replaceStr4Control(Me, True)
        replaceStr4Control(Me.C1CMnuMain, True)
        ' The worker thread takes the application culture, so work done on that thread uses the
        ' same culture as the UI.
        startSlowThread = New System.Threading.Thread(AddressOf startSlow)
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()

    End Sub

    ''' <summary>
    ''' Index 1 turns the lower bound on. Turning it off resets the end picker's minimum to
    ''' 2000-1-1, which otherwise follows the start date through dtpStartDate_ValueChanged.
    ''' </summary>
    Private Sub cboStart_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStart.SelectedIndexChanged
        If Me.cboStart.SelectedIndex = 1 Then
            Me.dtpStartDate.Enabled = True
            Me.dtpStartTime.Enabled = True
        Else
            Me.dtpStartDate.Enabled = False
            Me.dtpStartTime.Enabled = False
            Me.dtpEndDate.MinDate = CDate("2000-1-1")
        End If
    End Sub

    Private Sub cboEnd_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEnd.SelectedIndexChanged
        If Me.cboEnd.SelectedIndex = 1 Then
            Me.dtpEndDate.Enabled = True
            Me.dtpEndTime.Enabled = True
            ' When the lower bound is off, the end picker's minimum is reset to 2000-1-1 so the
            ' end date is not held above an unused start date.
            If Me.cboStart.SelectedIndex <> 1 Then
                Me.dtpEndDate.MinDate = CDate("2000-1-1")

            End If
        Else
            Me.dtpEndDate.Enabled = False
            Me.dtpEndTime.Enabled = False

        End If
    End Sub


    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged

        Dim i As Integer
        Try

            ' Only the "all" entry, whose ID is empty, clears the consumer filter. Any other group
            ' applies the same exact-or-backslash-prefix match that cmdQuery uses.
            If cbof_Group.SelectedIndex = 0 AndAlso arrGroupID(0) = "" Then
                dvConsumers.RowFilter = ""
            Else
                dvConsumers.RowFilter = " (f_GroupName = '" + Replace(cbof_Group.Text, "'", "''") + "' ) OR (f_GroupName like '" + Replace(cbof_Group.Text, "'", "''") + "\%')"
            End If

            ' The consumer combo and arrConsumerCMIndex are rebuilt together from the newly
            ' filtered view to keep the index mapping that cmdQuery depends on.
            cbof_ConsumerName.Items.Clear()
            arrConsumerCMIndex.Clear()
            cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))
            arrConsumerCMIndex.Add("")
            For i = 0 To dvConsumers.Count - 1
                cbof_ConsumerName.Items.Add(dvConsumers(i)("f_UserFullName"))
                arrConsumerCMIndex.Add(i)
            Next
            cbof_ConsumerName.SelectedIndex = 0

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adds every row index of the first split to the grid's selection.
    ''' </summary>
    Private Sub cmdSelectAll_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdSelectAll.Click
        Dim i As Integer
        Try
            For i = 0 To Me.C1TDBMain.Splits(0).Rows.Count - 1
                Me.C1TDBMain.SelectedRows.Add(i)
            Next
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the add dialog modally, then re-queries so the grid shows whatever the dialog changed.
    ''' Exceptions here are ignored.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdAdd.Click
        Try
            Dim dfrmManualCardRecordAdd1 As New dfrmManualCardRecordAdd
            dfrmManualCardRecordAdd1.ShowDialog(Me)
            dfrmManualCardRecordAdd1 = Nothing
            Me.cmdQuery.PerformClick()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, deletes each selected row by its f_ManualCardRecordID, with selected row
    ''' indexes looked up through dv. If no rows are selected, only the current row is deleted.
    ''' runSql must return "1" for a delete to count as done; the first failure shows a message and
    ''' stops the loop, and a re-query follows in every case.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDel.Click
        Dim i As Integer
        Dim sSql As String

        Try
            If dv.Count <= 0 Then
                Return
            End If
            If MsgBox(resStr.GetString("strDelete") + "?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, MSGTITLE) = MsgBoxResult.Cancel Then
                Return
            End If
            If Me.C1TDBMain.SelectedRows.Count > 0 Then
                For i = 0 To Me.C1TDBMain.SelectedRows.Count - 1
                    sSql = " DELETE FROM t_d_ManualCardRecord WHERE [f_ManualCardRecordID]= " & dv.Item(C1TDBMain.SelectedRows(i))("f_ManualCardRecordID")
                    If runSql(sSql) <> "1" Then
                        MsgBox(resStr.GetString("strDeleteFailed") + "...", MsgBoxStyle.OkOnly, MSGTITLE)
                        Exit For
                    End If

                Next
            Else
                If Me.C1TDBMain.Row >= 0 Then
                    sSql = " DELETE FROM t_d_ManualCardRecord WHERE [f_ManualCardRecordID]= " & Me.C1TDBMain(Me.C1TDBMain.Row, "f_ManualCardRecordID")
                    If runSql(sSql) <> "1" Then
                        MsgBox(resStr.GetString("strDeleteFailed") + "...", MsgBoxStyle.OkOnly, MSGTITLE)
                    End If
                End If
            End If
            cmdQuery.PerformClick()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub dtpStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        ' Keeps the end date from being set before the start date.
        Me.dtpEndDate.MinDate = Me.dtpStartDate.Value
    End Sub

    Private Sub frmManualCardRecords_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cbof_Group.KeyDown, cbof_ConsumerName.KeyDown
        If e.Shift And e.Control And e.KeyCode = Keys.I Then
            copyRecord()
        End If
        If e.KeyCode = Keys.Enter Then
            Me.cmdQuery.PerformClick()
        End If
        Try
            If (e.Control And e.KeyCode = Keys.F) OrElse (e.KeyCode = Keys.F3) Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    If dfrmFind1.Visible Then Return
                End If

                If TypeOf ActiveControl Is ListBox OrElse _
                   TypeOf ActiveControl Is ComboBox Then
                    dfrmFind1.setObjtoFind(ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(Me.C1TDBMain)
                    dfrmFind1.Show()
                End If

            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Builds tab-separated text, one line per selected row, using the selected columns if any and
    ''' otherwise every column. Each cell is followed by a tab, so two rows of three cells give
    ''' "a⇥b⇥c⇥" then CRLF, twice. Passing False to SetDataObject means the text is not kept on the
    ''' clipboard after the application exits.
    ''' </summary>
    Public Sub copyRecord()
        Dim strData As String
        Dim col As C1.Win.C1TrueDBGrid.C1DataColumn
        Try
            If Me.C1TDBMain.SelectedRows.Count <= 0 Then Return
            For Each index As Integer In Me.C1TDBMain.SelectedRows

                If Me.C1TDBMain.SelectedCols.Count > 0 Then
                    For Each col In Me.C1TDBMain.SelectedCols
                        strData = strData & col.CellText(index) & vbTab
                    Next
                Else
                    For Each col In Me.C1TDBMain.Columns
                        strData = strData & col.CellText(index) & vbTab
                    Next
                End If
                strData = strData & vbCrLf
            Next
            Clipboard.SetDataObject(strData, False)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cbof_ConsumerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.Leave
        checkUserValid(cbof_ConsumerName)
    End Sub
End Class
