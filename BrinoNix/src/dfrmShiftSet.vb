Imports System.Data.OleDb

''' <summary>
''' Adds (operateMode "New") or edits (curShiftID) a shift type of t_b_ShiftSet: its number, name,
''' swipes a day (2, 4, 6 or 8: that many halves of on-duty and off-duty pairs), the duty times,
''' whether it is an overtime shift, and notes. A time not later than the one before it falls on
''' the next day (a night shift), as comShift plans it.
''' </summary>
Public Class dfrmShiftSet

    ''' <summary>
    ''' The shift number that is loaded and then updated when operateMode is anything other than
    ''' "New". In that mode the number box is locked to this value.
    ''' </summary>
    Public curShiftID As Integer
    ''' <summary>
    ''' Only the exact text "New" selects adding. Any other value, including the default empty
    ''' string, edits curShiftID.
    ''' </summary>
    Public operateMode As String = ""
    Private resStr As System.Resources.ResourceManager

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The resource set is named from the form name plus "Str". It supplies the two warnings
        ' shown by btnOK_Click.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    ''' <summary>
    ''' Looks up a picker in the form's own Controls collection by name plus pair index. For
    ''' example, ("dtpOffDuty", 3) finds dtpOffDuty3. The pairs run from 1 to 4.
    ''' </summary>
    Private Function dutyPicker(ByVal name As String, ByVal k As Integer) As DateTimePicker
        Return CType(Me.Controls(name & k), DateTimePicker)
    End Function

    Private Sub dfrmShiftSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboReadTimes.Items.AddRange(New Object() {"2", "4", "6", "8"})
        ' Pair k takes entries 2k-2 and 2k-1. For example, k = 2 reads indexes 2 and 3, so on-duty
        ' is "13:30" and off-duty is "17:30".
        Dim defaults() As String = {"08:30", "12:00", "13:30", "17:30", "18:30", "20:30", "21:00", "23:00"}
        For k As Integer = 1 To 4
            dutyPicker("dtpOnDuty", k).Value = CDate(Today.ToString("yyyy-MM-dd ") & defaults(2 * k - 2))
            dutyPicker("dtpOffDuty", k).Value = CDate(Today.ToString("yyyy-MM-dd ") & defaults(2 * k - 1))
        Next
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            If operateMode = "New" Then
                ' The proposed number is one above the largest stored one, capped at the box's
                ' maximum. With a largest value of 7, "0" & "7" gives 7, and the box shows 8.
                nudShiftID.Value = Math.Min(nudShiftID.Maximum, CInt("0" & SetObjToStr(New OleDbCommand("SELECT MAX(f_ShiftID) FROM t_b_ShiftSet", cn).ExecuteScalar())) + 1)
                ' Index 0 is "2" swipes, so only pair 1 stays enabled once the change handler
                ' runs.
                cboReadTimes.SelectedIndex = 0
            Else
                Dim cmd As New OleDbCommand("SELECT * FROM t_b_ShiftSet WHERE f_ShiftID = ?", cn)
                cmd.Parameters.AddWithValue("@f_ShiftID", curShiftID)
                Dim rdr As OleDbDataReader = cmd.ExecuteReader()
                If rdr.Read() Then
                    nudShiftID.Value = curShiftID
                    txtf_ShiftName.Text = SetObjToStr(rdr("f_ShiftName"))
                    ' A stored count missing from the list gives -1, which the check after the Try
                    ' block replaces with index 0.
                    cboReadTimes.SelectedIndex = cboReadTimes.Items.IndexOf(SetObjToStr(rdr("f_ReadTimes")))
                    For k As Integer = 1 To 4
                        ' Only the time of day is kept, moved onto today. A null field leaves the
                        ' default time in place.
                        If Not IsDBNull(rdr("f_OnDuty" & k)) Then dutyPicker("dtpOnDuty", k).Value = Today.Add(CDate(rdr("f_OnDuty" & k)).TimeOfDay)
                        If Not IsDBNull(rdr("f_OffDuty" & k)) Then dutyPicker("dtpOffDuty", k).Value = Today.Add(CDate(rdr("f_OffDuty" & k)).TimeOfDay)
                    Next
                    ' The flag is stored as 1 or 0 by btnOK_Click.
                    chkOvertimeShift.Checked = (SetObjToStr(rdr("f_bOvertimeShift")) = "1")
                    txtf_Notes.Text = SetObjToStr(rdr("f_Notes"))
                End If
                rdr.Close()
                ' The number is the key of the UPDATE, so it cannot change while editing.
                nudShiftID.Enabled = False
            End If
        Catch ex As Exception
            ' A failure is only logged, and the form stays open with whatever was filled in so
            ' far.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        ' A selection is always made so that the pickers are enabled to match and btnOK_Click can
        ' convert cboReadTimes.Text to a number.
        If cboReadTimes.SelectedIndex < 0 Then cboReadTimes.SelectedIndex = 0
        replaceStr4Control(Me, True)
    End Sub

    Private Sub cboReadTimes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboReadTimes.SelectedIndexChanged
        For k As Integer = 1 To 4
            ' Index i means i+1 pairs. For example, "6" at index 2 enables pairs 1 to 3 and
            ' disables pair 4.
            Dim bUsed As Boolean = (k <= cboReadTimes.SelectedIndex + 1)
            dutyPicker("dtpOnDuty", k).Enabled = bUsed
            dutyPicker("dtpOffDuty", k).Enabled = bUsed
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Trimming first means a name of only spaces is rejected as empty.
        txtf_ShiftName.Text = txtf_ShiftName.Text.Trim
        If txtf_ShiftName.Text = "" Then
            MsgBox(resStr.GetString("strNameIsNull"), MsgBoxStyle.Exclamation, MSGTITLE)
            Exit Sub
        End If
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            Dim shiftID As Integer = CInt(nudShiftID.Value)
            Dim cmd As OleDbCommand
            If operateMode = "New" Then
                ' The duplicate check runs only when adding. When editing, the number is fixed.
                cmd = New OleDbCommand("SELECT COUNT(*) FROM t_b_ShiftSet WHERE f_ShiftID = ?", cn)
                cmd.Parameters.AddWithValue("@f_ShiftID", shiftID)
                If CInt(cmd.ExecuteScalar()) > 0 Then
                    MsgBox(resStr.GetString("strShiftIDExisted"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If
                ' OleDb placeholders are positional. Both statements put f_ShiftID last, so the
                ' single parameter sequence built below fills either one.
                cmd = New OleDbCommand("INSERT INTO t_b_ShiftSet (f_ShiftName, f_ReadTimes, f_OnDuty1, f_OffDuty1, f_OnDuty2, f_OffDuty2, f_OnDuty3, f_OffDuty3, f_OnDuty4, f_OffDuty4, f_bOvertimeShift, f_Notes, f_ShiftID) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", cn)
            Else
                cmd = New OleDbCommand("UPDATE t_b_ShiftSet SET f_ShiftName = ?, f_ReadTimes = ?, f_OnDuty1 = ?, f_OffDuty1 = ?, f_OnDuty2 = ?, f_OffDuty2 = ?, f_OnDuty3 = ?, f_OffDuty3 = ?, f_OnDuty4 = ?, f_OffDuty4 = ?, f_bOvertimeShift = ?, f_Notes = ? WHERE f_ShiftID = ?", cn)
            End If
            cmd.Parameters.AddWithValue("@f_ShiftName", txtf_ShiftName.Text)
            cmd.Parameters.AddWithValue("@f_ReadTimes", CInt(cboReadTimes.Text))
            ' Parameters are added in the order On1, Off1, On2, Off2 and so on, matching the
            ' column order of both statements.
            For k As Integer = 1 To 4
                For Each name As String In New String() {"dtpOnDuty", "dtpOffDuty"}
                    ' Seconds are dropped. A picker showing 17:30:45 is stored as 17:30 on
                    ' 1899-12-30, the zero date of time-only values.
                    Dim t As DateTimePicker = dutyPicker(name, k)
                    ' Unused pairs are empty; times are stored as time-only values.
                    cmd.Parameters.AddWithValue("@" & name & k, IIf(t.Enabled, #12/30/1899#.Add(New TimeSpan(t.Value.Hour, t.Value.Minute, 0)), DBNull.Value))
                Next
            Next
            cmd.Parameters.AddWithValue("@f_bOvertimeShift", IIf(chkOvertimeShift.Checked, 1, 0))
            cmd.Parameters.AddWithValue("@f_Notes", txtf_Notes.Text)
            cmd.Parameters.AddWithValue("@f_ShiftID", shiftID)
            cmd.ExecuteNonQuery()
            ' These lines are reached only after the write succeeds. An exception skips them and
            ' leaves the dialog open.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
