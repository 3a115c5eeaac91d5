Imports System.Data.OleDb

''' <summary>
''' Adds a meeting (curMeetingNo empty) or edits one (t_d_Meeting): number, name, place (a venue
''' of t_d_MeetingAdr, whose readers become the meeting's sign-in readers in t_d_Reader4Meeting),
''' time, sign-in period, content, notes, and the participants with their identity and seat
''' (t_d_MeetingConsumer; a participant who stays keeps his sign-in).
''' </summary>
Public Class dfrmMeetingSet

    ''' <summary>
    ''' The caller sets this before showing the form. Empty means a new meeting, and any other value
    ''' is the number of the meeting to load and edit.
    ''' </summary>
    Public curMeetingNo As String = ""
    Private resStr As System.Resources.ResourceManager
    Private ds As New DataSet("dsMeeting")
    ''' <summary>
    ''' One row per person. f_MeetingIdentity set to -1 marks a non-participant. Both views below
    ''' filter this one table, so moving a person between lists only changes that column and copies
    ''' no rows.
    ''' </summary>
    Private dtConsumers As DataTable
    Private dvOptionConsumers As DataView
    Private dvSelectedConsumers As DataView

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmMeetingSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            ' Fills identities 0 to 5 in order, so a combo index equals the identity value stored
            ' in f_MeetingIdentity.
            For id As Integer = 0 To 5
                cboMeetingIdentity.Items.Add(getStrMeetingIdentity(id))
            Next
            cboMeetingIdentity.SelectedIndex = 0
            ' The default meeting time is the next whole hour today. At 14:20 this gives 15:00,
            ' with sign-in from 14:30 to 15:30.
            Dim meetingTime As Date = Today.AddHours(Now.Hour + 1)
            dtpMeetingDateTime.Value = meetingTime
            dtpSignStartTime.Value = meetingTime.AddMinutes(-30)
            dtpSignEndTime.Value = meetingTime.AddMinutes(30)

            cn.Open()
            Dim rdr As OleDbDataReader = New OleDbCommand("SELECT DISTINCT f_MeetingAdr FROM t_d_MeetingAdr ORDER BY f_MeetingAdr", cn).ExecuteReader()
            While rdr.Read()
                cbof_MeetingAdr.Items.Add(SetObjToStr(rdr(0)))
            End While
            rdr.Close()

            ' The computed columns start every person as a non-participant (-1) with an empty seat
            ' and display text. f_UserFullName joins the number and name, so number 1001 gives
            ' "1001- " followed by the name.
            Dim da As New OleDbDataAdapter(New OleDbCommand("SELECT f_ConsumerID, f_ConsumerNO, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName], -1 as f_MeetingIdentity, '' as f_Seat, '' as f_Display FROM v_b_ConsumerIDCard WHERE f_ConsumerName IS NOT NULL", cn))
            da.Fill(ds, "Consumers")
            dtConsumers = ds.Tables("Consumers")
            ' The filters split dtConsumers by f_MeetingIdentity. The selected view sorts by
            ' identity and then by number, so setParticipant moves a row between lists just by
            ' changing that column.
            dvOptionConsumers = New DataView(dtConsumers, "f_MeetingIdentity < 0", "f_ConsumerNO ASC", DataViewRowState.CurrentRows)
            dvSelectedConsumers = New DataView(dtConsumers, "f_MeetingIdentity >= 0", "f_MeetingIdentity ASC, f_ConsumerNO ASC", DataViewRowState.CurrentRows)

            If curMeetingNo <> "" Then
                Dim cmd As New OleDbCommand("SELECT * FROM t_d_Meeting WHERE f_MeetingNO = ?", cn)
                cmd.Parameters.AddWithValue("@f_MeetingNO", curMeetingNo)
                rdr = cmd.ExecuteReader()
                If rdr.Read() Then
                    txtf_MeetingNO.Text = curMeetingNo
                    txtf_MeetingName.Text = SetObjToStr(rdr("f_MeetingName"))
                    Dim adr As String = SetObjToStr(rdr("f_MeetingAdr"))
                    ' A stored venue that t_d_MeetingAdr no longer lists is added so it can still
                    ' be shown. An empty venue gives IndexOf -1, which leaves nothing selected.
                    If adr <> "" AndAlso cbof_MeetingAdr.Items.IndexOf(adr) < 0 Then cbof_MeetingAdr.Items.Add(adr)
                    cbof_MeetingAdr.SelectedIndex = cbof_MeetingAdr.Items.IndexOf(adr)
                    dtpMeetingDateTime.Value = CDate(rdr("f_MeetingDateTime"))
                    dtpSignStartTime.Value = CDate(rdr("f_SignStartTime"))
                    dtpSignEndTime.Value = CDate(rdr("f_SignEndTime"))
                    txtf_Content.Text = SetObjToStr(rdr("f_Content"))
                    txtf_Notes.Text = SetObjToStr(rdr("f_Notes"))
                End If
                rdr.Close()
                ' In edit mode the number is locked, so btnOK's WHERE clauses use the number the
                ' meeting was loaded with.
                txtf_MeetingNO.ReadOnly = True
                cmd = New OleDbCommand("SELECT f_ConsumerID, f_MeetingIdentity, f_Seat FROM t_d_MeetingConsumer WHERE f_MeetingNO = ?", cn)
                cmd.Parameters.AddWithValue("@f_MeetingNO", curMeetingNo)
                rdr = cmd.ExecuteReader()
                While rdr.Read()
                    ' A stored participant with no matching row in dtConsumers is not shown. btnOK
                    ' never touches that participant's row either, because its loop covers only
                    ' dtConsumers.
                    For Each r As DataRow In dtConsumers.Select("f_ConsumerID = " & CLng(rdr("f_ConsumerID")))
                        setParticipant(r, CInt(rdr("f_MeetingIdentity")), SetObjToStr(rdr("f_Seat")))
                    Next
                End While
                rdr.Close()
            ElseIf cbof_MeetingAdr.Items.Count > 0 Then
                cbof_MeetingAdr.SelectedIndex = 0
            End If
            ' Binding happens after the stored participants are marked, so both lists open already
            ' split and sorted.
            lstOptionalConsumers.DisplayMember = "f_UserFullName"
            lstOptionalConsumers.DataSource = dvOptionConsumers
            lstSelectedConsumers.DisplayMember = "f_Display"
            lstSelectedConsumers.DataSource = dvSelectedConsumers
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        replaceStr4Control(Me, True)
    End Sub

    ''' <summary>Makes the person a participant (identity 0 or more) or takes him off (-1).</summary>
    Private Sub setParticipant(ByVal r As DataRow, ByVal identity As Integer, ByVal seat As String)
        r("f_MeetingIdentity") = identity
        r("f_Seat") = seat
        ' The display text is "[identity] number- name", followed by "--seat" when a seat is
        ' given. For example: "[identity text] 1001- name--A12".
        r("f_Display") = "[" & getStrMeetingIdentity(identity) & "] " & r("f_UserFullName") & IIf(seat = "", "", "--" & seat)
    End Sub

    Private Sub btnAddConsumer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddConsumer.Click, lstOptionalConsumers.DoubleClick
        If lstOptionalConsumers.SelectedIndex < 0 Then Exit Sub
        ' SelectedIndex can index the view directly because the list is bound to this same view,
        ' in the same order.
        setParticipant(dvOptionConsumers(lstOptionalConsumers.SelectedIndex).Row, cboMeetingIdentity.SelectedIndex, txtSeat.Text.Trim)
    End Sub

    Private Sub btnAddAllConsumers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAllConsumers.Click
        ' Row 0 is taken each time because setParticipant makes it a participant, which drops it
        ' from the optional view. The loop ends when the view is empty. Everyone gets the chosen
        ' identity and no seat.
        While dvOptionConsumers.Count > 0
            setParticipant(dvOptionConsumers(0).Row, cboMeetingIdentity.SelectedIndex, "")
        End While
    End Sub

    Private Sub btnDeleteConsumer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteConsumer.Click, lstSelectedConsumers.DoubleClick
        If lstSelectedConsumers.SelectedIndex < 0 Then Exit Sub
        ' Identity -1 sends the person back to the optional list and clears the seat. The stored
        ' row is deleted only when OK is pressed.
        setParticipant(dvSelectedConsumers(lstSelectedConsumers.SelectedIndex).Row, -1, "")
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        txtf_MeetingNO.Text = txtf_MeetingNO.Text.Trim
        txtf_MeetingName.Text = txtf_MeetingName.Text.Trim
        If txtf_MeetingNO.Text = "" Then
            MsgBox(resStr.GetString("strMeetingNOIsNull"), MsgBoxStyle.Exclamation, MSGTITLE)
            Exit Sub
        End If
        If txtf_MeetingName.Text = "" Then
            MsgBox(resStr.GetString("strMeetingNameIsNull"), MsgBoxStyle.Exclamation, MSGTITLE)
            Exit Sub
        End If
        ' Only the order of the two sign-in times is checked, so equal times pass. The meeting
        ' time is not compared with them.
        If dtpSignEndTime.Value < dtpSignStartTime.Value Then
            MsgBox(resStr.GetString("strSignTimeInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
            Exit Sub
        End If
        Dim no As String = txtf_MeetingNO.Text
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            Dim cmd As OleDbCommand
            ' The duplicate-number check runs only for a new meeting.
            If curMeetingNo = "" Then
                cmd = New OleDbCommand("SELECT COUNT(*) FROM t_d_Meeting WHERE f_MeetingNO = ?", cn)
                cmd.Parameters.AddWithValue("@f_MeetingNO", no)
                If CInt(cmd.ExecuteScalar()) > 0 Then
                    MsgBox(resStr.GetString("strMeetingNOExisted"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If
                cmd = New OleDbCommand("INSERT INTO t_d_Meeting (f_MeetingName, f_MeetingAdr, f_MeetingDateTime, f_SignStartTime, f_SignEndTime, f_Content, f_Notes, f_MeetingNO) VALUES (?, ?, ?, ?, ?, ?, ?, ?)", cn)
            Else
                cmd = New OleDbCommand("UPDATE t_d_Meeting SET f_MeetingName = ?, f_MeetingAdr = ?, f_MeetingDateTime = ?, f_SignStartTime = ?, f_SignEndTime = ?, f_Content = ?, f_Notes = ? WHERE f_MeetingNO = ?", cn)
            End If
            ' OleDb fills the ? markers by position, so these values are added in the column order
            ' shared by the INSERT and the UPDATE, with f_MeetingNO last in both.
            cmd.Parameters.AddWithValue("@f_MeetingName", txtf_MeetingName.Text)
            cmd.Parameters.AddWithValue("@f_MeetingAdr", cbof_MeetingAdr.Text)
            cmd.Parameters.AddWithValue("@f_MeetingDateTime", dtpMeetingDateTime.Value)
            cmd.Parameters.AddWithValue("@f_SignStartTime", dtpSignStartTime.Value)
            cmd.Parameters.AddWithValue("@f_SignEndTime", dtpSignEndTime.Value)
            cmd.Parameters.AddWithValue("@f_Content", txtf_Content.Text)
            cmd.Parameters.AddWithValue("@f_Notes", txtf_Notes.Text)
            cmd.Parameters.AddWithValue("@f_MeetingNO", no)
            cmd.ExecuteNonQuery()

            ' The participants: the ones who stay keep their sign-in, the others are added or removed.
            Dim present As New ArrayList
            ' The stored participant ids are read before any change, so each person below is
            ' judged against the state before saving.
            cmd = New OleDbCommand("SELECT f_ConsumerID FROM t_d_MeetingConsumer WHERE f_MeetingNO = ?", cn)
            cmd.Parameters.AddWithValue("@f_MeetingNO", no)
            Dim rdr As OleDbDataReader = cmd.ExecuteReader()
            While rdr.Read()
                present.Add(CLng(rdr(0)))
            End While
            rdr.Close()
            ' Each person falls into one of four cases. A participant already stored is updated,
            ' which leaves the sign-in columns untouched. A new participant is inserted with
            ' f_SignWay 0 and f_CardRecordID 0. A non-participant who was stored is deleted.
            ' Anyone else is skipped.
            For Each r As DataRow In dtConsumers.Rows
                Dim id As Long = CLng(r("f_ConsumerID"))
                If CInt(r("f_MeetingIdentity")) >= 0 Then
                    If present.Contains(id) Then
                        cmd = New OleDbCommand("UPDATE t_d_MeetingConsumer SET f_MeetingIdentity = ?, f_Seat = ? WHERE f_MeetingNO = ? AND f_ConsumerID = ?", cn)
                    Else
                        cmd = New OleDbCommand("INSERT INTO t_d_MeetingConsumer (f_MeetingIdentity, f_Seat, f_MeetingNO, f_ConsumerID, f_SignWay, f_CardRecordID) VALUES (?, ?, ?, ?, 0, 0)", cn)
                    End If
                    cmd.Parameters.AddWithValue("@f_MeetingIdentity", CInt(r("f_MeetingIdentity")))
                    cmd.Parameters.AddWithValue("@f_Seat", SetObjToStr(r("f_Seat")))
                ElseIf present.Contains(id) Then
                    cmd = New OleDbCommand("DELETE FROM t_d_MeetingConsumer WHERE f_MeetingNO = ? AND f_ConsumerID = ?", cn)
                Else
                    Continue For
                End If
                ' The number and consumer id go last because they are the final two ? markers in
                ' all three statements above.
                cmd.Parameters.AddWithValue("@f_MeetingNO", no)
                cmd.Parameters.AddWithValue("@f_ConsumerID", id)
                cmd.ExecuteNonQuery()
            Next

            ' The sign-in readers are the readers of the place.
            cmd = New OleDbCommand("DELETE FROM t_d_Reader4Meeting WHERE f_MeetingNO = ?", cn)
            ' The meeting's readers are rebuilt: the old rows go first, so changing the venue
            ' leaves none of the old venue's readers.
            cmd.Parameters.AddWithValue("@f_MeetingNO", no)
            cmd.ExecuteNonQuery()
            ' Copies the venue's readers as they are at save time. Later changes to the venue
            ' reach this meeting only when it is saved again.
            cmd = New OleDbCommand("INSERT INTO t_d_Reader4Meeting (f_MeetingNO, f_ReaderID) SELECT ?, f_ReaderID FROM t_d_MeetingAdr WHERE f_MeetingAdr = ?", cn)
            cmd.Parameters.AddWithValue("@f_MeetingNO", no)
            cmd.Parameters.AddWithValue("@f_MeetingAdr", cbof_MeetingAdr.Text)
            cmd.ExecuteNonQuery()
            ' Reached only when every write has succeeded. The writes are not in a transaction, so
            ' a failure keeps the writes already done and leaves the dialog open.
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
