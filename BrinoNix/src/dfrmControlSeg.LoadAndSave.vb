Imports System.Data.OleDb

' Load and save of one time profile (t_b_ControlSeg) for frmControlSegs: operateMode "New" adds a
' profile under a free number (2 to 255; 1 is the built-in free time), otherwise curControlSegID
' is edited.
Partial Public Class dfrmControlSeg

    Public operateMode As String = ""
    ''' <summary>
    ''' In Edit mode, this is both the profile loaded and the key in the UPDATE's WHERE. In New mode
    ''' it stays 0.
    ''' </summary>
    Public curControlSegID As Integer = 0

    Private Sub dfrmControlSeg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            ' Every existing profile ID in ascending order. It feeds both the free-number list and
            ' the link list.
            Dim usedIDs As New ArrayList
            cn.Open()
            Dim cmd As New OleDbCommand("SELECT [f_ControlSegID] FROM [t_b_ControlSeg] ORDER BY [f_ControlSegID] ASC", cn)
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            While dr.Read
                usedIDs.Add(CInt(dr(0)))
            End While
            dr.Close()

            cbof_ControlSegID.Items.Clear()
            cbof_ControlSegIDLinked.Items.Clear()
            ' The first linked entry (0) means no next profile.
            cbof_ControlSegIDLinked.Items.Add("0")
            For Each id As Integer In usedIDs
                ' A profile cannot link to itself. In New mode curControlSegID is 0, so every
                ' existing ID is offered.
                If id <> curControlSegID Then cbof_ControlSegIDLinked.Items.Add(CStr(id))
            Next
            cbof_ControlSegIDLinked.SelectedIndex = 0

            If operateMode = "New" Then
                For id As Integer = 2 To 255
                    ' ArrayList.IndexOf compares by Equals, so boxed Integers match. For example,
                    ' with 1, 2 and 5 in use, the list offers 3, 4 and 6 to 255.
                    If usedIDs.IndexOf(id) < 0 Then cbof_ControlSegID.Items.Add(CStr(id))
                Next
                ' When all 254 numbers are taken the list stays empty, and cmdOK returns without
                ' saving.
                If cbof_ControlSegID.Items.Count > 0 Then cbof_ControlSegID.SelectedIndex = 0
                dateBeginHMS1.Value = New Date(1899, 12, 30)
                ' The first segment defaults to the whole day, 00:00 to 23:59. Segments two and
                ' three default to 00:00 to 00:00. dtpBegin keeps its designer value.
                dateEndHMS1.Value = New Date(1899, 12, 30, 23, 59, 0)
                dateBeginHMS2.Value = New Date(1899, 12, 30)
                dateEndHMS2.Value = New Date(1899, 12, 30)
                dateBeginHMS3.Value = New Date(1899, 12, 30)
                dateEndHMS3.Value = New Date(1899, 12, 30)
                dtpEnd.Value = DateAdd(DateInterval.Year, 10, Today)
            Else
                cbof_ControlSegID.Items.Add(CStr(curControlSegID))
                cbof_ControlSegID.SelectedIndex = 0
                ' The number is locked when editing because it is the key the UPDATE uses.
                cbof_ControlSegID.Enabled = False
                cmd = New OleDbCommand("SELECT * FROM [t_b_ControlSeg] WHERE [f_ControlSegID] = ?", cn)
                cmd.Parameters.AddWithValue("@ControlSegID", curControlSegID)
                dr = cmd.ExecuteReader
                If dr.Read Then
                    txtf_ControlSegName.Text = wgTools.SetObjToStr(dr("f_ControlSegName"))
                    ' Only the text "1" counts as checked.
                    chkMonday.Checked = (wgTools.SetObjToStr(dr("f_Monday")) = "1")
                    chkTuesday.Checked = (wgTools.SetObjToStr(dr("f_Tuesday")) = "1")
                    chkWednesday.Checked = (wgTools.SetObjToStr(dr("f_Wednesday")) = "1")
                    chkThursday.Checked = (wgTools.SetObjToStr(dr("f_Thursday")) = "1")
                    chkFriday.Checked = (wgTools.SetObjToStr(dr("f_Friday")) = "1")
                    chkSaturday.Checked = (wgTools.SetObjToStr(dr("f_Saturday")) = "1")
                    chkSunday.Checked = (wgTools.SetObjToStr(dr("f_Sunday")) = "1")
                    dateBeginHMS1.Value = _timeOf(dr("f_BeginHMS1"))
                    dateEndHMS1.Value = _timeOf(dr("f_EndHMS1"))
                    dateBeginHMS2.Value = _timeOf(dr("f_BeginHMS2"))
                    dateEndHMS2.Value = _timeOf(dr("f_EndHMS2"))
                    dateBeginHMS3.Value = _timeOf(dr("f_BeginHMS3"))
                    dateEndHMS3.Value = _timeOf(dr("f_EndHMS3"))
                    If Not IsDBNull(dr("f_BeginYMD")) Then dtpBegin.Value = dr("f_BeginYMD")
                    If Not IsDBNull(dr("f_EndYMD")) Then dtpEnd.Value = dr("f_EndYMD")
                    Dim idx As Integer = cbof_ControlSegIDLinked.Items.IndexOf(wgTools.SetObjToStr(dr("f_ControlSegIDLinked")))
                    ' A link whose target is not in the list, for example a deleted profile,
                    ' leaves entry 0 selected. Saving then stores 0 and drops the link.
                    If idx >= 0 Then cbof_ControlSegIDLinked.SelectedIndex = idx
                End If
                dr.Close()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cn.Close()
        End Try
        replaceStr4Control(Me, True)
    End Sub

    ' Times are kept on the day Jet gives to a time without a date.
    Private Function _timeOf(ByVal val As Object) As Date
        If val Is Nothing OrElse IsDBNull(val) Then Return New Date(1899, 12, 30)
        ' Keeps only the time of day, so any value at 08:30 becomes 1899-12-30 08:30.
        Return New Date(1899, 12, 30).Add(CDate(val).TimeOfDay)
    End Function

    Private Function _hms(ByVal val As Object) As Date
        ' Anything null or not a date is saved as midnight.
        If val Is Nothing OrElse IsDBNull(val) OrElse Not IsDate(val) Then Return New Date(1899, 12, 30)
        Return _timeOf(CDate(val))
    End Function

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Covers New mode when no free number was left.
        If cbof_ControlSegID.SelectedIndex < 0 Then Exit Sub
        Dim segID As Integer = CInt(cbof_ControlSegID.Text)
        Dim strSql As String
        If operateMode = "New" Then
            strSql = "INSERT INTO [t_b_ControlSeg] ([f_ControlSegName], [f_Monday], [f_Tuesday], [f_Wednesday], [f_Thursday], [f_Friday], [f_Saturday], [f_Sunday], " & _
                "[f_BeginHMS1], [f_EndHMS1], [f_BeginHMS2], [f_EndHMS2], [f_BeginHMS3], [f_EndHMS3], [f_BeginYMD], [f_EndYMD], [f_ControlSegIDLinked], [f_ControlSegID]) " & _
                "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Else
            strSql = "UPDATE [t_b_ControlSeg] SET [f_ControlSegName] = ?, [f_Monday] = ?, [f_Tuesday] = ?, [f_Wednesday] = ?, [f_Thursday] = ?, [f_Friday] = ?, [f_Saturday] = ?, [f_Sunday] = ?, " & _
                "[f_BeginHMS1] = ?, [f_EndHMS1] = ?, [f_BeginHMS2] = ?, [f_EndHMS2] = ?, [f_BeginHMS3] = ?, [f_EndHMS3] = ?, [f_BeginYMD] = ?, [f_EndYMD] = ?, [f_ControlSegIDLinked] = ? " & _
                "WHERE [f_ControlSegID] = ?"
        End If
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            ' Parameters follow placeholder order. f_ControlSegID comes last, which matches the
            ' INSERT's last column and the UPDATE's WHERE.
            Dim cmd As New OleDbCommand(strSql, cn)
            With cmd.Parameters
                .AddWithValue("@ControlSegName", txtf_ControlSegName.Text.Trim)
                .AddWithValue("@Monday", IIf(chkMonday.Checked, 1, 0))
                .AddWithValue("@Tuesday", IIf(chkTuesday.Checked, 1, 0))
                .AddWithValue("@Wednesday", IIf(chkWednesday.Checked, 1, 0))
                .AddWithValue("@Thursday", IIf(chkThursday.Checked, 1, 0))
                .AddWithValue("@Friday", IIf(chkFriday.Checked, 1, 0))
                .AddWithValue("@Saturday", IIf(chkSaturday.Checked, 1, 0))
                .AddWithValue("@Sunday", IIf(chkSunday.Checked, 1, 0))
                .AddWithValue("@BeginHMS1", _hms(dateBeginHMS1.Value))
                .AddWithValue("@EndHMS1", _hms(dateEndHMS1.Value))
                .AddWithValue("@BeginHMS2", _hms(dateBeginHMS2.Value))
                .AddWithValue("@EndHMS2", _hms(dateEndHMS2.Value))
                .AddWithValue("@BeginHMS3", _hms(dateBeginHMS3.Value))
                .AddWithValue("@EndHMS3", _hms(dateEndHMS3.Value))
                .AddWithValue("@BeginYMD", dtpBegin.Value.Date)
                .AddWithValue("@EndYMD", dtpEnd.Value.Date)
                ' Val reads the linked text, so the "0" entry stores 0, meaning no next profile.
                .AddWithValue("@ControlSegIDLinked", CInt(Val(cbof_ControlSegIDLinked.Text)))
                .AddWithValue("@ControlSegID", segID)
            End With
            cn.Open()
            cmd.ExecuteNonQuery()
            wgLog(Me.Text & ": " & operateMode & " " & segID & " " & txtf_ControlSegName.Text.Trim, EventLogEntryType.Information, Nothing)
            ' Every successful save marks data for upload, because the profile may already be in
            ' use on controllers.
            enableNeedUpload()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            ' On failure the dialog stays open with its inputs, so the user can correct them and
            ' retry.
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
