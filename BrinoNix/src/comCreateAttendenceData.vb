Option Strict Off

Imports System.Threading

''' <summary>
''' Creates the attendance data of the consumers without shifts, on a thread of its own: each
''' day is planned from the fixed duty times of t_a_Attendence (2 or 4 swipes a day), the
''' weekends and holidays of t_a_Holiday, and then goes through the comShift engine under the
''' rules of t_a_Attendence into t_d_Shift_AttReport and t_d_Shift_AttStatistic.
''' DealingNum tells how many consumers are done, CreateComplete how it ended.
''' </summary>
Public Class comCreateAttendenceData

    Public startDateTime As Date = Today
    Public endDateTime As Date = Today
    ''' <summary>A name that is no group of t_b_Group (the ALL entry) selects every group.</summary>
    Public groupName As String = ""
    Public consumerName As String = ""
    ''' <summary>One consumer when not 0.</summary>
    Public userId As Long = 0
    ''' <summary>Comma-separated consumer IDs; when set they are the selection.</summary>
    Public moreConsumerID As String = ""
    ''' <summary>The time of day from which the first on-duty swipe of a day counts (system parameter 45).</summary>
    Public strAllowOndutyTime As String = "00:00:00"
    ''' <summary>True: the earliest swipe is the on-duty one, else the last before the duty time (parameter 46).</summary>
    Public bEarliestAsOnDuty As Boolean = False
    Public bStopCreate As Boolean = False

    Public Event CreateComplete(ByVal bCreated As Boolean, ByVal strDesc As String)
    Public Event DealingNum(ByVal num As Long)

    Public Sub startCreate()
        bStopCreate = False
        Dim th As New Thread(AddressOf createData)
        th.IsBackground = True
        th.Start()
    End Sub

    ''' <summary>The consumers to create for, leaving the shift consumers to comShift.</summary>
    Private Function selectConsumers(ByVal ws As comShift) As ArrayList
        Dim ids As New ArrayList
        Dim idList As New ArrayList
        For Each s As String In moreConsumerID.Split(","c)
            If IsNumeric(s) Then idList.Add(CInt(s))
        Next
        Dim bGroup As Boolean = ws.query("SELECT f_GroupID FROM t_b_Group WHERE f_GroupName = ?", groupName).Rows.Count > 0
        For Each r As DataRow In ws.query("SELECT f_ConsumerID, f_GroupName, f_bShift FROM v_b_ConsumerIDCard WHERE f_AttendEnabled = 1 ORDER BY f_ConsumerID").Rows
            Dim id As Integer = r("f_ConsumerID")
            Dim grp As String = comShift.nzStr(r("f_GroupName"))
            If ids.Contains(id) OrElse (gbShift AndAlso comShift.nzInt(r("f_bShift"), 0) = 1) Then Continue For
            If idList.Count > 0 Then
                If Not idList.Contains(id) Then Continue For
            ElseIf userId <> 0 Then
                If id <> userId Then Continue For
            ElseIf bGroup Then
                If grp <> groupName AndAlso Not grp.StartsWith(groupName & "\") Then Continue For
            End If
            ids.Add(id)
        Next
        Return ids
    End Function

    Private Shared Function holidayDate(ByVal o As Object, ByVal year As Integer) As Date
        Dim s As String = comShift.nzStr(o).Trim
        Dim parts() As String = s.Split("-"c, "/"c)
        If parts.Length = 2 Then Return New Date(year, CInt(parts(0)), CInt(parts(1)))
        Return CDate(s).Date
    End Function

    ''' <summary>Whether the holiday row covers the half day (0 morning, 1 afternoon); "M-d" dates repeat every year.</summary>
    Private Shared Function covers(ByVal h As DataRow, ByVal day As Date, ByVal half As Integer) As Boolean
        Try
            Dim dFrom As Date = holidayDate(h("f_Value"), day.Year).AddHours(If(comShift.isPM(h("f_Value1")), 12, 0))
            Dim dTo As Date = holidayDate(h("f_Value2"), day.Year).AddHours(If(comShift.isPM(h("f_Value3")) OrElse comShift.nzStr(h("f_Value3")) = "", 24, 12))
            Dim t As Date = day.Date.AddHours(half * 12)
            If dTo < dFrom Then Return t >= dFrom OrElse t < dTo
            Return t >= dFrom AndAlso t < dTo
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Plans a day. Saturday (row 1) and Sunday (row 2) of t_a_Holiday hold the halves worked:
    ''' 0 none, 1 the morning, 3 all day. A holiday (type 2) frees its halves, an extra working
    ''' day (type 3) makes them worked again. A duty pair belongs to the half its on-duty time is in.
    ''' </summary>
    Private Sub planDay(ByVal ws As comShift, ByVal dt As DataTable, ByVal id As Integer, ByVal day As Date, ByVal spans As ArrayList, ByVal cal As DataTable)
        Dim work() As Boolean = {True, True}
        Dim desc() As String = {comShift.DESC_REST, comShift.DESC_REST}
        For Each h As DataRow In cal.Rows
            Dim no As Integer = comShift.nzInt(h("f_NO"), 0)
            If comShift.nzStr(h("f_Type")) = "1" AndAlso ((no = 1 AndAlso day.DayOfWeek = DayOfWeek.Saturday) OrElse (no = 2 AndAlso day.DayOfWeek = DayOfWeek.Sunday)) Then
                Dim v As Integer = comShift.nzInt(h("f_Value"), 0)
                work(0) = (v And 1) <> 0
                work(1) = (v And 2) <> 0
            End If
        Next
        For Each sType As String In New String() {"2", "3"}
            For Each h As DataRow In cal.Select("f_Type = '" & sType & "'")
                For half As Integer = 0 To 1
                    If covers(h, day, half) Then
                        work(half) = (sType = "3")
                        If sType = "2" Then desc(half) = comShift.nzStr(h("f_Name"))
                    End If
                Next
            Next
        Next
        If Not work(0) AndAlso Not work(1) Then
            ws.addDay(dt, id, day, 0, Nothing, 0, If(desc(0) = comShift.DESC_REST, desc(1), desc(0)))
            Exit Sub
        End If
        ws.addDay(dt, id, day, -1, spans, 0, "")
        For half As Integer = 0 To 1
            If Not work(half) Then ws.markPairs(dt, id, day.Date.AddHours(half * 12), day.Date.AddHours(half * 12 + 12), desc(half))
        Next
    End Sub

    Private Sub createData()
        Dim ws As New comShift
        Dim lngErr As Long = 0
        Try
            ' The rules of t_a_Attendence: 1-7 as for shifts plus the absence timeouts, 8-13 the
            ' duty times, 14 the swipes a day (2 uses 8-9, 4 uses 10-13).
            ws.paramTable = "t_a_Attendence"
            ws.getAttendenceParam()
            Dim p As Hashtable = ws.readParams("t_a_Attendence")
            ws.tLateAbsenceTimeout = comShift.paramVal(p, 2, 120)
            ws.tLateAbsenceDay = comShift.paramVal(p, 3, 0.5)
            ws.tLeaveAbsenceTimeout = comShift.paramVal(p, 5, 120)
            ws.tLeaveAbsenceDay = comShift.paramVal(p, 6, 0.5)
            ws.bEarliestAsOnDuty = bEarliestAsOnDuty
            If IsDate(strAllowOndutyTime) Then ws.tDayStart = CDate(strAllowOndutyTime).TimeOfDay
            Dim spans As New ArrayList
            For no As Integer = If(comShift.paramVal(p, 14, 2) = 4, 10, 8) To If(comShift.paramVal(p, 14, 2) = 4, 13, 9)
                spans.Add(CDate(p(no)).TimeOfDay)
            Next
            Dim cal As DataTable = ws.query("SELECT * FROM t_a_Holiday")

            Dim dtSchedule As DataTable = Nothing
            Dim dtReport As DataTable = Nothing
            Dim dtStat As DataTable = Nothing
            ws.shift_work_schedule_create(dtSchedule)
            ws.shift_AttReport_Create(dtReport)
            ws.shift_AttStatistic_Create(dtStat)
            Dim ids As ArrayList = selectConsumers(ws)
            For i As Integer = 0 To ids.Count - 1
                If bStopCreate Then Exit Sub
                dtSchedule.Rows.Clear()
                dtReport.Rows.Clear()
                dtStat.Rows.Clear()
                Dim day As Date = startDateTime.Date
                While day <= endDateTime.Date
                    planDay(ws, dtSchedule, ids(i), day, spans, cal)
                    day = day.AddDays(1)
                End While
                If lngErr = 0 Then lngErr = ws.shift_work_schedule_updatebyReadcard(ids(i), dtSchedule, startDateTime, endDateTime)
                If lngErr = 0 Then lngErr = ws.shift_work_schedule_updatebyManualReadcard(ids(i), dtSchedule, startDateTime, endDateTime)
                If lngErr = 0 Then lngErr = ws.shift_work_schedule_updatebyLeave(ids(i), dtSchedule, startDateTime, endDateTime)
                If lngErr = 0 Then lngErr = ws.shift_work_schedule_analyst(dtSchedule)
                If lngErr = 0 Then lngErr = ws.shift_work_schedule_writetodb(dtSchedule)
                If lngErr = 0 Then lngErr = ws.shift_AttReport_Fill(dtReport, dtSchedule)
                If lngErr = 0 Then lngErr = ws.shift_AttReport_writetodb(dtReport)
                If lngErr = 0 Then lngErr = ws.shift_AttStatistic_Fill(dtStat, dtReport)
                If lngErr = 0 Then lngErr = ws.shift_AttStatistic_writetodb(dtStat)
                If lngErr <> 0 Then Exit For
                RaiseEvent DealingNum(i + 1)
            Next
            If lngErr = 0 Then lngErr = ws.logCreateReport(startDateTime, endDateTime, groupName, consumerName)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            ws.errInfo = ex.Message
            lngErr = 1
        End Try
        ' A stopped run reports nothing: its form is closing.
        If bStopCreate Then Exit Sub
        Try
            RaiseEvent CreateComplete(lngErr = 0, If(lngErr = 0, "", ws.errDesc(lngErr) & vbCrLf & ws.errInfo))
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
End Class
