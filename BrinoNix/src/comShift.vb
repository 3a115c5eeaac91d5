Option Strict Off

Imports System.Data.OleDb

''' <summary>
''' The shift and attendance engine. It arranges shifts into t_d_ShiftData by a rule, and turns
''' each day's planned duty times (from the arranged shift, or the fixed times that
''' comCreateAttendenceData plans) into the work schedule, the daily report and the statistics
''' from the swipes, the manual sign-ins and the leave. Every function returns 0 on success or an
''' error code that errDesc turns into text; errInfo then holds the detail.
''' </summary>
Public Class comShift

    Public bStopCreate As Boolean = False
    ''' <summary>
    ''' Detail of the last failure: an exception message from dbErr, the missing shift id, or the
    ''' two overlapping positions. Most public functions clear it on entry, so read it right after
    ''' the call that failed.
    ''' </summary>
    Public errInfo As String = ""

    ''' <summary>
    ''' The non-zero codes that the public functions return; errDesc maps each to its text, and any
    ''' other number becomes "Error " followed by the number.
    ''' </summary>
    Private Const ERR_DB As Long = 1
    Private Const ERR_PARAM As Long = 2
    Private Const ERR_SHIFT_NOT_EXIST As Long = 3
    Private Const ERR_SHIFT_OVERLAP As Long = 4

    ' What the report shows for a duty time; an empty description is a normal swipe.
    Friend Const DESC_REST As String = "Rest"
    ''' <summary>
    ''' The analysis writes these exact strings into f_AttDesc and f_CardRecordDesc, and the report
    ''' and statistic count by comparing against them, so changing one changes what is counted, not
    ''' only what is shown.
    ''' </summary>
    Private Const DESC_LATE As String = "Late"
    Private Const DESC_EARLY As String = "Leave Early"
    Private Const DESC_ABSENCE As String = "Absence"
    Private Const DESC_NOTREAD As String = "Not Read"
    Private Const DESC_MANUAL As String = "(Manual)"

    ' The rules, in minutes unless said otherwise. A zero absence timeout means lateness or an
    ' early leave never turns into absence (those rows are unused for shifts).
    Friend tLateTimeout As Integer = 5
    ''' <summary>
    ''' Minutes of lateness from which a late on-duty swipe counts as absence (judge tests minutes
    ''' &gt;= this value); tLateAbsenceDay is the share of a day such an absence adds in the report.
    ''' The leave pair below works the same way for early leaving.
    ''' </summary>
    Friend tLateAbsenceTimeout As Integer = 0
    Friend tLateAbsenceDay As Double = 0.5
    Friend tLeaveTimeout As Integer = 5
    Friend tLeaveAbsenceTimeout As Integer = 0
    Friend tLeaveAbsenceDay As Double = 0.5
    ''' <summary>
    ''' Minutes past the last planned off-duty time from which overtime counts at all;
    ''' tOvertimeMinutes caps the counted minutes and also stretches the last off-duty window in
    ''' window().
    ''' </summary>
    Friend tOvertimeTimeout As Integer = 60
    ''' <summary>
    ''' How early an on-duty swipe may be taken: the first on-duty of a day uses
    ''' tAheadMinutesOnDutyFirst and the others tAheadMinutes, unless tDayStart sets the first one's
    ''' start. tDelayMinutes is how late an off-duty swipe may be.
    ''' </summary>
    Friend tAheadMinutesOnDutyFirst As Integer = 60
    Friend tAheadMinutes As Integer = 60
    Friend tDelayMinutes As Integer = 60
    Friend tOvertimeMinutes As Integer = 360
    ''' <summary>When set, a day's first on-duty swipe is accepted from this time of day on.</summary>
    Friend tDayStart As TimeSpan? = Nothing
    ''' <summary>True: the earliest swipe is the on-duty one; False: the last one before the plan.</summary>
    Friend bEarliestAsOnDuty As Boolean = True
    ''' <summary>The rule table read by getAttendenceParam and written by logCreateReport.</summary>
    Friend paramTable As String = "t_a_Shift_Attendence"

    Public Function errDesc(ByVal errNo As Long) As String
        Select Case errNo
            Case 0
                Return "OK"
            Case ERR_DB
                Return "Database operation failed."
            Case ERR_PARAM
                Return "The shift sequence or the date range is not valid."
            Case ERR_SHIFT_NOT_EXIST
                Return "The shift does not exist."
            Case ERR_SHIFT_OVERLAP
                Return "A shift overlaps the shift of the next day."
            Case Else
                Return "Error " & errNo
        End Select
    End Function

    ''' <summary>
    ''' Common failure path of the catch blocks: keeps the message in errInfo, logs the full
    ''' exception and turns it into ERR_DB, so callers get a code instead of an exception.
    ''' </summary>
    Private Function dbErr(ByVal ex As Exception) As Long
        errInfo = ex.Message
        wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Return ERR_DB
    End Function

#Region "Database"
    Friend Function query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim cmd As New OleDbCommand(sql, New OleDbConnection(g_cnStrAcc))
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter(cmd)
        da.Fill(ds, "t")
        Return ds.Tables("t")
    End Function

    ''' <summary>
    ''' Executes a statement with positional parameters on a connection of its own, closing it in
    ''' Finally whether or not the statement throws; exceptions still reach the caller.
    ''' </summary>
    Private Sub execSql(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            Dim cmd As New OleDbCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
    End Sub

    ''' <summary>Inserts every row of dt into the table of that name, in one transaction.</summary>
    Private Function writeRows(ByVal dt As DataTable, ByVal table As String) As Long
        ' Builds the column list and one ? per column from the DataTable's own columns, so the
        ' table in memory must use the same column names as the target table in the database.
        Dim names As String = "", marks As String = ""
        For Each c As DataColumn In dt.Columns
            names &= If(names = "", "", ", ") & c.ColumnName
            marks &= If(marks = "", "?", ", ?")
        Next
        Dim sql As String = "INSERT INTO " & table & " (" & names & ") VALUES (" & marks & ")"
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            ' The transaction is opened with SQL on this connection. A failing row rolls back
            ' every earlier insert of this call and rethrows, and the outer Catch turns that into
            ' ERR_DB, so a table is written wholly or not at all.
            Call New OleDbCommand("BEGIN TRANSACTION", cn).ExecuteNonQuery()
            Try
                For Each r As DataRow In dt.Rows
                    Dim cmd As New OleDbCommand(sql, cn)
                    For Each c As DataColumn In dt.Columns
                        ' Parameters are added in column order, matching the ? markers; the @
                        ' names only label them.
                        cmd.Parameters.AddWithValue("@" & c.ColumnName, r(c))
                    Next
                    cmd.ExecuteNonQuery()
                Next
                Call New OleDbCommand("COMMIT TRANSACTION", cn).ExecuteNonQuery()
            Catch ex As Exception
                Call New OleDbCommand("ROLLBACK TRANSACTION", cn).ExecuteNonQuery()
                Throw
            End Try
            Return 0
        Catch ex As Exception
            Return dbErr(ex)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
    End Function

    Private Function clearTable(ByVal table As String) As Long
        Try
            execSql("DELETE FROM " & table)
            Return 0
        Catch ex As Exception
            Return dbErr(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads a rule table into f_NO → f_Value as text. A later row with the same f_NO overwrites an
    ''' earlier one. An empty table gives an empty Hashtable, so every paramVal then falls back to
    ''' its default.
    ''' </summary>
    Friend Function readParams(ByVal table As String) As Hashtable
        Dim p As New Hashtable
        For Each r As DataRow In query("SELECT f_NO, f_Value FROM " & table).Rows
            p(CInt(r("f_NO"))) = nzStr(r("f_Value"))
        Next
        Return p
    End Function

    ''' <summary>
    ''' Returns the number of rule no, or def when the row is missing or not numeric. When the
    ''' Double is assigned to an Integer field, it is rounded under Option Strict Off.
    ''' </summary>
    Friend Shared Function paramVal(ByVal p As Hashtable, ByVal no As Integer, ByVal def As Double) As Double
        If p.ContainsKey(no) AndAlso IsNumeric(p(no)) Then Return CDbl(p(no))
        Return def
    End Function

    Friend Shared Function nzStr(ByVal o As Object) As String
        If o Is Nothing OrElse IsDBNull(o) Then Return ""
        Return CStr(o)
    End Function

    ''' <summary>
    ''' Nothing, DBNull or a non-numeric value give def. Callers pick the default that means absent,
    ''' for example -1 for a day that is not arranged.
    ''' </summary>
    Friend Shared Function nzInt(ByVal o As Object, ByVal def As Integer) As Integer
        If o Is Nothing OrElse IsDBNull(o) OrElse Not IsNumeric(o) Then Return def
        Return CInt(o)
    End Function
#End Region

    ''' <summary>Reads the shift rules of t_a_Shift_Attendence (rows 1, 4, 7 and 17 to 20).</summary>
    Public Sub getAttendenceParam()
        ' Each paramVal passes the field's current value as its default, so a missing row keeps
        ' what the field held. Any failure is only logged through dbErr; the fields keep their
        ' values and no code is returned.
        Try
            Dim p As Hashtable = readParams(paramTable)
            tLateTimeout = paramVal(p, 1, tLateTimeout)
            tLeaveTimeout = paramVal(p, 4, tLeaveTimeout)
            tOvertimeTimeout = paramVal(p, 7, tOvertimeTimeout)
            tAheadMinutesOnDutyFirst = paramVal(p, 17, tAheadMinutesOnDutyFirst)
            tAheadMinutes = paramVal(p, 18, tAheadMinutes)
            tDelayMinutes = paramVal(p, 19, tDelayMinutes)
            tOvertimeMinutes = paramVal(p, 20, tOvertimeMinutes)
        Catch ex As Exception
            dbErr(ex)
        End Try
    End Sub

#Region "Shift types and arrangement"
    ''' <summary>
    ''' All shift definitions keyed by f_ShiftID, each stored as the whole DataRow; read once per
    ''' calling function.
    ''' </summary>
    Private Function loadShifts() As Hashtable
        Dim shifts As New Hashtable
        For Each r As DataRow In query("SELECT * FROM t_b_ShiftSet").Rows
            shifts(CInt(r("f_ShiftID"))) = r
        Next
        Return shifts
    End Function

    ''' <summary>The duty times of a shift: f_ReadTimes / 2 pairs of on-duty and off-duty.</summary>
    Private Shared Function shiftSpans(ByVal shift As DataRow) As ArrayList
        Dim spans As New ArrayList
        ' The number of pairs is f_ReadTimes \ 2, kept within 1 to 4. f_ReadTimes 4 gives pairs 1
        ' and 2; a missing f_ReadTimes (default 2) or a value of 1 gives one pair. The loop stops
        ' at the first pair with either time empty, so any later pairs are ignored.
        For k As Integer = 1 To Math.Min(4, Math.Max(1, nzInt(shift("f_ReadTimes"), 2) \ 2))
            If IsDBNull(shift("f_OnDuty" & k)) OrElse IsDBNull(shift("f_OffDuty" & k)) Then Exit For
            spans.Add(CDate(shift("f_OnDuty" & k)).TimeOfDay)
            spans.Add(CDate(shift("f_OffDuty" & k)).TimeOfDay)
        Next
        Return spans
    End Function

    ''' <summary>
    ''' The planned times of a day: each time that is not later than the one before it falls on
    ''' the next day, so a night shift 22:00-06:00 ends the next morning.
    ''' </summary>
    Friend Shared Function planTimes(ByVal day As Date, ByVal spans As ArrayList) As ArrayList
        ' Each time is pushed forward by whole days until it is after the previous one. Spans
        ' 22:00, 06:00 on day D give D 22:00 and D+1 06:00; two equal times 08:00, 08:00 give D
        ' 08:00 and D+1 08:00.
        Dim times As New ArrayList
        For Each ts As TimeSpan In spans
            Dim t As Date = day.Date.Add(ts)
            While times.Count > 0 AndAlso t <= CDate(times(times.Count - 1))
                t = t.AddDays(1)
            End While
            times.Add(t)
        Next
        Return times
    End Function

    ''' <summary>
    ''' Checks a rotation list. Every non-zero id among the first shiftCount entries must exist, and
    ''' no shift may run into the next day's shift; 0 is a rest day. Returns ERR_PARAM for a missing
    ''' list, or for a count outside 1 to the list's length.
    ''' </summary>
    Public Function shift_rule_checkValid(ByVal shiftCount As Integer, ByVal shiftList() As Integer) As Long
        errInfo = ""
        If shiftList Is Nothing OrElse shiftCount < 1 OrElse shiftCount > shiftList.Length Then Return ERR_PARAM
        Try
            Dim shifts As Hashtable = loadShifts()
            For i As Integer = 0 To shiftCount - 1
                If shiftList(i) <> 0 AndAlso Not shifts.ContainsKey(shiftList(i)) Then
                    errInfo = CStr(shiftList(i))
                    Return ERR_SHIFT_NOT_EXIST
                End If
            Next
            ' Each shift must end before the next day's shift begins; the sequence repeats, so
            ' the last one is followed by the first.
            Dim day As Date = #1/1/2000#
            ' Any fixed reference day works, because only the relation between the two shifts'
            ' times matters. Example: if position 1 is a 22:00-06:00 shift and position 2 starts
            ' at 05:00, the first ends at 06:00 next day, after the second's 05:00 start, giving
            ' ERR_SHIFT_OVERLAP.
            For i As Integer = 0 To shiftCount - 1
                Dim a As Integer = shiftList(i)
                Dim b As Integer = shiftList((i + 1) Mod shiftCount)
                ' A rest day (0) on either side cannot overlap, so the pair is skipped.
                If a > 0 AndAlso b > 0 Then
                    Dim ta As ArrayList = planTimes(day, shiftSpans(shifts(a)))
                    Dim tb As ArrayList = planTimes(day.AddDays(1), shiftSpans(shifts(b)))
                    If ta.Count > 0 AndAlso tb.Count > 0 AndAlso CDate(ta(ta.Count - 1)) >= CDate(tb(0)) Then
                        errInfo = (i + 1) & ": " & a & " -> " & ((i + 1) Mod shiftCount + 1) & ": " & b
                        Return ERR_SHIFT_OVERLAP
                    End If
                End If
            Next
            Return 0
        Catch ex As Exception
            Return dbErr(ex)
        End Try
    End Function

    ''' <summary>Writes the shift of each day of one month (day number, shift id) into t_d_ShiftData.</summary>
    Private Sub writeMonth(ByVal consumerID As Long, ByVal dateYM As String, ByVal days As Hashtable)
        ' Nothing is written for an empty month. The first time a month is written, its row is
        ' created with only the days past the month's end set. Then one UPDATE sets the given days
        ' and leaves the others as they were.
        If days.Count = 0 Then Exit Sub
        If query("SELECT f_RecID FROM t_d_ShiftData WHERE f_ConsumerID = ? AND f_DateYM = ?", CInt(consumerID), dateYM).Rows.Count = 0 Then
            ' Days that the month does not have are marked -2, which the grid does not edit.
            Dim last As Integer = Date.DaysInMonth(CInt(dateYM.Substring(0, 4)), CInt(dateYM.Substring(5, 2)))
            Dim cols As String = "", vals As String = ""
            ' Only days 29 to 31 can be missing, so these column names are always two digits,
            ' matching the padded names that the UPDATE uses.
            For d As Integer = last + 1 To 31
                cols &= ", f_ShiftID_" & d
                vals &= ", -2"
            Next
            execSql("INSERT INTO t_d_ShiftData (f_ConsumerID, f_DateYM, f_LogDate" & cols & ") VALUES (?, ?, ?" & vals & ")", CInt(consumerID), dateYM, Now.Date)
        End If
        Dim sets As String = ""
        Dim values As New ArrayList
        For Each d As Integer In days.Keys
            ' Column names are zero-padded (f_ShiftID_05). The shift ids go in as parameters in
            ' the same order as the SETs, followed by the two WHERE values.
            sets &= If(sets = "", "", ", ") & "f_ShiftID_" & d.ToString.PadLeft(2, "0"c) & " = ?"
            values.Add(days(d))
        Next
        values.Add(CInt(consumerID))
        values.Add(dateYM)
        execSql("UPDATE t_d_ShiftData SET " & sets & " WHERE f_ConsumerID = ? AND f_DateYM = ?", values.ToArray())
    End Sub

    ''' <summary>Gives the days from startDate to endDate the shifts of the list in turn, repeating it.</summary>
    Public Function shift_arrangeByRule(ByVal consumerID As Long, ByVal startDate As Date, ByVal endDate As Date, ByVal shiftCount As Integer, ByVal shiftList() As Integer) As Long
        ' Walks the days and buffers them per month. A month is written when the month changes,
        ' and the last one is written once more after the loop.
        errInfo = ""
        If shiftList Is Nothing OrElse shiftCount < 1 OrElse shiftCount > shiftList.Length OrElse startDate.Date > endDate.Date Then Return ERR_PARAM
        Try
            Dim days As New Hashtable
            Dim dateYM As String = Format(startDate, "yyyy-MM")
            Dim n As Integer = 0
            Dim day As Date = startDate.Date
            While day <= endDate.Date
                If Format(day, "yyyy-MM") <> dateYM Then
                    writeMonth(consumerID, dateYM, days)
                    days.Clear()
                    dateYM = Format(day, "yyyy-MM")
                End If
                ' n counts days from startDate, not the day of the month, so the rotation carries
                ' across month ends. The list 1, 1, 0 gives shift 1 on the first two days, rest on
                ' the third, and shift 1 again on the fourth.
                days(day.Day) = shiftList(n Mod shiftCount)
                n += 1
                day = day.AddDays(1)
            End While
            writeMonth(consumerID, dateYM, days)
            Return 0
        Catch ex As Exception
            Return dbErr(ex)
        End Try
    End Function

    ''' <summary>
    ''' Sets one day's shift, creating the month row if needed. The id is written as given, without
    ''' checking that the shift exists.
    ''' </summary>
    Public Function shift_arrange_update(ByVal consumerID As Long, ByVal readDate As Date, ByVal shiftID As Integer) As Long
        errInfo = ""
        Try
            Dim days As New Hashtable
            days(readDate.Day) = shiftID
            writeMonth(consumerID, Format(readDate, "yyyy-MM"), days)
            Return 0
        Catch ex As Exception
            Return dbErr(ex)
        End Try
    End Function

    ''' <summary>
    ''' Removes the arrangement from dateFrom to dateTo, of one consumer or, with consumerID 0, of
    ''' everyone: months wholly inside the range are deleted, the others get -1 on those days.
    ''' </summary>
    Public Function shift_arrange_delete(ByVal consumerID As Long, ByVal dateFrom As Date, ByVal dateTo As Date) As Long
        errInfo = ""
        If dateFrom.Date > dateTo.Date Then Return ERR_PARAM
        Try
            ' OleDb binds by position, so consumerID is passed twice. A value of 0 makes the first
            ' test true, and the clause then selects every consumer.
            Dim who As String = " AND (? = 0 OR f_ConsumerID = ?)"
            Dim firstYM As String = Format(dateFrom, "yyyy-MM")
            Dim lastYM As String = Format(dateTo, "yyyy-MM")
            ' yyyy-MM strings sort in the same order as the months they name, so this removes the
            ' months strictly between the first and the last; the two edge months are handled
            ' below.
            execSql("DELETE FROM t_d_ShiftData WHERE f_DateYM > ? AND f_DateYM < ?" & who, firstYM, lastYM, CInt(consumerID), CInt(consumerID))
            ' One pass runs when both ends are in the same month; otherwise there is one pass for
            ' the first month and one for the last. Example: from the 15th of a month to the end
            ' of the month two later, the middle month is already gone, the first month gets -1
            ' from the 15th on, and the last month is wholly covered and deleted.
            For Each m As Date In If(firstYM = lastYM, New Date() {dateFrom}, New Date() {dateFrom, dateTo})
                Dim dateYM As String = Format(m, "yyyy-MM")
                Dim dFrom As Integer = If(dateYM = firstYM, dateFrom.Day, 1)
                Dim dTo As Integer = If(dateYM = lastYM, dateTo.Day, Date.DaysInMonth(m.Year, m.Month))
                ' A wholly covered edge month is deleted outright. Otherwise its days are set to
                ' -1, which shift_work_schedule_fill reports as not arranged.
                If dFrom = 1 AndAlso dTo = Date.DaysInMonth(m.Year, m.Month) Then
                    execSql("DELETE FROM t_d_ShiftData WHERE f_DateYM = ?" & who, dateYM, CInt(consumerID), CInt(consumerID))
                Else
                    Dim sets As String = ""
                    For d As Integer = dFrom To dTo
                        sets &= If(sets = "", "", ", ") & "f_ShiftID_" & d.ToString.PadLeft(2, "0"c) & " = -1"
                    Next
                    execSql("UPDATE t_d_ShiftData SET " & sets & " WHERE f_DateYM = ?" & who, dateYM, CInt(consumerID), CInt(consumerID))
                End If
            Next
            Return 0
        Catch ex As Exception
            Return dbErr(ex)
        End Try
    End Function

    ''' <summary>
    ''' Removes only the definition. Arrangements that still name the id are reported by
    ''' shift_work_schedule_fill with showErr bit 4.
    ''' </summary>
    Public Function shift_delete(ByVal shiftID As Object) As Long
        errInfo = ""
        Try
            execSql("DELETE FROM t_b_ShiftSet WHERE f_ShiftID = ?", CInt(shiftID))
            Return 0
        Catch ex As Exception
            Return dbErr(ex)
        End Try
    End Function
#End Region

#Region "Work schedule"
    Public Function shift_work_schedule_cleardb() As Long
        Return clearTable("t_d_Shift_Work_Schedule")
    End Function

    ''' <summary>One row a planned duty time (f_TimeSeg 0 = first on-duty, 1 = first off-duty, ...), or one row for a day without work.</summary>
    Public Function shift_work_schedule_create(ByRef dtSchedule As DataTable) As Long
        ' The columns of the in-memory schedule. writeRows inserts them by these names, so they
        ' must match t_d_Shift_Work_Schedule. f_WorkTime is the chosen swipe and f_Duration the
        ' minutes late or early.
        dtSchedule = New DataTable("t_d_Shift_Work_Schedule")
        With dtSchedule.Columns
            .Add("f_ConsumerID", GetType(Integer))
            .Add("f_ShiftDate", GetType(Date))
            .Add("f_ShiftID", GetType(Integer))
            .Add("f_ReadTimes", GetType(Integer))
            .Add("f_PlanTime", GetType(Date))
            .Add("f_TimeSeg", GetType(Integer))
            .Add("f_WorkTime", GetType(Date))
            .Add("f_AttDesc", GetType(String))
            .Add("f_CardRecordDesc", GetType(String))
            .Add("f_Duration", GetType(Integer))
            .Add("f_bOvertimeShift", GetType(Integer))
        End With
        Return 0
    End Function

    ''' <summary>Adds a day: its planned times, or, without spans, one row described by restDesc.</summary>
    Friend Sub addDay(ByVal dt As DataTable, ByVal consumerID As Long, ByVal day As Date, ByVal shiftID As Integer, ByVal spans As ArrayList, ByVal bOvertimeShift As Integer, ByVal restDesc As String)
        ' Nothing as spans gives no times, yet the loop still makes one row: f_TimeSeg 0,
        ' f_ReadTimes 0, no f_PlanTime, and restDesc as its description. With spans, f_ReadTimes
        ' is the number of duty times, for example 4 for two pairs.
        Dim times As ArrayList = planTimes(day, If(spans, New ArrayList))
        For i As Integer = 0 To Math.Max(times.Count, 1) - 1
            Dim r As DataRow = dt.NewRow
            r("f_ConsumerID") = consumerID
            r("f_ShiftDate") = day.Date
            r("f_ShiftID") = shiftID
            r("f_ReadTimes") = times.Count
            r("f_TimeSeg") = i
            r("f_Duration") = 0
            r("f_bOvertimeShift") = bOvertimeShift
            If times.Count = 0 Then
                r("f_AttDesc") = restDesc
            Else
                r("f_PlanTime") = times(i)
            End If
            dt.Rows.Add(r)
        Next
    End Sub

    ''' <summary>
    ''' Plans each day from the consumer's arrangement. showErr gets 1 for a month that is not
    ''' arranged, 2 for a day that is not arranged and 4 for a shift that no longer exists.
    ''' </summary>
    Public Function shift_work_schedule_fill(ByVal consumerID As Long, ByRef dtSchedule As DataTable, ByVal startDate As Date, ByVal endDate As Date, ByRef showErr As Integer) As Long
        errInfo = ""
        Try
            Dim shifts As Hashtable = loadShifts()
            Dim months As New Hashtable
            ' Every month row of the consumer is read once and keyed by f_DateYM; the Hashtable
            ' gives Nothing for a month without a row.
            For Each r As DataRow In query("SELECT * FROM t_d_ShiftData WHERE f_ConsumerID = ?", CInt(consumerID)).Rows
                months(nzStr(r("f_DateYM"))) = r
            Next
            Dim day As Date = startDate.Date
            While day <= endDate.Date
                Dim m As DataRow = months(Format(day, "yyyy-MM"))
                If m Is Nothing Then
                    ' showErr is only ORed, so the caller must start it at 0. Several problems can
                    ' be reported together; for example 1 Or 4 = 5.
                    showErr = showErr Or 1
                Else
                    ' Values of a day column: 0 rest, a positive shift id, -1 removed, -2 a day
                    ' the month lacks; an empty field also reads as -1. Days that are not arranged
                    ' add no rows at all.
                    Dim id As Integer = nzInt(m("f_ShiftID_" & day.Day.ToString.PadLeft(2, "0"c)), -1)
                    If id < 0 Then
                        showErr = showErr Or 2
                    ElseIf id = 0 Then
                        addDay(dtSchedule, consumerID, day, 0, Nothing, 0, DESC_REST)
                    ElseIf Not shifts.ContainsKey(id) Then
                        showErr = showErr Or 4
                    Else
                        ' The shift's f_bOvertimeShift is copied onto every row. Such pairs are
                        ' not judged for lateness; their overtime is counted from the swipes
                        ' instead.
                        addDay(dtSchedule, consumerID, day, id, shiftSpans(shifts(id)), nzInt(shifts(id)("f_bOvertimeShift"), 0), DESC_REST)
                    End If
                End If
                day = day.AddDays(1)
            End While
            Return 0
        Catch ex As Exception
            Return dbErr(ex)
        End Try
    End Function

    ''' <summary>
    ''' The consumer's planned rows in time order, leaving out rest rows (they have no f_PlanTime).
    ''' Because the rows span several days, a point's neighbours may belong to the day before or
    ''' after.
    ''' </summary>
    Private Shared Function points(ByVal dt As DataTable, ByVal consumerID As Long) As DataRow()
        Return dt.Select("f_ConsumerID = " & CInt(consumerID) & " AND f_PlanTime IS NOT NULL", "f_PlanTime ASC")
    End Function

    ''' <summary>
    ''' The time in which a swipe counts for point i: an on-duty swipe from the allowed time ahead,
    ''' an off-duty swipe up to the allowed delay (after the day's last one, up to the longest
    ''' overtime), and never past half way to the neighbouring planned time.
    ''' </summary>
    Private Sub window(ByVal pts() As DataRow, ByVal i As Integer, ByRef lo As Date, ByRef hi As Date)
        ' Example with aheads and delay all 60 and points 08:00 on, 12:00 off, 13:00 on, 17:00
        ' off: point 12:00 gets lo 10:00 (midpoint to 08:00) and hi min(13:00, 12:30) = 12:30.
        ' Point 13:00 gets lo max(12:00, 12:30) = 12:30, so windows meet at the midpoint and never
        ' overlap.
        Dim plan As Date = pts(i)("f_PlanTime")
        Dim seg As Integer = pts(i)("f_TimeSeg")
        If seg Mod 2 = 0 Then
            ' tDayStart replaces the ahead minutes for the day's first on-duty point only; the
            ' midpoint limit below still applies.
            If seg = 0 AndAlso tDayStart.HasValue Then
                lo = CDate(pts(i)("f_ShiftDate")).Date.Add(tDayStart.Value)
            Else
                lo = plan.AddMinutes(-If(seg = 0, tAheadMinutesOnDutyFirst, tAheadMinutes))
            End If
            hi = Date.MaxValue
        Else
            lo = Date.MinValue
            ' The day's last off-duty point accepts swipes up to the longer of the delay and the
            ' overtime cap, so late overtime swipes still land on it. With 60 and 360, the window
            ' reaches six hours past the plan, unless the midpoint to the next point comes first.
            hi = plan.AddMinutes(If(seg = pts(i)("f_ReadTimes") - 1, Math.Max(tDelayMinutes, tOvertimeMinutes), tDelayMinutes))
        End If
        If i > 0 Then
            ' Integer division of the ticks puts the bound exactly half way back to the previous
            ' point.
            Dim half As Date = plan.AddTicks(-(plan - CDate(pts(i - 1)("f_PlanTime"))).Ticks \ 2)
            If half > lo Then lo = half
        End If
        If i < pts.Length - 1 Then
            Dim half As Date = plan.AddTicks((CDate(pts(i + 1)("f_PlanTime")) - plan).Ticks \ 2)
            If half < hi Then hi = half
        End If
    End Sub

    ''' <summary>Puts each swipe on the planned time whose window holds it, keeping the better one.</summary>
    Private Function updateBy(ByVal reads As DataTable, ByVal consumerID As Long, ByVal dtSchedule As DataTable, ByVal cardDesc As String) As Long
        ' Windows are computed once; each swipe then goes to the first point whose [lo, hi) holds
        ' it. Because windows do not overlap, Exit For stops at that point even when the reader's
        ' direction rules the swipe out, so such a swipe is dropped rather than tried elsewhere.
        Dim pts() As DataRow = points(dtSchedule, consumerID)
        Dim lo(pts.Length - 1), hi(pts.Length - 1) As Date
        For i As Integer = 0 To pts.Length - 1
            window(pts, i, lo(i), hi(i))
        Next
        For Each rd As DataRow In reads.Rows
            If IsDBNull(rd("f_ReadDate")) Then Continue For
            Dim t As Date = CDate(rd("f_ReadDate"))
            ' A reader without f_DutyOnOff counts for both directions (3).
            Dim duty As Integer = nzInt(rd("f_DutyOnOff"), 3)
            For i As Integer = 0 To pts.Length - 1
                If t >= lo(i) AndAlso t < hi(i) Then
                    Dim bOn As Boolean = (pts(i)("f_TimeSeg") Mod 2 = 0)
                    ' f_DutyOnOff: 1 = on-duty swipes only, 2 = off-duty only, 3 = both.
                    If (duty And If(bOn, 1, 2)) <> 0 AndAlso better(pts(i), t, bOn) Then
                        pts(i)("f_WorkTime") = t
                        pts(i)("f_CardRecordDesc") = cardDesc
                    End If
                    Exit For
                End If
            Next
        Next
        Return 0
    End Function

    ''' <summary>
    ''' An off-duty point keeps the latest swipe; an on-duty point keeps the earliest when
    ''' bEarliestAsOnDuty is set. Otherwise it keeps the last swipe not after the plan, or the
    ''' earliest after it if there is none. With a 09:00 plan: 08:40 then 08:55 keeps 08:55; 09:10
    ''' then 08:50 keeps 08:50; 09:10 then 09:05 keeps 09:05.
    ''' </summary>
    Private Function better(ByVal p As DataRow, ByVal t As Date, ByVal bOn As Boolean) As Boolean
        If IsDBNull(p("f_WorkTime")) Then Return True
        Dim cur As Date = p("f_WorkTime")
        If Not bOn Then Return t > cur
        If bEarliestAsOnDuty Then Return t < cur
        Dim plan As Date = p("f_PlanTime")
        If t <= plan Then Return cur > plan OrElse t > cur
        Return cur > plan AndAlso t < cur
    End Function

    ''' <summary>The swipes at attendance readers (t_b_Reader.f_Attend = 1).</summary>
    Public Function shift_work_schedule_updatebyReadcard(ByVal consumerID As Long, ByRef dtSchedule As DataTable, ByVal startDate As Date, ByVal endDate As Date) As Long
        ' Every attendance swipe of the consumer is read in time order; only swipes inside some
        ' point's window take effect.
        Try
            Return updateBy(query("SELECT t_d_CardRecord.f_ReadDate, t_b_Reader.f_DutyOnOff FROM t_d_CardRecord INNER JOIN t_b_Reader ON t_d_CardRecord.f_ReaderID = t_b_Reader.f_ReaderID " & _
                "WHERE t_d_CardRecord.f_ConsumerID = ? AND t_b_Reader.f_Attend = 1 ORDER BY t_d_CardRecord.f_ReadDate", CInt(consumerID)), consumerID, dtSchedule, "")
        Catch ex As Exception
            Return dbErr(ex)
        End Try
    End Function

    Public Function shift_work_schedule_updatebyManualReadcard(ByVal consumerID As Long, ByRef dtSchedule As DataTable, ByVal startDate As Date, ByVal endDate As Date) As Long
        ' Manual sign-ins go through the same windows after the card swipes and are marked
        ' "(Manual)"; one replaces a card swipe only when better() prefers it.
        Try
            Return updateBy(query("SELECT f_ReadDate, f_DutyOnOff FROM t_d_ManualCardRecord WHERE f_ConsumerID = ? ORDER BY f_ReadDate", CInt(consumerID)), consumerID, dtSchedule, DESC_MANUAL)
        Catch ex As Exception
            Return dbErr(ex)
        End Try
    End Function

    ''' <summary>
    ''' Dots are removed and case is ignored, so "p.m.", "P.M." and "pm" all count as afternoon.
    ''' Anything else, including an empty value, means the morning.
    ''' </summary>
    Friend Shared Function isPM(ByVal o As Object) As Boolean
        Dim s As String = UCase(Replace(nzStr(o), ".", ""))
        Return s.Contains("PM") OrElse s.Contains("下午") OrElse s.Contains("AFTERNOON")
    End Function

    ''' <summary>
    ''' Describes each pair of duty times whose on-duty time lies in [dateFrom, dateTo) with desc,
    ''' unless something described it already.
    ''' </summary>
    Friend Sub markPairs(ByVal dt As DataTable, ByVal consumerID As Long, ByVal dateFrom As Date, ByVal dateTo As Date, ByVal desc As String)
        ' Only on-duty points start a pair, and the point after each one is taken as its off-duty.
        ' A pair that already has a description keeps it, so whatever marks it first wins; in
        ' comCreateAttendenceData, planDay's holidays come before the leave.
        Dim pts() As DataRow = points(dt, consumerID)
        For i As Integer = 0 To pts.Length - 2
            Dim t As Date = pts(i)("f_PlanTime")
            If pts(i)("f_TimeSeg") Mod 2 = 0 AndAlso t >= dateFrom AndAlso t < dateTo AndAlso nzStr(pts(i)("f_AttDesc")) = "" Then
                pts(i)("f_AttDesc") = desc
                pts(i + 1)("f_AttDesc") = desc
            End If
        Next
    End Sub

    ''' <summary>The leave of t_d_Leave: from f_Value (f_Value1 A.M./P.M.) to f_Value2 (f_Value3), named by f_HolidayType.</summary>
    Public Function shift_work_schedule_updatebyLeave(ByVal consumerID As Long, ByRef dtSchedule As DataTable, ByVal startDate As Date, ByVal endDate As Date) As Long
        Try
            ' Each leave row marks the pairs whose on-duty time falls within it. The range runs
            ' from f_Value's date at 0:00 (12:00 for P.M.) to f_Value2's date at 12:00 (next 0:00
            ' for P.M.). Example: from D P.M. to D+1 A.M. covers D's afternoon pair and D+1's
            ' morning pair. Rows with unparsable dates are skipped.
            For Each lv As DataRow In query("SELECT * FROM t_d_Leave WHERE f_ConsumerID = ?", CInt(consumerID)).Rows
                If Not IsDate(lv("f_Value")) OrElse Not IsDate(lv("f_Value2")) Then Continue For
                markPairs(dtSchedule, consumerID, CDate(lv("f_Value")).Date.AddHours(If(isPM(lv("f_Value1")), 12, 0)), _
                    CDate(lv("f_Value2")).Date.AddHours(If(isPM(lv("f_Value3")), 24, 12)), nzStr(lv("f_HolidayType")))
            Next
            Return 0
        Catch ex As Exception
            Return dbErr(ex)
        End Try
    End Function

    ''' <summary>Late, early leave, a missing swipe or absence, for every pair not on leave, holiday or rest.</summary>
    Public Function shift_work_schedule_analyst(ByRef dtSchedule As DataTable) As Long
        Try
            ' Points of all consumers, sorted by consumer and then time. A pair is an on-duty
            ' point followed directly by its own off-duty point (f_TimeSeg one higher), which
            ' skips the gap from an off-duty to the next on-duty.
            Dim pts() As DataRow = dtSchedule.Select("f_PlanTime IS NOT NULL", "f_ConsumerID ASC, f_PlanTime ASC")
            For i As Integer = 0 To pts.Length - 2
                Dim a As DataRow = pts(i)
                Dim b As DataRow = pts(i + 1)
                If a("f_TimeSeg") Mod 2 <> 0 OrElse b("f_TimeSeg") <> a("f_TimeSeg") + 1 Then Continue For
                ' Pairs that are already described (rest, holiday, leave) and pairs of an overtime
                ' shift are left as they are.
                If nzStr(a("f_AttDesc")) <> "" OrElse a("f_bOvertimeShift") = 1 Then Continue For
                ' When neither end has a swipe, both points become absent with f_Duration 0, which
                ' the report counts as a share of the day. When only one end has a swipe, judge
                ' marks the missing end "Not Read".
                If IsDBNull(a("f_WorkTime")) AndAlso IsDBNull(b("f_WorkTime")) Then
                    a("f_AttDesc") = DESC_ABSENCE
                    b("f_AttDesc") = DESC_ABSENCE
                Else
                    judge(a, 1, tLateTimeout, tLateAbsenceTimeout, DESC_LATE)
                    judge(b, -1, tLeaveTimeout, tLeaveAbsenceTimeout, DESC_EARLY)
                End If
            Next
            Return 0
        Catch ex As Exception
            Return dbErr(ex)
        End Try
    End Function

    ''' <summary>Minutes past the plan (sign 1, on-duty) or before it (sign -1, off-duty), beyond the grace.</summary>
    Private Sub judge(ByVal p As DataRow, ByVal sign As Integer, ByVal grace As Integer, ByVal absenceTimeout As Integer, ByVal desc As String)
        ' Example: plan 09:00, swipe 09:07:30, sign 1, grace 5: 7.5 minutes floors to 7, which is
        ' over 5, so the point is Late with f_Duration 7. With an absence timeout of 120, a swipe
        ' at 11:00 gives 120 and Absence instead. Sign -1 turns early leaving into positive
        ' minutes.
        If IsDBNull(p("f_WorkTime")) Then
            p("f_AttDesc") = DESC_NOTREAD
            Exit Sub
        End If
        Dim minutes As Integer = Math.Floor((CDate(p("f_WorkTime")) - CDate(p("f_PlanTime"))).TotalMinutes * sign)
        If minutes > grace Then
            p("f_Duration") = minutes
            p("f_AttDesc") = If(absenceTimeout > 0 AndAlso minutes >= absenceTimeout, DESC_ABSENCE, desc)
        End If
    End Sub

    Public Function shift_work_schedule_writetodb(ByVal dtSchedule As DataTable) As Long
        Return writeRows(dtSchedule, "t_d_Shift_Work_Schedule")
    End Function
#End Region

#Region "Report"
    Public Function shift_AttReport_cleardb() As Long
        Return clearTable("t_d_Shift_AttReport")
    End Function

    ''' <summary>
    ''' Four pairs of columns, each with a time, a description and a card-record mark, 24 in all.
    ''' Schedule points beyond the fourth pair have no column.
    ''' </summary>
    Public Function shift_AttReport_Create(ByRef dtReport As DataTable) As Long
        dtReport = New DataTable("t_d_Shift_AttReport")
        With dtReport.Columns
            .Add("f_ConsumerID", GetType(Integer))
            .Add("f_ShiftDate", GetType(Date))
            .Add("f_ShiftID", GetType(Integer))
            .Add("f_ReadTimes", GetType(Integer))
            For k As Integer = 1 To 4
                For Each duty As String In New String() {"f_OnDuty" & k, "f_OffDuty" & k}
                    .Add(duty, GetType(Date))
                    .Add(duty & "AttDesc", GetType(String))
                    .Add(duty & "CardRecordDesc", GetType(String))
                Next
            Next
            .Add("f_LateMinutes", GetType(Double))
            .Add("f_LeaveEarlyMinutes", GetType(Double))
            .Add("f_OvertimeHours", GetType(Double))
            .Add("f_AbsenceDays", GetType(Double))
            .Add("f_NotReadCardCount", GetType(Integer))
            .Add("f_bOvertimeShift", GetType(Integer))
        End With
        Return 0
    End Function

    ''' <summary>One row a consumer and day, with the swipes and the day's totals.</summary>
    Public Function shift_AttReport_Fill(ByRef dtReport As DataTable, ByVal dtSchedule As DataTable) As Long
        ' Rows are walked per consumer and day in f_TimeSeg order. A new report row starts
        ' whenever either value changes, and the overtime of the row being left is rounded to one
        ' decimal.
        Try
            Dim r As DataRow = Nothing
            For Each s As DataRow In dtSchedule.Select("", "f_ConsumerID ASC, f_ShiftDate ASC, f_TimeSeg ASC")
                If r Is Nothing OrElse r("f_ConsumerID") <> s("f_ConsumerID") OrElse r("f_ShiftDate") <> s("f_ShiftDate") Then
                    If r IsNot Nothing Then r("f_OvertimeHours") = Math.Round(r("f_OvertimeHours"), 1)
                    r = dtReport.NewRow
                    For Each col As String In New String() {"f_ConsumerID", "f_ShiftDate", "f_ShiftID", "f_ReadTimes", "f_bOvertimeShift"}
                        r(col) = s(col)
                    Next
                    For Each col As String In New String() {"f_LateMinutes", "f_LeaveEarlyMinutes", "f_OvertimeHours", "f_AbsenceDays", "f_NotReadCardCount"}
                        r(col) = 0
                    Next
                    dtReport.Rows.Add(r)
                End If
                Dim seg As Integer = s("f_TimeSeg")
                ' Only f_TimeSeg 0 to 7 have columns; later points are neither shown nor added to
                ' the totals.
                If seg > 7 Then Continue For
                ' f_TimeSeg 0 maps to f_OnDuty1, 1 to f_OffDuty1, 2 to f_OnDuty2, and so on. A
                ' rest row (f_TimeSeg 0, no plan) puts its description into f_OnDuty1AttDesc.
                Dim duty As String = If(seg Mod 2 = 0, "f_OnDuty", "f_OffDuty") & (seg \ 2 + 1)
                r(duty) = s("f_WorkTime")
                r(duty & "AttDesc") = s("f_AttDesc")
                r(duty & "CardRecordDesc") = s("f_CardRecordDesc")
                Select Case nzStr(s("f_AttDesc"))
                    Case DESC_LATE
                        r("f_LateMinutes") += s("f_Duration")
                    Case DESC_EARLY
                        r("f_LeaveEarlyMinutes") += s("f_Duration")
                    Case DESC_NOTREAD
                        r("f_NotReadCardCount") += 1
                    Case DESC_ABSENCE
                        ' A pair without swipes is its share of the day; lateness or an early
                        ' leave past the absence timeout counts the days the rules set.
                        If s("f_Duration") = 0 Then
                            ' Example: with four duty times, both points of one pair absent add
                            ' 1/4 + 1/4 = half a day; with two duty times the same adds a whole
                            ' day.
                            r("f_AbsenceDays") += 1.0 / s("f_ReadTimes")
                        Else
                            r("f_AbsenceDays") += If(seg Mod 2 = 0, tLateAbsenceDay, tLeaveAbsenceDay)
                        End If
                End Select
                If seg Mod 2 = 1 AndAlso Not IsDBNull(s("f_WorkTime")) Then
                    ' Overtime shift: each pair adds its off-duty swipe minus the same pair's
                    ' on-duty swipe, in hours, when both swipes exist.
                    If s("f_bOvertimeShift") = 1 Then
                        If Not IsDBNull(r("f_OnDuty" & (seg \ 2 + 1))) Then
                            r("f_OvertimeHours") += (CDate(s("f_WorkTime")) - CDate(r("f_OnDuty" & (seg \ 2 + 1)))).TotalHours
                        End If
                    ElseIf seg = s("f_ReadTimes") - 1 Then
                        ' Normal shift: only the last off-duty counts. With tOvertimeTimeout 60
                        ' and tOvertimeMinutes 360, leaving 90 minutes after the plan adds 1.5
                        ' hours, 40 minutes adds nothing, and 8 hours adds the 6-hour cap.
                        Dim over As Double = (CDate(s("f_WorkTime")) - CDate(s("f_PlanTime"))).TotalMinutes
                        If over >= tOvertimeTimeout Then r("f_OvertimeHours") += Math.Min(over, tOvertimeMinutes) / 60
                    End If
                End If
            Next
            ' The last row has no successor to trigger its rounding, so it is rounded here.
            If r IsNot Nothing Then r("f_OvertimeHours") = Math.Round(r("f_OvertimeHours"), 1)
            Return 0
        Catch ex As Exception
            Return dbErr(ex)
        End Try
    End Function

    Public Function shift_AttReport_writetodb(ByVal dtReport As DataTable) As Long
        Return writeRows(dtReport, "t_d_Shift_AttReport")
    End Function
#End Region

#Region "Statistic"
    Public Function shift_AttStatistic_cleardb() As Long
        Return clearTable("t_d_Shift_AttStatistic")
    End Function

    ''' <summary>
    ''' f_SpecialType1 to 32 are text columns, filled by putLeave from the leave array.
    ''' </summary>
    Public Function shift_AttStatistic_Create(ByRef dtStat As DataTable) As Long
        dtStat = New DataTable("t_d_Shift_AttStatistic")
        With dtStat.Columns
            .Add("f_ConsumerID", GetType(Integer))
            .Add("f_AttDateStart", GetType(Date))
            .Add("f_AttDateEnd", GetType(Date))
            For Each col As String In New String() {"f_DayShouldWork", "f_DayRealWork", "f_LateCount", "f_LeaveEarlyCount", "f_NotReadCardCount", "f_ManualReadTimesCount"}
                .Add(col, GetType(Integer))
            Next
            For Each col As String In New String() {"f_LateMinutes", "f_LeaveEarlyMinutes", "f_OvertimeHours", "f_AbsenceDays"}
                .Add(col, GetType(Double))
            Next
            For i As Integer = 1 To 32
                .Add("f_SpecialType" & i, GetType(String))
            Next
        End With
        Return 0
    End Function

    ''' <summary>
    ''' One row a consumer adding up the report; f_SpecialType1 to 32 hold the days of leave of
    ''' each type of t_a_HolidayType in turn.
    ''' </summary>
    Public Function shift_AttStatistic_Fill(ByRef dtStat As DataTable, ByVal dtReport As DataTable) As Long
        Try
            ' Leave types in f_NO order: position i in this list is column f_SpecialType(i+1). The
            ' table passes through localizedHolidayType before its names are compared with the
            ' descriptions.
            Dim types As DataTable = query("SELECT * FROM t_a_HolidayType ORDER BY f_NO")
            localizedHolidayType(types)
            ' Indexes 1 to 32 are used, matching the column numbers; putLeave writes them and
            ' clears them for each consumer.
            Dim leave(32) As Double
            Dim r As DataRow = Nothing
            For Each a As DataRow In dtReport.Select("", "f_ConsumerID ASC, f_ShiftDate ASC")
                If r Is Nothing OrElse r("f_ConsumerID") <> a("f_ConsumerID") Then
                    ' Entering a new consumer first flushes the previous consumer's leave. r is
                    ' Nothing on the first row, and putLeave ignores that.
                    putLeave(r, leave)
                    r = dtStat.NewRow
                    r("f_ConsumerID") = a("f_ConsumerID")
                    r("f_AttDateStart") = a("f_ShiftDate")
                    For Each col As String In New String() {"f_DayShouldWork", "f_DayRealWork", "f_LateCount", "f_LeaveEarlyCount", "f_NotReadCardCount", "f_ManualReadTimesCount", "f_LateMinutes", "f_LeaveEarlyMinutes", "f_OvertimeHours", "f_AbsenceDays"}
                        r(col) = 0
                    Next
                    dtStat.Rows.Add(r)
                End If
                ' Report rows come in date order, so the last one seen sets the end date.
                r("f_AttDateEnd") = a("f_ShiftDate")
                For Each col As String In New String() {"f_LateMinutes", "f_LeaveEarlyMinutes", "f_OvertimeHours", "f_AbsenceDays", "f_NotReadCardCount"}
                    r(col) += a(col)
                Next
                ' A day should be worked when it has duty times (a rest row has f_ReadTimes 0) and
                ' is not an overtime shift. A day counts as really worked when any duty column
                ' holds a swipe.
                If a("f_ReadTimes") > 0 AndAlso a("f_bOvertimeShift") <> 1 Then r("f_DayShouldWork") += 1
                Dim bWorked As Boolean = False
                For k As Integer = 1 To 4
                    For Each duty As String In New String() {"f_OnDuty" & k, "f_OffDuty" & k}
                        If Not IsDBNull(a(duty)) Then bWorked = True
                        If nzStr(a(duty & "AttDesc")) = DESC_LATE Then r("f_LateCount") += 1
                        If nzStr(a(duty & "AttDesc")) = DESC_EARLY Then r("f_LeaveEarlyCount") += 1
                        If nzStr(a(duty & "CardRecordDesc")) = DESC_MANUAL Then r("f_ManualReadTimesCount") += 1
                    Next
                    ' A pair on leave is its share of the day.
                    For i As Integer = 0 To Math.Min(types.Rows.Count, 32) - 1
                        ' Leave is matched by the on-duty description only. Example: with four
                        ' duty times, a morning pair on one leave type adds 2/4 = 0.5 to that
                        ' type's column.
                        If a("f_ReadTimes") > 0 AndAlso nzStr(a("f_OnDuty" & k & "AttDesc")) = nzStr(types.Rows(i)("f_HolidayType")) Then
                            leave(i + 1) += 2.0 / a("f_ReadTimes")
                        End If
                    Next
                Next
                If bWorked Then r("f_DayRealWork") += 1
            Next
            ' Flushes the last consumer's leave.
            putLeave(r, leave)
            Return 0
        Catch ex As Exception
            Return dbErr(ex)
        End Try
    End Function

    ''' <summary>
    ''' Only positive totals are written, rounded to one decimal; each slot is reset to 0 for the
    ''' next consumer.
    ''' </summary>
    Private Shared Sub putLeave(ByVal r As DataRow, ByVal leave() As Double)
        If r Is Nothing Then Exit Sub
        For i As Integer = 1 To 32
            If leave(i) > 0 Then r("f_SpecialType" & i) = CStr(Math.Round(leave(i), 1))
            leave(i) = 0
        Next
    End Sub

    Public Function shift_AttStatistic_writetodb(ByVal dtStat As DataTable) As Long
        Return writeRows(dtStat, "t_d_Shift_AttStatistic")
    End Function
#End Region

    ''' <summary>Keeps the period and a note of the last report in row 15 (LogCreateReport) of the rules.</summary>
    Public Function logCreateReport(ByVal startDate As Date, ByVal endDate As Date, ByVal groupName As String, ByVal consumerName As String) As Long
        ' Writes row 15 of paramTable, so a shift run and an attendance run each record their own
        ' last period. f_Value holds start--end in yyyy-MM-dd; f_Notes holds the creation time and
        ' the selection. If the row is missing, nothing changes and 0 is still returned.
        Try
            execSql("UPDATE " & paramTable & " SET f_Value = ?, f_Notes = ? WHERE f_NO = 15", _
                Format(startDate, "yyyy-MM-dd") & "--" & Format(endDate, "yyyy-MM-dd"), _
                "Created " & Format(Now, "yyyy-MM-dd HH:mm:ss") & vbCrLf & "From " & Format(startDate, "yyyy-MM-dd") & " To " & Format(endDate, "yyyy-MM-dd") & vbCrLf & _
                "Department: " & groupName & vbTab & "User: " & consumerName)
            Return 0
        Catch ex As Exception
            Return dbErr(ex)
        End Try
    End Function
End Class
