' A dialog that loads fourteen attendance settings from the t_a_Attendence table into its
' controls, lets the user edit them, and writes them back. On Load, getAttendanceParam maps each
' row's f_No (1 to 14) to one control. On OK, btnOK_Click checks the times, then calls
' setAttendanceParam for numbers 1 to 14 with the same mapping, one UPDATE per row. The two combo
' boxes are stored as their index divided by two. Row 14 chooses two or four card reads per day,
' which also decides which group of time pickers is shown.
Imports System.Data.OleDb
Imports System.Resources
Imports System.Reflection

Public Class dfrmWorkShedule

    ''' <summary>
    ''' Only btnOK_Click reads from it, to fetch the validation messages strOne and strTwo.
    ''' </summary>
    Private resStr As ResourceManager

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        ' Get the resource string
        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str", _
            [Assembly].GetExecutingAssembly())
        ' Message strings come from the resources named "BrinoNix." plus the form name plus "Str",
        ' with key case ignored.
        resStr.IgnoreCase = True
    End Sub

#Region "Functiones"
    ''' <summary>
    ''' Builds an UPDATE that sets f_value on the row whose f_NO equals no. val goes through
    ''' wgTools.PrepareStr before it is joined into the SQL, while no is joined directly. Numeric
    ''' callers pass Decimal or Double, which becomes the string implicitly.
    ''' </summary>
    Private Sub setAttendanceParam(ByVal no As Long, ByVal val As String, Optional ByVal strValue As String = "")
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Dim strCommand As String

        strCommand = "UPDATE t_a_Attendence "
        strCommand = strCommand & " SET [f_value]=" & wgTools.PrepareStr(val, False, "")
        strCommand = strCommand & " WHERE [f_NO]= " & no

        Try
            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            Dim sqlCommand As OleDb.OleDbCommand = New OleDbCommand(strCommand, cn)
            ' A number with no matching row updates nothing, and since iRows is not checked, no
            ' error follows.
            Dim iRows As Integer = sqlCommand.ExecuteNonQuery()
        Catch e As Exception
            wgDebugWrite(e.ToString, EventLogEntryType.Error)
            ' Rethrowing stops btnOK_Click's loop at the failing row. Rows already written keep
            ' their new values.
            Throw
        Finally
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reads every row and ignores any f_No outside 1 to 14. Errors are logged and swallowed, so
    ''' the form opens with designer defaults for rows not yet applied. A value outside a
    ''' NumericUpDown's Minimum/Maximum throws and ends reading at that row.
    ''' </summary>
    Private Sub getAttendanceParam()
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Dim strCommand As String

        strCommand = "SELECT * FROM t_a_Attendence"

        Try
            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            Dim sqlCommand As OleDb.OleDbCommand = New OleDbCommand(strCommand, cn)
            Dim reader As OleDbDataReader

            reader = sqlCommand.ExecuteReader()
            While reader.Read()
                Select Case reader("f_No")
                    Case 1
                        nudLateTimeout.Value = reader("f_Value")
                    Case 2
                        nudLateAbsenceTimeout.Value = reader("f_Value")
                    Case 3
                        ' Reverses the halving done on save. A stored 1.5 becomes index 3, and 0.5
                        ' becomes index 1.
                        cboLateAbsenceDay.SelectedIndex = (CDbl(reader("f_Value")) * 2)
                    Case 4
                        nudLeaveTimeout.Value = reader("f_Value")
                    Case 5
                        nudLeaveAbsenceTimeout.Value = reader("f_Value")
                    Case 6
                        cboLeaveAbsenceDay.SelectedIndex = (CDbl(reader("f_Value")) * 2)
                    Case 7
                        ' Load sets Maximum to 90 before this runs, so a stored overtime above 90
                        ' lifts the limit to 600 first. For example, a stored 120 gives Maximum
                        ' 600 and Value 120 instead of an exception.
                        If reader("f_Value") > nudOvertimeTimeout.Maximum Then
                            nudOvertimeTimeout.Maximum = 600
                        End If
                        nudOvertimeTimeout.Value = reader("f_Value")
                    Case 8
                        dtpOnduty0.Value = reader("f_Value")
                    Case 9
                        dtpOffduty0.Value = reader("f_Value")
                    Case 10
                        dtpOnduty1.Value = reader("f_Value")
                    Case 11
                        dtpOffduty1.Value = reader("f_Value")
                    Case 12
                        dtpOnduty2.Value = reader("f_Value")
                    Case 13
                        dtpOffduty2.Value = reader("f_Value")
                    Case 14
                        ' Any stored value other than 4, including 2, selects the two-read layout.
                        If reader("f_Value") = 4 Then
                            optReadCardFourTimes.Checked = True
                            grpbFourtimes.Visible = True
                            grpbTwoTimes.Visible = False
                        Else
                            optReadCardTwoTimes.Checked = True
                            grpbFourtimes.Visible = False
                            grpbTwoTimes.Visible = True
                        End If

                End Select
            End While
            reader.Close()
        Catch e As Exception
            wgDebugWrite(e.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
        End Try
    End Sub
#End Region

    Private Sub dfrmWorkShedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '注册KeyPreView
        Me.KeyPreview = True

        ' Must come before getAttendanceParam so that the case 7 check compares against 90.
        nudOvertimeTimeout.Maximum = 90
        ' ReadOnly blocks typing, but the up/down buttons still change the value. The white back
        ' colour keeps it from looking disabled.
        nudOvertimeTimeout.ReadOnly = True
        nudOvertimeTimeout.BackColor = Color.White
        getAttendanceParam()
        Dim fullControl As Integer, query As Integer, modify As Integer

        ' When the privilege check succeeds with fullControl <= 0 and query > 0, both groups and
        ' OK are disabled, so the dialog only shows the settings.
        If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "dfrmWorkShedule", "") AndAlso (fullControl <= 0) AndAlso (query > 0) Then
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            btnOK.Enabled = False
        End If
        replaceStr4Control(Me, True)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The late threshold must be strictly below the late-absence threshold, so equal values
        ' are rejected.
        If nudLateTimeout.Value >= nudLateAbsenceTimeout.Value Then
            MsgBox(resStr.GetString("strOne"), MsgBoxStyle.Information, MSGTITLE)
            Return
        End If

        ' 检查上下班时间
        If optReadCardTwoTimes.Checked Then
            ' In two-read mode only the first pair is checked. The comparison uses the full
            ' DateTime, so off-duty must be strictly later than on-duty.
            If dtpOffduty0.Value <= dtpOnduty0.Value Then
                MsgBox(resStr.GetString("strTwo"), MsgBoxStyle.Information, MSGTITLE)
                Return
            End If
        End If
        ' In four-read mode both pairs must increase, and the second on-duty must be after the
        ' first off-duty. For example, 08:00-12:00 then 13:00-17:00 passes, but a second start of
        ' 12:00 fails. The hidden group's pickers are not checked, yet they are still saved.
        If optReadCardFourTimes.Checked Then
            If dtpOffduty1.Value <= dtpOnduty1.Value Then
                MsgBox(resStr.GetString("strTwo"), MsgBoxStyle.Information, MSGTITLE)
                Return
            End If
            If dtpOffduty2.Value <= dtpOnduty2.Value Then
                MsgBox(resStr.GetString("strTwo"), MsgBoxStyle.Information, MSGTITLE)
                Return
            End If
            '增加上班时间的比较
            If dtpOnduty2.Value <= dtpOffduty1.Value Then
                MsgBox(resStr.GetString("strTwo"), MsgBoxStyle.Information, MSGTITLE)
                Return
            End If
        End If
        Try
            Dim i As Integer
            ' Each row is written on its own connection. A failed UPDATE is logged inside
            ' setAttendanceParam and raised again, which ends the loop and leaves the dialog open.
            For i = 1 To 14
                Select Case i
                    Case 1
                        setAttendanceParam(i, nudLateTimeout.Value)
                    Case 2
                        setAttendanceParam(i, nudLateAbsenceTimeout.Value)
                    Case 3
                        ' The / operator gives a Double, so index 3 is saved as 1.5. With no
                        ' selection (-1), it is saved as -0.5.
                        setAttendanceParam(i, cboLateAbsenceDay.SelectedIndex / 2)
                    Case 4
                        setAttendanceParam(i, nudLeaveTimeout.Value)
                    Case 5
                        setAttendanceParam(i, nudLeaveAbsenceTimeout.Value)
                    Case 6
                        setAttendanceParam(i, cboLeaveAbsenceDay.SelectedIndex / 2)
                    Case 7
                        setAttendanceParam(i, nudOvertimeTimeout.Value)
                    Case 8
                        ' Saved with the date part and a 24-hour clock, then read back into
                        ' DateTimePicker.Value by implicit conversion.
                        setAttendanceParam(i, Format(dtpOnduty0.Value, "yyyy-MM-dd HH:mm:ss"))
                    Case 9
                        setAttendanceParam(i, Format(dtpOffduty0.Value, "yyyy-MM-dd HH:mm:ss"))
                    Case 10
                        setAttendanceParam(i, Format(dtpOnduty1.Value, "yyyy-MM-dd HH:mm:ss"))
                    Case 11
                        setAttendanceParam(i, Format(dtpOffduty1.Value, "yyyy-MM-dd HH:mm:ss"))
                    Case 12
                        setAttendanceParam(i, Format(dtpOnduty2.Value, "yyyy-MM-dd HH:mm:ss"))
                    Case 13
                        setAttendanceParam(i, Format(dtpOffduty2.Value, "yyyy-MM-dd HH:mm:ss"))
                    Case 14
                        If optReadCardTwoTimes.Checked Then
                            setAttendanceParam(i, 2)
                        Else
                            setAttendanceParam(i, 4)
                        End If
                End Select
            Next
            ' OK is set only after all fourteen rows have been written.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Closes without writing anything.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both handlers set both groups from both buttons, so the visible group matches the checked
    ''' option whichever event fires.
    ''' </summary>
    Private Sub optReadCardFourTimes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optReadCardFourTimes.CheckedChanged
        grpbTwoTimes.Visible = optReadCardTwoTimes.Checked
        grpbFourtimes.Visible = optReadCardFourTimes.Checked
    End Sub

    Private Sub optReadCardTwoTimes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optReadCardTwoTimes.CheckedChanged
        grpbTwoTimes.Visible = optReadCardTwoTimes.Checked
        grpbFourtimes.Visible = optReadCardFourTimes.Checked
    End Sub

    Private Sub dfrmWorkShedule_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Ctrl+Shift+Q raises the overtime limit from 90 to 600. KeyPreview, set on Load, lets
            ' the form see this even when a child control has focus.
            If e.Shift And e.Control And e.KeyCode = Keys.Q Then
                nudOvertimeTimeout.Maximum = 600
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
