' Holds the two actions that change door privileges and push them to controllers, plus a find
' shortcut, a copy-privileges launcher and a wait-cursor timer. Each action first rewrites
' t_d_Privilege inside one database transaction and then, only if that commit succeeded, probes
' every selected door, estimates the upload time, and uploads per door using a routine chosen by
' the firmware version that _GetProductInfo4SingleClient leaves in iFirmwareVersion. The selection
' is shared form state: dtSelectedDoors, dvSelectedUsers, dvSelectedUsers4upload and usersNum. The
' flags gbStopComm, bHaveErrorID and gBDealing are shared with the upload routines.
Imports ADODB
Imports WgCCardWG
Partial Public Class dfrmPrivilegeUpdate
    Inherits System.Windows.Forms.Form

#Region "declarations"

    '当前Group的所有人员数，上载时用它和dvSelectedUsers.Count比较，
    '相等时表示全部人员，不相等时表示选中部分人员。

#End Region

#Region "privilege action"
    ''' <summary>
    ''' Replaces the privileges of the selected users on the selected doors and uploads them. The
    ''' user's Yes and a true result from doBeforeUpload are both needed before anything is written.
    ''' </summary>
    Private Sub btnAddPassAndUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPassAndUpload.Click
        Dim _selectedUsersString As String
        Dim i As Integer

        If lstSelectedDoors.Items.Count <= 0 Or lstSelectedUsers.Items.Count <= 0 Then Return

        ' The confirmation text is the caption of the clicked button followed by "?".
        If MsgBox(CType(sender, Windows.Forms.Button).Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, MSGTITLE) = MsgBoxResult.No Then Return

        If doBeforeUpload() = False Then
            MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
            Exit Sub
        End If

        bHaveErrorID = False
        ' Both flags are cleared before the database step, so a stop request or error ID from an
        ' earlier run does not carry into this one.
        gbStopComm = False

        Dim bOperateSucceed As Boolean
        Dim cnAccess As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmdAccess As OleDb.OleDbCommand

        bOperateSucceed = False
        Dim bActionSucceed As Boolean
        bActionSucceed = False

        Try
            ' delete current db
            Dim _selectedDoorsString As String
            _selectedDoorsString = ""
            Dim j As Integer
            ' Builds a comma-separated list of door IDs for the SQL IN clauses, for example doors
            ' 3 and 7 give "3,7,".
            For j = 0 To dtSelectedDoors.Rows.Count - 1
                _selectedDoorsString &= CLng(dtSelectedDoors.Rows(j)("f_DoorID")) & ","
            Next
            ' A closing 0 is appended, so the list becomes "3,7,0" and never ends in a comma. With
            ' no door rows it is just "0", which still forms a valid IN list.
            _selectedDoorsString = _selectedDoorsString & CInt(0)

            _selectedUsersString = ""
            ' When the selected count equals usersNum, the whole group is meant and the user list
            ' stays empty. The SQL below then filters by door only, and the upload routines
            ' receive an empty string.
            If dvSelectedUsers.Count <> usersNum Then
                For j = 0 To dvSelectedUsers.Count - 1
                    _selectedUsersString &= CLng(dvSelectedUsers(j)("f_ConsumerID")) & ","
                Next
                _selectedUsersString = _selectedUsersString & CInt(0)
            End If

            If cnAccess.State <> ConnectionState.Open Then cnAccess.Open()
            Dim strSql As String
            ' The transaction is started by sending plain SQL text on the open connection, so the
            ' delete and insert below succeed or fail together.
            strSql = "BEGIN TRANSACTION"
            cmdAccess = New OleDb.OleDbCommand(strSql, cnAccess)
            cmdAccess.ExecuteNonQuery()
            Try
                ' With an empty user list, every privilege on the selected doors is deleted.
                ' Otherwise only the rows whose consumer and door are both in the lists are
                ' deleted.
                If _selectedUsersString = "" Then
                    strSql = "DELETE FROM  [t_d_Privilege] "
                    strSql &= " WHERE  [f_DoorID] IN ( "
                    strSql &= _selectedDoorsString
                    strSql &= ")"
                Else
                    strSql = "DELETE FROM  [t_d_Privilege] "
                    strSql &= " WHERE [f_ConsumerID] IN ("
                    strSql &= _selectedUsersString
                    strSql &= " ) "
                    strSql &= " AND [f_DoorID] IN ( "
                    strSql &= _selectedDoorsString
                    strSql &= ")"
                End If

                cmdAccess = New OleDb.OleDbCommand(strSql, cnAccess)
                ' CommandTimeout is in seconds, so a large delete may run for up to five minutes
                ' before it fails and is rolled back.
                cmdAccess.CommandTimeout = 300

                i = cmdAccess.ExecuteNonQuery()
                If _selectedUsersString = "" Then
                    strSql = "INSERT INTO [t_d_Privilege] (f_ConsumerID, f_DoorID ,f_ControlSegID)"
                    ' Cross-joins every consumer with f_DoorEnabled=1 and every enabled selected
                    ' door, and tags each new row with curControlSegID. For example, 4 enabled
                    ' consumers and 2 enabled doors insert 8 rows.
                    strSql &= " SELECT t_b_Consumer.f_ConsumerID, t_b_Door.f_DoorID," & curControlSegID & " AS [f_ControlSegID]  "
                    strSql &= " FROM t_b_Consumer, t_b_Door "
                    strSql &= " WHERE  ((t_b_Consumer.f_DoorEnabled)=1) "
                    strSql &= " AND ((t_b_Door.f_DoorEnabled)=1) "
                    strSql &= " AND [t_b_Door].[f_DoorID] IN ( "
                    strSql &= _selectedDoorsString
                    strSql &= ")"
                Else
                    strSql = "INSERT INTO [t_d_Privilege] (f_ConsumerID, f_DoorID ,f_ControlSegID)"
                    strSql &= " SELECT t_b_Consumer.f_ConsumerID, t_b_Door.f_DoorID," & curControlSegID & " AS [f_ControlSegID]  "
                    strSql &= " FROM t_b_Consumer, t_b_Door "
                    ' The unqualified f_ConsumerID resolves to the t_b_Consumer column, because
                    ' t_b_Door is only referenced through f_DoorID and f_DoorEnabled here.
                    strSql &= " WHERE [f_ConsumerID] IN ("
                    strSql &= _selectedUsersString
                    strSql &= " ) "
                    strSql &= " AND ((t_b_Consumer.f_DoorEnabled)=1) "
                    strSql &= " AND ((t_b_Door.f_DoorEnabled)=1) "
                    strSql &= " AND [t_b_Door].[f_DoorID] IN ( "
                    strSql &= _selectedDoorsString
                    strSql &= ")"
                End If

                cmdAccess = New OleDb.OleDbCommand(strSql, cnAccess)
                cmdAccess.CommandTimeout = 300

                ' i now holds the number of inserted rows; it is the count shown and logged at the
                ' end.
                i = cmdAccess.ExecuteNonQuery()

                strSql = "COMMIT TRANSACTION"
                cmdAccess = New OleDb.OleDbCommand(strSql, cnAccess)
                cmdAccess.CommandTimeout = 300
                cmdAccess.ExecuteNonQuery()
                bOperateSucceed = True
                logOperate(btnAddPassAndUpload)
            Catch ex As Exception
                ' Any failure after BEGIN undoes both statements. bOperateSucceed stays False, so
                ' no upload is attempted.
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                strSql = "ROLLBACK TRANSACTION"
                cmdAccess = New OleDb.OleDbCommand(strSql, cnAccess)
                cmdAccess.ExecuteNonQuery()
            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
        Finally
            ' The connection is closed on both the success and the failure path before any
            ' controller communication starts.
            If cnAccess.State <> ConnectionState.Closed Then
                cnAccess.Close()
            End If
        End Try

        If bOperateSucceed = False Then
            MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
            Exit Sub
        End If

        ' A successful commit with no door rows ends the action here, without an upload or a
        ' message.
        If dtSelectedDoors.Rows.Count <= 0 Then
            Exit Sub
        End If

        Dim i2 As Long

        getIntervalComport4SingleClient()

        time4upload = 0
        recNum = 0

        dvSelectedUsers4upload.RowFilter = "f_CardNo IS NOT NULL "
        ' The second assignment replaces the first, so the upload view holds only selected users
        ' who have a card number.
        dvSelectedUsers4upload.RowFilter = "bSelected=1 AND f_CardNo IS NOT NULL "

        Dim thisTime4doTimeSync As Long
        _displayProc()
        ' Probe pass: every door must answer _GetRunInfo4SingleClient with "0". The first door
        ' that does not ends the action with a communication-failure message and an upload-failure
        ' message.
        For i2 = 0 To (dtSelectedDoors.Rows.Count - 1)
            Dim icomm As String
            icomm = _GetRunInfo4SingleClient(i2)
            If icomm <> "0" Then
                MsgBox(dtSelectedDoors.Rows(i2).Item("f_DoorFullName") & resStr.GetString("strCommFailed"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, MSGTITLE)
                bActionSucceed = False
                _HideProc()
                If bActionSucceed Then
                    MsgBox(resStr.GetString("strAdd") & "  " & i & "  " & resStr.GetString("strUnit") & ".", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, resStr.GetString("strOperateSuccess"))
                Else
                    MsgBox(resStr.GetString("strUploadFail"), MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                End If
                Return
            Else
                ' Each door adds a per-register timeout (from
                ' getTimeout4UploadUpdateOneRegister(registerCardNum)) times the selected user
                ' count. For example, 2 doors, 10 users and a per-register value of 1 give
                ' time4upload = 20.
                thisTime4doTimeSync = getTimeout4UploadUpdateOneRegister(registerCardNum) * dvSelectedUsers.Count
                time4upload += thisTime4doTimeSync
                recNum += dvSelectedUsers4upload.Count

            End If
        Next i2

        ' Only estimates above 5 ask the user whether to continue; answering No hides the progress
        ' display and stops before anything is uploaded.
        If time4upload > 5 Then
            If MsgBox(resStr.GetString("strProbablyTime") & time4upload & resStr.GetString("strContinueUpload"), MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then _HideProc() : Return
        End If


        _displayProc()

        totalUploaded = 0
        Dim failedDoorNames, uploadedSNs As String
        failedDoorNames = ""
        uploadedSNs = ""

        ' Upload pass; iFirmwareVersion is refreshed by _GetProductInfo4SingleClient for each door
        ' before the branch below reads it.
        For i2 = 0 To (dtSelectedDoors.Rows.Count - 1)

            _GetProductInfo4SingleClient(i2)

            ' For version 80 and above, one upload is made per controller, not per door. Serial
            ' numbers are kept in uploadedSNs as "-sn-" tokens, so a second door on the same
            ' controller is skipped.
            If iFirmwareVersion >= 80 Then
                ' 50用新固件
                Dim controllerSN As Long = getControllerSn(dtSelectedDoors.Rows(i2)("f_ControllerNO"))
                ' The dashes on both sides keep serial 123 from matching inside "-1234-".
                If uploadedSNs.IndexOf("-" & controllerSN & "-") >= 0 Then
                    ' have already uploaded
                Else
                    uploadedSNs = uploadedSNs & "-" & controllerSN & "-"

                    uploadAdded_V50(i2, _selectedUsersString)
                    bActionSucceed = True
                End If
            ElseIf iFirmwareVersion >= 17 Then
                _GetRunInfo4SingleClient(i2)
                uploadAdded(i2, _selectedUsersString)
                bActionSucceed = True

            Else
                ' A version of 0 is reported as a communication failure and any other value below
                ' 17 as unsupported. Both stop the loop and make the final message a failure.
                If iFirmwareVersion = 0 Then
                    MsgBox(dtSelectedDoors.Rows(i2).Item("f_DoorFullName") & resStr.GetString("strCommFailed"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, MSGTITLE)
                    failedDoorNames &= vbCrLf & dtSelectedDoors.Rows(i2).Item("f_DoorFullName")
                    bActionSucceed = False
                    Exit For
                Else
                    MsgBox(dtSelectedDoors.Rows(i2).Item("f_DoorFullName") & resStr.GetString("strDontSupport"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, MSGTITLE)
                    failedDoorNames &= vbCrLf & dtSelectedDoors.Rows(i2).Item("f_DoorFullName")
                    bActionSucceed = False
                    Exit For
                End If
            End If

        Next i2
        _HideProc()

        wgLog(btnAddPassAndUpload.Text & "  " & i & "  " & resStr.GetString("strUnit") & ".", EventLogEntryType.Information, Nothing)
        ' Success needs both bActionSucceed, as left by the last door handled, and no error ID
        ' flagged during the run.
        If bActionSucceed = True And (bHaveErrorID = False) Then
            MsgBox(resStr.GetString("strAdd") & "  " & i & "  " & resStr.GetString("strUnit") & ".", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, resStr.GetString("strOperateSuccess"))
        Else
            MsgBox(resStr.GetString("strUploadFail"), MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
        End If
        gBDealing = False
    End Sub

    ''' <summary>
    ''' Removes the privileges of the selected users on the selected doors and uploads the removal.
    ''' The database step mirrors the add action without the insert, so i becomes the number of
    ''' deleted rows.
    ''' </summary>
    Private Sub btnDeletePassAndUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePassAndUpload.Click
        Dim _selectedUsersString As String
        Dim i As Integer

        ' This guard checks the user view's count, where the add action checks the list box.
        If lstSelectedDoors.Items.Count <= 0 Or dvSelectedUsers.Count <= 0 Then Return

        If MsgBox(CType(sender, Windows.Forms.Button).Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, MSGTITLE) = MsgBoxResult.No Then Return

        If doBeforeUpload() = False Then
            MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
            Exit Sub
        End If

        bHaveErrorID = False
        gbStopComm = False

        Dim bOperateSucceed As Boolean
        Dim cnAccess As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmdAccess As OleDb.OleDbCommand

        bOperateSucceed = False
        Dim bActionSucceed As Boolean
        bActionSucceed = False

        Try
            ' delete current db
            Dim _selectedDoorsString As String
            _selectedDoorsString = ""
            Dim j As Integer
            For j = 0 To CInt(dtSelectedDoors.Rows.Count - 1)
                _selectedDoorsString &= CLng(dtSelectedDoors.Rows(j)("f_DoorID")) & ","
            Next j
            _selectedDoorsString = _selectedDoorsString & CInt(0)

            _selectedUsersString = ""
            ' An empty user string again means the whole group: every privilege on the selected
            ' doors is deleted, and uploadDeleted_V50 receives the empty string.
            If dvSelectedUsers.Count <> usersNum Then
                For j = 0 To dvSelectedUsers.Count - 1
                    _selectedUsersString &= CLng(dvSelectedUsers(j)("f_ConsumerID")) & ","
                Next
                _selectedUsersString = _selectedUsersString & CInt(0)
            End If

            If cnAccess.State <> ConnectionState.Open Then cnAccess.Open()
            Dim strSql As String
            strSql = "BEGIN TRANSACTION"
            cmdAccess = New OleDb.OleDbCommand(strSql, cnAccess)
            cmdAccess.ExecuteNonQuery()
            Try
                If _selectedUsersString = "" Then
                    strSql = "DELETE FROM  [t_d_Privilege] "
                    strSql &= " WHERE  [f_DoorID] IN ( "
                    strSql &= _selectedDoorsString
                    strSql &= ")"
                Else
                    strSql = "DELETE FROM  [t_d_Privilege] "
                    strSql &= " WHERE [f_ConsumerID] IN ("
                    strSql &= _selectedUsersString
                    strSql &= " ) "
                    strSql &= " AND [f_DoorID] IN ( "
                    strSql &= _selectedDoorsString
                    strSql &= ")"
                End If

                cmdAccess = New OleDb.OleDbCommand(strSql, cnAccess)
                cmdAccess.CommandTimeout = 300

                ' The deleted-row count in i is what the final message and log report.
                i = cmdAccess.ExecuteNonQuery()
                strSql = "COMMIT TRANSACTION"
                cmdAccess = New OleDb.OleDbCommand(strSql, cnAccess)
                cmdAccess.CommandTimeout = 300
                cmdAccess.ExecuteNonQuery()
                bOperateSucceed = True
                logOperate(btnDeletePassAndUpload)
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                strSql = "ROLLBACK TRANSACTION"
                cmdAccess = New OleDb.OleDbCommand(strSql, cnAccess)
                cmdAccess.ExecuteNonQuery()
            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If cnAccess.State <> ConnectionState.Closed Then
                cnAccess.Close()
            End If
        End Try

        If bOperateSucceed = False Then
            MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
            Exit Sub
        End If

        If dtSelectedDoors.Rows.Count <= 0 Then
            Exit Sub
        End If

        Dim i2 As Long, i3 As Integer

        getIntervalComport4SingleClient()

        time4upload = 0
        recNum = 0

        dvSelectedUsers4upload.RowFilter = "f_CardNo IS NOT NULL "
        dvSelectedUsers4upload.RowFilter = "bSelected=1 AND f_CardNo IS NOT NULL "


        Dim thisTime4doTimeSync As Long
        ' Same probe and estimate pass as the add action. Any door not answering "0" aborts before
        ' any controller is changed.
        For i2 = 0 To (dtSelectedDoors.Rows.Count - 1)
            Dim icomm As String
            icomm = _GetRunInfo4SingleClient(i2)
            If icomm <> "0" Then
                MsgBox(dtSelectedDoors.Rows(i2).Item("f_DoorFullName") & resStr.GetString("strCommFailed"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, MSGTITLE)
                bActionSucceed = False
                _HideProc()
                If bActionSucceed Then
                    MsgBox(resStr.GetString("strDelete") & "  " & i & "  " & resStr.GetString("strUnit") & ".", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, resStr.GetString("strOperateSuccess"))
                Else
                    MsgBox(resStr.GetString("strUploadFail"), MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                End If
                Return
            Else
                thisTime4doTimeSync = getTimeout4UploadUpdateOneRegister(registerCardNum) * dvSelectedUsers.Count
                time4upload += thisTime4doTimeSync
                recNum += dvSelectedUsers4upload.Count

            End If

        Next i2

        If time4upload > 5 Then
            ' Declining here returns before _displayProc is called, so there is no progress
            ' display to hide.
            If MsgBox(resStr.GetString("strProbablyTime") & time4upload & resStr.GetString("strContinueUpload"), MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then Return
        End If


        _displayProc()
        wgLog(resStr.GetString("strDelete") & "......", EventLogEntryType.Information, Nothing)

        totalUploaded = 0

        ' The current sort is saved and cleared so that the upload routines read dvSelectedUsers
        ' in unsorted order; it is restored after the loop.
        Dim sortString As String = dvSelectedUsers.Sort

        dvSelectedUsers.Sort = ""
        Dim uploadedSNs As String
        uploadedSNs = ""

        For i3 = 0 To CInt(dtSelectedDoors.Rows.Count - 1)
            ' Doors are handled from last to first; for example, 3 doors give i2 = 2, 1, 0.
            i2 = dtSelectedDoors.Rows.Count - 1 - i3
            _GetProductInfo4SingleClient(i2)

            ' The same serial-number de-duplication as in the add action applies to firmware 80
            ' and above.
            If iFirmwareVersion >= 80 Then
                ' 50用新固件
                Dim controllerSN As Long = getControllerSn(dtSelectedDoors.Rows(i2)("f_ControllerNO"))
                If uploadedSNs.IndexOf("-" & controllerSN & "-") >= 0 Then
                    ' have already uploaded
                Else
                    uploadedSNs = uploadedSNs & "-" & controllerSN & "-"

                    uploadDeleted_V50(i2, _selectedUsersString)
                    bActionSucceed = True
                End If
            ElseIf iFirmwareVersion >= 17 Then
                _GetRunInfo4SingleClient(i2)
                ' Unlike the newer-firmware branch, this call does not take the user list.
                uploadDeleted(i2)
                bActionSucceed = True

            Else
                If iFirmwareVersion = 0 Then
                    MsgBox(dtSelectedDoors.Rows(i2).Item("f_DoorFullName") & resStr.GetString("strCommFailed"), MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                    bActionSucceed = False
                    Exit For
                Else
                    MsgBox(dtSelectedDoors.Rows(i2).Item("f_DoorFullName") & resStr.GetString("strDontSupport"), MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                    bActionSucceed = False
                    Exit For
                End If
            End If

        Next i3
        ' The saved sort is restored whether the loop finished or stopped at an unsupported door.
        dvSelectedUsers.Sort = sortString

        _HideProc()

        wgLog(btnDeletePassAndUpload.Text & "  " & i & "  " & resStr.GetString("strUnit") & ".", EventLogEntryType.Information, Nothing)
        If bActionSucceed = True And (bHaveErrorID = False) Then
            MsgBox(resStr.GetString("strDelete") & "  " & i & "  " & resStr.GetString("strUnit") & ".", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, resStr.GetString("strOperateSuccess"))
        Else
            MsgBox(resStr.GetString("strUploadFail"), MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
        End If
        gBDealing = False
    End Sub

#End Region

#Region "right click find"
    ''' <summary>
    ''' Ctrl+F or F3 opens a single reused find window. Because And binds tighter than OrElse, F3
    ''' works with or without Ctrl.
    ''' </summary>
    Private Sub dfrmPrivilegeUpdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, lstOptionalDoors.KeyDown, cbof_Group.KeyDown, lstOptionalUsers.KeyDown, cbof_ControlSegID.KeyDown
        Try
            If e.Control And e.KeyCode = Keys.F OrElse e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    ' If the find window is already showing, the key press is ignored, so it is
                    ' never retargeted while open.
                    If dfrmFind1.Visible Then Exit Sub
                End If
                ' Searches the focused ListBox or ComboBox; any other focused control falls back
                ' to lstOptionalUsers.
                If TypeOf Me.ActiveControl Is System.Windows.Forms.ListBox OrElse TypeOf Me.ActiveControl Is Windows.Forms.ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(lstOptionalUsers)
                    dfrmFind1.Show()
                End If
            End If


        Catch excep As Exception
            wgDebugWrite(excep.ToString, EventLogEntryType.Error)
        End Try
    End Sub

#End Region

#Region "copy from other group"

    ''' <summary>
    ''' The copy dialog is modal, and this form closes after it returns, whatever the dialog's
    ''' result.
    ''' </summary>
    Private Sub btnCopyPrivilege_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyPrivilege.Click
        Dim dfobj As New dfrmPrivilegeCopy
        dfobj.ShowDialog()
        Me.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Each tick sets the wait cursor again, so it stays visible while the timer runs.
    ''' </summary>
    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        Cursor.Current = Cursors.WaitCursor
    End Sub
End Class
