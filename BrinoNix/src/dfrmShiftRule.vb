Imports System.Data.OleDb

''' <summary>
''' The shift attendance rules of t_a_Shift_Attendence that comShift.getAttendenceParam reads:
''' the late and early-leave grace (rows 1 and 4), the overtime threshold (7), how early an
''' on-duty swipe counts (17 first of the day, 18 the others), how late an off-duty swipe
''' counts (19) and the longest overtime (20).
''' </summary>
Public Class dfrmShiftRule

    ''' <summary>
    ''' The rule rows this form reads and writes; ruleBox maps each number to its input box.
    ''' </summary>
    Private ReadOnly ruleNo() As Integer = {1, 4, 7, 17, 18, 19, 20}

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Any number not listed, not just 20, falls to nudOvertimeMinutes, so callers check ruleNo
    ''' first.
    ''' </summary>
    Private Function ruleBox(ByVal no As Integer) As NumericUpDown
        Select Case no
            Case 1 : Return nudLateTimeout
            Case 4 : Return nudLeaveTimeout
            Case 7 : Return nudOvertimeTimeout
            Case 17 : Return nudAheadMinutesOnDutyFirst
            Case 18 : Return nudAheadMinutes
            Case 19 : Return nudDelayMinutes
            Case Else : Return nudOvertimeMinutes
        End Select
    End Function

    Private Sub dfrmShiftRule_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            Dim rdr As OleDbDataReader = New OleDbCommand("SELECT f_NO, f_Value FROM t_a_Shift_Attendence", cn).ExecuteReader()
            While rdr.Read()
                Dim no As Integer = CInt(rdr("f_NO"))
                ' Rows outside ruleNo and non-numeric values are skipped.
                If Array.IndexOf(ruleNo, no) >= 0 AndAlso IsNumeric(rdr("f_Value")) Then
                    ' Clamped because setting NumericUpDown.Value outside Minimum..Maximum throws;
                    ' for example, with a Maximum of 120 a stored 999 shows as 120.
                    ruleBox(no).Value = Math.Max(ruleBox(no).Minimum, Math.Min(ruleBox(no).Maximum, CDec(rdr("f_Value"))))
                End If
            End While
            rdr.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        replaceStr4Control(Me, True)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            For Each no As Integer In ruleNo
                ' Every rule is written, changed or not; a missing row is not inserted, so the
                ' UPDATE affects nothing.
                Dim cmd As New OleDbCommand("UPDATE t_a_Shift_Attendence SET f_Value = ? WHERE f_NO = ?", cn)
                ' OleDb binds ? by position, so the value must be added before the f_NO parameter;
                ' CInt rounds any fraction and the result is stored as text.
                cmd.Parameters.AddWithValue("@f_Value", CStr(CInt(ruleBox(no).Value)))
                cmd.Parameters.AddWithValue("@f_NO", no)
                cmd.ExecuteNonQuery()
            Next
            ' Reached only when all updates succeed; on an error the dialog stays open, the error
            ' is logged and earlier updates are kept.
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
