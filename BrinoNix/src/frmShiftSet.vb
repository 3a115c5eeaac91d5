' Lists the shift definitions in a read-only grid and lets the operator add, edit, delete, print
' and search them. Loading runs after the form appears: the Load handler starts a background
' thread, which marshals startSlow_Invoker back to the UI thread. That method applies operator
' privileges and then calls _dataRefresh. _dataRefresh rebuilds the DataSet, DataView and
' CurrencyManager on every call, and the edit and delete handlers read the selected shift ID from
' dv at CM.Position. Each editing action reloads the whole table afterwards instead of patching
' rows.
Imports System.Threading
Imports System.Globalization

Public Class frmShiftSet

    Private WithEvents dv As System.Data.DataView
    Private WithEvents comShiftSet As comShift

    Private da As System.Data.OleDb.OleDbDataAdapter
    Private ds As DataSet
    ''' <summary>
    ''' Tracks the grid's current row. It is replaced on every refresh, so the Position it reports
    ''' always indexes the current dv.
    ''' </summary>
    Private CM As CurrencyManager

    Dim startSlowThread As Thread

    ''' <summary>
    ''' Created with the form and reused between searches. The KeyDown handler recreates it only if
    ''' it has been set to Nothing.
    ''' </summary>
    Dim dfrmFind1 As New dfrmFind

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        comShiftSet = New comShift
    End Sub

    ''' <summary>
    ''' Requeries every shift into a new DataSet and DataView and rebinds the grid. On failure the
    ''' error is logged and the grid keeps no data source, but the layout is still applied.
    ''' </summary>
    Private Sub _dataRefresh()
        ' 连数据库 
        Dim cnMain As New System.Data.OleDb.OleDbConnection(g_cnStrAcc)
        Dim SQLSelect As String
        ' The two branches return the same columns. They differ only in how each duty time is
        ' turned into display text, because SQL Server and Access format times differently.
        If isSqlServer Then
            SQLSelect = " SELECT "
            SQLSelect &= " [f_ShiftID], [f_ShiftName], [f_ReadTimes], [f_bOvertimeShift]"
            SQLSelect &= " , [f_OnDuty1], [f_OffDuty1], [f_OnDuty2], [f_OffDuty2] "
            SQLSelect &= " , [f_OnDuty3], [f_OffDuty3], [f_OnDuty4], [f_OffDuty4] "
            ' Each part is prefixed with '00' and the last two characters are kept, so it is
            ' zero-padded. For example, 8:05:00 becomes '008', '0005', '0000', giving 08:05:00.
            SQLSelect &= " ,RIGHT('00'+CONVERT(nvarchar(2), DATEPART(hh, [f_OnDuty1])),2) "
            SQLSelect &= "    + ':' + RIGHT('00'+CONVERT(nvarchar(2), DATEPART(mi, [f_OnDuty1])),2) + ':' + RIGHT('00'+CONVERT(nvarchar(2),   DATEPART(ss, [f_OnDuty1])),2) AS [f_OnDuty1t] "
            SQLSelect &= " ,RIGHT('00'+CONVERT(nvarchar(2), DATEPART(hh, [f_OffDuty1])),2) "
            SQLSelect &= "    + ':' + RIGHT('00'+CONVERT(nvarchar(2), DATEPART(mi, [f_OffDuty1])),2) + ':' + RIGHT('00'+CONVERT(nvarchar(2),   DATEPART(ss, [f_OffDuty1])),2) AS [f_OffDuty1t] "
            SQLSelect &= " ,RIGHT('00'+CONVERT(nvarchar(2), DATEPART(hh, [f_OnDuty2])),2) "
            SQLSelect &= "    + ':' + RIGHT('00'+CONVERT(nvarchar(2), DATEPART(mi, [f_OnDuty2])),2) + ':' + RIGHT('00'+CONVERT(nvarchar(2),   DATEPART(ss, [f_OnDuty2])),2) AS [f_OnDuty2t] "
            SQLSelect &= " ,RIGHT('00'+CONVERT(nvarchar(2), DATEPART(hh, [f_OffDuty2])),2) "
            SQLSelect &= "    + ':' + RIGHT('00'+CONVERT(nvarchar(2), DATEPART(mi, [f_OffDuty2])),2) + ':' + RIGHT('00'+CONVERT(nvarchar(2),   DATEPART(ss, [f_OffDuty2])),2) AS [f_OffDuty2t] "
            SQLSelect &= " ,RIGHT('00'+CONVERT(nvarchar(2), DATEPART(hh, [f_OnDuty3])),2) "
            SQLSelect &= "    + ':' + RIGHT('00'+CONVERT(nvarchar(2), DATEPART(mi, [f_OnDuty3])),2) + ':' + RIGHT('00'+CONVERT(nvarchar(2),   DATEPART(ss, [f_OnDuty3])),2) AS [f_OnDuty3t] "
            SQLSelect &= " ,RIGHT('00'+CONVERT(nvarchar(2), DATEPART(hh, [f_OffDuty3])),2) "
            SQLSelect &= "    + ':' + RIGHT('00'+CONVERT(nvarchar(2), DATEPART(mi, [f_OffDuty3])),2) + ':' + RIGHT('00'+CONVERT(nvarchar(2),   DATEPART(ss, [f_OffDuty3])),2) AS [f_OffDuty3t] "
            SQLSelect &= " ,RIGHT('00'+CONVERT(nvarchar(2), DATEPART(hh, [f_OnDuty4])),2) "
            SQLSelect &= "    + ':' + RIGHT('00'+CONVERT(nvarchar(2), DATEPART(mi, [f_OnDuty4])),2) + ':' + RIGHT('00'+CONVERT(nvarchar(2),   DATEPART(ss, [f_OnDuty4])),2) AS [f_OnDuty4t] "
            SQLSelect &= " ,RIGHT('00'+CONVERT(nvarchar(2), DATEPART(hh, [f_OffDuty4])),2) "
            SQLSelect &= "    + ':' + RIGHT('00'+CONVERT(nvarchar(2), DATEPART(mi, [f_OffDuty4])),2) + ':' + RIGHT('00'+CONVERT(nvarchar(2),   DATEPART(ss, [f_OffDuty4])),2) AS [f_OffDuty4t] "
            SQLSelect &= "  FROM [t_b_ShiftSet] ORDER BY [f_ShiftID] ASC  "
        Else
            SQLSelect = " SELECT "
            SQLSelect &= " [f_ShiftID], [f_ShiftName], [f_ReadTimes], [f_bOvertimeShift]"
            SQLSelect &= " , [f_OnDuty1], [f_OffDuty1], [f_OnDuty2], [f_OffDuty2] "
            SQLSelect &= " , [f_OnDuty3], [f_OffDuty3], [f_OnDuty4], [f_OffDuty4] "
            ' The Access Format function with 'Short Time' gives hours and minutes only, so these
            ' text columns carry no seconds, unlike the SQL Server branch.
            SQLSelect &= " , Format([f_OnDuty1],'Short Time')  as [f_OnDuty1t] "
            SQLSelect &= ",Format([f_OffDuty1],'Short Time')  as [f_OffDuty1t] "
            SQLSelect &= ", Format([f_OnDuty2],'Short Time')  as [f_OnDuty2t] "
            SQLSelect &= ",Format([f_OffDuty2],'Short Time')  as [f_OffDuty2t] "
            SQLSelect &= " , Format([f_OnDuty3],'Short Time')  as [f_OnDuty3t] "
            SQLSelect &= ",Format([f_OffDuty3],'Short Time')  as [f_OffDuty3t] "
            SQLSelect &= ", Format([f_OnDuty4],'Short Time')  as [f_OnDuty4t] "
            SQLSelect &= ",Format([f_OffDuty4],'Short Time')  as [f_OffDuty4t] "
            SQLSelect &= " "

            SQLSelect &= "  FROM [t_b_ShiftSet] ORDER BY [f_ShiftID] ASC  "
        End If
        Dim cmdMain As New OleDb.OleDbCommand(SQLSelect, cnMain)
        ds = New System.Data.DataSet("t_b_ControlSeg")
        da = New System.Data.OleDb.OleDbDataAdapter(cmdMain)
        Try
            ' Unbinding first stops the grid from pointing at the old view while the new table is
            ' filled.
            C1TDBMain.DataSource = Nothing
            ds.Clear()
            da.Fill(ds, "t_b_ShiftSet")

            dv = New System.Data.DataView(ds.Tables("t_b_ShiftSet"))
            C1TDBMain.DataSource = dv
            ' The CurrencyManager comes from the grid's BindingContext for this exact view, so its
            ' Position follows the row selected in the grid.
            CM = CType(C1TDBMain.BindingContext(dv), CurrencyManager)
            ' Publishes the loaded row count in a global.
            gRunInfo2 = dv.Count
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try

        _tdbStyle()
    End Sub
    Private Sub _tdbStyle()
        Try

            Dim wgTrueDBGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid = Me.C1TDBMain

            Dim layOutName As String = "lfShiftSet"
            ' A layout for the current culture is preferred. For example, culture "en-US" looks
            ' for Style\lfShiftSet.en-US.xml. The path is relative, so it depends on the process's
            ' current directory.
            If FileIsExisted("Style\" & layOutName & "." & g_CultureInfoStr & ".xml") Then
                wgTrueDBGrid.LoadLayout("Style\" & layOutName & "." & g_CultureInfoStr & ".xml")
            Else
                wgTrueDBGrid.LoadLayout("Style\" & layOutName & ".xml")
                ' Only the fallback layout gets its caption height doubled.
                wgTrueDBGrid.Splits(0).ColumnCaptionHeight = wgTrueDBGrid.Splits(0).ColumnCaptionHeight * 2
            End If

            wgTrueDBGrid.Splits(0).ExtendRightColumn = False
            wgTrueDBGrid.Splits(0).HScrollBar.Height = 19
            wgTrueDBGrid.FetchRowStyles = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdNew.Click
        Try

            Dim dfrm As New dfrmShiftSet
            ' The dialog is told to create a record. The grid is reloaded after it closes, whether
            ' or not anything was saved.
            dfrm.operateMode = "New"
            dfrm.ShowDialog(Me)
            dfrm.Dispose()
            dfrm = Nothing
            _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEdit.Click
        Try

            ' With no rows, CM.Position does not point at a row, so nothing is opened.
            If CM.Count > 0 Then
                Dim dfrm As New dfrmShiftSet
                ' Only the key of the selected row is handed over, so the dialog works from the
                ' shift ID rather than from this form's row.
                dfrm.curShiftID = dv(CM.Position).Item("f_ShiftID")

                dfrm.ShowDialog(Me)
                dfrm = Nothing
                _dataRefresh()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Called on the background thread started in Load. BeginInvoke queues startSlow_Invoker on the
    ''' form's UI thread and returns at once, because the controls may only be touched from that
    ''' thread.
    ''' </summary>
    Public Sub startSlow()
        Dim objTemp As New MethodInvoker(AddressOf startSlow_Invoker)

        Try
            Me.BeginInvoke(objTemp)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub
    Public Sub startSlow_Invoker()

        Try
            ' Lets pending paint messages run so the form is drawn before the data load.
            Application.DoEvents()

            Dim fullControl, query, modify As Integer
            If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "frmShiftSet", "") Then
                ' Operators who can only view lose the new, edit and delete commands. This also
                ' disables double-click editing, which checks cmdEdit.Visible.
                If fullControl <= 0 AndAlso query > 0 Then
                    cmdDelete.Visible = False
                    cmdEdit.Visible = False
                    cmdNew.Visible = False
                End If
            End If

            _dataRefresh()

            Me.C1CommandHolder1.SetC1ContextMenu(Me.C1TDBMain, Me.C1CMnuMain)
            C1TDBMain.AllowUpdate = False

            ' Run again after the data load and menu setup, in addition to the call in Load.
            replaceStr4Control(Me, True)

            ' Stopping the timer ends the repeated wait cursor set in TimerStartSlow_Tick.
            TimerStartSlow.Enabled = False
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            wgDebugWrite(ex.Message, EventLogEntryType.Error)
        End Try

    End Sub
    Private Sub frmShiftSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        updateColorOfC1ToolBar(Me.C1ToolBar1)

        ' Lets the form see Ctrl+F and F3 before the focused control does.
        Me.KeyPreview = True

        replaceStr4Control(Me, True)

        startSlowThread = New Thread(AddressOf startSlow)
        startSlowThread.CurrentUICulture = New CultureInfo(g_CultureInfoStr, False)
        ' As a background thread, it does not keep the process alive if the form closes first.
        startSlowThread.IsBackground = True
        startSlowThread.Start()

    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDelete.Click
        If CM.Count > 0 Then
            ' The confirmation shows the text of the delete command link followed by the shift ID.
            ' Answering No leaves the data untouched.
            If MsgBox(C1CommandLink5.Text & "  " & dv(CM.Position).Item("f_ShiftID") & " ?", MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then
                Exit Sub
            End If
            Try
                ' The ID is read before the refresh, while CM.Position still refers to the row the
                ' operator confirmed.
                comShiftSet.shift_delete(dv(CM.Position).Item("f_ShiftID"))
                _dataRefresh()
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        End If
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            With C1TDBMain.PrintInfo
                .PageHeaderHeight = 40
                .RepeatGridHeader = True
                .RepeatColumnHeaders = True
                .UseGridColors = True
                .ShowOptionsDialog = False
                .VarRowHeight = C1.Win.C1TrueDBGrid.PrintInfo.RowHeightEnum.Var

                ' The values are left, right, top and bottom margins in hundredths of an inch, so
                ' about 0.31 inch at the sides and 1 inch at the top and bottom.
                Dim wgMarg As New System.Drawing.Printing.Margins(31, 31, 100, 100)
                .PageSettings.Margins = wgMarg

                ' The current directory is saved before the preview and restored after it, so
                ' later relative paths, such as the Style layout files, resolve as before.
                Dim currentDirectory As String = Environment.CurrentDirectory
                .PrintPreview()
                Environment.CurrentDirectory = currentDirectory
            End With
        Catch ex As System.Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub C1TDBMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBMain.DoubleClick
        ' Double-click edits only when editing is allowed, by reusing the toolbar command's
        ' handler.
        If cmdEdit.Visible Then
            cmdEdit.PerformClick()
        End If
    End Sub

    Private Sub frmShiftSet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' VB's And binds tighter than OrElse, so this matches Ctrl+F or F3 alone.
            If e.Control And e.KeyCode = Keys.F OrElse e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    ' If the find dialog is already open, it is left as is instead of being shown
                    ' again.
                    If dfrmFind1.Visible Then
                        Exit Sub
                    End If
                End If

                ' A focused ListBox or ComboBox becomes the search target. Otherwise the grid is
                ' searched.
                If TypeOf (Me.ActiveControl) Is ListBox OrElse TypeOf (Me.ActiveControl) Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(C1TDBMain)
                    dfrmFind1.Show()
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        ' The wait cursor is set again on each tick until startSlow_Invoker disables the timer
        ' once loading has finished.
        Cursor.Current = Cursors.WaitCursor
    End Sub
End Class
