''' <summary>
''' A dialog that creates a patrol route or edits an existing one, held as an ordered list of reader
''' stations, each with an interval. Load starts a background thread that only queues
''' startSlow_Invoker back onto the UI thread. That method loads the grid, the reader dropdown and
''' the list of existing route names through _dataRefresh, then fills in the name and notes. An
''' empty routeName means a new route; otherwise the named route is loaded. Up/down buttons and the
''' ListChanged handler maintain f_Sn ordering, and cmdOK writes the route header and then its
''' detail rows renumbered from 1.
''' </summary>
Public Class dfrmPatrolRouteSet

    ''' <summary>
    ''' An empty value selects add mode. A non-empty value selects edit mode and is also the key the
    ''' UPDATE in cmdOK_Click matches on. It must be set before Load, because the background load
    ''' reads it.
    ''' </summary>
    Public routeName As String = ""

    Private resStr As System.Resources.ResourceManager

    Private da As System.Data.OleDb.OleDbDataAdapter

    Private daSpot As System.Data.OleDb.OleDbDataAdapter
    Private daRouteName As System.Data.OleDb.OleDbDataAdapter
    Private ds As System.Data.DataSet
    Private dt As System.Data.DataTable
    Private CM As System.Windows.Forms.CurrencyManager
    Private CMSpot As System.Windows.Forms.CurrencyManager

    Private arrGroupID As New ArrayList

    ''' <summary>
    ''' Starts at loaded row count + 1 and is incremented before each use. With 3 loaded rows it
    ''' becomes 4, so the first added row gets f_Sn 5. The gap is harmless because cmdOK renumbers
    ''' saved rows from 1.
    ''' </summary>
    Private autoIncrement4Sn As Integer

    Private startSlowThread As System.Threading.Thread

    Private WithEvents dv As System.Data.DataView
    Private WithEvents dvSpot As System.Data.DataView
    Private WithEvents dvRouteName As System.Data.DataView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The resource set name is built from the form's Name, so renaming the form changes which
        ' string table is looked up.
        Me.resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly)
        Me.resStr.IgnoreCase = True

    End Sub

    Private Sub _dataRefresh()
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim cn As New System.Data.OleDb.OleDbConnection(g_cnStrAcc)
        If routeName = "" Then
            ' The always-false condition returns no rows but still brings back the view's columns,
            ' so a new route gets an empty, correctly shaped grid.
            cmd = New System.Data.OleDb.OleDbCommand("SELECT * from v_b_patrol_routeList WHERE 1<0", cn)
        Else
            cmd = New System.Data.OleDb.OleDbCommand("SELECT * from v_b_patrol_routeList WHERE [f_RouteName]= ? ORDER BY f_SN ", cn)
            cmd.Parameters.AddWithValue("@f_RouteName", routeName)
        End If
        ' The DataSet is created only on the first call; later calls reuse it and clear it before
        ' refilling.
        If da Is Nothing Then
            ds = New System.Data.DataSet("v_b_Patrol")
        End If

        Try
            Me.C1TDBMain.DataSource = Nothing
            ' Clearing first stops Fill from appending a second copy of the rows into the tables
            ' already in the DataSet.
            ds.Clear()
            da = New System.Data.OleDb.OleDbDataAdapter(cmd)
            da.Fill(ds, "v_b_Patrol_RouteList")
            Me.dt = Me.ds.Tables("v_b_Patrol_RouteList")
            Me.dv = New System.Data.DataView(ds.Tables("v_b_Patrol_RouteList"))
            ' Sorting by f_Sn makes view index order equal sequence order. btnUp/btnDown swap
            ' neighbours by index, and cmdOK saves rows in this order.
            Me.dv.Sort = "f_Sn"
            Me.C1TDBMain.DataSource = Me.dv
            Me.CM = Me.C1TDBMain.BindingContext.Item(Me.dv)
            Me.autoIncrement4Sn = Me.dv.Count + 1
            ' Only readers flagged for patrol whose controller still exists in t_b_Controller are
            ' offered as stations.
            Dim str2 As String = "SELECT f_ReaderFullNo,f_ReaderName,f_ReaderID  from v_b_Reader4Patrol WHERE f_Patrol=1 AND  (f_ControllerID  IN (SELECT f_ControllerID FROM t_b_Controller ))"
            cmd = New OleDb.OleDbCommand(str2, cn)
            Me.daSpot = New System.Data.OleDb.OleDbDataAdapter(cmd)
            Me.daSpot.Fill(Me.ds, "v_b_Reader4Patrol")
            Me.dvSpot = New System.Data.DataView(ds.Tables("v_b_Reader4Patrol"))
            Me.C1TrueDBDropdown1.DataSource = Me.dvSpot
            Me.CMSpot = Me.C1TDBMain.BindingContext.Item(Me.dvSpot)

            cmd = New System.Data.OleDb.OleDbCommand("SELECT f_RouteName  from t_b_Patrol_RouteList ", cn)
            daRouteName = New System.Data.OleDb.OleDbDataAdapter(cmd)
            daRouteName.Fill(ds, "routeName")
            ' Every existing route name, used by startSlow_Invoker to pick an unused default name
            ' for a new route.
            Me.dvRouteName = New System.Data.DataView(ds.Tables("routeName"))

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try

        ' Styling and dropdown binding still run if loading failed; their own errors are logged,
        ' not raised.
        Me._tdbStyle()
        Try
            Me.C1TDBMain.Columns("f_ReaderID").DropDown = Me.C1TrueDBDropdown1
            Me.C1TrueDBDropdown1.ColumnHeaders = False
            Me.C1TrueDBDropdown1.DisplayColumns("f_ReaderID").Visible = False
            Me.C1TrueDBDropdown1.DisplayColumns("f_ReaderName").Visible = False
            ' Together with the two Translate settings below, the grid stores f_ReaderID but shows
            ' the matching f_ReaderFullNo.
            Me.C1TrueDBDropdown1.DataField = "f_ReaderID"
            Me.C1TrueDBDropdown1.ListField = "f_ReaderFullNo"
            Me.C1TDBMain.Columns("f_ReaderID").ValueItems.Translate = True
            Me.C1TrueDBDropdown1.ValueTranslate = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    '控制Grid风格，例如只读，大小等
    Private Sub _tdbStyle()
        Try
            With Me.C1TDBMain
                Dim lStrStylePath As String = "lfPatrolRouteSet"
                ' A culture-specific layout file is preferred. The fallback layout also gets a
                ' fixed 150-pixel first column.
                If FileIsExisted("Style\" & lStrStylePath & "." & g_CultureInfoStr & ".xml") Then
                    .LoadLayout("Style\" & lStrStylePath & "." & g_CultureInfoStr & ".xml")
                Else
                    .LoadLayout("Style\" & lStrStylePath & ".xml")
                    .Splits(0).DisplayColumns(0).Width = 150
                End If

                .Splits(0).HScrollBar.Height = 19
                .Splits(0).ExtendRightColumn = True

                ' Grid sorting is off so the display order stays the f_Sn order that the up/down
                ' buttons depend on.
                .AllowSort = False
                .AllowUpdate = True
                .AllowAddNew = True
                .AllowDelete = True
                .AllowRowSelect = True
                .AllowDrag = True

                ' The cell button in column 1 raises ButtonClick, which opens the floating numeric
                ' editor hidden just below.
                .Splits(0).DisplayColumns(1).Button = True
                Me.C1NumericEdit1.Visible = False
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the background thread started in Load. BeginInvoke only queues the work, so the
    ''' thread ends at once and all data and control access happens on the UI thread.
    ''' </summary>
    Public Sub startSlow()
        Dim MI As New System.Windows.Forms.MethodInvoker(AddressOf startSlow_Invoker)
        Me.BeginInvoke(MI)
    End Sub

    Sub startSlow_Invoker()
        Try
            Application.DoEvents()
            Me._dataRefresh()
            If Me.routeName = "" Then
                ' Finds the first free default name, trying the route string plus 001, 002, … 999.
                ' If all 999 are taken, the name box is left as it was.
                Dim i As Integer = 1
                Do
                    ' PrepareStr quotes the candidate so it can be compared inside the RowFilter
                    ' expression.
                    Me.dvRouteName.RowFilter = "[f_RouteName] = " + wgTools.PrepareStr(Me.resStr.GetString("strRoute") + i.ToString.PadLeft(3, "0"c), False, "")
                    If Me.dvRouteName.Count <= 0 Then
                        Me.txtRouteName.Text = Me.resStr.GetString("strRoute") + i.ToString.PadLeft(3, "0"c)
                        Exit Do
                    End If
                    i = i + 1
                Loop Until i > 999
            Else
                '读取路线名字
                Me.txtRouteName.Text = Me.routeName
                ' Notes come from the first detail row's description. A route with no detail rows
                ' shows empty notes.
                If Me.dv.Count > 0 Then
                    Me.txtNotes.Text = wgTools.SetObjToStr(Me.dv(0).Item("f_Description"))
                End If
            End If
            ' Called again here because the control text set after loading needs the same string
            ' replacement that Load applied.
            replaceStr4Control(Me, True)
        Catch ex As Exception
            wgDebugWrite(ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub dfrmPatrolRouteSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        replaceStr4Control(Me, True)
        startSlowThread = New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf Me.startSlow))
        ' The thread gets the configured UI culture, although its only work is queueing the call
        ' back to the UI thread.
        startSlowThread.CurrentUICulture = New Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()

    End Sub


    ''' <summary>
    ''' Sets f_Patrol to 1 on every row in the view and repaints; cmdDisableAll_Click below does the
    ''' same with 0.
    ''' </summary>
    Private Sub cmdEnableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim i As Integer
            For i = 0 To Me.dv.Count - 1
                Me.dv(i).Item("f_Patrol") = 1
            Next
            Me.Refresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub


    Private Sub cmdDisableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim i As Integer
            For i = 0 To Me.dv.Count - 1
                Me.dv(i).Item("f_Patrol") = 0
            Next
            Me.Refresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        Dim cn As New System.Data.OleDb.OleDbConnection(g_cnStrAcc)
        Try
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim dvr As System.Data.DataRowView
            Dim i As Integer
            Dim RouteID As Integer
            Dim strCmd As String
            Dim tr As System.Data.OleDb.OleDbTransaction = Nothing
            Try
                ' In add mode the header and details are written without a transaction. In edit
                ' mode the whole update runs in one transaction.
                If Me.routeName = "" Then
                    '增加
                    strCmd = " Insert Into t_b_Patrol_RouteList(f_RouteName, f_Description) "
                    strCmd &= " Values ( ?, ? )"
                    If cn.State = ConnectionState.Closed Then cn.Open()
                    cmd = New OleDb.OleDbCommand(strCmd, cn)
                    cmd.Parameters.AddWithValue("@f_RouteName", Trim(Me.txtRouteName.Text))
                    cmd.Parameters.AddWithValue("@f_Description", Trim(Me.txtNotes.Text))
                    cmd.ExecuteNonQuery()

                    '读取新增加的RouteID
                    strCmd = "Select [f_RouteID] from t_b_patrol_routelist "
                    strCmd &= " WHERE f_RouteName= ?"
                    cmd = New OleDb.OleDbCommand(strCmd, cn)
                    cmd.Parameters.AddWithValue("@f_RouteName", Trim(Me.txtRouteName.Text))
                    ' The new route's ID is found again by its trimmed name, so this relies on
                    ' that name matching only the row just inserted.
                    RouteID = CType(cmd.ExecuteScalar, Integer)

                    '写入t_b_Patrol_RouteDetail表
                    Dim ii As Integer = 1
                    For i = 0 To Me.dv.Count - 1
                        dvr = Me.dv(i)
                        ' Rows with no reader chosen are skipped, and ii numbers only the saved
                        ' rows. Rows with Sn 5, (no reader), 9 are stored as 1 and 2.
                        If Not IsDBNull(dvr.Item("f_ReaderID")) Then
                            strCmd = " Insert Into t_b_Patrol_RouteDetail(f_RouteID, f_Sn, f_ReaderID, f_Interval) "
                            strCmd &= " Values ( ?, ?, ?, ? )"
                            If cn.State = ConnectionState.Closed Then cn.Open()
                            cmd = New OleDb.OleDbCommand(strCmd, cn)
                            cmd.Parameters.AddWithValue("@f_RouteID", RouteID)
                            cmd.Parameters.AddWithValue("@f_Sn", ii)
                            cmd.Parameters.AddWithValue("@f_ReaderID", dvr.Item("f_ReaderID"))
                            ' Prefixing "0" turns an empty interval into 0; "15" becomes "015",
                            ' which is 15.
                            cmd.Parameters.AddWithValue("@f_Interval", CDbl("0" & wgTools.SetObjToStr(dvr.Item("f_Interval"))))
                            cmd.ExecuteNonQuery()
                            ii = ii + 1
                        End If
                    Next
                Else
                    '更新
                    strCmd = " Update t_b_Patrol_RouteList "
                    strCmd &= " SET f_RouteName = ?"
                    strCmd &= " , f_Description= ?"
                    ' The old name is the key, so renaming and updating the description happen in
                    ' one statement.
                    strCmd &= " WHERE [f_RouteName]= ?"
                    If cn.State = ConnectionState.Closed Then cn.Open()
                    tr = cn.BeginTransaction()
                    cmd = New OleDb.OleDbCommand(strCmd, cn, tr)
                    cmd.Parameters.AddWithValue("@f_RouteName", Trim(Me.txtRouteName.Text))
                    cmd.Parameters.AddWithValue("@f_Description", Trim(Me.txtNotes.Text))
                    cmd.Parameters.AddWithValue("@f_OldRouteName", routeName)
                    cmd.ExecuteNonQuery()

                    '读取要更新的路线ID
                    strCmd = "Select [f_RouteID] from t_b_Patrol_Routelist "
                    strCmd &= " WHERE f_RouteName= ?"
                    cmd = New OleDb.OleDbCommand(strCmd, cn, tr)
                    cmd.Parameters.AddWithValue("@f_RouteName", Trim(Me.txtRouteName.Text))
                    RouteID = CType(cmd.ExecuteScalar, Integer)

                    '删除相关联的路线站点
                    strCmd = " DELETE  from t_b_Patrol_RouteDetail "
                    ' RouteID is an Integer from the query above, so concatenating it adds only
                    ' digits to the SQL.
                    strCmd &= " WHERE f_RouteID=" & RouteID
                    cmd = New OleDb.OleDbCommand(strCmd, cn, tr)
                    cmd.ExecuteNonQuery()

                    '重新增加相关联的路线站点
                    Dim ii As Integer = 1
                    ' The detail rows are deleted and reinserted rather than updated in place, so
                    ' sequence numbers are compacted again on every save.
                    For i = 0 To Me.dv.Count - 1
                        dvr = Me.dv(i)
                        If Not IsDBNull(dvr.Item("f_ReaderID")) Then
                            strCmd = " Insert Into t_b_Patrol_RouteDetail(f_RouteID, f_Sn, f_ReaderID, f_Interval) "
                            strCmd &= " Values ( ?, ?, ?, ? )"
                            If cn.State = ConnectionState.Closed Then cn.Open()
                            cmd = New OleDb.OleDbCommand(strCmd, cn, tr)
                            cmd.Parameters.AddWithValue("@f_RouteID", RouteID)
                            cmd.Parameters.AddWithValue("@f_Sn", ii)
                            cmd.Parameters.AddWithValue("@f_ReaderID", dvr.Item("f_ReaderID"))
                            cmd.Parameters.AddWithValue("@f_Interval", CDbl("0" & wgTools.SetObjToStr(dvr.Item("f_Interval"))))
                            cmd.ExecuteNonQuery()
                            ii = ii + 1
                        End If
                    Next
                    tr.Commit()
                End If

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Exit Sub
            Catch ex As Exception
                ' tr is only set in edit mode, so rollback applies only there. Every failure, not
                ' just a duplicate name, shows the duplicate-name message.
                If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
                MsgBox(resStr.GetString("strNameIsDuplicated"), MsgBoxStyle.OkOnly, MSGTITLE)
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                Exit Sub
            End Try
        Finally
            ' Runs on both the success and failure exits, since both leave with Exit Sub inside
            ' the inner Try.
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Swaps the f_Sn values of the current row and the one above. Because the view is sorted by
    ''' f_Sn, the rows trade places: with Sn 2 at index 1 and Sn 5 at index 2, selecting index 2
    ''' gives it Sn 2, and it moves to index 1, where the selection follows.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUp.Click
        Try
            If Me.C1TDBMain.Row > 0 Then
                Dim i As Integer
                Dim i2 As Integer = Me.C1TDBMain.Row
                i = CType(Me.dv(i2).Item("f_Sn"), Integer)
                Dim j As Integer = CType(Me.dv(i2 - 1).Item("f_Sn"), Integer)
                Me.dv(i2).Item("f_Sn") = j
                Me.dv(i2 - 1).Item("f_Sn") = i
                ' Accepting changes keeps the swapped values from being left as pending edits in
                ' the table.
                Me.dt.AcceptChanges()
                Me.C1TDBMain.Row = i2 - 1
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDown.Click
        Try
            ' The current row must have a row below it; the last row cannot move down.
            If Me.C1TDBMain.Row >= 0 And Me.C1TDBMain.Row < Me.dv.Count - 1 Then
                Dim i As Integer
                Dim i2 As Integer = Me.C1TDBMain.Row
                i = CType(Me.dv(i2).Item("f_Sn"), Integer)
                Dim j As Integer = CType(Me.dv(i2 + 1).Item("f_Sn"), Integer)
                Me.dv(i2).Item("f_Sn") = j
                Me.dv(i2 + 1).Item("f_Sn") = i
                Me.dt.AcceptChanges()
                Me.C1TDBMain.Row = i2 + 1
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fires on any list change but only acts when the current row has no f_Sn yet, which is the
    ''' case for a row just added in the grid.
    ''' </summary>
    Private Sub dv_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles dv.ListChanged
        If Me.C1TDBMain.Row >= 0 AndAlso Me.C1TDBMain.Row < Me.dv.Count AndAlso IsDBNull(Me.dv(Me.C1TDBMain.Row).Item("f_Sn")) Then
            autoIncrement4Sn = autoIncrement4Sn + 1
            Me.dv(Me.C1TDBMain.Row).Item("f_Sn") = autoIncrement4Sn
        End If
    End Sub

    Private Sub C1TDBMain_ButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles C1TDBMain.ButtonClick
        With Me.C1NumericEdit1
            ' The editor is placed over column 1 of the current row: grid left, plus the record
            ' selector, plus column 0's width.
            .Left = Me.C1TDBMain.Left + Me.C1TDBMain.RecordSelectorWidth + Me.C1TDBMain.Splits(0).DisplayColumns(0).Width
            ' The editor is made 10 pixels wider than column 1.
            .Width = Me.C1TDBMain.Splits(0).DisplayColumns(1).Width + 10
            .Top = Me.C1TDBMain.Top + Me.C1TDBMain.RowTop(Me.C1TDBMain.Row)
            Try
                ' A cell text that cannot be assigned to the editor is logged, and the editor
                ' still opens.
                .Value = Me.C1TDBMain.Columns(1).Text
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            .Visible = True        '显示控件
            .Select()
        End With
    End Sub

    ''' <summary>
    ''' Negative entries are clamped to 0, and an empty value is written back as empty text. The
    ''' editor is hidden whether or not the write-back succeeded.
    ''' </summary>
    Private Sub C1NumericEdit1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles C1NumericEdit1.Leave
        If Me.C1NumericEdit1.Visible Then
            Try
                If wgTools.SetObjToStr(Me.C1NumericEdit1.Value) <> "" Then
                    If CDbl(wgTools.SetObjToStr(Me.C1NumericEdit1.Value)) < 0 Then
                        Me.C1NumericEdit1.Value = 0

                    End If
                End If
                Me.C1TDBMain.Columns(1).Text = wgTools.SetObjToStr(Me.C1NumericEdit1.Value)
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        End If
        Me.C1NumericEdit1.Visible = False
    End Sub
End Class
