' Lists leave records from the v_d_Leave view, filtered by group, by person and by optional start
' and end dates, and lets the operator add, delete, print, copy and search them. Loading runs in
' stages: the Load handler sets up controls and privileges, then starts a background thread that
' fills the consumer table and hands control back to the UI thread through BeginInvoke. That
' second stage fills the group list, applies the grid layout and runs the first query. Choosing a
' group narrows dvConsumers and rebuilds the person list, whose item index minus one is the
' dvConsumers row that the query reads. Every query rebuilds the WHERE clause and replaces dv and
' CM, and the add, delete and leave-type actions each re-run the query afterwards.
Imports C1.C1Excel
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1Command

Public Class frmLeave

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

        resStr = New Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True


    End Sub

    ''' <summary>
    ''' arrGroupID stays parallel to cbof_Group's items: index 0 holds "" for the "all" entry, and
    ''' each later index holds the ID of the group shown at the same index.
    ''' </summary>
    Dim resStr As Resources.ResourceManager
    Dim arrGroupID As New ArrayList
    ''' <summary>
    ''' Rebuilt together with cbof_ConsumerName so that index 0 is the "all" entry and index k holds
    ''' the dvConsumers position k-1.
    ''' </summary>
    Dim arrConsumerCMIndex As New ArrayList

    ''' <summary>
    ''' Holds the current query result bound to the grid; each query replaces it, and delete reads
    ''' selected rows from it.
    ''' </summary>
    Private WithEvents dv As DataView

    Dim da, daConsumers As OleDb.OleDbDataAdapter
    Dim ds, dsConsumers As DataSet
    Dim CM, CMConsumers As CurrencyManager
    Dim dtConsumers As DataTable
    Private WithEvents dvConsumers As DataView
    Private startSlowThread As System.Threading.Thread
    ''' <summary>
    ''' A single find window, reused on each Ctrl+F or F3.
    ''' </summary>
    Private dfrmFind1 As New dfrmFind

    ''' <summary>
    ''' Runs on the background thread. It loads every consumer with an added display column
    ''' f_UserFullName, the number and the name joined by "- ", so number 12 with name Ann gives
    ''' "12- Ann".
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim cn As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim sqlstr As String
        Dim cmd As OleDb.OleDbCommand

        dsConsumers = New DataSet("Users")

        ' SQL Server needs CONVERT to turn the number into text, while the Access path uses CStr.
        If isSqlServer Then
            sqlstr = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName]  FROM [v_b_ConsumerIDCard]"
        Else
            sqlstr = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName]  FROM [v_b_ConsumerIDCard]"
        End If
        cmd = New OleDb.OleDbCommand(sqlstr, cn)
        daConsumers = New OleDb.OleDbDataAdapter(cmd)
        Try
            dsConsumers.Clear()

            ' The connection is never opened here; Fill opens it and closes it again because it is
            ' closed when the call starts.
            daConsumers.Fill(dsConsumers, "Consumers")
            dtConsumers = dsConsumers.Tables("Consumers")
            dvConsumers = New DataView(dtConsumers)
            dvConsumers.RowFilter = ""

            Try
                ' If two consumers produce the same f_UserFullName, setting the key throws. The
                ' inner catch logs that error, and the table and view stay loaded without a key.
                Dim pk(1) As DataColumn
                pk(0) = dtConsumers.Columns("f_UserFullName")
                dtConsumers.PrimaryKey = pk
                dtConsumers.AcceptChanges()
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            End Try

        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Adds the "all" entry and then each group in name order, taking column 0 as the ID and column
    ''' 1 as the name, so arrGroupID stays aligned with the combo items.
    ''' </summary>
    Private Sub _dataTableGroupLoad()
        Dim cn As New OleDb.OleDbConnection(g_cnStrAcc)

        Try
            Dim cmd As New OleDb.OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cn)
            Dim dr As OleDb.OleDbDataReader
            Dim groupName, groupID As String
            Try
                cn.Open()
                dr = cmd.ExecuteReader()
                cbof_Group.Items.Add(resStr.GetString("strALL"))

                arrGroupID.Add("")
                While dr.Read()
                    groupName = SetObjToStr(dr.Item(1))
                    groupID = SetObjToStr(dr.Item(0))
                    cbof_Group.Items.Add(groupName)
                    arrGroupID.Add(groupID)
                End While
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            Finally
                cn.Close()
            End Try
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
        getGroups(cbof_Group, arrGroupID)
    End Sub

    ''' <summary>
    ''' Loads a culture-specific layout when its file exists and falls back to the default
    ''' otherwise; with g_CultureInfoStr "en-US" it first tries Style\lfLeave.en-US.xml.
    ''' cmdQuery_Click calls it again after each rebind, so the layout is applied again after every
    ''' query.
    ''' </summary>
    Private Sub _tdbStyle()
        Dim _grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Dim _style As String
        Try
            _grid = Me.C1TDBMain
            _style = "lfLeave"

            If FileIsExisted("Style\" & _style & "." & g_CultureInfoStr & ".xml") Then
                _grid.LoadLayout("Style\" & _style & "." & g_CultureInfoStr & ".xml")
            Else
                _grid.LoadLayout("Style\" & _style & ".xml")
            End If

            _grid.Splits(0).HScrollBar.Height = 19
            _grid.Splits(0).ExtendRightColumn = True
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Only the database load runs on the worker thread. All control work is queued to the form's
    ''' own thread through BeginInvoke, because Windows Forms controls must be used from the thread
    ''' that created them.
    ''' </summary>
    Public Sub startSlow()
        Dim _MethodInvoker As New MethodInvoker(AddressOf startSlow_Invoker)
        Try
            _dataTableLoad()
            Me.BeginInvoke(_MethodInvoker)
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The order of steps matters. The groups must exist before SelectedIndex = 0, which raises
    ''' cbof_Group_SelectedIndexChanged and fills the person list from dvConsumers, loaded earlier
    ''' in startSlow. Only after that does index 0 exist in cbof_ConsumerName, and only then does
    ''' the first query run.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Try
            Application.DoEvents()
            _dataTableGroupLoad()
            cbof_Group.SelectedIndex = 0
            cbof_ConsumerName.SelectedIndex = 0
            _tdbStyle()
            replaceStr4Control(Me, True)
            cmdQuery.PerformClick()
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
        ' Stops the timer that keeps showing the wait cursor during startup.
        TimerStartSlow.Enabled = False
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub frmLeave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fullControl, query, modify As Integer

        updateColorOfC1ToolBar(C1ToolBar1)

        ' Index 0 of cboStart and cboEnd means no bound, so the date and time pickers start
        ' disabled.
        cboEnd.SelectedIndex = 0
        cboEnd.DropDownStyle = ComboBoxStyle.DropDownList

        dtpEndDate.Enabled = False
        dtpEndTime.Enabled = False
        dtpEndDate.Value = Today

        cboStart.SelectedIndex = 0
        cboStart.DropDownStyle = ComboBoxStyle.DropDownList

        dtpStartDate.Enabled = False
        dtpStartTime.Enabled = False
        ' The day part is forced to 01, so the start bound defaults to the first day of the
        ' current month.
        dtpStartDate.Text = Format(Today, "yyyy-MM-01")


        ' KeyPreview makes the form's KeyDown handler see keys before the focused child control
        ' does.
        Me.KeyPreview = True

        ' Operators without full control but with the query right lose add, delete and
        ' leave-type commands.
        If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "frmLeave", "") Then
            If fullControl <= 0 Then
                If query > 0 Then
                    cmdAdd.Visible = False
                    cmdDel.Visible = False
                    cmdHolidayType.Visible = False
                End If
            End If
        End If
        cmdPrint.Enabled = False
        C1TDBMain.AllowUpdate = False
        Me.Refresh()
        replaceStr4Control(Me, True)
        replaceStr4Control(C1CMnuMain, True)
        startSlowThread = New System.Threading.Thread(AddressOf startSlow)
        ' The worker thread gets the selected UI culture, so resource lookups made on it follow
        ' that culture; IsBackground keeps it from holding the process open on exit.
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
    End Sub

    Private Sub cboStart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStart.SelectedIndexChanged
        ' Index 1 turns the start bound on. Any other choice disables the pickers and resets the
        ' end date's MinDate to a wide value.
        If cboStart.SelectedIndex = 1 Then
            dtpStartDate.Enabled = True
            dtpStartTime.Enabled = True
        Else
            dtpStartDate.Enabled = False
            dtpStartTime.Enabled = False
            dtpEndDate.MinDate = CDate("2000-1-1")
        End If
    End Sub

    Private Sub cboEnd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEnd.SelectedIndexChanged
        ' Index 1 turns the end bound on. When no start bound is active, the end date's lower
        ' limit is relaxed.
        If cboEnd.SelectedIndex = 1 Then
            dtpEndDate.Enabled = True
            dtpEndTime.Enabled = True

            If cboStart.SelectedIndex <> 1 Then
                dtpEndDate.MinDate = CDate("2000-1-1")
            End If

        Else
            dtpEndDate.Enabled = False
            dtpEndTime.Enabled = False
        End If
    End Sub

    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Try
            ' Index 0 with an empty ID clears the filter and shows everyone. Any other group
            ' matches its exact name or any name starting with it plus a backslash, so "Sales"
            ' matches both "Sales" and "Sales\East". Quotes are doubled so a name containing '
            ' stays inside the literal.
            If cbof_Group.SelectedIndex = 0 Then
                If (arrGroupID(0) = "") Then
                    dvConsumers.RowFilter = ""

                Else
                    dvConsumers.RowFilter = " (f_GroupName = '" & Replace(cbof_Group.Text, "'", "''") & "' ) OR (f_GroupName like '" & Replace(cbof_Group.Text, "'", "''") & "\%')"
                End If
            Else
                dvConsumers.RowFilter = " (f_GroupName = '" & Replace(cbof_Group.Text, "'", "''") & "' ) OR (f_GroupName like '" & Replace(cbof_Group.Text, "'", "''") & "\%')"
            End If
            ' The person list is rebuilt from the filtered view, so item k (k ≥ 1) is dvConsumers
            ' row k-1; cmdQuery_Click depends on this mapping.
            cbof_ConsumerName.Items.Clear()
            arrConsumerCMIndex.Clear()
            cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))

            arrConsumerCMIndex.Add("")
            For i As Integer = 0 To dvConsumers.Count - 1
                cbof_ConsumerName.Items.Add(dvConsumers(i).Item("f_UserFullName"))
                arrConsumerCMIndex.Add(i)
            Next
            cbof_ConsumerName.SelectedIndex = 0

        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdQuery.Click
        Dim sqlstr, strWhere, strWhere_View As String

        Try
            ' Moving focus to the label raises Leave on a focused person combo, which runs
            ' checkUserValid before its text is read.
            Label1.Select()
            Cursor.Current = Cursors.WaitCursor

            ' "1>0" is always true, so each optional condition can simply be appended with AND.
            strWhere = " WHERE 1>0 "

            strWhere_View = " WHERE 1>0 "

            If cbof_Group.Text <> resStr.GetString("strALL") Then
                strWhere = strWhere & " AND ((f_GroupName = '" & Replace(cbof_Group.Text, "'", "''") & "' ) OR (f_GroupName like '" & Replace(cbof_Group.Text, "'", "''") & "\%'))"
                strWhere_View = strWhere_View & " AND ((f_GroupName = '" & Replace(cbof_Group.Text, "'", "''") & "' ) OR (f_GroupName like '" & Replace(cbof_Group.Text, "'", "''") & "\%'))"
            End If

            If cbof_ConsumerName.Text <> resStr.GetString("strALL") Then
                ' Converts the combo position to a dvConsumers row; the third item (index 2) reads
                ' row 1's f_ConsumerID.
                strWhere = strWhere & " AND ([f_ConsumerID]= " & dvConsumers(cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID") & ") " & " "
                strWhere_View = strWhere_View & " AND ([f_ConsumerID]= " & dvConsumers(cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID") & ") " & " "
            End If

            ' The start bound is compared with f_Value2 and the end bound with f_Value. Each date
            ' is formatted as yyyy-MM-dd and passed through PrepareStr before being placed in the
            ' SQL.
            If cboStart.SelectedIndex = 1 Then
                strWhere = strWhere & " AND ([f_Value2]>= " & PrepareStr(Format(dtpStartDate.Value, "yyyy-MM-dd"), False, "") & ")"
            End If

            If cboEnd.SelectedIndex = 1 Then
                strWhere = strWhere & " AND ([f_Value]<= " & PrepareStr(Format(dtpEndDate.Value, "yyyy-MM-dd"), False, "") & ")"
            End If


            ' The adapter and dataset are created on the first query; later queries only swap the
            ' command text and refill the same dataset.
            If da Is Nothing Then
                Dim cn As New OleDb.OleDbConnection(g_cnStrAcc)
                sqlstr = "SELECT * from v_d_Leave " & strWhere

                Dim cmd As New OleDb.OleDbCommand(sqlstr, cn)
                ds = New DataSet("Leave")
                da = New OleDb.OleDbDataAdapter(cmd)
            Else
                da.SelectCommand.CommandText = "SELECT * from v_d_Leave " & strWhere
            End If

            Try
                ' The grid is unbound before the dataset is cleared and refilled, then bound again
                ' to a new view.
                Me.C1TDBMain.DataSource = Nothing
                ds.Clear()

                da.Fill(ds, "v_d_Leave")
                dv = New DataView(ds.Tables("v_d_Leave"))
                Me.C1TDBMain.DataSource = dv
                CM = _
                    CType(Me.C1TDBMain.BindingContext(dv), CurrencyManager)
                dv.Sort = "f_ConsumerNO ASC"

            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            Finally
            End Try
            _tdbStyle()

            ' Printing is allowed only when rows were found, and gRunInfo2 receives the row count
            ' as text.
            If dv.Count <= 0 Then
                Me.cmdPrint.Enabled = False
                gRunInfo2 = CStr(0)
            Else
                Me.cmdPrint.Enabled = True
                gRunInfo2 = CStr(dv.Count)
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Try
            Dim strDir As String
            Cursor.Current = Cursors.WaitCursor
            With Me.C1TDBMain.PrintInfo
                .PageHeaderHeight = 40
                .RepeatGridHeader = True
                .RepeatColumnHeaders = True
                .UseGridColors = True
                .ShowOptionsDialog = False
                .VarRowHeight = C1.Win.C1TrueDBGrid.PrintInfo.RowHeightEnum.AutoAdjust
                ' Printing margins are in hundredths of an inch, so this gives 0.4 inch on each
                ' side and 1 inch at the top and bottom.
                Dim marginsA4 As New Drawing.Printing.Margins(40, 40, 100, 100)

                .PageSettings.Margins = marginsA4

                ' The current directory is saved and restored around the preview in case the
                ' preview dialog changes it.
                strDir = Environment.CurrentDirectory

                .PrintPreview()

                Environment.CurrentDirectory = strDir
            End With
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdAdd.Click
        Dim ddlg As dfrmLeaveAdd
        Try
            ddlg = New dfrmLeaveAdd
            ' The list is re-queried only when the add dialog returns OK.
            If ddlg.ShowDialog(Me) = DialogResult.OK Then
                Me.cmdQuery.PerformClick()
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing when the list is empty or the operator cancels. With rows selected, each one is
    ''' deleted by its f_NO, using the selected index as a dv position, and the loop stops at the
    ''' first delete whose runSql result is not "1". With no selection, only the current row is
    ''' deleted. The list is re-queried afterwards in every case that reaches the end.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDel.Click
        Dim sqlstr As String
        Dim i As Integer

        Try
            If dv.Count <= 0 Then
                Return
            End If
            If MsgBox(resStr.GetString("strDelete") & "?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, MSGTITLE) = vbCancel Then
                Return
            End If

            If Me.C1TDBMain.SelectedRows.Count > 0 Then
                For i = 0 To Me.C1TDBMain.SelectedRows.Count - 1
                    sqlstr = " DELETE FROM t_d_Leave WHERE [f_NO]= " & dv(Me.C1TDBMain.SelectedRows(i))("f_NO")
                    If runSql(sqlstr) <> "1" Then
                        MsgBox(resStr.GetString("strDeleteFailed"), MsgBoxStyle.Exclamation, MSGTITLE)
                        Exit For
                    End If
                Next
            Else
                If Me.C1TDBMain.Row >= 0 Then
                    sqlstr = " DELETE FROM t_d_Leave WHERE [f_NO]= " & Me.C1TDBMain(Me.C1TDBMain.Row, "f_NO")
                    If runSql(sqlstr) <> "1" Then
                        MsgBox(resStr.GetString("strDeleteFailed"), MsgBoxStyle.Exclamation, MSGTITLE)
                    End If
                End If
            End If

            Me.cmdQuery.PerformClick()
        Catch exp As System.Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdSelectAll_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdSelectAll.Click
        Dim i As Integer
        Try
            ' Adds the index of every row in the first split to the grid's selection.
            For i = 0 To Me.C1TDBMain.Splits(0).Rows.Count - 1
                Me.C1TDBMain.SelectedRows.Add(i)
            Next
        Catch exp As System.Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub cmdHolidayType_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdHolidayType.Click
        Dim ddlg As dfrmHolidayType
        Try
            ddlg = New dfrmHolidayType
            ddlg.ShowDialog(Me)
            ddlg = Nothing
            ' Re-queries whatever way the leave-type dialog was closed.
            Me.cmdQuery.PerformClick()
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub

    Private Sub frmLeave_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cbof_Group.KeyDown, cbof_ConsumerName.KeyDown
        If ((e.Shift And e.Control) And (e.KeyCode = Asc("I"))) Then
            copyRecord()
        End If

        If e.KeyCode = Asc(vbCr) Then
            Me.cmdQuery.PerformClick()
        End If

        Try
            ' F3 works alongside Ctrl+F.
            If (e.Control And e.KeyCode = Asc("F")) OrElse (e.KeyCode = Keys.F3) Then
                ' Only one find window exists at a time: it is created if missing and left alone
                ' if already showing. Its target is the focused list or combo box, or otherwise
                ' the grid.
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                ElseIf dfrmFind1.Visible = True Then
                    Exit Sub
                End If
                If TypeOf (Me.ActiveControl) Is ListBox OrElse TypeOf (Me.ActiveControl) Is ComboBox Then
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
    End Sub

    ''' <summary>
    ''' Copies the selected rows as tab-separated text, one line per row, using the selected columns
    ''' when any are selected and all columns otherwise. Each cell is followed by a tab, so two rows
    ''' with two columns give "a⇥b⇥⏎c⇥d⇥⏎" (⇥ for a tab, ⏎ for a line break). Passing False means
    ''' the clipboard data is not kept after the program exits.
    ''' </summary>
    Public Sub copyRecord()
        Dim strTmp As String

        Try

            If Me.C1TDBMain.SelectedRows.Count > 0 Then
                Dim c As C1DataColumn
                Dim i As Integer

                For Each i In Me.C1TDBMain.SelectedRows
                    If Me.C1TDBMain.SelectedCols.Count > 0 Then
                        For Each c In Me.C1TDBMain.SelectedCols
                            strTmp = strTmp & c.CellText(i) & vbTab
                        Next
                    Else
                        For Each c In Me.C1TDBMain.Columns
                            strTmp = strTmp & c.CellText(i) & vbTab
                        Next
                    End If
                    strTmp = strTmp & vbCrLf
                Next

                Clipboard.SetDataObject(strTmp, False)

            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the person combo runs checkUserValid on it; cmdQuery_Click forces this by moving
    ''' focus first.
    ''' </summary>
    Private Sub cbof_ConsumerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.Leave
        checkUserValid(cbof_ConsumerName)
    End Sub

    ''' <summary>
    ''' While startup is running, each tick sets the wait cursor again; startSlow_Invoker disables
    ''' the timer when loading ends.
    ''' </summary>
    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        Cursor.Current = Cursors.WaitCursor
    End Sub
End Class
