Imports System.Data.OleDb
Imports System.Resources

''' <summary>
''' Adds, edits or shows one person and the active card (frmConsumers' New, Edit and Properties).
''' operateMode "New" adds, "Edit" saves consumerID, any other value only shows consumerID.
''' </summary>
Public Class dfrmConsumer
    Inherits System.Windows.Forms.Form

    Public operateMode As String = ""
    Public consumerID As Long = 0

    Private resStr As ResourceManager
    ''' <summary>
    ''' Holds the group IDs as strings, index-aligned with cbof_Group.Items. Entry 0 is "" for the
    ''' empty first item, so a combo index maps directly to an ID here.
    ''' </summary>
    Private arrGroupID As New ArrayList
    ''' <summary>
    ''' The active card read when the dialog opens ("" for New and for a person without one). btnOK
    ''' compares the entered card with it to decide whether card rows are replaced, the upload flag
    ''' is set and the photo is moved.
    ''' </summary>
    Private oldCardNO As String = ""
    ''' <summary>
    ''' Path picked in the photo dialog, or "" when no new photo was chosen; _savePhoto copies it
    ''' under the card number.
    ''' </summary>
    Private newPhotoFile As String = ""

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmConsumer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Groups are loaded before _loadConsumer runs, because that method finds the person's
            ' department by looking its ID up in arrGroupID.
            _loadGroups()
            dtpBegin.Value = Today
            ' These defaults stay for New. For other modes they stay only where the stored begin
            ' or end date is null.
            dtpEnd.Value = DateAdd(DateInterval.Year, 10, Today)
            ' The same switches that hide these columns in the person list hide them here.
            chkAttendEnabled.Visible = gbDisplayAttendance
            chkDoorEnabled.Visible = gbDisplayAccessControl
            Label6.Visible = gbDisplayDeactiveDate
            Label7.Visible = gbDisplayDeactiveDate
            dtpBegin.Visible = gbDisplayDeactiveDate
            dtpEnd.Visible = gbDisplayDeactiveDate

            If operateMode = "New" Then
                Dim cn As New OleDbConnection(g_cnStrAcc)
                Try
                    cn.Open()
                    Dim cmd As New OleDbCommand("SELECT MAX(f_ConsumerNO) FROM t_b_Consumer", cn)
                    ' Prefixing "0" keeps CLng working when the scalar comes back as empty text.
                    ' For example, a maximum of 41 gives "041", so the box shows 42; empty text
                    ' gives "0", so it shows 1.
                    txtf_ConsumerNO.Text = CStr(CLng("0" & wgTools.SetObjToStr(cmd.ExecuteScalar())) + 1)
                Finally
                    cn.Close()
                End Try
            Else
                _loadConsumer()
                If operateMode <> "Edit" Then
                    ' Properties: everything is shown read-only.
                    For Each ctl As Control In Me.Controls
                        If TypeOf ctl Is TextBox Then CType(ctl, TextBox).ReadOnly = True
                        If TypeOf ctl Is ComboBox OrElse TypeOf ctl Is CheckBox OrElse TypeOf ctl Is DateTimePicker Then ctl.Enabled = False
                    Next
                    btnOK.Visible = False
                    btnSelectPhoto.Visible = False
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' This call sits outside the Try, so it runs even when loading fails.
        replaceStr4Control(Me, True)
    End Sub

    Private Sub _loadGroups()
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cbof_Group.Items.Clear()
            arrGroupID.Clear()
            ' An empty first entry means no department.
            cbof_Group.Items.Add("")
            arrGroupID.Add("")
            Dim cmd As New OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cn)
            cn.Open()
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            While dr.Read
                ' Columns are read by position from SELECT *: column 0 is used as the ID and
                ' column 1 as the shown name.
                cbof_Group.Items.Add(wgTools.SetObjToStr(dr(1)))
                arrGroupID.Add(wgTools.SetObjToStr(dr(0)))
            End While
            dr.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cn.Close()
        End Try
        ' An operator limited to some departments sees only those.
        getGroups(cbof_Group, arrGroupID)
        cbof_Group.SelectedIndex = 0
    End Sub

    Private Sub _loadConsumer()
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            Dim cmd As New OleDbCommand("SELECT * FROM t_b_Consumer WHERE f_ConsumerID = ?", cn)
            ' OleDb binds ? placeholders by position, not by the parameter name.
            cmd.Parameters.AddWithValue("@ConsumerID", consumerID)
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            If dr.Read Then
                txtf_ConsumerNO.Text = wgTools.SetObjToStr(dr("f_ConsumerNO"))
                txtf_ConsumerName.Text = wgTools.SetObjToStr(dr("f_ConsumerName"))
                txtf_WorkNo.Text = wgTools.SetObjToStr(dr("f_WorkNo"))
                txtf_Note.Text = wgTools.SetObjToStr(dr("f_Note"))
                ' Any stored text other than "0" counts as enabled.
                chkAttendEnabled.Checked = (wgTools.SetObjToStr(dr("f_AttendEnabled")) <> "0")
                chkDoorEnabled.Checked = (wgTools.SetObjToStr(dr("f_DoorEnabled")) <> "0")
                If Not IsDBNull(dr("f_BeginYMD")) Then dtpBegin.Value = dr("f_BeginYMD")
                If Not IsDBNull(dr("f_EndYMD")) Then dtpEnd.Value = dr("f_EndYMD")
                Dim idx As Integer = arrGroupID.IndexOf(wgTools.SetObjToStr(dr("f_GroupID")))
                ' An ID that is stored but missing from the list, for example one removed by
                ' getGroups, clears the selection to -1. btnOK then saves a null department. A
                ' null ID keeps index 0, which also means no department.
                If idx >= 0 Then
                    cbof_Group.SelectedIndex = idx
                ElseIf Not IsDBNull(dr("f_GroupID")) Then
                    cbof_Group.SelectedIndex = -1
                End If
            End If
            dr.Close()
            ' Status '0' marks the active card. If several rows match, ExecuteScalar returns the
            ' first column of the first row.
            cmd = New OleDbCommand("SELECT f_CardNO FROM t_b_IDCard WHERE f_CardStatusDesc='0' AND f_ConsumerID = ?", cn)
            cmd.Parameters.AddWithValue("@ConsumerID", consumerID)
            oldCardNO = wgTools.SetObjToStr(cmd.ExecuteScalar())
            txtf_CardNO.Text = oldCardNO
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cn.Close()
        End Try
        ' This runs after the Finally even when the query failed; with oldCardNO "" no photo is
        ' shown.
        _showPhoto(_photoFileOf(oldCardNO))
    End Sub

    ' Photos are kept under gPath4Photo, named by card number (.jpg, else .bmp).
    Private Function _photoFileOf(ByVal cardNO As String) As String
        If cardNO = "" Then Return ""
        ' A .jpg takes precedence over a .bmp for the same card.
        If FileIsExisted(gPath4Photo & cardNO & ".jpg") Then Return gPath4Photo & cardNO & ".jpg"
        If FileIsExisted(gPath4Photo & cardNO & ".bmp") Then Return gPath4Photo & cardNO & ".bmp"
        Return ""
    End Function

    Private Sub _showPhoto(ByVal fileName As String)
        Try
            ' The picture is cleared first, so a missing or unreadable file leaves it empty rather
            ' than showing the previous image.
            picPhoto.Image = Nothing
            If fileName <> "" Then
                ' Read through a copy so the file is not held open.
                Dim ms As New IO.MemoryStream(IO.File.ReadAllBytes(fileName))
                ' The memory stream is left open because an Image created from a stream needs that
                ' stream for as long as the image is used.
                picPhoto.Image = Image.FromStream(ms)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnSelectPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectPhoto.Click
        Try
            OpenFileDialog1.Filter = resStr.GetString("strPhotoFilter")
            OpenFileDialog1.FilterIndex = 1
            OpenFileDialog1.RestoreDirectory = True
            If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
                newPhotoFile = OpenFileDialog1.FileName
                _showPhoto(newPhotoFile)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' Resets the process working directory to the program folder, whatever directory the
            ' dialog left as current.
            System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a scalar query with positional parameters and returns it as an Integer. Empty text
    ''' becomes 0 through the "0" prefix.
    ''' </summary>
    Private Function _count(ByVal cn As OleDbConnection, ByVal strSql As String, ByVal ParamArray vals() As Object) As Integer
        Dim cmd As New OleDbCommand(strSql, cn)
        For i As Integer = 0 To vals.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, vals(i))
        Next
        Return CInt("0" & wgTools.SetObjToStr(cmd.ExecuteScalar()))
    End Function

    Private Function _checkInput(ByVal cn As OleDbConnection, ByVal consumerNO As Long, ByRef cardNO As String) As Boolean
        ' The person's own row is excluded, so saving an Edit with an unchanged number passes. For
        ' New, consumerID is 0.
        If _count(cn, "SELECT COUNT(*) FROM t_b_Consumer WHERE f_ConsumerNO = ? AND f_ConsumerID <> ?", consumerNO, consumerID) > 0 Then
            MsgBox(txtf_ConsumerNO.Text & "  " & resStr.GetString("strConsumerNOExisted"), MsgBoxStyle.Exclamation, MSGTITLE)
            txtf_ConsumerNO.Focus()
            Return False
        End If

        ' The card checks are those of the lost-card dialog.
        If cardNO <> "" Then
            Dim cardNum As Long
            ' Text that is not a whole number, such as "12a" or "1.5", fails TryParse. A negative
            ' number is rejected as well.
            If Not Long.TryParse(cardNO, cardNum) OrElse cardNum < 0 Then
                MsgBox(resStr.GetString("CardNOisWrong"), MsgBoxStyle.Exclamation, MSGTITLE)
                txtf_CardNO.Focus()
                Return False
            End If
            Dim cardMinNO As Double = Val(wgTools.GetKeyVal("registerCardMinNo"))
            ' The card must be strictly greater than the configured minimum. With a minimum of
            ' 1000, card 1000 is rejected and 1001 is accepted.
            If cardNum <= cardMinNO Then
                MsgBox(resStr.GetString("strCardLargeThanMinNo") & cardMinNO & vbCrLf & resStr.GetString("strCardNoInvalid") & ":" & cardNum, MsgBoxStyle.Exclamation, MSGTITLE)
                txtf_CardNO.Focus()
                Return False
            End If
            ' Normalises through the ByRef parameter, so "007" becomes "7". btnOK then compares,
            ' stores and names the photo using this form.
            cardNO = cardNum.ToString
            txtf_CardNO.Text = cardNO
            ' Rejects a card that is active for any other person.
            If _count(cn, "SELECT COUNT(*) FROM t_b_IDCard WHERE f_CardStatusDesc='0' AND f_CardNO = ? AND f_ConsumerID <> ?", cardNO, consumerID) > 0 Then
                MsgBox(resStr.GetString("CardAlreadyUsed"), MsgBoxStyle.Exclamation, MSGTITLE)
                txtf_CardNO.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim consumerNO As Long
        Dim cardNO As String
        Dim cn As New OleDbConnection(g_cnStrAcc)

        ' Trimmed in place, so the checks and the saved values match what the boxes show.
        txtf_ConsumerNO.Text = txtf_ConsumerNO.Text.Trim
        txtf_CardNO.Text = txtf_CardNO.Text.Trim
        If txtf_ConsumerNO.Text = "" Then
            MsgBox(resStr.GetString("strConsumerNOIsNull"), MsgBoxStyle.Exclamation, MSGTITLE)
            txtf_ConsumerNO.Focus()
            Exit Sub
        End If
        If Not Long.TryParse(txtf_ConsumerNO.Text, consumerNO) OrElse consumerNO <= 0 Then
            MsgBox(resStr.GetString("strConsumerNOIsWrong"), MsgBoxStyle.Exclamation, MSGTITLE)
            txtf_ConsumerNO.Focus()
            Exit Sub
        End If

        cardNO = txtf_CardNO.Text
        Try
            cn.Open()
            If Not _checkInput(cn, consumerNO, cardNO) Then
                ' This Try has no Finally, so each early exit must close the connection itself.
                cn.Close()
                Exit Sub
            End If
        Catch ex As Exception
            ' Database errors during validation are only logged; the user gets no message and the
            ' dialog stays open.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            cn.Close()
            Exit Sub
        End Try

        Dim cmd As OleDbCommand
        Dim bOK As Boolean = False
        Try
            ' The transaction is opened with SQL text on cn. Every statement up to COMMIT or
            ' ROLLBACK must use this same open connection, which stays open until the outer
            ' Finally.
            cmd = New OleDbCommand("BEGIN TRANSACTION", cn)
            cmd.ExecuteNonQuery()
            Try
                Dim groupID As Object = DBNull.Value
                ' A -1 selection or the "" entry both save a null department.
                If cbof_Group.SelectedIndex >= 0 AndAlso arrGroupID(cbof_Group.SelectedIndex) <> "" Then
                    groupID = CLng(arrGroupID(cbof_Group.SelectedIndex))
                End If
                If operateMode = "New" Then
                    cmd = New OleDbCommand("INSERT INTO [t_b_Consumer] ([f_ConsumerName], [f_WorkNo], [f_GroupID], [f_AttendEnabled], [f_DoorEnabled], [f_BeginYMD], [f_EndYMD], [f_Note], [f_ConsumerNO]) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)", cn)
                Else
                    cmd = New OleDbCommand("UPDATE [t_b_Consumer] SET [f_ConsumerName] = ?, [f_WorkNo] = ?, [f_GroupID] = ?, [f_AttendEnabled] = ?, [f_DoorEnabled] = ?, [f_BeginYMD] = ?, [f_EndYMD] = ?, [f_Note] = ?, [f_ConsumerNO] = ? WHERE [f_ConsumerID] = ?", cn)
                End If
                ' Values are added in placeholder order. f_ConsumerNO is last in both statements,
                ' so the UPDATE only needs ConsumerID appended for its WHERE.
                cmd.Parameters.AddWithValue("@ConsumerName", txtf_ConsumerName.Text.Trim)
                cmd.Parameters.AddWithValue("@WorkNo", txtf_WorkNo.Text.Trim)
                cmd.Parameters.AddWithValue("@GroupID", groupID)
                cmd.Parameters.AddWithValue("@AttendEnabled", IIf(chkAttendEnabled.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@DoorEnabled", IIf(chkDoorEnabled.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@BeginYMD", dtpBegin.Value.Date)
                cmd.Parameters.AddWithValue("@EndYMD", dtpEnd.Value.Date)
                cmd.Parameters.AddWithValue("@Note", txtf_Note.Text)
                cmd.Parameters.AddWithValue("@ConsumerNO", consumerNO)
                If operateMode <> "New" Then cmd.Parameters.AddWithValue("@ConsumerID", consumerID)
                cmd.ExecuteNonQuery()
                If operateMode = "New" Then
                    cmd = New OleDbCommand("SELECT [f_ConsumerID] FROM [t_b_Consumer] WHERE [f_ConsumerNO] = ?", cn)
                    cmd.Parameters.AddWithValue("@ConsumerNO", consumerNO)
                    ' The new ID is found by consumer number. The duplicate check in _checkInput
                    ' is what makes that lookup return the right row.
                    consumerID = CLng("0" & wgTools.SetObjToStr(cmd.ExecuteScalar()))
                End If

                ' An unchanged card leaves the card table alone. Clearing the box deletes the
                ' active card and inserts nothing.
                If cardNO <> oldCardNO Then
                    ' The person keeps one active card: the old one is replaced.
                    cmd = New OleDbCommand("DELETE FROM [t_b_IDCard] WHERE f_CardStatusDesc='0' AND [f_ConsumerID] = ?", cn)
                    cmd.Parameters.AddWithValue("@ConsumerID", consumerID)
                    cmd.ExecuteNonQuery()
                    If cardNO <> "" Then
                        cmd = New OleDbCommand("INSERT INTO [t_b_IDCard] ([f_CardNO], [f_ConsumerID], [f_CardStatusDesc]) VALUES (?, ?, '0')", cn)
                        cmd.Parameters.AddWithValue("@CardNO", cardNO)
                        cmd.Parameters.AddWithValue("@ConsumerID", consumerID)
                        cmd.ExecuteNonQuery()
                    End If
                End If

                cmd = New OleDbCommand("COMMIT TRANSACTION", cn)
                cmd.ExecuteNonQuery()
                bOK = True
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                cmd = New OleDbCommand("ROLLBACK TRANSACTION", cn)
                ' If the rollback itself throws, the outer Catch shows that exception's message
                ' instead of strOperateFailed.
                cmd.ExecuteNonQuery()
                MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.Critical, MSGTITLE)
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            cn.Close()
        End Try
        ' The photo, upload flag and log entry happen only after a successful commit.
        If Not bOK Then Exit Sub

        _savePhoto(cardNO)
        ' Only a card change flags an upload; edits to the name, dates or flags do not.
        If cardNO <> oldCardNO Then enableNeedUpload()
        wgLog(Me.Text & ":" & operateMode & " " & consumerNO & ":" & txtf_ConsumerName.Text.Trim & "[" & oldCardNO & "=>" & cardNO & "]", EventLogEntryType.Information, Nothing)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ' A chosen photo is stored as <card>.jpg; a changed card takes the old card's photo along.
    Private Sub _savePhoto(ByVal cardNO As String)
        Try
            If cardNO = "" Then Exit Sub
            Dim target As String = gPath4Photo & cardNO & ".jpg"
            Dim source As String = newPhotoFile
            Dim bMove As Boolean = False
            ' When no new photo was chosen but the card changed, the old card's photo becomes the
            ' source and is moved rather than copied. A newly chosen photo is copied, and any
            ' photo under the old card number is left in place.
            If source = "" AndAlso cardNO <> oldCardNO Then
                source = _photoFileOf(oldCardNO)
                bMove = True
            End If
            If source = "" Then Exit Sub
            ' The comparison ignores case, so choosing the file already stored for this card does
            ' nothing.
            If IO.Path.GetFullPath(source).ToUpper = IO.Path.GetFullPath(target).ToUpper Then Exit Sub
            If gPath4Photo <> "" AndAlso Not IO.Directory.Exists(gPath4Photo) Then IO.Directory.CreateDirectory(gPath4Photo)
            picPhoto.Image = Nothing
            IO.File.Copy(source, target, True)
            ' Only a moved photo is deleted; a file picked in the dialog stays where it was.
            If bMove Then IO.File.Delete(source)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
