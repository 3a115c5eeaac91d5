' Shows the controller records from t_b_Controller in a read-only grid, limited to the IDs
' returned by getControllers4OperatorStr when that string is not empty. Load starts a background
' thread whose only job is to post startSlow_Invoker back onto the UI thread. That method applies
' the operator's privileges, attaches the context menu and calls _dataRefresh, which builds the
' adapter once and rebinds the grid on every call. The New, Edit, Delete, Set Port and
' batch-create paths all end by calling _dataRefresh; New and Edit also restore the user's sort
' and row position afterwards. _deleteController removes one controller inside a transaction
' issued as SQL text, moving its doors and readers to offset IDs instead of deleting them.
Imports C1.Win.C1TrueDBGrid.ExposeCellModeEnum
Imports System.Data.OleDb
Imports C1.Win.C1TrueDBGrid.FlatModeEnum
Imports C1.Win.C1TrueDBGrid.MarqueeEnum
Imports C1.Win.C1TrueDBGrid.LineStyleEnum
Imports C1.Win.C1TrueDBGrid
Imports System.Threading
Imports System.Globalization.CultureInfo
Imports C1.Win.C1Command
Imports System.Environment
Imports System.Reflection
Imports System.Resources

Public Class frmControllers
    ''' <summary>
    ''' Loaded from a resource set named after the form, such as "BrinoNix.frmControllersStr", and
    ''' looked up case-insensitively. It supplies every message text shown by this form.
    ''' </summary>
    Dim resStr As ResourceManager

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str", _
                     System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
        cmdProperty.Visible = False
    End Sub

    ''' <summary>
    ''' Created on the first _dataRefresh and reused afterwards. The SELECT and its operator filter
    ''' are therefore fixed when that first call runs.
    ''' </summary>
    Private da As OleDb.OleDbDataAdapter
    Private ds As DataSet
    ''' <summary>
    ''' Tracks the grid's current row in dv. It is fetched again on every refresh because each
    ''' refresh creates a new view.
    ''' </summary>
    Private CM As CurrencyManager
    Private startSlowThread As Thread

    Private WithEvents dv As DataView
    ''' <summary>
    ''' cmdDelete_Click records the grid's first visible row here, and its current position in
    ''' prevPosition, just before deleting; -1 means no record has been taken yet.
    ''' </summary>
    Private firstRow4Edit As Integer = -1 'For Controllers That Edited from N To 0.
    Private prevPosition As Integer

    ''' <summary>
    ''' Fills ds from t_b_Controller, wraps it in a new DataView and binds it to the grid. It then
    ''' reloads the layout and enables the row commands according to the row count.
    ''' </summary>
    Private Sub _dataRefresh()
        If da Is Nothing Then
            Dim cn As New OleDbConnection(g_cnStrAcc)
            Dim cmd As New OleDbCommand
            Dim findStr As String

            ' An empty result means no restriction. Otherwise the string is placed straight after
            ' IN, so it must already be a parenthesised ID list.
            findStr = getControllers4OperatorStr()
            If findStr = "" Then
                If isSqlServer Then
                    ' Sorts f_ControllerNO numerically with nulls as 0, so "10" follows "9" rather
                    ' than "1".
                    cmd = New OleDbCommand("SELECT * from t_b_Controller ORDER BY CONVERT(Integer , ISNULL(f_ControllerNO,0))", cn)
                Else
                    ' The "0 &" prefix turns a null or empty value into "0" before CLNG; for
                    ' example "12" becomes "012" and then 12.
                    cmd = New OleDbCommand("SELECT * from t_b_Controller ORDER BY CLNG(0 & [f_ControllerNO])", cn)
                End If
            Else
                If isSqlServer Then
                    cmd = New OleDbCommand("SELECT * from t_b_Controller WHERE f_ControllerID IN " & findStr & " ORDER BY CONVERT(Integer , ISNULL(f_ControllerNO,0))", cn)
                Else
                    cmd = New OleDbCommand("SELECT * from t_b_Controller WHERE f_ControllerID IN " & findStr & "  ORDER BY CLNG(0 & [f_ControllerNO])", cn)
                End If

            End If
            ds = New DataSet("t_b_Controller")
            da = New OleDbDataAdapter(cmd)
        End If
        Try
            ' The grid is unbound before the table is cleared, so it is never left bound to an
            ' emptied table during the fill.
            C1TDBmain.DataSource = Nothing
            ds.Clear()
            da.Fill(ds, "t_b_Controller")
            dv = New DataView(ds.Tables("t_b_Controller"))
            C1TDBmain.DataSource = dv
            CM = CType(C1TDBmain.BindingContext(dv), CurrencyManager)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' This block runs even if the fill failed. If the fill failed on the very first call, dv
        ' is Nothing, dv.Count throws, the error is logged and the buttons keep their current
        ' state.
        Try
            _tdbStyle()
            ' cmdNew is only switched on here and is never disabled, so it stays usable even when
            ' the list is empty.
            If dv.Count <= 0 Then
                cmdEdit.Enabled = False
                cmdProperty.Enabled = False
                cmdDelete.Enabled = False
                cmdSetPort.Enabled = False
            Else
                cmdEdit.Enabled = True
                cmdProperty.Enabled = True
                cmdDelete.Enabled = True
                cmdSetPort.Enabled = True
                cmdNew.Enabled = True
            End If
            ' Publishes the row count followed by a period, for example "12.".
            gRunInfo2 = dv.Count & "."
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the grid layout from the Style folder, preferring a culture-specific file such as
    ''' Style\lfController.&lt;culture&gt;.xml over Style\lfController.xml. The paths are relative,
    ''' so they resolve against the current directory.
    ''' </summary>
    Private Sub _tdbStyle()
        Try
            With C1TDBmain
                Dim fn As String = "lfController"
                If FileIsExisted("Style\" & fn & "." & g_CultureInfoStr & ".xml") Then
                    .LoadLayout("Style\" & fn & "." & g_CultureInfoStr & ".xml")
                Else
                    .LoadLayout("Style\" & fn & ".xml")
                End If

                ' These are set after LoadLayout, so the layout file cannot override them.
                .Splits(0).HScrollBar.Height = 19
                .Splits(0).ExtendRightColumn = True
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the background thread started in Load. BeginInvoke queues startSlow_Invoker on the
    ''' UI thread and returns at once, so the thread ends straight afterwards.
    ''' </summary>
    Public Sub startSlow()
        ' Invoke the routine to execute in the main thread
        Dim methodInvokerDelegate As New System.Windows.Forms.MethodInvoker(AddressOf startSlow_Invoker)
        Try
            ' Invoke the delegate
            Me.BeginInvoke(methodInvokerDelegate)

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' Let the routine return right away so this
        ' thread can continue below this call
    End Sub
    ' The method we want to execute in the main thread
    Public Sub startSlow_Invoker()
        ' run in main thread
        Application.DoEvents()
        Try
            Dim fullControl, query, modify As Integer
            ' When the check returns True and fullControl is not positive, the hide logic below
            ' depends on query alone.
            If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "frmControllers", "") Then
                ' When fullControl is not positive but query is, all commands that change data are
                ' hidden, leaving view and print.
                If fullControl <= 0 AndAlso query > 0 Then
                    cmdDelete.Visible = False
                    cmdEdit.Visible = False
                    cmdNew.Visible = False
                    cmdSetPort.Visible = False
                    cmdUpload.Visible = False
                    cmdSearchNetDevice.Visible = False
                End If

            End If
            ' The grid is read-only; every change goes through the dialogs opened by the command
            ' handlers.
            C1TDBmain.AllowUpdate = False
            C1CommandHolder1.SetC1ContextMenu(C1TDBmain, C1CMnuMain)
            ' The data is loaded only after the privilege check, so command visibility is already
            ' settled when the buttons are enabled.
            _dataRefresh()
            replaceStr4Control(Me, True)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' KeyPreview lets frmControllers_KeyDown see the keys before the focused control does, which
    ''' the Ctrl+Shift+Q and find shortcuts rely on.
    ''' </summary>
    Private Sub frmControllers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        updateColorOfC1ToolBar(C1ToolMain)
        Try
            Me.KeyPreview = True
            cmdSetPort.Visible = False
            replaceStr4Control(Me, True)
            startSlowThread = New Thread(AddressOf startSlow)
            ' The thread culture is taken from g_CultureInfoStr, but the real work is posted back
            ' and runs on the UI thread.
            startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
            startSlowThread.IsBackground = True
            ' As a background thread it cannot keep the process alive if the form closes first.
            startSlowThread.Start()
        Catch ex As Exception
            wgDebugWrite(ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdNew.Click
        Try
            Dim f As New dfrmController
            f.operateMode = "New"
            f.ShowDialog(Me)
            ' Sort and position are saved because _dataRefresh binds a new DataView without any
            ' sort. Position is restored by index, so after an insert it may point to a different
            ' record.
            Dim p As Integer = CM.Position
            ' DataSource is resolved late-bound here, so .sort reaches the DataView's Sort
            ' property at run time.
            Dim sortStr As String = C1TDBmain.DataSource.sort
            _dataRefresh()
            C1TDBmain.DataSource.sort = sortStr
            CM.Position = p
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEdit.Click
        Try
            Dim f As New dfrmController
            Dim p As Integer = CM.Position
            Dim sortStr As String = C1TDBmain.DataSource.sort
            f.operateMode = "Edit"
            ' The ID comes from the view row at the currency position, so it follows the grid's
            ' current sort order.
            f.ControllerID = CType(dv(CM.Position)("f_ControllerID"), Long)
            f.ShowDialog(Me)
            _dataRefresh()
            C1TDBmain.DataSource.sort = sortStr
            CM.Position = p
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdProperty_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdProperty.Click
        Try
            Dim f As New dfrmController
            ' An empty mode opens the dialog for viewing, and no refresh follows it.
            f.operateMode = ""
            f.ControllerID = CType(dv(CM.Position)("f_ControllerID"), Long)
            f.ShowDialog(Me)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub C1TDBmain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If cmdEdit.Visible Then
                cmdEdit.PerformClick()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when COMMIT has run. If any statement fails, it rolls back, shows
    ''' strDeleteFailed and returns False. Example with id 5: the controller row is deleted, door
    ''' rows already at 600005 are removed, the doors of 5 become 600005 with "600005" appended to
    ''' their names, and the readers of 5 become 600005.
    ''' </summary>
    Private Function _deleteController(ByVal id As Long) As Boolean
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Dim r As Boolean = False
        Dim param1 As Long = id
        Try
            If cn.State <> ConnectionState.Open Then cn.Open()
            'Delete Records
            Dim sql1 As String
            Dim cmd1 As OleDbCommand
            Dim i As Integer
            ' The transaction is issued as SQL text on this one connection, so every statement up
            ' to COMMIT must use cn or it falls outside the rollback.
            sql1 = "BEGIN TRANSACTION"

            cmd1 = New OleDbCommand(sql1, cn)
            cmd1.ExecuteNonQuery()
            Try
                ' The ID is concatenated as a number and not passed as a parameter.
                sql1 = " delete from [t_b_Controller] "
                sql1 = sql1 & "  WHERE [f_ControllerID]=" & (param1)
                cmd1 = New OleDbCommand(sql1, cn)
                i = cmd1.ExecuteNonQuery()

                ' Clearing doors that already sit at the offset ID comes first, so the update
                ' below does not add a second set of doors under that ID.
                sql1 = " DELETE FROM [t_b_Door] "
                sql1 = sql1 & "  WHERE [f_ControllerID]=" & (600000 + param1)
                cmd1 = New OleDbCommand(sql1, cn)
                i = cmd1.ExecuteNonQuery()

                sql1 = " Update [t_b_Door] SET [f_ControllerID] = 600000+[f_ControllerID] "
                If isSqlServer Then
                    ' CONVERT to char(6) holds the offset ID in six characters, which covers IDs
                    ' up to 999999.
                    sql1 = sql1 & " , [f_DoorName] =  [f_DoorName] +  CONVERT(char(6),600000+[f_ControllerID])"
                Else
                    sql1 = sql1 & " , [f_DoorName] =  [f_DoorName] +  CSTR(600000+[f_ControllerID])"
                End If
                sql1 = sql1 & "  WHERE [f_ControllerID]=" & (param1)
                cmd1 = New OleDbCommand(sql1, cn)
                i = cmd1.ExecuteNonQuery()

                ' Readers are moved like the doors, but there is no earlier delete of readers
                ' already at the offset ID.
                sql1 = " Update [t_b_Reader] SET [f_ControllerID] = 600000+[f_ControllerID] "
                sql1 = sql1 & "  WHERE [f_ControllerID]=" & (param1)
                cmd1 = New OleDbCommand(sql1, cn)
                i = cmd1.ExecuteNonQuery()


                sql1 = "COMMIT TRANSACTION"
                cmd1 = New OleDbCommand(sql1, cn)
                cmd1.ExecuteNonQuery()
                r = True
            Catch exc2 As System.Exception
                wgDebugWrite(exc2.ToString, EventLogEntryType.Error)
                ' If the ROLLBACK itself throws, the outer handler logs it and shows that
                ' exception's message instead.
                sql1 = "ROLLBACK TRANSACTION"
                cmd1 = New OleDbCommand(sql1, cn)
                cmd1.ExecuteNonQuery()
                MsgBox(resStr.GetString("strDeleteFailed"), MsgBoxStyle.Critical, MSGTITLE)
            End Try
        Catch exg As Exception
            wgDebugWrite(exg.ToString, EventLogEntryType.Error)
            MsgBox(exg.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            ' The connection is closed on every path, including a failed Open.
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        Return r
    End Function
    ''' <summary>
    ''' Asks for confirmation, showing NO:SN for one row or the count for several, then deletes and
    ''' refreshes. Pressing Cancel returns before the wait cursor is set.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDelete.Click
        Try
            If C1TDBmain.SelectedRows.Count <= 1 Then
                If MsgBox(resStr.GetString("strDelete") & dv(CM.Position)("f_ControllerNO") & ":" & dv(CM.Position)("f_ControllerSN") & "?", MsgBoxStyle.OkCancel, MSGTITLE) = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
            Else
                If MsgBox(resStr.GetString("strDeleteSelected") & C1TDBmain.SelectedRows.Count & "?", MsgBoxStyle.OkCancel, MSGTITLE) = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            Dim isDeleted As Boolean = False
            firstRow4Edit = C1TDBmain.FirstRow
            prevPosition = CM.Position
            ' In the single-row path the result of _deleteController is ignored; in the multi-row
            ' path the first failure stops the loop.
            If C1TDBmain.SelectedRows.Count <= 1 Then
                _deleteController(CType(dv(CM.Position)("f_ControllerID"), Long))
            Else
                ' IDs are read before any delete runs. A row that cannot be read is stored as 0,
                ' which also ends collection. For example, with three rows selected and the second
                ' delete failing, only the first controller is deleted.
                Dim arr(C1TDBmain.SelectedRows.Count) As Object
                Dim RowCount As Integer = C1TDBmain.SelectedRows.Count
                Dim i As Integer
                For i = 0 To RowCount - 1
                    Try
                        arr(i) = dv(C1TDBmain.SelectedRows(i))("f_ControllerID")
                    Catch ex As Exception
                        arr(i) = 0
                        Exit For
                    End Try
                Next i
                For i = 0 To RowCount - 1
                    If arr(i) = 0 OrElse (Not _deleteController(CType(arr(i), Long))) Then Exit For
                    ' Holds the number of controllers deleted so far.
                    gRunInfo2 = i + 1
                Next i

            End If
            ' The refresh runs however many deletes succeeded, so the grid always matches the
            ' database.
            _dataRefresh()

        Catch exc As System.Exception
            wgDebugWrite(exc.ToString, EventLogEntryType.Error)
            MsgBox(exc.Message, MsgBoxStyle.Critical, MSGTITLE)
        End Try

        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdSetPort_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdSetPort.Click
        Try
            Dim f As New dfrmSetSamePort
            ' The list is reloaded only when the port dialog returns OK.
            If f.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                _dataRefresh()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdUpload_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdUpload.Click
        Try
            ' The request is passed on only when the hosting form is frmMainMj; with any other
            ' parent, the click does nothing.
            If Not Me.ParentForm Is Nothing AndAlso TypeOf (Me.ParentForm) Is BrinoNix.frmMainMj Then
                CType(Me.ParentForm, frmMainMj).SelectWgTreeNode("", resStr.GetString("strDownloadConfiguration"))
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Opens a print preview of the grid with headers repeated on every page. The margins are 40
    ''' left and right and 100 top and bottom, in hundredths of an inch.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Dim pInfo As C1.Win.C1TrueDBGrid.PrintInfo
        Dim m As System.Drawing.Printing.Margins
        Dim dir As String

        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            pInfo = C1TDBmain.PrintInfo
            pInfo.PageHeaderHeight = 40
            pInfo.RepeatGridHeader = True
            pInfo.RepeatColumnHeaders = True
            pInfo.UseGridColors = True
            pInfo.ShowOptionsDialog = False
            pInfo.VarRowHeight = C1.Win.C1TrueDBGrid.PrintInfo.RowHeightEnum.StretchToFit
            m = New System.Drawing.Printing.Margins(40, 40, 100, 100)
            pInfo.PageSettings.Margins = m
            ' The current directory is saved and restored around the preview, because _tdbStyle
            ' resolves its Style paths relative to it.
            dir = CurrentDirectory

            pInfo.PrintPreview()

            CurrentDirectory = dir
            pInfo = Nothing
        Catch exc As Exception
            wgDebugWrite(exc.ToString, EventLogEntryType.Error)
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Double-click opens the edit dialog only while cmdEdit is visible. Operators without full
    ''' control, whose cmdEdit was hidden in startSlow_Invoker, therefore cannot edit this way.
    ''' </summary>
    Private Sub C1TDBmain_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBmain.DoubleClick
        Try
            If cmdEdit.Visible Then
                cmdEdit.PerformClick()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Creates one controller for each number in a range, using the number as both SN and NO. A
    ''' blank end number means one controller; a blank begin number cancels. Example: begin 10000,
    ''' end 10002 creates 10000, 10001 and 10002.
    ''' </summary>
    Public Sub FuncCtrlShiftQ()
        Try
            Dim beginStr As String = InputBox(resStr.GetString("strControllerBeginNo"), MSGTITLE)
            If beginStr = "" Then Exit Sub
            Dim endStr As String = InputBox(resStr.GetString("strControllerEndNo"), MSGTITLE)
            If endStr = "" Then endStr = beginStr
            If IsNumeric(beginStr) And IsNumeric(endStr) Then
                ' The numbers must fall between 10000 and 65534 inclusive.
                If beginStr <= endStr And CType(beginStr, Long) >= 10000 And CType(endStr, Long) < 65535 Then
                    Dim i As Long
                    For i = CType(beginStr, Long) To CType(endStr, Long)
                        gRunInfo2 = i

                        Dim newForm As New dfrmController
                        newForm.operateMode = "New"
                        newForm.StartPosition = FormStartPosition.CenterScreen
                        ' Each dialog is shown modeless, filled in, and its btnNext and then btnOK
                        ' are clicked in code. DoEvents lets it process those clicks before the
                        ' next number starts.
                        newForm.Show()
                        newForm.txtf_ControllerSN.Text = i
                        newForm.txtf_ControllerNO.Text = i
                        newForm.btnNext.PerformClick()
                        newForm.btnOK.PerformClick()
                        Application.DoEvents()
                    Next i
                Else
                    MsgBox(resStr.GetString("strInvalidControllerSN"), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MSGTITLE)
                End If
            Else
                MsgBox(resStr.GetString("strInvalidControllerSN"), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MSGTITLE)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' The list is refreshed even after a cancel, a rejected range or an error.
        _dataRefresh()
    End Sub
    ''' <summary>
    ''' Ctrl+Shift+Q runs the batch creation, and Ctrl+F or F3 opens the find dialog.
    ''' </summary>
    Private Sub frmControllers_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.Shift And e.Control And e.KeyCode = Windows.Forms.Keys.Q Then
                FuncCtrlShiftQ()
            End If
            Try
                If (e.Control And e.KeyCode = Keys.F) _
                    OrElse e.KeyCode = Keys.F3 Then
                    ' One find dialog is reused. A second request while it is showing does
                    ' nothing, and a cleared reference is recreated.
                    If dfrmFind1 Is Nothing Then
                        dfrmFind1 = New dfrmFind
                    ElseIf dfrmFind1.Visible Then
                        Exit Sub
                    End If
                    ' The search targets the focused ListBox if there is one; otherwise it targets
                    ' the grid.
                    If TypeOf (Me.ActiveControl) Is System.Windows.Forms.ListBox Then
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
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Created together with the form, so the first find request normally reuses this instance.
    ''' </summary>
    Private dfrmFind1 As New dfrmFind

    Private Sub cmdSearchNetDevice_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdSearchNetDevice.Click
        Dim dev As New BrinoNix.dfrmNetControllerConfig
        ' Opens the network device dialog modally; the list is not refreshed afterwards.
        dev.ShowDialog(Me)
        dev = Nothing
    End Sub

    Private Sub C1TDBmain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBmain.Click

    End Sub
End Class
