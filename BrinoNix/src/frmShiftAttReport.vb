Imports System.Data.OleDb
Imports System.IO
Imports C1.C1Excel

''' <summary>
''' The attendance detail report (t_d_Shift_AttReport through v_d_Shift_AttReport), shown as a
''' child of the main window: one row a person and day with the swipes, their descriptions and the
''' day's late, early-leave, overtime and absence figures. Create runs dfrmShiftAttReportCreate
''' for the period, department and person chosen here.
''' </summary>
Public Class frmShiftAttReport

    ''' <summary>
    ''' String table of this form, read from the resource "BrinoNix." plus the form name plus "Str",
    ''' so renaming the form changes which resource is read. IgnoreCase is set in New, so keys such
    ''' as "strALL" or the "str" &amp; field captions match whatever their case.
    ''' </summary>
    Private resStr As System.Resources.ResourceManager
    ''' <summary>
    ''' Department IDs kept parallel to the items of cbof_Group: index 0 is the ALL entry with an
    ''' empty ID, and index n is the department at item n. getGroups receives both lists together so
    ''' the two stay aligned.
    ''' </summary>
    Private arrGroupID As New ArrayList
    ''' <summary>
    ''' Every person with their department name and the display name "No- Name", ordered by number.
    ''' dvConsumers filters it by department, and its rows match the items of cbof_ConsumerName
    ''' after the ALL entry, which is why Query reads it at SelectedIndex - 1.
    ''' </summary>
    Private dsConsumers As DataSet
    Private dvConsumers As DataView
    Private da As OleDbDataAdapter
    Private ds As DataSet
    ''' <summary>
    ''' The report rows bound to the grid; Query replaces it with a new view over a new DataSet each
    ''' time it runs.
    ''' </summary>
    Private WithEvents dv As DataView
    Private CM As CurrencyManager
    ''' <summary>
    ''' Set only by getLogCreateReport when a creation note exists; Query refuses to run while it is
    ''' False.
    ''' </summary>
    Private bLogCreateReport As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Private Sub frmShiftAttReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            updateColorOfC1ToolBar(Me.C1ToolBar1)
            ' Print and Export stay disabled until a query returns at least one row.
            cmdPrint.Enabled = False
            cmdExportToExcel.Enabled = False
            Me.C1TDBMain.AllowUpdate = False
            ' Default period runs from the first of this month to today; getLogCreateReport
            ' overwrites both pickers with the last creation's period when it finds one.
            dtpStartDate.Value = DateSerial(Now.Year, Now.Month, 1)
            dtpEndDate.Value = Now.Date
            ' The lists must be filled before the next step, whose change event builds the people
            ' list from dvConsumers.
            _dataTableLoad()
            ' Selecting the ALL entry raises SelectedIndexChanged, which clears the filter and
            ' fills the people list.
            cbof_Group.SelectedIndex = 0
            Dim fullControl, query, modify As Integer
            ' Rights are looked up under "frmAttendenceData", not under this form's name.
            If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "frmAttendenceData", "") = True Then
                ' Read-only rights see the report but do not create it.
                If fullControl <= 0 AndAlso query > 0 Then cmdCreateReports.Visible = False
            End If
            getLogCreateReport()
            ' When a report has already been created, opening the form shows it straight away.
            If bLogCreateReport Then cmdQuery.PerformClick()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' Runs outside the Try, so the control texts are replaced even when loading failed.
        replaceStr4Control(Me, True)
    End Sub

    ''' <summary>The departments (ALL first) and the people, as the report creation lists them.</summary>
    Private Sub _dataTableLoad()
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            ' The display name is built in SQL as the number, "- " and the name, so number 12 and
            ' name Lee give "12- Lee"; the ORDER BY fixes the order of the people list.
            Dim da1 As New OleDbDataAdapter(New OleDbCommand("SELECT f_ConsumerID, f_GroupName, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName] FROM v_b_ConsumerIDCard ORDER BY f_ConsumerNO", cn))
            dsConsumers = New DataSet("Consumers")
            da1.Fill(dsConsumers, "Consumers")
            dvConsumers = New DataView(dsConsumers.Tables("Consumers"))
            cbof_Group.Items.Clear()
            arrGroupID.Clear()
            ' ALL goes first with an empty ID, keeping index 0 of both lists as "every
            ' department".
            cbof_Group.Items.Add(resStr.GetString("strALL"))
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
            ' The connection is closed here whether Fill or the reader succeeded or threw.
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        ' An operator limited to some departments sees only those.
        getGroups(cbof_Group, arrGroupID)
    End Sub

    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Try
            ' Returns when the people have not been loaded yet.
            If dvConsumers Is Nothing Then Exit Sub
            ' The ALL entry is recognised by its localized text, not by its index.
            If cbof_Group.Text = resStr.GetString("strALL") Then
                dvConsumers.RowFilter = ""
            Else
                ' Quotes are doubled so a department name with an apostrophe stays a valid filter
                ' literal.
                Dim g As String = Replace(cbof_Group.Text, "'", "''")
                ' Matches the department itself and every department whose name starts with it
                ' followed by a backslash, so "Sales" also takes "Sales\East".
                dvConsumers.RowFilter = " (f_GroupName = '" & g & "' ) OR (f_GroupName like '" & g & "\%')"
            End If
            cbof_ConsumerName.Items.Clear()
            cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))
            For i As Integer = 0 To dvConsumers.Count - 1
                cbof_ConsumerName.Items.Add(dvConsumers(i)("f_UserFullName"))
            Next
            ' Each change of department resets the person to ALL.
            cbof_ConsumerName.SelectedIndex = 0
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cbof_ConsumerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.Leave
        checkUserValid(Me.cbof_ConsumerName)
    End Sub

    ''' <summary>
    ''' The note of the last creation: row 15 of t_a_Shift_Attendence (shifts) or of t_a_Attendence
    ''' (fixed duty times), whichever was written last ("yyyy-MM-dd--yyyy-MM-dd" in f_Value).
    ''' </summary>
    Private Sub getLogCreateReport()
        ' Reset first, so a failed read leaves Query blocked and the label showing that no report
        ' exists.
        bLogCreateReport = False
        lblLogCreateReport.Text = resStr.GetString("strCreateReportLogNone")
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            ' UNION ALL reads the creation note of both tables; either may have no row 15.
            Dim rdr As OleDbDataReader = New OleDbCommand("SELECT f_Value, f_Notes FROM t_a_Shift_Attendence WHERE f_NO = 15 UNION ALL SELECT f_Value, f_Notes FROM t_a_Attendence WHERE f_No = 15", cn).ExecuteReader()
            Dim notes As String = ""
            While rdr.Read()
                ' Keeps the note that compares greatest as a string; any non-empty note beats the
                ' empty start. f_Value needs 22 characters, the length of
                ' "yyyy-MM-dd--yyyy-MM-dd"; characters 1 to 10 give the start, 13 to 22 the end,
                ' skipping the "--" at 11 and 12.
                If SetObjToStr(rdr("f_Notes")) > notes AndAlso Len(SetObjToStr(rdr("f_Value"))) >= 22 Then
                    notes = SetObjToStr(rdr("f_Notes"))
                    dtpStartDate.Value = CDate(Mid(SetObjToStr(rdr("f_Value")), 1, 10))
                    dtpEndDate.Value = CDate(Mid(SetObjToStr(rdr("f_Value")), 13, 10))
                End If
            End While
            rdr.Close()
            If notes <> "" Then
                bLogCreateReport = True
                ' Line breaks in the note become three spaces so it fits the one-line label.
                lblLogCreateReport.Text = Replace(notes, vbCrLf, "   ")
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
    End Sub

    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdQuery.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            If Not bLogCreateReport Then
                MsgBox(resStr.GetString("strCreateInAdvance"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If
            ' _tdbStyle picks columns by these names: f_OnDutykShort and f_OffDutykShort for pair
            ' k and f_Desc1 to f_Desc8 for their descriptions.
            Dim strSQL As String = "SELECT f_RecID, f_ConsumerNO, f_ConsumerName, f_GroupName, f_ShiftDateShort, f_ShiftID, f_ReadTimes, " & _
                "f_OnDuty1Short, f_Desc1, f_OffDuty1Short, f_Desc2, f_OnDuty2Short, f_Desc3, f_OffDuty2Short, f_Desc4, " & _
                "f_OnDuty3Short, f_Desc5, f_OffDuty3Short, f_Desc6, f_OnDuty4Short, f_Desc7, f_OffDuty4Short, f_Desc8, " & _
                "f_LateMinutes, f_LeaveEarlyMinutes, f_OvertimeHours, f_AbsenceDays, f_NotReadCardCount " & _
                "FROM v_d_Shift_AttReport WHERE f_ShiftDate >= ? AND f_ShiftDate < ? "
            ' The connection is left closed; Fill opens it and closes it again itself.
            Dim cmd As New OleDbCommand("", New OleDbConnection(g_cnStrAcc))
            ' OleDb binds the ? markers by position, so the parameters must be added in the order
            ' their markers appear in strSQL.
            cmd.Parameters.AddWithValue("@start", dtpStartDate.Value.Date)
            ' The end bound is the day after the chosen end date, used with "<", so the whole last
            ' day is included whatever the time of f_ShiftDate.
            cmd.Parameters.AddWithValue("@end", dtpEndDate.Value.Date.AddDays(1))
            If cbof_Group.Text <> resStr.GetString("strALL") Then
                ' The department parameters follow the two dates, matching the order of their
                ' markers.
                strSQL &= " AND ((f_GroupName = ?) OR (f_GroupName like ?)) "
                cmd.Parameters.AddWithValue("@group", cbof_Group.Text)
                cmd.Parameters.AddWithValue("@groupLike", cbof_Group.Text & "\%")
            End If
            If cbof_ConsumerName.SelectedIndex > 0 Then
                strSQL &= " AND f_ConsumerID = ? "
                ' SelectedIndex - 1 maps the person into dvConsumers, which holds the same rows in
                ' the same order as the list after its ALL entry.
                cmd.Parameters.AddWithValue("@consumer", dvConsumers(cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID"))
            End If
            cmd.CommandText = strSQL & " ORDER BY f_ConsumerNO, f_ShiftDate"
            da = New OleDbDataAdapter(cmd)
            ds = New DataSet("AttReport")
            ' The grid is detached before the new DataSet is filled and is then bound to the new
            ' view.
            C1TDBMain.DataSource = Nothing
            da.Fill(ds, "v_d_Shift_AttReport")
            dv = New DataView(ds.Tables("v_d_Shift_AttReport"))
            C1TDBMain.DataSource = dv
            CM = CType(Me.C1TDBMain.BindingContext(dv), CurrencyManager)
            gRunInfo2 = dv.Count
            cmdPrint.Enabled = dv.Count > 0
            cmdExportToExcel.Enabled = dv.Count > 0
            ' The caption carries the chosen period; the Excel export starts its file name with
            ' this caption.
            C1TDBMain.Splits(0).Caption = resStr.GetString("strAttReport") & " [" & Format(dtpStartDate.Value, "yyyy.MM.dd") & "--" & Format(dtpEndDate.Value, "yyyy.MM.dd") & "]"
            ' Runs after binding, because the grid's columns exist only once dv is its data
            ' source.
            _tdbStyle()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>Captions from the string resources ("str" &amp; field); a pair of duty times only when a day has that many swipes.</summary>
    Private Sub _tdbStyle()
        Try
            Dim maxReadTimes As Integer = 0
            ' The "0" prefix turns a DBNull or empty maximum into 0; a maximum of 4 gives
            ' CInt("04") = 4.
            If dv.Count > 0 Then maxReadTimes = CInt("0" & SetObjToStr(dv.Table.Compute("MAX(f_ReadTimes)", "")))
            With C1TDBMain.Splits(0)
                For i As Integer = 0 To .DisplayColumns.Count - 1
                    Dim f As String = .DisplayColumns(i).DataColumn.DataField
                    ' A field without a resource string is hidden: a missing key returns Nothing,
                    ' which VB compares as equal to "".
                    Dim caption As String = resStr.GetString("str" & f)
                    If caption <> "" Then .DisplayColumns(i).DataColumn.Caption = caption
                    .DisplayColumns(i).Visible = (caption <> "")
                    If f = "f_ShiftID" Then .DisplayColumns(i).Visible = gbShift
                    ' Pair k (f_OnDutyk, f_OffDutyk and their descriptions) only when a day has that many swipes.
                    If f Like "f_*Duty#Short" Then .DisplayColumns(i).Visible = (maxReadTimes > 2 * (CInt(Mid(f, Len(f) - 5, 1)) - 1))
                    ' Duty pair k is shown when maxReadTimes > 2 * (k - 1), k read from the
                    ' character before "Short": f_OnDuty2Short has k = 2, shown above 2 swipes.
                    ' Desc n belongs to pair (n - 1) \ 2 + 1: f_Desc3 gives 2 * 1 = 2, so it
                    ' appears with pair 2.
                    If f Like "f_Desc#" Then .DisplayColumns(i).Visible = (maxReadTimes > 2 * ((CInt(Mid(f, 7)) - 1) \ 2))
                Next
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdCreateReports_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdCreateReports.Click
        Try
            ' The creation dialog starts on its own (runCreate) for the period, department and
            ' person chosen here, and closes when it has succeeded.
            Dim dfrm As New dfrmShiftAttReportCreate
            ' Only the dates are passed, without their time of day.
            dfrm.dtpStartDate.Value = dtpStartDate.Value.Date
            dfrm.dtpEndDate.Value = dtpEndDate.Value.Date
            ' A department or person is passed only when it is not the ALL entry, and by its
            ' display text.
            If cbof_Group.SelectedIndex > 0 Then dfrm.groupSelected = cbof_Group.Text
            If cbof_ConsumerName.SelectedIndex > 0 Then dfrm.userSelected = cbof_ConsumerName.Text
            dfrm.runCreate = True
            dfrm.ShowDialog(Me)
            dfrm.Dispose()
            ' The dialog may have written a new creation note, so it is read again and the new
            ' period's report is shown.
            getLogCreateReport()
            If bLogCreateReport Then cmdQuery.PerformClick()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            With Me.C1TDBMain.PrintInfo
                ' Header height and repeated grid and column headers apply to every printed page.
                .PageHeaderHeight = 40
                .RepeatGridHeader = True
                .RepeatColumnHeaders = True
                .UseGridColors = True
                .ShowOptionsDialog = False
                ' The preview can change the current directory, so it is restored afterwards.
                Dim sCurrentDirectory As String = Environment.CurrentDirectory
                .PrintPreview()
                Environment.CurrentDirectory = sCurrentDirectory
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub cmdExportToExcel_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdExportToExcel.Click
        Dim fname As String = ""
        Try
            ' The workbook is built in memory before the file dialog; a cancel simply discards it.
            Dim book As New C1XLBook()
            Dim sheet As XLSheet = book.Sheets(0)
            Dim c As Integer = 0
            With Me.C1TDBMain.Splits(0)
                For i As Integer = 0 To .DisplayColumns.Count - 1
                    If .DisplayColumns(i).Visible Then
                        ' Row 0 holds the captions of the visible columns only, so hidden duty
                        ' pairs and fields are not exported.
                        sheet(0, c).Value = .DisplayColumns(i).DataColumn.Caption
                        sheet.Columns(c).Width = .DisplayColumns(i).Width * 18
                        c += 1
                    End If
                Next
                For r As Integer = 0 To .Rows.Count - 1
                    ' Moving the grid's current row makes DataColumn.Value read that row's cell.
                    Me.C1TDBMain.Row = r
                    c = 0
                    For j As Integer = 0 To .DisplayColumns.Count - 1
                        If .DisplayColumns(j).Visible Then
                            Dim v As Object = .DisplayColumns(j).DataColumn.Value
                            ' Numeric values stay numbers in the sheet; everything else is written
                            ' as text.
                            sheet(r + 1, c).Value = IIf(IsNumeric(v), v, SetObjToStr(v))
                            c += 1
                        End If
                    Next
                Next
            End With
            ' The suggested name is the caption with its period plus a time stamp, so repeated
            ' exports do not clash.
            fname = Me.C1TDBMain.Splits(0).Caption & "-" & Format(Now, "yyyy-MM-dd_HHmmss") & ".xls"
            Dim sd As New SaveFileDialog
            sd.FileName = fname
            sd.Filter = " (*.xls)|*.xls"
            If sd.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            book.Save(sd.FileName)
            MsgBox(resStr.GetString("strExportToExcel") & " " & sd.FileName, MsgBoxStyle.OkOnly, MSGTITLE)
        Catch ex As Exception
            ' Every failure, including one before fname is set, shows the file-was-open message.
            MsgBox(resStr.GetString("strFile") & fname & resStr.GetString("strWasOpen"), MsgBoxStyle.Critical, MSGTITLE)
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' Runs even after a cancel, putting the current directory back to the program's folder
            ' after the dialog.
            Directory.SetCurrentDirectory(Application.StartupPath)
        End Try
    End Sub
End Class
