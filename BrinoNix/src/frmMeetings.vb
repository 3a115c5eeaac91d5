' Lists the meetings in the t_d_Meeting table of an OLE DB database in a read-only grid, and opens
' dialogs to add, edit, delete, sign in to, or report on the selected meeting. On load, a
' background thread hands the slow first load back to the UI thread through BeginInvoke. That work
' fills the grid, attaches the context menu and stops the wait-cursor timer. Every action reads
' the selected row through the shared DataView and CurrencyManager, so _dataRefresh must run
' before any handler uses CM.
Imports System.Data
Imports System.Data.OleDb
Imports C1.Win.C1TrueDBGrid
Public Class frmMeetings
    Dim da As OleDbDataAdapter
    Dim ds As DataSet
    Private WithEvents dv As DataView
    ''' <summary>
    ''' Set by _dataRefresh from the grid's binding context for the current dv, so its Position is
    ''' the grid's selected row. It is Nothing until the first load.
    ''' </summary>
    Dim CM As CurrencyManager
    ''' <summary>
    ''' Creates the DataSet only while the adapter is still Nothing, which is the first call. Later
    ''' calls clear and refill the same DataSet. Each call builds a new DataView and
    ''' CurrencyManager, so the selection starts over and callers that want to keep it must set it
    ''' again. gRunInfo2 gets the loaded row count.
    ''' </summary>
    Private Sub _dataRefresh()
        If (da Is Nothing) Then
            ds = New DataSet("t_d_Meeting")
        End If
        Try
            Dim cn As OleDbConnection = New OleDbConnection(g_cnStrAcc)
            Dim stSQL As String = "SELECT [f_MeetingNO], [f_MeetingName], [f_MeetingDateTime], [f_MeetingAdr], [f_Content], [f_Notes] FROM t_d_Meeting "
            Dim cmd As New OleDbCommand(stSQL, cn)
            da = New OleDbDataAdapter(cmd)
            ' Unbinds the grid before Clear so it does not keep showing the table while it is
            ' emptied and refilled.
            C1TDBMain.DataSource = Nothing
            ds.Clear()
            da.Fill(ds, "t_d_Meeting")
            dv = New DataView(ds.Tables("t_d_Meeting"))
            C1TDBMain.DataSource = dv
            CM = C1TDBMain.BindingContext.Item(dv)
            gRunInfo2 = dv.Count
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
        ' Styling runs even when loading failed. Any column lookup that then throws is logged by
        ' _tdbStyle's own catch.
        _tdbStyle()
    End Sub
    ''' <summary>
    ''' Columns are addressed by position 0 to 5 in the order of the SELECT list, so reordering the
    ''' query would mislabel the captions. Every column starts at width 124, then column 0 drops to
    ''' 100 and the content column widens to 240. Locking split 0 makes the grid read-only.
    ''' </summary>
    Private Sub _tdbStyle()
        Try
            With C1TDBMain
                '使最右列总是显示在最右端，避免出现滚动条
                .Splits.Item(0).ExtendRightColumn = True
                .Splits.Item(0).HScrollBar.Height = 19
                For x As Integer = 0 To .Splits.Item(0).DisplayColumns.Count - 1
                    .Splits.Item(0).DisplayColumns(x).Width = 124
                Next
                .Splits.Item(0).DisplayColumns(0).Width = 100
                .Splits.Item(0).DisplayColumns(0).DataColumn.Caption = getResStr("strMeetingNO")
                .Splits.Item(0).DisplayColumns(1).DataColumn.Caption = getResStr("strMeetingName")
                .Splits.Item(0).DisplayColumns(2).DataColumn.Caption = getResStr("strMeetingTime")
                .Splits.Item(0).DisplayColumns(3).DataColumn.Caption = getResStr("strMeetingAddr")
                .Splits.Item(0).DisplayColumns(4).DataColumn.Caption = getResStr("strMeetingContent")
                .Splits.Item(0).DisplayColumns(4).Width = 240
                .Splits.Item(0).DisplayColumns(5).DataColumn.Caption = getResStr("strMeetingNotes")
                .Splits.Item(0).Locked = True
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdNew.Click
        Try
            Dim ifrm As dfrmMeetingSet = New dfrmMeetingSet
            ifrm.ShowDialog(Me)
            ifrm = Nothing
            ' Reloads after the dialog closes, whether or not a meeting was saved.
            Me._dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEdit.Click
        Try
            If CM.Count > 0 Then
                ' The position is kept because _dataRefresh replaces CM. For example, editing the
                ' fourth row returns the selection to index 3.
                Dim curPos As Integer = CM.Position
                Dim ifrm As dfrmMeetingSet = New dfrmMeetingSet
                ifrm.curMeetingNo = dv(CM.Position)("f_MeetingNO")
                ifrm.ShowDialog(Me)
                ifrm.Dispose()
                ifrm = Nothing
                Me._dataRefresh()
                CM.Position = curPos
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub
    Dim startSlowThread As Threading.Thread
    ''' <summary>
    ''' Runs on the background thread. BeginInvoke queues startSlow_Invoker on the form's UI thread
    ''' and returns at once. A failure to queue, such as the window handle not existing yet, is
    ''' swallowed.
    ''' </summary>
    Public Sub startSlow()
        Dim invoker As New MethodInvoker(AddressOf startSlow_Invoker)
        Try
            Me.BeginInvoke(invoker)
        Catch ex As Exception
            ' do nothing .
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. DoEvents first lets pending messages, such as painting, be handled
    ''' before the blocking load. Disabling the timer stops it from setting the wait cursor again,
    ''' so the default cursor then stays.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Try
            Application.DoEvents()
            _dataRefresh()
            C1CommandHolder1.SetC1ContextMenu(C1TDBMain, C1CMnuMain)
            C1TDBMain.AllowUpdate = False
            replaceStr4Control(Me, True)
            TimerStartSlow.Enabled = False
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            wgDebugWrite(ex.Message, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub frmMeetings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        updateColorOfC1ToolBar(C1ToolBar1)
        replaceStr4Control(Me, True)
        '放到单独的线程中进行, 主要是GUI程序中容易出现线程之间通讯的问题, 速度虽不易感受到, 但通过观察线程计数器, 会发现有显著提高.
        '需要特殊处理, 一是线程之间的调用方式, 包括类成员,变量等; 二是对自动化机器人的异常处理, 使之不致掩盖实际性能.
        startSlowThread = New System.Threading.Thread(AddressOf Me.startSlow)
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDelete.Click
        If CM.Count > 0 Then
            ' The prompt joins a command link's caption with the meeting number. Any answer other
            ' than No goes on to delete.
            If MsgBox(C1CommandLink5.Text & "  " & dv(CM.Position)("f_MeetingNO") & " ?", MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then Exit Sub
            Try
                Dim cmd As OleDbCommand
                Dim cn As New OleDbConnection(g_cnStrAcc)
                Dim dr As OleDbDataReader
                Try
                    Dim strSQL As String
                    ' OLE DB binds ? by position, so the parameter name added below is not used
                    ' for matching.
                    strSQL = " DELETE FROM t_d_Meeting WHERE [f_MeetingNO]= ?"
                    If cn.State = ConnectionState.Closed Then cn.Open()
                    cmd = New OleDbCommand(strSQL, cn)
                    cmd.Parameters.AddWithValue("@f_MeetingNO", dv(CM.Position)("f_MeetingNO"))
                    dr = cmd.ExecuteReader(CommandBehavior.Default)
                Catch ex As Exception
                    wgDebugWrite(ex.Message & ControlChars.NewLine & ex.Source, EventLogEntryType.Error)
                Finally
                    If cn.State <> ConnectionState.Closed Then cn.Close()
                End Try
                ' Refreshes even when the delete failed, because the inner catch has already
                ' logged the error.
                _dataRefresh()
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        End If
    End Sub

    Private Sub cmdUpload_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdUpload.Click
        ' Only acts when this form is hosted by a frmMainMj, and then triggers that form's send
        ' menu.
        If Not Me.ParentForm Is Nothing Then
            If TypeOf Me.ParentForm Is frmMainMj Then CType(Me.ParentForm, frmMainMj).mnuSend.PerformClick()
        End If
    End Sub

    Private Sub C1TDBMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBMain.DoubleClick
        ' A double-click edits only while the edit command is visible.
        If cmdEdit.Visible = True Then cmdEdit.PerformClick()
    End Sub

    Private Sub cmdMeetingAdr_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdMeetingAdr.Click
        Dim dfrm As dfrmMeetingAdr = New dfrmMeetingAdr
        dfrm.ShowDialog(Me)
        dfrm = Nothing
    End Sub

    Private Sub cmdRealtimeSign_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdRealtimeSign.Click
        Try
            If CM.Count > 0 Then
                ' Both values are formatted as yyyy-MM-dd, so only the day is compared. A meeting
                ' held at any hour today skips the prompt. Otherwise Label1.Text serves as the
                ' format string, taking the meeting date and today's date as its two arguments.
                If Format(dv(CM.Position)("f_MeetingDateTime"), "yyyy-MM-dd") <> Format(Now, "yyyy-MM-dd") Then
                    Dim stSure As String = dv(CM.Position)("f_MeetingName")
                    stSure &= ControlChars.NewLine & String.Format(Label1.Text, Format(dv(CM.Position)("f_MeetingDateTime"), "yyyy-MM-dd"), Format(Now, "yyyy-MM-dd"))
                    If MsgBox(stSure, MsgBoxStyle.YesNo, MSGTITLE) <> MsgBoxResult.Yes Then Return
                End If
                Dim ifrm As dfrmMeetingSign = New dfrmMeetingSign
                ifrm.TopMost = True
                ifrm.curMeetingNo = dv(CM.Position)("f_MeetingNO")
                ' The list hides while the sign-in dialog is open and closes itself once that
                ' dialog returns.
                Me.Hide()
                ifrm.ShowDialog(Me)
                Me.Close()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub

    Private Sub cmdMeetingStat_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdMeetingStat.Click
        Try
            If CM.Count > 0 Then
                Dim ifrm As dfrmMeetingStatDetail = New dfrmMeetingStatDetail
                ' Opens the statistics dialog for the selected meeting number. Nothing happens
                ' when the list is empty.
                ifrm.curMeetingNo = dv(CM.Position)("f_MeetingNO")
                ifrm.ShowDialog(Me)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        ' Each tick sets the wait cursor again until startSlow_Invoker disables the timer.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
    End Sub
End Class
