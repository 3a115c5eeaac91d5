''' <summary>
''' Lets the user choose which card readers belong to a named meeting address, and saves that choice
''' to t_d_MeetingAdr. The Load handler fills two tables of the shared DataSet, optionalReader and
''' selectedReader, from v_b_reader, splitting readers by whether they are already linked to
''' curMeetingAdr, and binds them to the two list boxes. The add and remove buttons move rows
''' between those tables, unbinding the lists around bulk moves and rebinding afterwards. On OK the
''' stored rows for the name are deleted and one row is inserted per reader in selectedReader, so
''' the saved set matches the right-hand list. The caller must set curMeetingAdr before the form
''' loads: empty means a new meeting address, anything else edits an existing one.
''' </summary>
Public Class dfrmMeetingAdrSet
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Holds the optionalReader and selectedReader tables, which Load fills and the two DataTable
    ''' fields below then point to.
    ''' </summary>
    Dim ds As New DataSet("dsMeetingAdr")
    ''' <summary>
    ''' Assigned only in Load, so the button handlers rely on Load having run without an exception;
    ''' otherwise these fields are Nothing.
    ''' </summary>
    Dim dtOptionalReaders, dtSelectedReaders As DataTable
    ''' <summary>
    ''' Read only by the Load handler. An empty string selects the new-entry path, where the name
    ''' textbox stays editable and OK checks for duplicate names.
    ''' </summary>
    Public curMeetingAdr As String = ""

    ''' <summary>
    ''' Closes without touching the database, so any rows moved between the lists are discarded.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' DisplayMember is set before DataSource so each list shows f_ReaderName as soon as it is
    ''' bound.
    ''' </summary>
    Private Sub _bindReader()
        Try
            Me.lstOptionalReaders.DisplayMember = "f_ReaderName"
            Me.lstOptionalReaders.DataSource = Me.ds.Tables("optionalReader")
            Me.lstSelectedReaders.DisplayMember = "f_ReaderName"
            Me.lstSelectedReaders.DataSource = Me.ds.Tables("selectedReader")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Detaches both lists so bulk row moves do not update them row by row. It must be paired with
    ''' _bindReader afterwards, or the lists stay empty.
    ''' </summary>
    Private Sub _unbindReader()
        Try
            Me.lstOptionalReaders.DataSource = Nothing
            Me.lstOptionalReaders.DisplayMember = Nothing
            Me.lstSelectedReaders.DataSource = Nothing
            Me.lstSelectedReaders.DisplayMember = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub dfrmMeetingAdr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim cn As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As New OleDb.OleDbCommand
        Dim da As OleDb.OleDbDataAdapter
        Try
            ' New entry: every reader with f_ControllerID below 600000 starts as optional, and
            ' none start as selected.
            If curMeetingAdr = "" Then
                cmd = New OleDb.OleDbCommand("Select * from v_b_reader  WHERE v_b_Reader.f_ControllerID < 600000  ", cn)
                da = New OleDb.OleDbDataAdapter(cmd)
                da.Fill(Me.ds, "optionalReader")
                ' The 1<0 condition is never true, so this query returns no rows. It still gives
                ' selectedReader the same columns as optionalReader, which ImportRow needs when it
                ' copies rows across.
                cmd = New OleDb.OleDbCommand("Select * from v_b_reader  WHERE v_b_Reader.f_ControllerID < 600000 AND 1<0  ", cn)
                da = New OleDb.OleDbDataAdapter(cmd)
                da.Fill(Me.ds, "selectedReader")
                dtOptionalReaders = ds.Tables("optionalReader")
                dtSelectedReaders = ds.Tables("selectedReader")
            Else
                ' When editing, the name is fixed, because OK deletes and reinserts rows under
                ' this exact text.
                txtMeetingAdr.Text = curMeetingAdr
                txtMeetingAdr.ReadOnly = True
                ' NOT IN here and IN in the next query split the same readers into two disjoint
                ' lists. A reader already linked to the meeting address therefore appears only on
                ' the selected side.
                cmd = New OleDb.OleDbCommand("Select * from v_b_reader  WHERE v_b_Reader.f_ControllerID < 600000 AND  v_b_Reader.f_ReaderID NOT IN (SELECT t_d_MeetingAdr.f_ReaderID FROM t_d_MeetingAdr  WHERE t_d_MeetingAdr.f_MeetingAdr = " & wgTools.PrepareStr(curMeetingAdr, False, "") & ") ", cn)
                da = New OleDb.OleDbDataAdapter(cmd)
                da.Fill(Me.ds, "optionalReader")
                cmd = New OleDb.OleDbCommand("Select * from v_b_reader  WHERE v_b_Reader.f_ControllerID < 600000 AND  v_b_Reader.f_ReaderID  IN (SELECT t_d_MeetingAdr.f_ReaderID FROM t_d_MeetingAdr  WHERE t_d_MeetingAdr.f_MeetingAdr = " & wgTools.PrepareStr(curMeetingAdr, False, "") & ") ", cn)
                da = New OleDb.OleDbDataAdapter(cmd)
                da.Fill(Me.ds, "selectedReader")
                dtOptionalReaders = ds.Tables("optionalReader")
                dtSelectedReaders = ds.Tables("selectedReader")
            End If
            _bindReader()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies every optional row into the selected table with ImportRow, then empties the optional
    ''' table. For example, 5 optional and 2 selected readers become 0 and 7.
    ''' </summary>
    Private Sub btnAddAllReaders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddAllReaders.Click
        Try
            Dim UserCurs As Windows.Forms.Cursor
            Dim dtOptional, dtSelected As DataTable
            Dim i As Integer
            UserCurs = Windows.Forms.Cursor.Current
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            dtOptional = Me.dtOptionalReaders
            dtSelected = Me.dtSelectedReaders
            _unbindReader()
            For i = 0 To dtOptional.Rows.Count - 1
                dtSelected.ImportRow(dtOptional.Rows(i))
            Next
            dtOptional.Clear()
            ' AcceptChanges on both tables commits the imports and the Clear in memory only;
            ' nothing is written to the database until OK.
            dtSelected.AcceptChanges()
            dtOptional.AcceptChanges()
            Me.lstSelectedReaders.Refresh()
            Me.lstOptionalReaders.Refresh()
            _bindReader()
            Windows.Forms.Cursor.Current = UserCurs
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnAddOneReader_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddOneReader.Click
        ' Calls the same helper as the remove button, with source and target swapped: here the
        ' optional table and list come first.
        lst_UpdateOne(Me.dtOptionalReaders, Me.dtSelectedReaders, Me.lstOptionalReaders, Me.lstSelectedReaders)
    End Sub
    Private Sub btnDeleteOneReader_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteOneReader.Click
        lst_UpdateOne(Me.dtSelectedReaders, Me.dtOptionalReaders, Me.lstSelectedReaders, Me.lstOptionalReaders)
    End Sub
    ''' <summary>
    ''' Mirrors the add-all handler: every selected row is imported into the optional table, and the
    ''' selected table is cleared.
    ''' </summary>
    Private Sub btnDeleteAllReaders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteAllReaders.Click
        Try
            Dim UserCurs As Windows.Forms.Cursor
            Dim dtOptional, dtSelected As DataTable
            Dim i As Integer
            UserCurs = Windows.Forms.Cursor.Current
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            _unbindReader()
            dtSelected = Me.dtSelectedReaders
            dtOptional = Me.dtOptionalReaders
            For i = 0 To dtSelected.Rows.Count - 1
                dtOptional.ImportRow(dtSelected.Rows(i))
            Next
            dtSelected.Clear()
            dtSelected.AcceptChanges()
            dtOptional.AcceptChanges()
            Me.lstSelectedReaders.Refresh()
            Me.lstOptionalReaders.Refresh()
            _bindReader()
            Windows.Forms.Cursor.Current = UserCurs
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Dim UserCurs As Windows.Forms.Cursor
            Dim dtOptional, dtSelected As DataTable
            Dim strSql As String
            Dim i As Integer
            ' Trimming first means a name made only of spaces is rejected as empty, and the stored
            ' name carries no surrounding blanks.
            txtMeetingAdr.Text = txtMeetingAdr.Text.Trim
            If txtMeetingAdr.Text = "" Then
                MsgBox("会议名称不能为空..", MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, MSGTITLE)
                Exit Sub
            End If
            ' Counts the items in the bound list, which reflect the rows in selectedReader.
            If lstSelectedReaders.Items.Count <= 0 Then
                MsgBox("请指定签到读卡器..", MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, MSGTITLE)
                Exit Sub
            End If
            ' The duplicate check runs only for a new name. When editing, the textbox is read-only
            ' and rows under that name are expected to exist.
            If txtMeetingAdr.ReadOnly = False Then
                Dim cn As New OleDb.OleDbConnection(g_cnStrAcc)
                Dim cmd As New OleDb.OleDbCommand
                Dim dr As OleDb.OleDbDataReader
                strSql = " SELECT * FROM t_d_MeetingAdr  WHERE t_d_MeetingAdr.f_MeetingAdr = " & wgTools.PrepareStr(txtMeetingAdr.Text, False, "")
                cmd = New OleDb.OleDbCommand(strSql, cn)
                If cn.State = ConnectionState.Closed Then cn.Open()
                dr = cmd.ExecuteReader
                ' Any existing row with the same name stops the save; the reader and connection
                ' are closed before leaving.
                If dr.Read Then
                    dr.Close()
                    cn.Dispose()
                    MsgBox("会议名称不能重复..", MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, MSGTITLE)
                    Exit Sub
                End If
                dr.Close()
                cn.Dispose()
            End If
            UserCurs = Windows.Forms.Cursor.Current
            dtOptional = Me.dtOptionalReaders
            dtSelected = Me.dtSelectedReaders
            ' Deleting and then inserting replaces the whole membership. Readers moved back to the
            ' optional side lose their link because they are not reinserted.
            strSql = " DELETE FROM t_d_MeetingAdr  WHERE t_d_MeetingAdr.f_MeetingAdr = " & wgTools.PrepareStr(txtMeetingAdr.Text, False, "")
            runSql(strSql)
            If dtSelected.Rows.Count > 0 Then
                For i = 0 To dtSelected.Rows.Count - 1
                    strSql = " INSERT INTO t_d_MeetingAdr"
                    strSql &= " (f_MeetingAdr, f_ReaderID) "
                    strSql &= " Values(" & wgTools.PrepareStr(txtMeetingAdr.Text, False, "") & ","
                    ' f_ReaderID is appended as-is, so it lands in the SQL as an unquoted literal.
                    strSql &= dtSelected.Rows(i).Item("f_ReaderID")
                    strSql &= " )"
                    runSql(strSql)
                Next
            End If
            ' DialogResult OK is set only after all inserts. If any earlier step throws, the catch
            ' logs it and the form stays open.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking the optional list acts like pressing the add-one button.
    ''' </summary>
    Private Sub lstOptionalReaders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstOptionalReaders.DoubleClick
        btnAddOneReader.PerformClick()
    End Sub

    ''' <summary>
    ''' Double-clicking the selected list acts like pressing the remove-one button.
    ''' </summary>
    Private Sub lstSelectedReaders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelectedReaders.DoubleClick
        btnDeleteOneReader.PerformClick()
    End Sub

End Class
