' Shows patrol tasks from an OLE DB source in a grid and lets the user add, edit, delete, print
' and search them. On load, a background thread only posts startSlow_Invoker back to the UI
' thread, which applies operator privileges, attaches the context menu and calls _dataRefresh.
' _dataRefresh refills a shared DataSet, binds a new DataView to the grid and takes the grid's
' CurrencyManager. The edit and delete handlers read the current row's f_TaskID through that
' CurrencyManager's Position, and every add, edit or delete ends with _dataRefresh so the grid
' shows the change.
Imports System.Drawing.Printing

Public Class frmPatrolTask
    Dim da As OleDb.OleDbDataAdapter
    Dim ds As DataSet
    ''' <summary>
    ''' dv is replaced on each refresh, so any reference to it must be read again after
    ''' _dataRefresh.
    ''' </summary>
    Dim WithEvents dv As DataView
    Dim CM As CurrencyManager
    Private resStr As Resources.ResourceManager

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Me.Name is set in InitializeComponent, so this must come after it. The resource set is
        ' "BrinoNix.frmPatrolTaskStr".
        resStr = New Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    Private Sub _dataRefresh()
        Dim cmd As OleDb.OleDbCommand
        Dim cn As OleDb.OleDbConnection

        cn = New OleDb.OleDbConnection(g_cnStrAcc)

        ' The command, dataset and adapter are built only on the first refresh, and later calls
        ' reuse them.
        If da Is Nothing Then
            cmd = New OleDb.OleDbCommand( _
                    "SELECT * from v_d_Patrol_TaskList", cn)
            ds = New DataSet("v_b_Patrol_RouteList")
            da = New OleDb.OleDbDataAdapter(cmd)
        End If

        Try
            C1TDBmain.DataSource = Nothing  '将grid的DataSource与DataView分离
            ' Clearing first keeps Fill from adding the new rows to those loaded last time.
            ds.Clear()
            da.Fill(ds, "v_d_Patrol_TaskList")
            dv = New DataView(ds.Tables("v_d_Patrol_TaskList"))
            C1TDBmain.DataSource = dv
            ' The CurrencyManager comes from the grid's binding context for this DataView, so its
            ' Position follows the grid's current row.
            Me.CM = CType(Me.C1TDBmain.BindingContext(dv), CurrencyManager)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
        Call _tdbStyle()
        ' With no rows, edit and delete are disabled because both index dv at CM.Position; cmdNew
        ' is only ever enabled here.
        If dv.Count <= 0 Then
            cmdEdit.Enabled = False
            cmdDelete.Enabled = False
        Else
            cmdEdit.Enabled = True
            cmdDelete.Enabled = True
            cmdNew.Enabled = True
        End If
    End Sub

    '  设置grid风格  
    Private Sub _tdbStyle()
        Try
            Dim tg As C1.Win.C1TrueDBGrid.C1TrueDBGrid
            Dim lf As String
            tg = Me.C1TDBmain
            lf = "lfPatrolTask"
            ' The layout file is picked by culture: with g_CultureInfoStr "en-US" it loads
            ' Style\lfPatrolTask.en-US.xml if that file exists, and otherwise
            ' Style\lfPatrolTask.xml.
            If FileIsExisted("Style\" & lf & "." & g_CultureInfoStr & ".xml") Then
                tg.LoadLayout("Style\" & lf & "." & g_CultureInfoStr & ".xml")
            Else
                tg.LoadLayout("Style\" & lf & ".xml")
            End If
            ' These are set after LoadLayout so the loaded layout cannot override them.
            tg.Splits(0).HScrollBar.Height = 19
            tg.Splits(0).ExtendRightColumn = True

        Catch ex As System.Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private startSlowThread As Threading.Thread
    Public Sub startSlow()
        ' This runs on the background thread and only queues startSlow_Invoker with BeginInvoke,
        ' so every control is touched on the UI thread.
        Dim updateUINow As New Windows.Forms.MethodInvoker(AddressOf startSlow_Invoker)
        Me.BeginInvoke(updateUINow)
    End Sub

    Public Sub startSlow_Invoker()
        Try
            Application.DoEvents()

            'set privilege
            Dim fullControl As Integer
            Dim query As Integer
            Dim modify As Integer
            ' Privileges are looked up under "frmPatrolRoutes". An operator with query rights but
            ' no full control loses the new, edit and delete buttons, and if the lookup returns
            ' False the buttons stay as they are.
            If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "frmPatrolRoutes", "") Then
                If fullControl <= 0 AndAlso query > 0 Then
                    cmdDelete.Visible = False
                    cmdEdit.Visible = False
                    cmdNew.Visible = False
                End If
            End If

            ' The grid stays read-only; all changes go through the dialogs.
            C1TDBmain.AllowUpdate = False
            'Add   Context   Menu   
            C1CommandHolder1.SetC1ContextMenu(C1TDBmain, C1CMnuMain)


            _dataRefresh()
            'Set Language Property
            replaceStr4Control(Me, True)

        Catch ex As System.Exception
            wgDebugWrite(ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub frmPatrolTask_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        updateColorOfC1ToolBar(C1ToolMain)
        Me.KeyPreview = True
        ' Only C1TDBmain is shown; the second grid is hidden.
        C1TrueDBGrid1.Visible = False

        'Set Language Property
        replaceStr4Control(Me, True)

        startSlowThread = New Threading.Thread(AddressOf Me.startSlow)
        startSlowThread.IsBackground = True
        ' The thread gets the application's culture instead of the system default.
        startSlowThread.CurrentUICulture = New Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.Start()

    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdNew.Click
        Try
            Dim dlgNew As New dfrmPatrolTaskUpdate
            dlgNew.ShowDialog(Me)
            Call _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEdit.Click
        Try
            Dim dlgEdit As New dfrmPatrolTaskEdit()

            ' The selected row is taken from CM.Position, so this relies on the refresh having
            ' left at least one row.
            dlgEdit.taskId = dv.Item(CM.Position).Item("f_TaskID")
            dlgEdit.ShowDialog(Me)
            Call _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub _deletePatrolTask(ByVal id As Long)
        Dim cmd As OleDb.OleDbCommand
        Dim cn As OleDb.OleDbConnection
        Dim affectedRows As Integer
        Dim taskID As Long

        cn = New OleDb.OleDbConnection(g_cnStrAcc)
        taskID = id

        Try
            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            Dim strSQL As String
            strSQL = " DELETE FROM [t_d_Patrol_TaskList] "
            ' id is a Long, so only a number is appended: 17 gives WHERE [f_TaskID]=17.
            strSQL = strSQL & "  WHERE [f_TaskID]=" & CStr(taskID)

            cmd = New OleDb.OleDbCommand(strSQL, cn)
            affectedRows = cmd.ExecuteNonQuery
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            ' The connection is closed whether or not the delete succeeded.
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDelete.Click
        Try
            ' Cancel returns before anything is deleted. _deletePatrolTask reports its own errors,
            ' so _dataRefresh still runs after a failed delete.
            If MsgBox(resStr.GetString("strDelete") & dv.Item(CM.Position).Item("f_TaskID") & "?", MsgBoxStyle.OKCancel, MSGTITLE) = MsgBoxResult.Cancel Then
                Return
            End If

            _deletePatrolTask(dv.Item(CM.Position).Item("f_TaskID"))

            Call _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Dim curDir As String
        Try
            Cursor.Current = Cursors.WaitCursor

            With C1TDBmain.PrintInfo
                .PageHeaderHeight = 40
                .RepeatGridHeader = True
                .RepeatColumnHeaders = True
                .UseGridColors = True
                .ShowOptionsDialog = False
                .VarRowHeight = C1.Win.C1TrueDBGrid.PrintInfo.RowHeightEnum.StretchToFit

                ' Margins are in hundredths of an inch, in the order left, right, top, bottom.
                Dim marg As New Margins(40, 40, 100, 100)
                .PageSettings.Margins = marg

                ' The working directory is restored after the preview so the relative Style\ paths
                ' in _tdbStyle still resolve from the same folder.
                curDir = Environment.CurrentDirectory
                .PrintPreview()

                Environment.CurrentDirectory = curDir
            End With
        Catch ex As System.Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    Private Sub C1TDBmain_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBmain.DoubleClick
        ' Double-click goes through the edit button only when it is visible, so the privilege
        ' check in startSlow_Invoker also applies here.
        If Me.cmdEdit.Visible Then
            Me.cmdEdit.PerformClick()
        End If
    End Sub


    ''' <summary>
    ''' One find dialog is kept for the form's lifetime; the Nothing check in the KeyDown handler
    ''' recreates it if needed.
    ''' </summary>
    Dim dfrmFind1 As New dfrmFind
    Private Sub frmPatrolTask_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Ctrl+F or F3 reaches this handler before the focused control because KeyPreview is
            ' set in Load. An already visible dialog is left as it is. The search target is the
            ' focused ListBox or ComboBox, and otherwise the main grid.
            If (e.Control And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind()
                ElseIf dfrmFind1.Visible = True Then
                    Return
                End If
                If TypeOf Me.ActiveControl Is ListBox OrElse TypeOf Me.ActiveControl Is ComboBox Then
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
