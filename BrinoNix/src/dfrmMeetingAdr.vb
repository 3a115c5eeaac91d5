' Manages meeting addresses and the readers assigned to each, read from an OleDb database.
' loadData fills one DataSet with the distinct addresses and with the reader rows joined to them,
' then binds a DataView that shows only the readers of the selected address. The selection handler
' keeps that view's filter and the buttons in step with the address list. Adding an address,
' changing its readers through dfrmMeetingAdrSet, or deleting it each end by calling loadData,
' which rebuilds everything.
Imports System.Data.OleDb

Public Class dfrmMeetingAdr
    Dim ds As New DataSet("dsMeetingAdr")
    Dim dtOptionalReaders As DataTable
    Dim dtSelectedReaders As DataTable
    
    ''' <summary>
    ''' Filtered view of t_d_MeetingAdrReader. It stays Nothing until loadData creates it, and both
    ''' loadData and the selection handler set its RowFilter.
    ''' </summary>
    Dim dv As DataView
    

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Public Sub loadData()
        Dim cn As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim da As OleDbDataAdapter
        Dim cm As OleDbCommand
        Try
            ' Clearing first stops repeated Fill calls from adding duplicate rows to the tables
            ' that already exist in ds.
            ds.Clear()
            cm = New OleDbCommand("Select DISTINCT f_MeetingAdr  from t_d_MeetingAdr ", cn)
            da = New OleDbDataAdapter(cm)
            da.Fill(ds, "t_d_MeetingAdr")
            lstMeetingAdr.DisplayMember = "f_MeetingAdr"
            ' Binding here can raise SelectedIndexChanged before dv exists on the first load,
            ' which is why that handler checks for Nothing.
            lstMeetingAdr.DataSource = ds.Tables("t_d_MeetingAdr")
            ' Joins each reader to its address rows. Only readers whose controller ID is below
            ' 600000 are kept.
            cm = New OleDbCommand("Select v_b_reader.*,t_d_MeetingAdr.f_MeetingAdr from v_b_reader,t_d_MeetingAdr  WHERE v_b_Reader.f_ControllerID < 600000 AND " _
            & " v_b_Reader.f_ReaderID  = t_d_MeetingAdr.f_ReaderID ", cn)
            da = New OleDbDataAdapter(cm)
            da.Fill(ds, "t_d_MeetingAdrReader")
            dv = New DataView(ds.Tables("t_d_MeetingAdrReader"))
            ' "1<0" is never true, so the reader list starts empty unless an address is already
            ' selected.
            dv.RowFilter = "1<0"
            If lstMeetingAdr.SelectedItems.Count > 0 Then
                dv.RowFilter = " f_MeetingAdr = " & wgTools.PrepareStr(lstMeetingAdr.SelectedItem(0), False, "")
                btnSelectReader.Enabled = True
                btnDeleteMeetingAdr.Enabled = True
            End If
            lstSelectedReaders.DisplayMember = "f_ReaderName"
            lstSelectedReaders.DataSource = dv
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    
    Private Sub dfrmMeetingAdr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadData()
    End Sub

    Private Sub btnAddMeetingAdr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMeetingAdr.Click
        Dim ff As dfrmMeetingAdrSet
        Try
            ff = New dfrmMeetingAdrSet()
            If ff.ShowDialog() = Windows.Forms.DialogResult.OK Then
                loadData()
            End If
            ff.Dispose()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    

    Private Sub lstMeetingAdr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMeetingAdr.SelectedIndexChanged
        Try
            ' Returns early when the view has not been built yet.
            If dv Is Nothing Then Exit Sub
            If lstMeetingAdr.SelectedItems.Count > 0 Then
                dv.RowFilter = " f_MeetingAdr = " & wgTools.PrepareStr(lstMeetingAdr.SelectedItem(0), False, "")
                btnSelectReader.Enabled = True
                btnDeleteMeetingAdr.Enabled = True
            Else
                ' With no address selected, the view is emptied and the buttons that need a
                ' selection are disabled.
                dv.RowFilter = " 1<0 "
                btnSelectReader.Enabled = False
                btnDeleteMeetingAdr.Enabled = False
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnSelectReader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectReader.Click
        Dim ff As dfrmMeetingAdrSet
        Try
            If lstMeetingAdr.SelectedItems.Count > 0 Then
                ff = New dfrmMeetingAdrSet()
                ' Passes the selected address into the dialog.
                ff.curMeetingAdr = lstMeetingAdr.SelectedItem(0)
                If ff.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    loadData()
                End If
                ff.Dispose()
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub lstMeetingAdr_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMeetingAdr.DoubleClick
        ' Double-clicking reuses the button handler, including its selection check.
        btnSelectReader.PerformClick()
    End Sub

    Private Sub btnDeleteMeetingAdr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteMeetingAdr.Click
        Dim cmdStr As String
        Try
            If MsgBox(btnDeleteMeetingAdr.Text & ":" & lstMeetingAdr.SelectedItem(0) & "?", MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.Yes Then
                ' Removes every row for the address, which drops all of its reader assignments at
                ' once.
                cmdStr = " DELETE FROM t_d_MeetingAdr  WHERE t_d_MeetingAdr.f_MeetingAdr = " & wgTools.PrepareStr(lstMeetingAdr.SelectedItem(0), False, "")
                runSql(cmdStr)
                ' Reloading rebuilds the list and the view without the deleted address.
                loadData()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
End Class
