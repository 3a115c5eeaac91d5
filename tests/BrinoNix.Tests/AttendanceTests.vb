Imports System.Linq
Imports System.Threading
Imports System.Windows.Forms
Imports BrinoNix

' The rules of the attendance engine, run as dfrmShiftAttReportCreate and
' comCreateAttendenceData run it, then the attendance, shift, meal and meeting screens.
' Ann (101) works shifts, Bob (102) the fixed duty times (08:30-17:30, 5 minutes of grace); both
' are in Sales. Reader 1 is the gate, reader 2 another door.
<Collection(TestDb.Collection)>
Public Class AttendanceTests
    Inherits TestDb
    Implements IDisposable

    ''' <summary>
    ''' Disposed in cleanUp, before gbShift is restored. The tests use it to handle dialogs
    ''' (Dialog), to count what it saw (Seen) and to wait for a condition (Until).
    ''' </summary>
    Private ReadOnly ui As New Answerer
    ''' <summary>
    ''' Field initializers run before the constructor body, so this holds gbShift as it was before
    ''' the constructor sets it to True. cleanUp puts it back so the next test starts from the
    ''' shared value. xUnit does not run tests of one collection in parallel, which keeps this
    ''' global change from reaching other tests while they run.
    ''' </summary>
    Private ReadOnly shiftWas As Boolean = gbShift

    Public Sub New()
        gbShift = True
        Sql("INSERT INTO t_b_Group (f_GroupID, f_GroupName) VALUES (1, 'Sales')")
        Sql("INSERT INTO t_b_Reader (f_ReaderID, f_ControllerID, f_ReaderNO, f_ReaderName, f_Attend) VALUES (1, 1, '11', 'Gate', 1), (2, 1, '12', 'Door', 1)")
        ' Night (22:00-06:00) and Long (20:00-09:00) end at an earlier clock time than they start.
        ' The night-shift test and the overlap case of the auto-shift test rely on that.
        Sql("INSERT INTO t_b_ShiftSet (f_ShiftID, f_ShiftName, f_ReadTimes, f_OnDuty1, f_OffDuty1, f_bOvertimeShift) VALUES " &
            "(1, 'Day', 2, '2000-01-01 08:30:00', '2000-01-01 17:30:00', 0), (2, 'Night', 2, '2000-01-01 22:00:00', '2000-01-01 06:00:00', 0), " &
            "(3, 'Long', 2, '2000-01-01 20:00:00', '2000-01-01 09:00:00', 0)")
        Sql("INSERT INTO t_b_Consumer (f_ConsumerID, f_ConsumerNO, f_ConsumerName, f_GroupID, f_AttendEnabled, f_bShift) VALUES (1, 101, 'Ann', 1, 1, 1), (2, 102, 'Bob', 1, 1, 0)")
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance for each test and calls Dispose through the interface
    ''' afterwards, so the private name does not matter. The base class is disposed last, after the
    ''' global flag is back.
    ''' </summary>
    Private Sub cleanUp() Implements IDisposable.Dispose
        ui.Dispose()
        gbShift = shiftWas
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' One card record for each time given. Card number '1' and f_Character 1 are fixed, so only
    ''' the person, the reader and the time differ between records. Times are text in yyyy-MM-dd
    ''' HH:mm:ss form.
    ''' </summary>
    Private Shared Sub swipe(ByVal id As Integer, ByVal reader As Integer, ByVal ParamArray times() As String)
        For Each t As String In times
            Sql("INSERT INTO t_d_CardRecord (f_CardNO, f_ReadDate, f_Character, f_ReaderID, f_ConsumerID) VALUES ('1', ?, 1, ?, ?)", t, reader, id)
        Next
    End Sub

    ' The values of expr for each row of the table, ordered by person and date.
    Private Shared Function rows(ByVal table As String, ByVal expr As String) As String
        ' group_concat skips NULL values, which is why callers wrap nullable columns in ifnull.
        ' For two rows 'a' and 'b' the result is "a,b".
        Return CStr(Sql("SELECT group_concat(x, ',') FROM (SELECT " & expr & " AS x FROM " & table & " ORDER BY f_ConsumerID, f_RecID)"))
    End Function

    ' Arranges Ann's shift on every day, then computes as dfrmShiftAttReportCreate does.
    Private Shared Sub shiftReport(ByVal shiftID As Integer, ByVal d1 As Date, ByVal d2 As Date)
        Dim ws As New comShift
        Dim dtS As DataTable = Nothing, dtR As DataTable = Nothing, dtT As DataTable = Nothing
        ' Checked together with the summed error codes at the end, so a failure shows both
        ' numbers.
        Dim showErr As Integer = 0
        Dim e As Long = ws.shift_arrangeByRule(1, d1, d2, 1, New Integer() {shiftID})
        ws.getAttendenceParam()
        ' The order is required because each step consumes what the one before produced: the
        ' schedule table dtS is created, filled, then updated by card swipes, manual swipes and
        ' leave, then analysed and written. The report dtR is built from dtS, and the statistics
        ' dtT from dtR.
        e += ws.shift_work_schedule_create(dtS) + ws.shift_work_schedule_fill(1, dtS, d1, d2, showErr)
        e += ws.shift_work_schedule_updatebyReadcard(1, dtS, d1, d2) + ws.shift_work_schedule_updatebyManualReadcard(1, dtS, d1, d2)
        e += ws.shift_work_schedule_updatebyLeave(1, dtS, d1, d2) + ws.shift_work_schedule_analyst(dtS) + ws.shift_work_schedule_writetodb(dtS)
        e += ws.shift_AttReport_Create(dtR) + ws.shift_AttReport_Fill(dtR, dtS) + ws.shift_AttReport_writetodb(dtR)
        e += ws.shift_AttStatistic_Create(dtT) + ws.shift_AttStatistic_Fill(dtT, dtR) + ws.shift_AttStatistic_writetodb(dtT)
        Assert.Equal({0L, 0L}, {e, CLng(showErr)})
    End Sub

    <Fact>
    Public Sub Late_AndEarlyLeave_CountTheMinutes_OnlyBeyondTheGrace()
        ' Day shift 08:30-17:30. The 08:40 swipe is late by 10 minutes, and all 10 are counted
        ' (the grace is not subtracted). The 08:35 swipe is within grace, so it is not late. 17:20
        ' leaves 10 minutes early. The statistics therefore show one late of 10 minutes, one early
        ' leave of 10, and 2 days to work.
        swipe(1, 1, "2024-03-04 08:40:00", "2024-03-04 17:31:00", "2024-03-05 08:35:00", "2024-03-05 17:20:00")
        shiftReport(1, #3/4/2024#, #3/5/2024#)
        Assert.Equal("Late//10/0,/Leave Early/0/10", rows("t_d_Shift_AttReport", "ifnull(f_OnDuty1AttDesc,'') || '/' || ifnull(f_OffDuty1AttDesc,'') || '/' || CAST(f_LateMinutes AS INT) || '/' || CAST(f_LeaveEarlyMinutes AS INT)"))
        Assert.Equal("1 10 1 10 2", rows("t_d_Shift_AttStatistic", "f_LateCount || ' ' || CAST(f_LateMinutes AS INT) || ' ' || f_LeaveEarlyCount || ' ' || CAST(f_LeaveEarlyMinutes AS INT) || ' ' || f_DayShouldWork"))
    End Sub

    <Fact>
    Public Sub ADayWithoutSwipes_IsAbsence_AndAMissingSwipe_IsNotRead()
        ' 3/4 has no swipe, so both ends are Absence and it counts 1 absence day. On 3/5 the 08:25
        ' swipe is on time but no off-duty swipe follows, giving Not Read. The statistics come to
        ' 1 absence, 1 unread and 1 day worked.
        swipe(1, 1, "2024-03-05 08:25:00")
        shiftReport(1, #3/4/2024#, #3/5/2024#)
        Assert.Equal("Absence/Absence 1,/Not Read 0", rows("t_d_Shift_AttReport", "ifnull(f_OnDuty1AttDesc,'') || '/' || ifnull(f_OffDuty1AttDesc,'') || ' ' || CAST(f_AbsenceDays AS INT)"))
        Assert.Equal("1 1 1", rows("t_d_Shift_AttStatistic", "CAST(f_AbsenceDays AS INT) || ' ' || f_NotReadCardCount || ' ' || f_DayRealWork"))
    End Sub

    <Fact>
    Public Sub NightShift_EndsTheNextMorning()
        ' The range ends on 3/5, yet the 3/6 05:30 swipe is used, because the shift that starts on
        ' 3/5 ends the next morning. 22:20 is 20 minutes late, and 05:30 is 30 minutes before
        ' 06:00.
        swipe(1, 1, "2024-03-04 21:50:00", "2024-03-05 06:10:00", "2024-03-05 22:20:00", "2024-03-06 05:30:00")
        shiftReport(2, #3/4/2024#, #3/5/2024#)
        Assert.Equal("2024-03-05 06:10:00 0 0,2024-03-06 05:30:00 20 30", rows("t_d_Shift_AttReport", "f_OffDuty1 || ' ' || CAST(f_LateMinutes AS INT) || ' ' || CAST(f_LeaveEarlyMinutes AS INT)"))
    End Sub

    <Fact>
    Public Sub LeaveDay_IsNoAbsence_AndCountsForItsType()
        ' A whole-day leave on 3/4, from A.M. to P.M. The report shows its type text instead of
        ' Absence. The statistics count it in f_SpecialType2, so this asserts how this type maps
        ' to that column.
        Sql("INSERT INTO t_d_Leave (f_ConsumerID, f_Value, f_Value1, f_Value2, f_Value3, f_HolidayType) VALUES (1, '2024-03-04', 'A.M.', '2024-03-04', 'P.M.', '病假')")
        swipe(1, 1, "2024-03-05 08:20:00", "2024-03-05 17:40:00")
        shiftReport(1, #3/4/2024#, #3/5/2024#)
        Assert.Equal("病假,", rows("t_d_Shift_AttReport", "ifnull(f_OnDuty1AttDesc,'')"))
        Assert.Equal("0 1", rows("t_d_Shift_AttStatistic", "CAST(f_AbsenceDays AS INT) || ' ' || f_SpecialType2"))
    End Sub

    <Fact>
    Public Sub Holiday_AndWeekend_AreNoWorkdays_OfTheFixedDutyTimes()
        Sql("INSERT INTO t_a_Holiday (f_Name, f_Value, f_Value1, f_Value2, f_Value3, f_Type) VALUES ('Spring', '2024-03-05', 'A.M.', '2024-03-05', 'P.M.', '2')")
        swipe(2, 1, "2024-03-06 08:20:00", "2024-03-06 17:40:00", "2024-03-07 08:20:00", "2024-03-07 17:40:00", "2024-03-08 08:20:00", "2024-03-08 17:40:00")
        ' The range 3/4 to 3/9 is Monday to Saturday. Days to work come to 4 (Mon, Wed, Thu, Fri),
        ' because Tuesday is the holiday and Saturday is rest. Bob swipes on time Wednesday to
        ' Friday, so only Monday is an absence.
        Dim c As New comCreateAttendenceData With {.startDateTime = #3/4/2024#, .endDateTime = #3/9/2024#, .groupName = "ALL"}
        Dim done As New ManualResetEvent(False)
        Dim result As String = Nothing
        ' The creation finishes on its own and raises CreateComplete. The test blocks on the event
        ' for up to 60 seconds, so it fails instead of hanging.
        AddHandler c.CreateComplete, Sub(ok As Boolean, desc As String)
                                         result = ok & desc
                                         done.Set()
                                     End Sub
        c.startCreate()
        Assert.True(done.WaitOne(60000))
        ' ok & desc gives "True" followed by the description, so this asserts success with an
        ' empty description.
        Assert.Equal("True", result)
        ' Bob only: Ann works shifts. Monday is absent, Tuesday a holiday, Saturday rest.
        Assert.Equal("2 Absence,2 Spring,2 ,2 ,2 ,2 Rest", rows("t_d_Shift_AttReport", "f_ConsumerID || ' ' || ifnull(f_OnDuty1AttDesc,'')"))
        Assert.Equal("4 1", rows("t_d_Shift_AttStatistic", "f_DayShouldWork || ' ' || CAST(f_AbsenceDays AS INT)"))
    End Sub

    <Fact>
    Public Sub AttendanceReport_ListsLateEarlyLeaveAndAbsence_AndTheStatisticsAddThemUp()
        Assert.Equal(0L, New comShift().shift_arrangeByRule(1, #3/4/2024#, #3/5/2024#, 1, New Integer() {1}))
        swipe(1, 1, "2024-03-04 08:40:00", "2024-03-04 17:31:00")
        swipe(2, 1, "2024-03-04 08:20:00", "2024-03-04 17:20:00", "2024-03-05 08:20:00", "2024-03-05 17:40:00")
        Dim report As New frmShiftAttReport
        report.Show()
        report.dtpStartDate.Value = #3/4/2024#
        report.dtpEndDate.Value = #3/5/2024#
        ' The handler does nothing to the form, so any dialog raised while creating the reports is
        ' left as it is.
        ui.Dialog = Sub(f As Form)
                    End Sub
        report.cmdCreateReports.PerformClick()
        Dim r As DataView = CType(report.C1TDBMain.DataSource, DataView)
        ' Ann: 08:40 is late and 17:31 on time, and 3/5 has no swipes, so both ends are Absence.
        ' Bob: 17:20 is an early leave, and his 3/5 times are on time, so both descriptions are
        ' blank.
        Assert.Equal("Ann 2024-03-04 Late ,Ann 2024-03-05 Absence Absence,Bob 2024-03-04  Leave Early,Bob 2024-03-05  ",
                     String.Join(",", r.Cast(Of DataRowView).Select(Function(x) x("f_ConsumerName") & " " & x("f_ShiftDateShort") & " " & x("f_Desc1") & " " & x("f_Desc2"))))
        ' This form only reads the statistics that the report's create button wrote. It gives Ann
        ' 1 late of 10 minutes and 1 absence, and Bob 1 early leave.
        Dim stat As New frmShiftAttStatistic
        stat.Show()
        Dim s As DataView = CType(stat.C1TDBMain.DataSource, DataView)
        Assert.Equal("Ann 1 10 0 1,Bob 0 0 1 0",
                     String.Join(",", s.Cast(Of DataRowView).Select(Function(x) x("f_ConsumerName") & " " & x("f_LateCount") & " " & CInt(x("f_LateMinutes")) & " " & x("f_LeaveEarlyCount") & " " & CInt(x("f_AbsenceDays")))))
    End Sub

    <Fact>
    Public Sub AutoShift_FillsTheShiftDataByTheRule_AndRefusesOverlappingShifts()
        Dim f As New dfrmAutoShift
        f.Show()
        f.dtpStartDate.Value = #1/30/2024#
        f.dtpEndDate.Value = #2/2/2024#
        ' Four days, 1/30 to 2/2, with three shifts in the rule. The rule wraps, so 2/2 gets the
        ' first shift again. Rows are stored per month with one column per day, and the expected
        ' values show list index i giving shift ID i here.
        For Each shift As Integer In {1, 0, 2}
            f.lstOptionalShifts.SelectedIndex = shift
            f.btnAddOne.PerformClick()
        Next
        f.btnOK.PerformClick()
        Assert.Equal("2024-01 1 0,2024-02 2 1", rows("t_d_ShiftData", "f_DateYM || ' ' || CASE f_DateYM WHEN '2024-01' THEN f_ShiftID_30 || ' ' || f_ShiftID_31 ELSE f_ShiftID_01 || ' ' || f_ShiftID_02 END"))
        ' Long (20:00-09:00) runs into the next day's Day shift (08:30).
        f.btnDeleteAll.PerformClick()
        For Each shift As Integer In {3, 1}
            f.lstOptionalShifts.SelectedIndex = shift
            f.btnAddOne.PerformClick()
        Next
        ' The end date is set before the start date so that the start never passes the end in
        ' between, since the old range ended on 2/2.
        f.dtpEndDate.Value = #3/2/2024#
        f.dtpStartDate.Value = #3/1/2024#
        f.btnOK.PerformClick()
        ' Long ends at 09:00, after the next day's Day shift starts at 08:30, so nothing is
        ' written for March.
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM t_d_ShiftData WHERE f_DateYM = '2024-03'"))
        Assert.Equal(2, ui.Seen.Count)
    End Sub

    <Fact>
    Public Sub DutyTimes_OfFourSwipes_AreRefused_WhenTheSecondStartsBeforeTheFirstEnds()
        Dim f As New dfrmWorkShedule
        f.Show()
        f.optReadCardFourTimes.Checked = True
        ' With four swipes, the second on-duty time an hour before the first off-duty time
        ' overlaps it. The save is refused, so both t_a_Attendence settings keep their values.
        f.dtpOnduty2.Value = f.dtpOffduty1.Value.AddHours(-1)
        f.btnOK.PerformClick()
        Assert.Equal("2 2004-07-18 13:30:00", Sql("SELECT (SELECT f_Value FROM t_a_Attendence WHERE f_No = 14) || ' ' || f_Value FROM t_a_Attendence WHERE f_No = 12"))
        f.Close()
    End Sub

    <Fact>
    Public Sub MealReport_CountsOneMealAPeriod_AtTheMealReaders_AtThePeriodsPrices()
        Dim setup As New dfrmMealSetup
        setup.Show()
        setup.nudPrice1.Value = 5
        setup.nudPrice2.Value = 8
        ' Index 0 must be the Gate (reader 1): Ann's swipes there count, while Bob at reader 2 is
        ' not listed.
        setup.lstOptionalReaders.SelectedIndex = 0
        setup.btnAddReader.PerformClick()
        setup.btnOK.PerformClick()
        ' Breakfast twice, lunch, and the night meal after midnight; Bob at another door.
        swipe(1, 1, "2024-03-04 07:00:00", "2024-03-04 07:05:00", "2024-03-04 12:00:00", "2024-03-05 01:00:00")
        swipe(2, 2, "2024-03-04 12:00:00")
        Dim report As New frmMealReport
        report.Show()
        report.dtpStartDate.Value = #3/4/2024#
        report.dtpEndDate.Value = #3/5/2024#
        report.cmdQuery.PerformClick()
        Dim r As DataView = CType(report.C1TDBMain.DataSource, DataView)
        ' Breakfast is counted once although Ann swiped twice. The 01:00 swipe on 3/5 counts as
        ' meal 4. The amount 13 is 5 + 8, so the night meal adds nothing.
        Assert.Equal("Ann 1 1 0 1 3 13",
                     String.Join(",", r.Cast(Of DataRowView).Select(Function(x) String.Join(" ", {"f_ConsumerName", "f_Meal1", "f_Meal2", "f_Meal3", "f_Meal4", "f_TotalCount"}.Select(Function(c) x(c))) & " " & CInt(x("f_TotalAmount")))))
    End Sub

    <Fact>
    Public Sub Meeting_IsCreated_ASwipeAtItsReaderSignsAParticipantIn_AndTheStatisticsShowWhoCame()
        Sql("INSERT INTO t_d_MeetingAdr (f_MeetingAdr, f_ReaderID) VALUES ('Hall', 1)")
        Dim setup As New dfrmMeetingSet
        setup.Show()
        setup.txtf_MeetingNO.Text = "M1"
        setup.txtf_MeetingName.Text = "Plan"
        setup.dtpSignStartTime.Value = Now.AddHours(-1)
        setup.dtpSignEndTime.Value = Now.AddHours(1)
        setup.btnAddAllConsumers.PerformClick()
        setup.btnOK.PerformClick()
        Dim sign As New dfrmMeetingSign With {.curMeetingNo = "M1"}
        sign.Show()
        ' Swipes are stamped with Now so they fall inside the sign window. Bob uses reader 2,
        ' which is not the hall's reader, so only Ann can sign in.
        swipe(2, 2, Format(Now, "yyyy-MM-dd HH:mm:ss"))
        swipe(1, 1, Format(Now, "yyyy-MM-dd HH:mm:ss"))
        ' ui.Until waits for the sign-in to be recorded rather than checking at once.
        Assert.True(ui.Until(Function() CLng(Sql("SELECT COUNT(*) FROM t_d_MeetingConsumer WHERE f_SignRealTime IS NOT NULL")) > 0))
        sign.Close()
        Dim stat As New dfrmMeetingStatDetail With {.curMeetingNo = "M1"}
        stat.Show()
        Assert.Equal("Participants: 2   Signed: 1   Leave: 0   Not signed: 1", stat.lblCount.Text)
        Assert.Equal("Ann Card,Bob Not signed", String.Join(",", CType(stat.C1TDBMain.DataSource, DataView).Cast(Of DataRowView).Select(Function(x) x("f_ConsumerName") & " " & x("f_SignState"))))
    End Sub

    <Fact>
    Public Sub ShiftData_AGroupNamedWithAnApostrophe_ListsItsPeopleOnly()
        Sql("INSERT INTO t_b_Group (f_GroupID, f_GroupName) VALUES (2, 'O''Neill')")
        Sql("UPDATE t_b_Consumer SET f_GroupID = 2 WHERE f_ConsumerID = 2")
        Dim f As New frmShiftData
        f.Show()
        ' The people list fills only after some delay, so the test waits until it holds three
        ' items. The first item is not a person, as Skip(1) below shows, followed by Ann and Bob.
        Assert.True(ui.Until(Function() f.cbof_ConsumerName.Items.Count = 3 AndAlso f.cmdQuery.Enabled), "shift data did not list the people")
        f.cbof_Group.SelectedIndex = f.cbof_Group.Items.IndexOf("O'Neill")
        ' The group name contains an apostrophe, and the filter must still work: only Bob, moved
        ' into that group, remains.
        Assert.Equal("102- Bob", String.Join(",", f.cbof_ConsumerName.Items.Cast(Of Object).Skip(1)))
    End Sub
End Class
