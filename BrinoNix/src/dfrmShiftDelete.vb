Imports System.Data.OleDb

''' <summary>
''' Deletes the arranged shifts (t_d_ShiftData) of a period, for everyone, a department or one
''' person, through comShift.shift_arrange_delete (consumer 0 is everyone). frmShiftData
''' requeries when it closes.
''' </summary>
Public Class dfrmShiftDelete

    Private resStr As System.Resources.ResourceManager
    ''' <summary>
    ''' Runs parallel to the cbof_Group items: entry 0 is the empty ID behind the "all" item, so
    ''' arrGroupID(i) belongs to item i.
    ''' </summary>
    Private arrGroupID As New ArrayList
    Private dsConsumers As New DataSet("Consumers")
    ''' <summary>
    ''' Filtered by the selected group; cbof_ConsumerName item i (for i &gt; 0) is row i - 1 of this
    ''' view, which btnOK_Click relies on.
    ''' </summary>
    Private dvConsumers As DataView

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Strings come from the resource set named after the form (BrinoNix.dfrmShiftDeleteStr),
        ' and key lookups ignore case.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmShiftDelete_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            dtpStartDate.Value = DateSerial(Now.Year, Now.Month, 1)
            ' Day 0 of the next month is the last day of this month, for example day 30 of a
            ' 30-day month; month 13 rolls into January.
            dtpEndDate.Value = DateSerial(Now.Year, Now.Month + 1, 0)
            ' Fill runs before cn.Open, and the adapter opens and closes the connection itself;
            ' each name shows as "number- name".
            Dim da As New OleDbDataAdapter(New OleDbCommand("SELECT f_ConsumerID, f_GroupName, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName] FROM v_b_ConsumerIDCard ORDER BY f_ConsumerNO", cn))
            da.Fill(dsConsumers, "Consumers")
            dvConsumers = New DataView(dsConsumers.Tables("Consumers"))
            cbof_Group.Items.Add(resStr.GetString("strALL"))
            ' The "all" item gets an empty ID so that both lists keep the same indexes.
            arrGroupID.Add("")
            cn.Open()
            Dim rdr As OleDbDataReader = New OleDbCommand("SELECT f_GroupID, f_GroupName FROM t_b_Group ORDER BY f_GroupName ASC", cn).ExecuteReader()
            While rdr.Read()
                cbof_Group.Items.Add(SetObjToStr(rdr(1)))
                arrGroupID.Add(SetObjToStr(rdr(0)))
            End While
            rdr.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        ' Runs even when the queries above failed, since it sits outside the Try.
        getGroups(cbof_Group, arrGroupID)
        ' Choosing index 0 raises SelectedIndexChanged, which fills the consumer list; if loading
        ' failed, dvConsumers is Nothing and the handler returns early.
        If cbof_Group.Items.Count > 0 Then cbof_Group.SelectedIndex = 0
        replaceStr4Control(Me, True)
    End Sub

    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        If dvConsumers Is Nothing Then Exit Sub
        If cbof_Group.Text = resStr.GetString("strALL") Then
            dvConsumers.RowFilter = ""
        Else
            Dim g As String = Replace(cbof_Group.Text, "'", "''")
            ' Apostrophes are doubled for the filter literal; the group and its subgroups match,
            ' for example "Sales" keeps "Sales" and "Sales\East" but not "SalesX".
            dvConsumers.RowFilter = " (f_GroupName = '" & g & "' ) OR (f_GroupName like '" & g & "\%')"
        End If
        ' Rebuilds the consumer list for the new filter and resets it to "all".
        cbof_ConsumerName.Items.Clear()
        cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))
        For i As Integer = 0 To dvConsumers.Count - 1
            cbof_ConsumerName.Items.Add(dvConsumers(i)("f_UserFullName"))
        Next
        cbof_ConsumerName.SelectedIndex = 0
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only the date parts are compared, so an equal start and end deletes a single day.
        If dtpEndDate.Value.Date < dtpStartDate.Value.Date Then
            MsgBox(resStr.GetString("strDateInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
            Exit Sub
        End If
        If MsgBox(resStr.GetString("strDeleteSure") & vbCrLf & cbof_Group.Text & " / " & cbof_ConsumerName.Text & vbCrLf & _
            Format(dtpStartDate.Value, "yyyy-MM-dd") & " -- " & Format(dtpEndDate.Value, "yyyy-MM-dd"), MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim ws As New comShift
            Dim il As Long = 0
            ' One consumer selected: only that consumer's ID is used, at SelectedIndex - 1 because
            ' the "all" item comes first.
            If cbof_ConsumerName.SelectedIndex > 0 Then
                il = ws.shift_arrange_delete(CLng(dvConsumers(cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID")), dtpStartDate.Value.Date, dtpEndDate.Value.Date)
            ElseIf cbof_Group.Text = resStr.GetString("strALL") Then
                ' Consumer 0 with both lists on "all" deletes the period for everyone in a single
                ' call.
                il = ws.shift_arrange_delete(0, dtpStartDate.Value.Date, dtpEndDate.Value.Date)
            Else
                ' A group with all its consumers means one call per consumer, stopping at the
                ' first nonzero code; consumers already done stay deleted, and an empty group
                ' leaves il at 0 and reports OK.
                For i As Integer = 0 To dvConsumers.Count - 1
                    il = ws.shift_arrange_delete(CLng(dvConsumers(i)("f_ConsumerID")), dtpStartDate.Value.Date, dtpEndDate.Value.Date)
                    If il <> 0 Then Exit For
                Next
            End If
            Cursor.Current = Cursors.Default
            ' Zero means success; any other code is turned into a message by errDesc and the
            ' dialog stays open.
            If il = 0 Then
                MsgBox("OK!", MsgBoxStyle.Information, MSGTITLE)
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                MsgBox(ws.errDesc(il), MsgBoxStyle.Exclamation, MSGTITLE)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' Also restores the cursor when an exception occurs, which is only logged and not
            ' shown to the user.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
