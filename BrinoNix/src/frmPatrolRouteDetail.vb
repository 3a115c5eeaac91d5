''' <summary>
''' Lists patrol routes from the v_b_Patrol_RouteList view in a main grid and lets the operator add,
''' edit or delete them. On load, a background thread only queues startSlow_Invoker back onto the UI
''' thread, which applies the operator's privileges and calls _dataRefresh. _dataRefresh fills two
''' tables in one DataSet: the full list for C1TDBmain, and a name/reader/interval table for a small
''' header-less grid that pops up beside a row. New and edit open a route dialog and then refresh.
''' Delete removes a route from two tables inside one SQL transaction before refreshing, and the
''' CurrencyManager CM supplies the selected row for edit, delete and the pop-up.
''' </summary>
Public Class frmPatrolRouteDetail

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Built in New after InitializeComponent, because the resource base name is formed from
    ''' Me.Name; IgnoreCase lets keys such as strDelete match in any case.
    ''' </summary>
    Private resStr As System.Resources.ResourceManager

    Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

        resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True

    End Sub

    Private WithEvents dv As Data.DataView
    ''' <summary>
    ''' Second view over the three-column table; only its RowFilter changes when the pop-up grid is
    ''' shown for a route.
    ''' </summary>
    Private WithEvents dvRouteDetail As Data.DataView
    Private da As OleDb.OleDbDataAdapter
    Private daRouteDetail As OleDb.OleDbDataAdapter
    Private ds As Data.DataSet
    ''' <summary>
    ''' Position of the current row of dv in C1TDBmain; edit, delete and the pop-up read
    ''' dv.Item(CM.Position), so CM is fetched again whenever dv is replaced.
    ''' </summary>
    Private CM As CurrencyManager
    Private startSlowThread As Threading.Thread


    Private Sub _dataRefresh()
        Dim myCmd As OleDb.OleDbCommand
        Dim cn As New OleDb.OleDbConnection(g_cnStrAcc)

        ' The main command, DataSet and adapter are created on the first call only and reused
        ' after that, so the main query keeps the connection built on that first call.
        If da Is Nothing Then
            myCmd = New OleDb.OleDbCommand("SELECT * from v_b_Patrol_RouteList ORDER BY f_RouteID, f_Sn ", cn)
            ds = New Data.DataSet("v_b_Patrol_RouteList")
            da = New OleDb.OleDbDataAdapter(myCmd)
        End If

        Try

            ' The grid is unbound before ds.Clear, which empties both tables, including the pop-up
            ' table that is filled again below.
            Me.C1TDBmain.DataSource = Nothing
            ds.Clear()

            da.Fill(ds, "v_b_Patrol_RouteList")
            dv = New Data.DataView(ds.Tables("v_b_Patrol_RouteList"))
            C1TDBmain.DataSource = dv
            CM = Me.C1TDBmain.BindingContext(dv)

            ' A new adapter re-queries the pop-up table on every refresh; because Clear kept that
            ' table, Fill adds the rows back into the same table.
            myCmd = New OleDb.OleDbCommand("SELECT f_RouteName,f_ReaderName,f_Interval  from v_b_Patrol_RouteList ", cn)
            daRouteDetail = New OleDb.OleDbDataAdapter(myCmd)
            daRouteDetail.Fill(ds, "v_b_Patrol_RouteList2")
            dvRouteDetail = New Data.DataView(ds.Tables("v_b_Patrol_RouteList2"))

            C1TrueDBGrid1.DataSource = dvRouteDetail
            C1TrueDBGrid1.ColumnHeaders = False
            ' Display column 0 is f_RouteName, hidden because the pop-up is already filtered to
            ' one route name.
            C1TrueDBGrid1.Splits(0).DisplayColumns(0).Visible = False
            C1TrueDBGrid1.AllowUpdate = False
            C1TrueDBGrid1.BorderStyle = System.Windows.Forms.BorderStyle.None
            C1TrueDBGrid1.RecordSelectors = False
            C1TrueDBGrid1.BackColor = C1TDBmain.BackColor
            C1TrueDBGrid1.SpringMode = True


        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try

        ' The layout is applied after binding, and it still runs when the fill above failed.
        _tdbStyle()

        ' With no routes, edit and delete are disabled because both read dv at CM.Position; cmdNew
        ' is left as it is in this branch.
        If dv.Count <= 0 Then
            cmdEdit.Enabled = False
            cmdDelete.Enabled = False
        Else
            cmdEdit.Enabled = True
            cmdDelete.Enabled = True
            cmdNew.Enabled = True
        End If

    End Sub

    Private Sub _tdbStyle()
        Try
            With Me.C1TDBmain
                Dim tdbLayoutFileName As String = "lfPatrolRouteDetail"

                ' Prefers a culture-specific layout: with g_CultureInfoStr set to en-US it loads
                ' Style\lfPatrolRouteDetail.en-US.xml if that file exists, otherwise
                ' Style\lfPatrolRouteDetail.xml.
                If iCCardGlobal.FileIsExisted("Style\" & tdbLayoutFileName & "." & g_CultureInfoStr & ".xml") Then
                    .LoadLayout("Style\" & tdbLayoutFileName & "." & g_CultureInfoStr & ".xml")
                Else
                    .LoadLayout("Style\" & tdbLayoutFileName & ".xml")
                End If
                ' Set after LoadLayout so the loaded file cannot override the scroll bar height,
                ' the right-column stretching or the disabled sorting.
                .Splits(0).HScrollBar.Height = 19
                .Splits(0).ExtendRightColumn = True

                .AllowSort = False

            End With

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Public Sub startSlow()
        ' Runs on the background thread started in Load and only queues startSlow_Invoker on the
        ' form's UI thread, so all control access happens there; the thread ends right after
        ' BeginInvoke.
        Dim startSlow_cb As New MethodInvoker(AddressOf Me.startSlow_Invoker)
        Me.BeginInvoke(startSlow_cb)
    End Sub

    Public Sub startSlow_Invoker()

        Try
            ' Lets pending paint messages run so the form is drawn before the data load.
            Application.DoEvents()

            Dim fullControl As Integer, query As Integer, modify As Integer

            ' Rights are looked up under the frmPatrolRoutes entry, and the call fills
            ' fullControl, query and modify.
            If (getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "frmPatrolRoutes", "") = True) Then
                ' An operator with fullControl at zero or less but query above zero is view-only, so
                ' new, edit and delete are hidden.
                If fullControl <= 0 AndAlso query > 0 Then
                    cmdDelete.Visible = False
                    cmdEdit.Visible = False
                    cmdNew.Visible = False
                End If
            End If

            Me.C1TDBmain.AllowUpdate = False  '不允许修改
            C1CommandHolder1.SetC1ContextMenu(Me.C1TDBmain, C1CMnuMain) '设置光标选择行的鼠标右键菜单

            ' Data loads after the privilege check; replaceStr4Control runs again after it, having
            ' already run once in Load.
            _dataRefresh()
            replaceStr4Control(Me, True)

        Catch ex As Exception
            wgDebugWrite(ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub frmPatrolRouteDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        updateColorOfC1ToolBar(C1ToolMain)

        ' KeyPreview sends Ctrl+F and F3 to the form's KeyDown handler even while a child control
        ' has focus.
        Me.KeyPreview = True

        replaceStr4Control(Me, True)

        startSlowThread = New Threading.Thread(AddressOf Me.startSlow)
        ' The thread gets the application's UI culture, although its only work is posting back to
        ' the UI thread.
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()

    End Sub


    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdNew.Click
        Try
            Dim dlg As New dfrmPatrolRouteSet
            ' New passes an empty routeName, while edit passes the selected row's name; both
            ' refresh after the dialog closes, whatever it returns.
            dlg.routeName = ""
            dlg.ShowDialog(Me)
            _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEdit.Click
        Try
            Dim dlg As New dfrmPatrolRouteSet
            dlg.routeName = dv.Item(CM.Position)("f_RouteName")
            dlg.ShowDialog(Me)
            _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub cmdProperty_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs)
        Try
            Dim dlg As New dfrmPatrolRouteSet
            dlg.routeName = dv.Item(CM.Position)("f_RouteName")
            dlg.ShowDialog(Me)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub C1TDBmain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If cmdEdit.Visible Then cmdEdit.PerformClick()
    End Sub

    ''' <summary>
    ''' Deletes one route from t_b_Patrol_RouteList and t_b_Patrol_RouteDetail on a single
    ''' connection, so that the transaction statements and both deletes run in one session.
    ''' </summary>
    Private Sub _deletePatrolRoute(ByVal id As Long)
        Dim cn As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDb.OleDbCommand
        Dim sqlStr As String
        Dim RouteID As Long
        RouteID = id

        Try

            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            Dim rowsaffect As Integer
            sqlStr = "BEGIN TRANSACTION"
            cmd = New OleDb.OleDbCommand(sqlStr, cn)
            cmd.ExecuteNonQuery()
            ' Any failure after BEGIN rolls back both deletes and shows strDeleteFailed; a failure
            ' to open or begin is reported by the outer Catch instead, and Finally always closes
            ' the connection.
            Try
                '删除
                sqlStr = " delete from [t_b_Patrol_RouteList] "
                ' The numeric id is concatenated into the SQL; a RouteID of 7 gives WHERE
                ' [f_RouteID]=7.
                sqlStr = sqlStr & "  WHERE [f_RouteID]=" & CStr(RouteID)
                cmd = New OleDb.OleDbCommand(sqlStr, cn)
                rowsaffect = cmd.ExecuteNonQuery()

                sqlStr = " DELETE FROM [t_b_Patrol_RouteDetail] "
                sqlStr = sqlStr & "  WHERE [f_RouteID]=" & CStr(RouteID)
                cmd = New OleDb.OleDbCommand(sqlStr, cn)
                rowsaffect = cmd.ExecuteNonQuery()

                sqlStr = "COMMIT TRANSACTION"
                cmd = New OleDb.OleDbCommand(sqlStr, cn)
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                sqlStr = "ROLLBACK TRANSACTION"
                cmd = New OleDb.OleDbCommand(sqlStr, cn)
                cmd.ExecuteNonQuery()
                MsgBox(resStr.GetString("strDeleteFailed"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, MSGTITLE)
            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, Me.Text)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
    End Sub


    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDelete.Click

        Try

            ' The prompt is strDelete followed by the route name and "?"; Cancel returns before
            ' anything is deleted.
            If MsgBox(resStr.GetString("strDelete") & dv.Item(CM.Position)("f_RouteName") & "?", MsgBoxStyle.OkCancel, MSGTITLE) = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            ' f_RouteID of the current row is converted to Long by the call, and the refresh then
            ' reloads both grids.
            _deletePatrolRoute(dv.Item(CM.Position)("f_RouteID"))
            _dataRefresh()

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, MSGTITLE)
        Finally
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            With C1TDBmain.PrintInfo
                ' The print layout repeats grid and column headers on every page and wraps long
                ' cells onto variable-height rows.
                .PageHeaderHeight = 40
                .RepeatGridHeader = True
                .RepeatColumnHeaders = True
                .UseGridColors = True
                .ShowOptionsDialog = False
                .VarRowHeight = C1.Win.C1TrueDBGrid.PrintInfo.RowHeightEnum.VariableRowHeightWordWrap

                '打印边界线 

                Dim myMargin As New System.Drawing.Printing.Margins(40, 40, 100, 100)
                .PageSettings.Margins = myMargin '设置打印机的页边距

                ' The working directory is saved and restored around PrintPreview, so relative
                ' paths such as the Style folder read by _tdbStyle still resolve afterwards.
                Dim strPath As String = System.Environment.CurrentDirectory
                .PrintPreview()
                System.Environment.CurrentDirectory = strPath
            End With

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub C1TDBmain_ButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles C1TDBmain.ButtonClick
        Try
            With Me.C1TrueDBGrid1

                ' The pop-up starts just right of the first display column, for example grid left
                ' 10, selector width 17 and column width 120 give a Left of 147; Top lines it up
                ' with the current row.
                .Left = Me.C1TDBmain.Left + C1TDBmain.RecordSelectorWidth + C1TDBmain.Splits(0).DisplayColumns(0).Width
                .Top = Me.C1TDBmain.Top + C1TDBmain.RowTop(C1TDBmain.Row)
                ' PrepareStr quotes the route name for the filter, so only that route's readers
                ' and intervals are shown.
                dvRouteDetail.RowFilter = " [f_RouteName] = " & wgTools.PrepareStr(dv.Item(CM.Position)("f_RouteName"), False, "")
                .Visible = True
                ' Focus moves into the pop-up, so that its Leave event fires and hides it once
                ' focus goes elsewhere.
                .Select()
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub C1TrueDBGrid1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Leave
        C1TrueDBGrid1.Visible = False
    End Sub

    ''' <summary>
    ''' One finder dialog is kept for the life of the form and reused; it is created again only if
    ''' the field is Nothing.
    ''' </summary>
    Private dfrmFind1 As New dfrmFind()
    Private Sub frmPatrolRouteDetail_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' The = comparisons bind before And, so this matches Ctrl+F or F3 on its own.
            If e.Control And e.KeyCode = Keys.F OrElse e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind()
                ElseIf dfrmFind1.Visible Then
                    Exit Sub
                End If

                ' A focused ListBox or ComboBox is searched directly; for any other focused
                ' control the search goes to the main grid.
                If TypeOf (Me.ActiveControl) Is ListBox OrElse TypeOf (Me.ActiveControl) Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(Me.C1TDBmain)
                    dfrmFind1.Show()
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
End Class
