' Shows the patrol route list from the database in a main grid, with a small borderless grid that
' pops up beside a row to list that route's points and intervals. Load starts a background thread
' whose only job is to post startSlow_Invoker back onto the UI thread. startSlow_Invoker hides the
' editing buttons for read-only operators and calls _dataRefresh. _dataRefresh refills both tables
' in the shared DataSet and rebinds the grids, and CM tracks the current row that every command
' reads from dv. New and Edit open the route dialog and reload afterwards, and Delete removes the
' route and its detail rows inside one SQL transaction.
Imports System.Globalization
Imports System.Threading

Partial Public Class frmPatrolRoutes
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Resource lookup for localized message text; the base name is the form's Name plus "Str", so
    ''' renaming the form changes which resource set is read.
    ''' </summary>
    Private resStr As Resources.ResourceManager
    Private da As System.Data.OleDb.OleDbDataAdapter
    Private WithEvents dv As System.Data.DataView
    Private ds As DataSet
    ''' <summary>
    ''' Current row position in dv; every command handler indexes dv with it, so it has to be
    ''' fetched again whenever dv is replaced.
    ''' </summary>
    Private CM As CurrencyManager

    Private daRouteDetail As System.Data.OleDb.OleDbDataAdapter
    Private WithEvents dvRouteDetail As System.Data.DataView

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

        resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    ''' <summary>
    ''' The main adapter and DataSet are created only on the first call and reused after that, while
    ''' the detail adapter and both views are rebuilt on every call.
    ''' </summary>
    Private Sub _dataRefresh()
        Dim cnn As New OleDb.OleDbConnection(g_cnStrAcc)
        If da Is Nothing Then
            'create adapter
            Dim comm As New OleDb.OleDbCommand("SELECT * from t_b_Patrol_RouteList", cnn)
            ds = New DataSet("t_b_Patrol_RouteList")
            da = New OleDb.OleDbDataAdapter(comm)
        End If
        Try
            ' The grid is detached before the DataSet is cleared and refilled, then bound again
            ' below to a fresh view.
            C1TDBmain.DataSource = Nothing
            ' Clear empties every table in the set, including the detail table filled by the
            ' previous call, so the detail Fill below starts from empty instead of appending a
            ' second copy of each row.
            ds.Clear()
            da.Fill(ds, "t_b_Patrol_RouteList")

            dv = New DataView(ds.Tables("t_b_Patrol_RouteList"))

            C1TDBmain.DataSource = dv
            ' BindingContext returns the manager for this exact view object; because dv is a new
            ' object on each refresh, CM must be taken again here or it would follow the old view.
            CM = C1TDBmain.BindingContext.Item(dv)

            '路线点名称
            Dim comm As New OleDb.OleDbCommand("SELECT f_RouteName,f_ReaderName,f_Interval  from v_b_Patrol_RouteList ", cnn)
            ' The detail rows are not tied to one route here; they are narrowed later by RowFilter
            ' on f_RouteName.
            daRouteDetail = New OleDb.OleDbDataAdapter(comm)
            daRouteDetail.Fill(ds, "v_b_Patrol_RouteList")
            dvRouteDetail = New DataView(ds.Tables("v_b_Patrol_RouteList"))
            C1TrueDBGrid1.DataSource = dvRouteDetail
            C1TrueDBGrid1.ColumnHeaders = False
            ' Column 0 is f_RouteName from the SELECT; it is hidden because the filter makes it
            ' the same on every visible row.
            C1TrueDBGrid1.Splits(0).DisplayColumns(0).Visible = False
            C1TrueDBGrid1.AllowUpdate = False
            C1TrueDBGrid1.BorderStyle = Windows.Forms.BorderStyle.None
            C1TrueDBGrid1.RecordSelectors = False
            ' The grid takes the main grid's colour and drops its headers, border and selectors so
            ' it reads as an inline drop-down.
            C1TrueDBGrid1.BackColor = C1TDBmain.BackColor
            C1TrueDBGrid1.SpringMode = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
        _tdbStyle()
        ' With no routes there is no current row for Edit, Property or Delete to read, so they are
        ' disabled; cmdNew is only enabled in the other branch and otherwise keeps its current
        ' state.
        If dv.Count <= 0 Then
            cmdEdit.Enabled = False
            cmdProperty.Enabled = False
            cmdDelete.Enabled = False
        Else
            cmdEdit.Enabled = True
            cmdProperty.Enabled = True
            cmdDelete.Enabled = True
            cmdNew.Enabled = True
        End If
    End Sub

    Private Sub _tdbStyle()
        Try
            With C1TDBmain
                Dim l_strStyle As String
                l_strStyle = "lfPatrolRoutes"
                ' A culture-specific layout such as Style\lfPatrolRoutes.<culture>.xml is
                ' preferred, with the neutral file as a fallback; the settings below override
                ' whatever the layout set.
                If FileIsExisted("Style\" & l_strStyle & "." & g_CultureInfoStr & ".xml") Then
                    .LoadLayout("Style\" & l_strStyle & "." & g_CultureInfoStr & ".xml")
                Else
                    .LoadLayout("Style\" & l_strStyle & ".xml")
                End If
                .Splits(0).HScrollBar.Height = 19
                .Splits(0).ExtendRightColumn = True
                ' The button on column 0 raises ButtonClick, which opens the detail grid for that
                ' row.
                .Splits(0).DisplayColumns(0).Button = True

            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private startSlowThread As Thread
    ''' <summary>
    ''' Runs on the background thread started in Load; BeginInvoke queues the real work so that all
    ''' control access happens on the thread that owns the form.
    ''' </summary>
    Public Sub startSlow()
        Dim delegateShow As New MethodInvoker(AddressOf startSlow_Invoker)
        Me.BeginInvoke(delegateShow)
    End Sub
    Sub startSlow_Invoker()
        Dim privFull, privRead, privOther As Integer
        Try
            Application.DoEvents()

            ' Buttons are hidden only when the privilege lookup succeeds, full privilege is zero
            ' or less, and read privilege is positive; Property stays visible, so routes can still
            ' be viewed.
            If getOperatorPrivilege(privFull, privRead, privOther, currentOperatorID, "frmPatrolRoutes", "") AndAlso privFull <= 0 AndAlso privRead > 0 Then

                cmdDelete.Visible = False
                cmdEdit.Visible = False
                cmdNew.Visible = False
            End If

            C1TDBmain.AllowUpdate = False
            C1CommandHolder1.SetC1ContextMenu(C1TDBmain, C1CMnuMain)
            _dataRefresh()
            replaceStr4Control(Me, True)
        Catch ex As Exception
            wgDebugWrite(ex.Message, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' A single find dialog is kept for the form's lifetime so KeyDown can tell whether it is
    ''' already open.
    ''' </summary>
    Private dfrmFind1 As New dfrmFind
    Private Sub frmPatrolRoutes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        updateColorOfC1ToolBar(C1ToolMain)

        Me.KeyPreview = True
        replaceStr4Control(Me, True)

        '显示速度相关
        startSlowThread = New Thread(New ThreadStart(AddressOf startSlow))
        startSlowThread.CurrentUICulture = New CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        ' Starting the load this way lets Load return so the form can appear before the data
        ' arrives; as a background thread it does not keep the process alive.
        startSlowThread.Start()

    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdNew.Click
        Try
            Dim dfrmPatrolRouteSet1 As New dfrmPatrolRouteSet
            ' An empty route name opens the dialog for a new route, whereas Edit passes the
            ' selected route's name.
            dfrmPatrolRouteSet1.routeName = ""
            dfrmPatrolRouteSet1.ShowDialog(Me)

            ' The list is reloaded whenever the dialog closes, because its result is not checked.
            _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEdit.Click
        Try
            Dim dfrmPatrolRouteSet1 As New dfrmPatrolRouteSet
            dfrmPatrolRouteSet1.routeName = dv(CM.Position)("f_RouteName")
            dfrmPatrolRouteSet1.ShowDialog(Me)

            _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the same dialog for the selected route but does not reload afterwards.
    ''' </summary>
    Private Sub cmdProperty_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdProperty.Click
        Try
            Dim dfrmPatrolRouteSet1 As New dfrmPatrolRouteSet
            dfrmPatrolRouteSet1.routeName = dv(CM.Position)("f_RouteName")
            dfrmPatrolRouteSet1.ShowDialog(Me)

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub C1TDBmain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Double-click leads to Edit only while Edit is visible, so read-only operators cannot
        ' reach it this way.
        If cmdEdit.Visible Then cmdEdit.PerformClick()
    End Sub

    ''' <summary>
    ''' Both deletes run on one open connection so that the BEGIN and COMMIT statements cover them
    ''' together; the inner Catch handles a failed delete and the outer Catch handles a failed open.
    ''' </summary>
    Private Sub _deletePatrolRoute(ByVal id As Long)
        Dim cnn As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim l_Id As Long = id
        Try
            If cnn.State <> ConnectionState.Open Then cnn.Open()
            Dim comm As OleDb.OleDbCommand
            'delete

            Dim strSQL As String
            Dim rowEffected As Integer
            strSQL = "BEGIN TRANSACTION"
            comm = New OleDb.OleDbCommand(strSQL, cnn)
            comm.ExecuteNonQuery()
            Try
                strSQL = " delete from [t_b_Patrol_RouteList] "
                strSQL &= "  WHERE [f_RouteID]=" & l_Id
                comm = New OleDb.OleDbCommand(strSQL, cnn)
                rowEffected = comm.ExecuteNonQuery

                strSQL = " DELETE FROM [t_b_Patrol_RouteDetail] "
                strSQL &= "  WHERE [f_RouteID]=" & l_Id
                comm = New OleDb.OleDbCommand(strSQL, cnn)
                rowEffected = comm.ExecuteNonQuery

                strSQL = "COMMIT TRANSACTION"
                comm = New OleDb.OleDbCommand(strSQL, cnn)
                comm.ExecuteNonQuery()

            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)

                ' Rolling back undoes the route row delete if the detail delete failed, so the
                ' route is not left half removed.
                strSQL = "ROLLBACK TRANSACTION"
                comm = New OleDb.OleDbCommand(strSQL, cnn)
                comm.ExecuteNonQuery()
                MsgBox(resStr.GetString("strDeleteFailed"), MsgBoxStyle.Critical, MSGTITLE)
            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            ' The connection is closed on every path, including after a rollback.
            If cnn.State <> ConnectionState.Closed Then cnn.Close()
        End Try

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDelete.Click
        Try
            ' The prompt is the localized text followed by the route name and "?"; Cancel exits
            ' before anything changes.
            If MsgBox(resStr.GetString("strDelete") & dv(CM.Position)("f_RouteName") & "?", MsgBoxStyle.OkCancel, MSGTITLE) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            _deletePatrolRoute(dv(CM.Position)("f_RouteID"))
            ' Reloading also replaces dv and CM, so the deleted row cannot stay selected.
            _dataRefresh()
        Catch myex As Exception
            wgDebugWrite(myex.ToString, EventLogEntryType.Error)
            MsgBox(myex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            With C1TDBmain.PrintInfo
                .PageHeaderHeight = 40
                .RepeatGridHeader = True
                .RepeatColumnHeaders = True
                .UseGridColors = True
                .ShowOptionsDialog = False
                .VarRowHeight = C1.Win.C1TrueDBGrid.PrintInfo.RowHeightEnum.VariableRowHeightWordWrap
                ' Margins are in hundredths of an inch in left, right, top, bottom order: 0.4 inch
                ' at the sides and 1 inch at the top and bottom.
                Dim margin As New System.Drawing.Printing.Margins(40, 40, 100, 100)
                .PageSettings.Margins = margin
                'Preview sometimes loses permission on current directory.
                'It was happened while running under Terminal Service
                Dim old_CurrentDirectory As String = System.Environment.CurrentDirectory
                .PrintPreview()
                System.Environment.CurrentDirectory = old_CurrentDirectory
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub C1TDBmain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBmain.Click

    End Sub

    Private Sub C1TDBmain_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles C1TDBmain.RowColChange
        Try
            ' Keeps the detail grid in step with the current main row; if building the filter
            ' fails, the detail grid is hidden.
            dvRouteDetail.RowFilter = " [f_RouteName] = " & wgTools.PrepareStr(dv(CM.Position)("f_RouteName"), False, "")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)

            C1TrueDBGrid1.Visible = False

        End Try
    End Sub

    Private Sub C1TDBmain_ButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles C1TDBmain.ButtonClick
        Try
            With C1TrueDBGrid1
                ' Places the popup just right of column 0; for example, grid left 10, selector
                ' width 20 and column width 120 give Left 150, and Top lines up with the current
                ' row.
                .Left = C1TDBmain.Left + C1TDBmain.RecordSelectorWidth + C1TDBmain.Splits(0).DisplayColumns(0).Width
                .Top = C1TDBmain.Top + C1TDBmain.RowTop(C1TDBmain.Row)
                dvRouteDetail.RowFilter = " [f_RouteName] = " & wgTools.PrepareStr(dv(CM.Position)("f_RouteName"), False, "")
                .Visible = True
                ' Giving the popup focus means its Leave event fires when the user moves
                ' elsewhere, which hides it again.
                .Select()
            End With

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try
    End Sub

    Private Sub C1TrueDBGrid1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Leave
        C1TrueDBGrid1.Visible = False

    End Sub

    Private Sub frmPatrolRoutes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' This matches Ctrl+F or F3.
            If (e.Control = True And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3 Then
                ' Pressing the key again while the dialog is open does nothing; a focused list or
                ' combo box is searched, otherwise the main grid.
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                ElseIf dfrmFind1.Visible = True Then
                    Exit Sub
                End If
                If TypeOf Me.ActiveControl Is ListBox OrElse _
                TypeOf Me.ActiveControl Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)

                    dfrmFind1.Show()

                Else
                    dfrmFind1.setObjtoFind(C1TDBmain)
                    dfrmFind1.Show()
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try
    End Sub
End Class
