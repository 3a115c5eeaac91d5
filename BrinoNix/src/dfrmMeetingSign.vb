Imports System.Data.OleDb

''' <summary>
''' The real-time sign-in of a meeting (curMeetingNo). Every second it reads the swipes that the
''' program has stored in t_d_CardRecord since the last look, at the meeting's readers
''' (t_d_Reader4Meeting, else the readers of its place in t_d_MeetingAdr) within the sign-in
''' period, and signs in each participant not yet signed (f_SignWay 0 = by card, with the time
''' and the record). Manual sign-in and leave go through dfrmManualSign.
''' </summary>
Public Class dfrmMeetingSign

    ''' <summary>
    ''' Must be set before the form is shown, because Load closes the form at once when it is still
    ''' empty.
    ''' </summary>
    Public curMeetingNo As String = ""
    Private resStr As System.Resources.ResourceManager
    Private meetingAdr As String = ""
    ''' <summary>
    ''' These hold the sign-in window, and both ends count as inside it: with signStart 08:30 and
    ''' signEnd 09:00, a swipe at exactly 09:00:00 signs in but one at 09:00:01 is skipped.
    ''' </summary>
    Private signStart, signEnd As Date
    ''' <summary>
    ''' Holds the highest f_CardRecordID already examined, so each pass reads only newer records. It
    ''' starts at 0, so the first pass reads every stored record at the meeting's readers.
    ''' </summary>
    Private lastRecordID As Long = 0
    ''' <summary>
    ''' Replaced on every refresh; the grid is bound to a new DataView over it.
    ''' </summary>
    Private dt As DataTable

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The resource set name is built from the form name, e.g. "BrinoNix.dfrmMeetingSignStr".
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmMeetingSign_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If curMeetingNo = "" Then
                Me.Close()
                Exit Sub
            End If
            ' A null sign-in time makes CDate throw, so the catch logs it and the timer is never
            ' started. If no meeting row is found, signEnd keeps its default of year 1, and every
            ' real swipe falls after it and is skipped.
            Dim cmd As New OleDbCommand("SELECT * FROM t_d_Meeting WHERE f_MeetingNO = ?", New OleDbConnection(g_cnStrAcc))
            cmd.Parameters.AddWithValue("@f_MeetingNO", curMeetingNo)
            cmd.Connection.Open()
            Dim rdr As OleDbDataReader = cmd.ExecuteReader()
            If rdr.Read() Then
                meetingAdr = SetObjToStr(rdr("f_MeetingAdr"))
                signStart = CDate(rdr("f_SignStartTime"))
                signEnd = CDate(rdr("f_SignEndTime"))
                lblMeetingName.Text = SetObjToStr(rdr("f_MeetingName"))
                lblMeetingInfo.Text = String.Format(resStr.GetString("strMeetingInfo"), Format(rdr("f_MeetingDateTime"), "yyyy-MM-dd HH:mm"), meetingAdr, _
                    Format(signStart, "yyyy-MM-dd HH:mm"), Format(signEnd, "yyyy-MM-dd HH:mm"))
            End If
            rdr.Close()
            cmd.Connection.Close()
            ' The grid is filled before the timer starts, so the first tick only has to add new
            ' sign-ins.
            _dataRefresh()
            Timer1.Enabled = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        replaceStr4Control(Me, True)
    End Sub

    Private Sub _dataRefresh()
        Dim pos As Integer = 0
        ' Keeps the selected row across the rebind. It is restored only when that index still
        ' exists in the new list, and row 0 needs no restore.
        If C1TDBMain.DataSource IsNot Nothing Then pos = C1TDBMain.Row
        dt = dfrmMeetingStatDetail.meetingConsumers(curMeetingNo)
        C1TDBMain.DataSource = New DataView(dt)
        dfrmMeetingStatDetail.styleGrid(C1TDBMain)
        lblCount.Text = dfrmMeetingStatDetail.countText(dt)
        If pos > 0 AndAlso pos < dt.Rows.Count Then C1TDBMain.Row = pos
    End Sub

    ''' <summary>Signs in the participants whose swipes came in since the last look; True when someone was signed in.</summary>
    Private Function signNewRecords() As Boolean
        Dim bSigned As Boolean = False
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            ' A reader assigned to the meeting and one belonging to its place both qualify. A
            ' reader in both lists still yields each record once, because IN only filters the
            ' rows.
            Dim cmd As New OleDbCommand("SELECT f_CardRecordID, f_ConsumerID, f_ReadDate FROM t_d_CardRecord WHERE f_CardRecordID > ? " & _
                " AND (f_ReaderID IN (SELECT f_ReaderID FROM t_d_Reader4Meeting WHERE f_MeetingNO = ?) OR f_ReaderID IN (SELECT f_ReaderID FROM t_d_MeetingAdr WHERE f_MeetingAdr = ?)) " & _
                " ORDER BY f_CardRecordID", cn)
            cmd.Parameters.AddWithValue("@f_CardRecordID", lastRecordID)
            cmd.Parameters.AddWithValue("@f_MeetingNO", curMeetingNo)
            cmd.Parameters.AddWithValue("@f_MeetingAdr", meetingAdr)
            Dim ds As New DataSet
            Call New OleDbDataAdapter(cmd).Fill(ds, "t_d_CardRecord")
            For Each r As DataRow In ds.Tables("t_d_CardRecord").Rows
                ' The mark advances before the window check, so swipes outside the window are not
                ' read again on the next tick.
                lastRecordID = Math.Max(lastRecordID, CLng(r("f_CardRecordID")))
                Dim readDate As Date = CDate(r("f_ReadDate"))
                If readDate < signStart OrElse readDate > signEnd Then Continue For
                ' The IS NULL condition lets only participants not yet signed be updated. A later
                ' swipe, or an earlier manual sign or leave, keeps the first time, and
                ' ExecuteNonQuery then returns 0.
                Dim upd As New OleDbCommand("UPDATE t_d_MeetingConsumer SET f_SignWay = 0, f_SignRealTime = ?, f_CardRecordID = ? WHERE f_MeetingNO = ? AND f_ConsumerID = ? AND f_SignRealTime IS NULL", cn)
                upd.Parameters.AddWithValue("@f_SignRealTime", readDate)
                upd.Parameters.AddWithValue("@f_CardRecordID", CInt(r("f_CardRecordID")))
                upd.Parameters.AddWithValue("@f_MeetingNO", curMeetingNo)
                ' A null or empty consumer ID becomes CInt("0") = 0 instead of throwing.
                upd.Parameters.AddWithValue("@f_ConsumerID", CInt("0" & SetObjToStr(r("f_ConsumerID"))))
                If upd.ExecuteNonQuery() > 0 Then
                    bSigned = True
                    Dim who As New OleDbCommand("SELECT f_ConsumerNO, f_ConsumerName FROM t_b_Consumer WHERE f_ConsumerID = ?", cn)
                    who.Parameters.AddWithValue("@f_ConsumerID", CInt(r("f_ConsumerID")))
                    Dim rdr As OleDbDataReader = who.ExecuteReader()
                    ' Only the latest sign-in is shown. When several arrive in one pass, the one
                    ' with the highest record ID wins, because rows are read in ID order.
                    If rdr.Read() Then lblLastSign.Text = resStr.GetString("strSigned") & SetObjToStr(rdr(0)) & "- " & SetObjToStr(rdr(1)) & "  " & Format(readDate, "HH:mm:ss")
                    rdr.Close()
                End If
            Next
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' Closes the connection even when a query in the loop fails.
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        Return bSigned
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped during the pass so ticks cannot overlap when the database work
        ' takes longer than the interval.
        Timer1.Enabled = False
        ' The grid is reloaded only when someone was actually signed in, so the selection does not
        ' jump on idle ticks.
        If signNewRecords() Then _dataRefresh()
        Timer1.Enabled = True
    End Sub

    Private Sub manualSign(ByVal mode As String)
        ' Automatic sign-in pauses while the manual dialog is open. The grid is reloaded
        ' afterwards whatever the dialog returned.
        Timer1.Enabled = False
        Try
            Dim dfrm As New dfrmManualSign
            dfrm.curMeetingNo = curMeetingNo
            dfrm.curMode = mode
            dfrm.TopMost = Me.TopMost
            dfrm.ShowDialog(Me)
            _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Timer1.Enabled = True
    End Sub

    Private Sub btnManualSign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManualSign.Click
        manualSign("ManualSign")
    End Sub

    Private Sub btnLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeave.Click
        manualSign("Leave")
    End Sub

    Private Sub btnStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStat.Click
        Dim dfrm As New dfrmMeetingStatDetail
        dfrm.curMeetingNo = curMeetingNo
        dfrm.TopMost = Me.TopMost
        dfrm.ShowDialog(Me)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub dfrmMeetingSign_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops polling so no tick runs against a form that is closing.
        Timer1.Enabled = False
    End Sub
End Class
