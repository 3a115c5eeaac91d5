Imports System.Data.OleDb

''' <summary>
''' The first-card settings of one door (t_b_Door f_FirstCard_*): in force on the weekdays ticked
''' (f_FirstCard_Weekday, Monday = bit 0 ... Sunday = bit 6), from the begin time the first swipe
''' of one of the door's first-card users (t_d_doorFirstCardUsers) sets the begin control, and the
''' end time sets the end control. The users are chosen through dfrmSelectConsumer.
''' </summary>
Public Class dfrmFirstCard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the door's f_DoorID as text. The caller sets it before the form is shown. Every query
    ''' converts it with CLng, so a non-numeric value makes the load and the save fail into their
    ''' catch blocks. It is also passed on to dfrmSelectConsumer.
    ''' </summary>
    Public DoorID As String = "0"

    Private resStr As System.Resources.ResourceManager
    Private dtUsers As DataTable                     ' f_ConsumerID, f_UserFullName
    ''' <summary>
    ''' The array index is the bit number in f_FirstCard_Weekday, so chkWeekdays(0) (Monday) is bit
    ''' 0 and chkWeekdays(6) (Sunday) is bit 6.
    ''' </summary>
    Private chkWeekdays() As CheckBox

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
        ' The array can only be built after InitializeComponent, because the CheckBoxes do not
        ' exist before that.
        chkWeekdays = New CheckBox() {chkMonday, chkTuesday, chkWednesday, chkThursday, chkFriday, chkSaturday, chkSunday}
    End Sub

    Private Sub dfrmFirstCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' The four resource strings become items 0 to 3 of both combos. The stored control values
        ' are these indexes.
        Dim controls() As String = {resStr.GetString("strControl0"), resStr.GetString("strControl1"), resStr.GetString("strControl2"), resStr.GetString("strControl3")}
        ' The items must be in place before SelectedIndex is set below, because an index outside
        ' the item list throws.
        cboBeginControl.Items.AddRange(controls)
        cboEndControl.Items.AddRange(controls)
        ' The table is created before the Try, so lstUsers can still be bound to an empty list if
        ' the database read fails.
        dtUsers = New DataTable
        dtUsers.Columns.Add("f_ConsumerID", GetType(Long))
        dtUsers.Columns.Add("f_UserFullName", GetType(String))
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            Dim cmd As New OleDbCommand("SELECT * FROM t_b_Door WHERE f_DoorID = ?", cn)
            cmd.Parameters.AddWithValue("f_DoorID", CLng(DoorID))
            Dim dr As OleDbDataReader = cmd.ExecuteReader()
            If dr.Read() Then
                chkActive.Checked = (wgTools.SetObjToStr(dr("f_FirstCard_Enabled")) = "1")
                ' A NULL weekday gives 127, which has all seven bits set, so every day is ticked.
                ' A stored 31 ticks Monday to Friday, because bits 0 to 4 are set.
                Dim weekday As Integer = IIf(IsDBNull(dr("f_FirstCard_Weekday")), 127, dr("f_FirstCard_Weekday"))
                For i = 0 To 6
                    chkWeekdays(i).Checked = ((weekday >> i) And 1) = 1
                Next
                dtpBegin.Value = _timeOf(dr("f_FirstCard_BeginHMS"))
                dtpEnd.Value = _timeOf(dr("f_FirstCard_EndHMS"))
                cboBeginControl.SelectedIndex = _controlIndex(dr("f_FirstCard_BeginControl"))
                cboEndControl.SelectedIndex = _controlIndex(dr("f_FirstCard_EndControl"))
            End If
            dr.Close()

            ' The users come back sorted by consumer number and are shown as "NO- Name".
            cmd = New OleDbCommand("SELECT t_b_Consumer.f_ConsumerID, t_b_Consumer.f_ConsumerNO, t_b_Consumer.f_ConsumerName FROM t_d_doorFirstCardUsers, t_b_Consumer WHERE t_d_doorFirstCardUsers.f_ConsumerID = t_b_Consumer.f_ConsumerID AND t_d_doorFirstCardUsers.f_DoorID = ? ORDER BY t_b_Consumer.f_ConsumerNO", cn)
            cmd.Parameters.AddWithValue("f_DoorID", CLng(DoorID))
            dr = cmd.ExecuteReader()
            While dr.Read()
                dtUsers.Rows.Add(dr("f_ConsumerID"), wgTools.SetObjToStr(dr("f_ConsumerNO")) & "- " & wgTools.SetObjToStr(dr("f_ConsumerName")))
            End While
            dr.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' The connection is closed however the Try ends. Any exception is only logged, and the
            ' form still opens with whatever was loaded.
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        lstUsers.DisplayMember = "f_UserFullName"
        lstUsers.DataSource = dtUsers
        ' Called directly because setting chkActive.Checked to the value it already has raises no
        ' CheckedChanged. Without this call the groups could stay out of step with the checkbox.
        chkActive_CheckedChanged(Nothing, Nothing)
        replaceStr4Control(Me, True)
    End Sub

    ' A stored "HH:mm:ss" as today's time of day; anything else gives midnight.
    Private Function _timeOf(ByVal hms As Object) As Date
        Dim t As TimeSpan
        ' "08:30:00" gives today at 08:30. Text that does not parse, or a span of a day or more,
        ' gives today at midnight.
        If TimeSpan.TryParse(wgTools.SetObjToStr(hms), t) AndAlso t.Days = 0 Then Return Today.Add(t)
        Return Today
    End Function

    Private Function _controlIndex(ByVal control As Object) As Integer
        Dim s As String = wgTools.SetObjToStr(control)
        ' Only 0 to 3 match a combo item. For example "2" gives 2, while "7" or non-numeric text
        ' gives 0.
        If IsNumeric(s) AndAlso CInt(s) >= 0 AndAlso CInt(s) <= 3 Then Return CInt(s)
        Return 0
    End Function

    Private Sub chkActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActive.CheckedChanged
        grpOption.Visible = chkActive.Checked
        grpUsers.Visible = chkActive.Checked
    End Sub

    ' The consumers chosen in dfrmSelectConsumer ("id,id,...,0") join the door's list.
    Private Sub btnSelectUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectUsers.Click
        Dim dlg As New dfrmSelectConsumer
        dlg.DoorID = DoorID
        If dlg.ShowDialog(Me) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            ' Each id is skipped if it is non-numeric, if it is 0 (the "0" that ends the list), or
            ' if it is already in dtUsers, so repeated picks never add duplicates. Ids with no row
            ' in t_b_Consumer are dropped as well.
            For Each id As String In dlg.strRetValue.Split(","c)
                If Not IsNumeric(id) OrElse CLng(id) = 0 OrElse dtUsers.Select("f_ConsumerID = " & CLng(id)).Length > 0 Then Continue For
                Dim cmd As New OleDbCommand("SELECT f_ConsumerNO, f_ConsumerName FROM t_b_Consumer WHERE f_ConsumerID = ?", cn)
                cmd.Parameters.AddWithValue("f_ConsumerID", CLng(id))
                Dim dr As OleDbDataReader = cmd.ExecuteReader()
                ' Only dtUsers changes here. Nothing reaches t_d_doorFirstCardUsers until OK, and
                ' rows added before an error stay in the list.
                If dr.Read() Then dtUsers.Rows.Add(CLng(id), wgTools.SetObjToStr(dr("f_ConsumerNO")) & "- " & wgTools.SetObjToStr(dr("f_ConsumerName")))
                dr.Close()
            Next
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
    End Sub

    Private Sub btnDeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteUser.Click
        ' The list is bound to dtUsers with no sort or filter, so the selected index is also the
        ' row's index in the table.
        If lstUsers.SelectedIndex >= 0 Then dtUsers.Rows.RemoveAt(lstUsers.SelectedIndex)
    End Sub

    Private Sub lstUsers_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUsers.DoubleClick
        btnDeleteUser.PerformClick()
    End Sub

    Private Sub btnDeleteAllUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAllUsers.Click
        ' Clears only the list in memory. The stored users are replaced only when OK is pressed.
        dtUsers.Rows.Clear()
    End Sub

    ' Stores the door's settings and rewrites its users (none when first card is off), marks the
    ' change for upload and returns Yes (active) or No; Cancel if the database refuses.
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            Dim weekday As Integer = 0
            For i As Integer = 0 To 6
                ' The weekday mask is rebuilt from the ticks. For example, Monday to Friday gives
                ' 1+2+4+8+16 = 31.
                If chkWeekdays(i).Checked Then weekday = weekday Or (1 << i)
            Next
            Dim cmd As New OleDbCommand("UPDATE t_b_Door SET f_FirstCard_Enabled = ?, f_FirstCard_Weekday = ?, f_FirstCard_BeginHMS = ?, f_FirstCard_BeginControl = ?, f_FirstCard_EndHMS = ?, f_FirstCard_EndControl = ? WHERE f_DoorID = ?", cn)
            cmd.Parameters.AddWithValue("f_FirstCard_Enabled", IIf(chkActive.Checked, 1, 0))
            cmd.Parameters.AddWithValue("f_FirstCard_Weekday", weekday)
            ' Seconds are always stored as 00, so a picker time of 07:45:30 is saved as
            ' "07:45:00".
            cmd.Parameters.AddWithValue("f_FirstCard_BeginHMS", Format(dtpBegin.Value, "HH:mm:00"))
            ' Math.Max turns SelectedIndex -1 (nothing chosen) into 0.
            cmd.Parameters.AddWithValue("f_FirstCard_BeginControl", Math.Max(cboBeginControl.SelectedIndex, 0))
            cmd.Parameters.AddWithValue("f_FirstCard_EndHMS", Format(dtpEnd.Value, "HH:mm:00"))
            cmd.Parameters.AddWithValue("f_FirstCard_EndControl", Math.Max(cboEndControl.SelectedIndex, 0))
            cmd.Parameters.AddWithValue("f_DoorID", CLng(DoorID))
            cmd.ExecuteNonQuery()

            ' The door's users are deleted first and then re-inserted from dtUsers. When first
            ' card is off, no rows are inserted, so the stored list ends up empty even though the
            ' form still shows users.
            cmd = New OleDbCommand("DELETE FROM t_d_doorFirstCardUsers WHERE f_DoorID = ?", cn)
            cmd.Parameters.AddWithValue("f_DoorID", CLng(DoorID))
            cmd.ExecuteNonQuery()
            If chkActive.Checked Then
                ' Each command commits on its own. An error part way leaves the earlier writes in
                ' place, and the catch block returns Cancel.
                For Each r As DataRow In dtUsers.Rows
                    cmd = New OleDbCommand("INSERT INTO t_d_doorFirstCardUsers (f_DoorID, f_ConsumerID) VALUES (?, ?)", cn)
                    cmd.Parameters.AddWithValue("f_DoorID", CLng(DoorID))
                    cmd.Parameters.AddWithValue("f_ConsumerID", r("f_ConsumerID"))
                    cmd.ExecuteNonQuery()
                Next
            End If
            enableNeedUpload()
            Me.DialogResult = IIf(chkActive.Checked, Windows.Forms.DialogResult.Yes, Windows.Forms.DialogResult.No)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        ' Runs on both the success path and the error path, after the connection has been closed.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Any additions or deletions made to the list are discarded, because only btnOK_Click
        ' writes them.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
