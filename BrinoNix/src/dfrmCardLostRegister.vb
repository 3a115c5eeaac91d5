' Lets the user pick a consumer, mark that consumer's current card as lost, and optionally
' register a replacement card number, moving the old card's photo to the new number. Loading runs
' off the UI thread: Load starts a background thread on startSlow, which fills the consumer
' DataView and controller arrays through _dataTableLoad, then uses BeginInvoke so
' startSlow_Invoker loads groups and binds the list on the UI thread. Picking a list entry copies
' its card number into the lost-card box and enables the action buttons. btnOK_Click checks the
' new number against a configured minimum and existing cards before writing. The find keys and
' find button share one dfrmFind instance.
Imports System.Data.OleDb
Imports System.IO
Imports System.Threading
Imports iCCard_WGComm
Imports System.Text.RegularExpressions

Partial Public Class dfrmCardLostRegister
    Inherits System.Windows.Forms.Form
#Region ""

#End Region
#Region ""

    ''' <summary>
    ''' Builds the display text for each consumer card row. The SQL Server text is the default and
    ''' is replaced by Access syntax (CStr, IIF, LENB) for other backends. Each row becomes number,
    ''' tab, name, an extra tab when the name is under 8 bytes (so short names reach the same tab
    ''' stop), tab, then '-' and the card number or eight spaces, then ' -' and the work number or
    ''' eight spaces. For example, number 12 with a two-character name gives "12", tab, name, tab,
    ''' tab, "-", card, " -", work.
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim conn As New OleDbConnection(g_cnStrAcc)
        ds = New DataSet("Users-Doors")
        dsSelectedUser = New DataSet("SelectedUsers")
        Dim strSQL_mdb As String
        strSQL_mdb = _
        "SELECT *,  CONVERT(nvarchar(50),([f_ConsumerNo])) + char(9) + [f_ConsumerName]  + " & _
        "CASE WHEN Datalength([f_ConsumerName])<8 THEN char(9) ELSE '' END " & _
        " +  char(9) + " & _
        "'-'  + " & _
        "CASE WHEN [f_CardNO]  IS NULL THEN '        ' ELSE  [f_CardNO]   END  " & _
        " + ' -'  + " & _
        "CASE WHEN [f_WorkNo]  IS NULL THEN '        ' ELSE  CONVERT(nvarchar(50),[f_WorkNo])   END  " & _
        "as [f_UserFullName]  " & _
        " FROM [v_b_ConsumerIDCard]  "
        If Not wgTools.isSqlServer Then
            strSQL_mdb = _
           "SELECT *, CStr([f_ConsumerNo]) + chr(9) + [f_ConsumerName] + " & _
           "IIF(LENB([f_ConsumerName]) < 8, chr(9),'') " & _
           " + chr(9) + " & _
           "'-'  +  " & _
           "IIF(ISNULL([f_CardNO]),'        ',([f_CardNO]))   + " & _
           " ' -'  +  " & _
           "IIF(ISNULL([f_WorkNo]),'        ',[f_WorkNo])   " & _
           "as [f_UserFullName]  " & _
           " FROM [v_b_ConsumerIDCard]  "
        End If

        Dim cmdstr As New OleDbCommand(strSQL_mdb, conn)

        daOptionalUser = New OleDbDataAdapter(cmdstr)

        Try
            ds.Clear()
            dsSelectedUser.Clear()
            daOptionalUser.Fill(ds, "OptionalUsers")
            dtOptionalUsers = ds.Tables("OptionalUsers")
            Me.usersNum = dtOptionalUsers.Rows.Count
            Me.dvOptionalUsers = New System.Data.DataView(dtOptionalUsers)
            Me.dvOptionalUsers.RowFilter = ""
            Me.dvOptionalUsers.Sort = "f_ConsumerNO ASC"
            Try
                ' The display text becomes the table's primary key; if the assignment throws, the
                ' inner catch only logs it, so the list still loads.
                Dim tmpkey(1) As System.Data.DataColumn
                tmpkey(0) = dtOptionalUsers.Columns("f_UserFullName")
                dtOptionalUsers.PrimaryKey = tmpkey
                dtOptionalUsers.AcceptChanges()
            Catch ex As Exception
                Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            '只有一张可用卡
            Dim ds_two As New DataSet

            Dim da As OleDbDataAdapter
            cmdstr.Connection = conn
            ' Returns every card row of consumers who own more than one card row; when any exist,
            ' the Next and Upload buttons are hidden. Only flags are set here because this runs on
            ' the worker thread, and startSlow_Invoker applies them to the controls.
            cmdstr.CommandText = "select * from v_b_ConsumerIDCard Where f_ConsumerID in" & _
            "( SELECT f_ConsumerID FROM v_b_ConsumerIDCard group by f_ConsumerID" & _
            " having count(f_consumerid)>1) ORDER BY f_ConsumerID"
            da = New System.Data.OleDb.OleDbDataAdapter(cmdstr)
            da.SelectCommand = cmdstr
            da.Fill(ds_two, "v_b_ConsumerIDCard_two")
            If ds_two.Tables("v_b_ConsumerIDCard_two").Rows.Count > 0 Then
                Me.btnNextVisible = False
                Me.btnUploadVisible = False
            End If

        Catch ex As Exception
            Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
        Dim dr As OleDbDataReader

        Dim i As Integer
        Try
            cmdstr = New OleDbCommand( _
            "SELECT * from t_b_Controller  WHERE f_Enabled=1 ", conn)
            Try
                conn.Open()
                dr = cmdstr.ExecuteReader(CommandBehavior.Default)
                Do While dr.Read()
                    Me.arrControlSN.Add(dr("f_ControllerSN"))
                Loop
                ' Element 0 is reset first so the arrays hold a not-connected entry even when no
                ' enabled controller is found; otherwise ReDim, without Preserve, sizes them to
                ' one slot per controller serial, each starting not connected with the current
                ' time.
                Me.arrControlAllowAccess(0) = ALLOWACCESS_NOT_CONNECTED
                Me.arrControlAllowAccessStartTime(0) = Now

                If Me.arrControlSN.Count > 0 Then
                    ReDim arrControlAllowAccess(Me.arrControlSN.Count - 1)
                    ReDim arrControlAllowAccessStartTime(Me.arrControlSN.Count - 1)

                    For i = 0 To Me.arrControlSN.Count - 1
                        Me.arrControlAllowAccess(i) = ALLOWACCESS_NOT_CONNECTED
                        Me.arrControlAllowAccessStartTime(i) = Now

                    Next
                End If

            Catch ex As Exception
                Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                conn.Close()
            End Try

        Catch ex As Exception
            Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try


    End Sub

    ''' <summary>
    ''' Fills the group combo box and arrGroupID in step, so a combo index is also the index of its
    ''' group ID. Entry 0 is the localized "all" text paired with an empty ID. Columns are read by
    ''' position: 0 is the ID and 1 is the name. getGroups runs after the connection is closed, even
    ''' if the query failed.
    ''' </summary>
    Private Sub _dataTableGroupLoad()
        Dim conn As New OleDbConnection(g_cnStrAcc)
        Dim GroupID, GroupName As String
        Dim cmdstr As OleDbCommand
        Dim dr As OleDbDataReader
        Try
            cmdstr = New OleDbCommand( _
            "SELECT * from t_b_Group order by f_GroupName ASC", conn)
            Try
                conn.Open()
                dr = cmdstr.ExecuteReader(CommandBehavior.Default)
                Me.cbof_Group.Items.Add(Me.resStr.GetString("strALL"))
                Me.arrGroupID.Add("")
                Do While dr.Read()
                    GroupName = wgTools.SetObjToStr(dr(1))
                    GroupID = wgTools.SetObjToStr(dr(0))
                    Me.cbof_Group.Items.Add(GroupName)
                    Me.arrGroupID.Add(GroupID)
                Loop


            Catch ex As Exception
                Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                conn.Close()
            End Try
        Catch ex As Exception
            Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Call getGroups(Me.cbof_Group, Me.arrGroupID)
    End Sub

    ''' <summary>
    ''' Runs on the UI thread through BeginInvoke, after _dataTableLoad has created dvOptionalUsers,
    ''' so binding here cannot see a null view. Setting SelectedIndex raises the group handler,
    ''' which exits while bFirstGroupChanged is True. The flag is then cleared so later user changes
    ''' filter the list. The handler is also called directly here, but only when the ID paired with
    ''' index 0 is non-empty.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Try


            Call _dataTableGroupLoad()
            Me.cbof_Group.SelectedIndex = 0
            Me.lstOptionalUsers.UseTabStops = True
            Me.lstOptionalUsers.DisplayMember = "f_UserFullName"
            Me.lstOptionalUsers.DataSource = dvOptionalUsers
            Me.btnNext.Visible = Me.btnNextVisible
            Me.btnUpload.Visible = Me.btnUploadVisible
            Me.TimerStartSlow.Enabled = False
            bFirstGroupChanged = False
            If Me.cbof_Group.SelectedIndex = 0 Then
                If Me.arrGroupID(0) <> "" Then Call cbof_Group_SelectedIndexChanged(Nothing, Nothing)
            End If
            System.Windows.Forms.Cursor.Current = Cursors.Default

        Catch ex As Exception
            Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try


    End Sub
    Public Sub startSlow()

        ' Controls must not be touched from this worker thread, so the UI half of loading is
        ' queued with BeginInvoke only after the data load returns.
        Dim updateDelegate As New MethodInvoker(AddressOf startSlow_Invoker)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try

            Call _dataTableLoad()
            Me.BeginInvoke(updateDelegate)

        Catch ex As Exception
            Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try
        System.Windows.Forms.Cursor.Current = Cursors.Default


    End Sub


    Private Sub dfrmCardLostRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' KeyPreview lets the form's KeyDown handler see Ctrl+F and F3 before the focused
            ' control does.
            Me.KeyPreview = True
            Me.txtLostCardNO.Enabled = False
            Me.txtLostCardNO.ForeColor = Color.Blue
            Me.txtLostCardNO.BackColor = Color.White
            Me.txtNewCardNo.Text = ""
            Me.lstOptionalUsers.SelectedIndex = -1
            Call replaceStr4Control(Me, True)
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' The thread gets the configured UI culture so resource strings looked up during
            ' loading match the form's language. As a background thread, it does not keep the
            ' process alive after the form closes.
            Me.startSlowThread = New Thread(AddressOf Me.startSlow)
            startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
            startSlowThread.IsBackground = True
            startSlowThread.Start()


        Catch ex As Exception
            Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try

    End Sub


    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        ' Skips filtering while bFirstGroupChanged is set; startSlow_Invoker clears it once the
        ' list is bound.
        If Me.bFirstGroupChanged = True Then Exit Sub
        Call Group_SelectedIndexChanged(Me.cbof_Group, Me.arrGroupID, Me.lstOptionalUsers)

    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim newCardNO As Integer
        Dim OK_Status As Boolean


        Dim consumerID As Long

        Dim conn As New OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDbCommand
        Dim str_sql As String
        Dim tmp As Object
        OK_Status = False

        ' The new card number must be strictly greater than the registry value registerCardMinNo.
        ' For example, with a minimum of 100, "100" is rejected and "101" is accepted.
        Dim CardMinNO As Integer
        CardMinNO = CInt(wgTools.GetKeyVal("registerCardMinNo"))
        Me.txtNewCardNo.Text = Me.txtNewCardNo.Text.Trim
        If Me.txtNewCardNo.Text <> "" Then
            Dim newcardStatus As Boolean
            newcardStatus = False

            ' IsNumeric plus the magnitude check keeps CLng from overflowing. Text such as
            ' "0012345" is accepted and written back as "12345". Text that fails either test
            ' leaves newcardStatus False, which leads to the CardNOisWrong message below.
            If IsNumeric(Me.txtNewCardNo.Text) AndAlso Math.Abs(CDbl(Me.txtNewCardNo.Text)) < Long.MaxValue Then
                Dim lngtmp As Long
                lngtmp = CLng(Me.txtNewCardNo.Text)
                If lngtmp <= CardMinNO Then
                    str_sql = Me.resStr.GetString("strCardLargeThanMinNo") & CardMinNO & vbCrLf & Me.resStr.GetString("strCardNoInvalid") & ":" & lngtmp
                    MsgBox(str_sql, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MSGTITLE)
                    Exit Sub
                Else

                    Me.txtNewCardNo.Text = CStr(lngtmp)
                    Try
                        conn.Open()
                        str_sql = "SELECT count(*) FROM t_b_IDCard WHERE f_CardStatusDesc='0' AND f_CardNO=" & wgTools.PrepareStr(Me.txtNewCardNo.Text, False, "")
                        cmd = New OleDbCommand(str_sql, conn)

                        ' The "0" prefix turns an empty or null scalar into 0. A nonzero count
                        ' means a row with status '0' already holds this number, the same status
                        ' the insert below writes. If the query throws, newcardStatus stays False
                        ' and the number is rejected.
                        tmp = CInt("0" & wgTools.SetObjToStr(cmd.ExecuteScalar))

                        If tmp Is Nothing OrElse tmp = 0 Then
                            newcardStatus = True
                        Else
                            MsgBox(Me.resStr.GetString("CardAlreadyUsed"), MsgBoxStyle.OkOnly, MSGTITLE)
                            Exit Sub
                        End If
                    Catch ex As Exception
                        Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                    Finally
                        conn.Close()
                    End Try

                End If


            End If
            If Not newcardStatus Then
                MsgBox(Me.resStr.GetString("CardNOisWrong"), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MSGTITLE)
                Exit Sub
            End If

        End If
        Try

            If conn.State <> ConnectionState.Open Then
                conn.Open()
            End If
            ' The consumer is taken from the list selection. With no selection the index is -1,
            ' the lookup throws, and the outer catch shows the error text.
            newCardNO = CInt(Me.dvOptionalUsers(Me.lstOptionalUsers.SelectedIndex)("f_ConsumerID"))
            consumerID = CLng(Me.dvOptionalUsers(Me.lstOptionalUsers.SelectedIndex)("f_ConsumerID"))
            Try

                ' The lost status is the localized CardLostRegistered string. Matching both card
                ' number and consumer ID leaves any other consumer's row with the same number
                ' untouched.
                If Me.txtLostCardNO.Text <> "" AndAlso IsNumeric(Me.txtLostCardNO.Text) Then


                    str_sql = "Update [t_b_IDCard]"
                    str_sql = str_sql & "SET [f_CardStatusDesc]=" & wgTools.PrepareStr(Me.resStr.GetString("CardLostRegistered"), False, "")
                    str_sql = str_sql & " WHERE [f_CardNo]= " & wgTools.PrepareStr(Me.txtLostCardNO.Text, False, "") & _
                    " AND [f_ConsumerID]=" & CStr(consumerID)
                    cmd = New OleDbCommand(str_sql, conn)
                    tmp = cmd.ExecuteNonQuery
                End If

                If Me.txtNewCardNo.Text <> "" Then

                    '新卡插入前先删除
                    str_sql = "Delete from [t_b_IDCard] "
                    ' The earlier duplicate check counts only status '0' rows. Rows with this
                    ' number in any other status, such as a card marked lost earlier, are cleared
                    ' here so the insert does not collide with them.
                    str_sql = str_sql & " WHERE  [f_CardNo]=" & wgTools.PrepareStr(Me.txtNewCardNo.Text, False, "")
                    cmd = New OleDbCommand(str_sql, conn)
                    tmp = cmd.ExecuteNonQuery

                    str_sql = "Insert Into [t_b_IDCard] ([f_Cardno], [f_ConsumerID], [f_CardStatusDesc]) "
                    str_sql = str_sql & " values (" & wgTools.PrepareStr(Me.txtNewCardNo.Text, False, "")
                    str_sql = str_sql & "  , " & CStr(consumerID)
                    str_sql = str_sql & "  , '0'"
                    str_sql = str_sql & ")"
                    cmd = New OleDbCommand(str_sql, conn)
                    tmp = cmd.ExecuteNonQuery
                    If Me.txtLostCardNO.Text <> "" AndAlso IsNumeric(Me.txtLostCardNO.Text) Then
                        Dim existPhotoName As String = ""
                        Dim oldPhotoFile, newPhotoFile As System.IO.FileInfo
                        Dim tmplng As Long
                        tmplng = CLng(Me.txtLostCardNO.Text)
                        Dim tmpi As Integer
                        ' Searches the photo folder for the lost card's picture, padding the
                        ' number with zeros from its own length up to 10 digits. For example,
                        ' 12345 tries 12345.jpg, 012345.jpg, and so on up to 0000012345.jpg. For
                        ' each name, it falls back to the lowercased path with .bmp. A number
                        ' longer than 10 digits skips the search.
                        For tmpi = tmplng.ToString.Length To 10
                            existPhotoName = gPath4Photo & _
                             tmplng.ToString.PadLeft(tmpi, "0"c) & ".jpg"
                            If Not FileIsExisted(existPhotoName) Then
                                existPhotoName = existPhotoName.ToLower( _
                                New System.Globalization.CultureInfo("en-US", False)).Replace(".jpg", ".bmp")
                            End If

                            If FileIsExisted(existPhotoName) Then
                                oldPhotoFile = New System.IO.FileInfo(existPhotoName)
                                ' The copy keeps the found file's extension but uses the new card
                                ' number unpadded.
                                newPhotoFile = New System.IO.FileInfo(gPath4Photo & _
                                Me.txtNewCardNo.Text & oldPhotoFile.Extension)
                                Try
                                    ' A failed delete is only logged; CopyTo with overwrite True
                                    ' still replaces the target, and the source is removed after
                                    ' copying, so the photo moves rather than duplicates.
                                    If newPhotoFile.Exists Then
                                        newPhotoFile.Delete()
                                    End If
                                Catch ex As Exception
                                    Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                                End Try

                                If oldPhotoFile.Exists Then
                                    oldPhotoFile.CopyTo(newPhotoFile.FullName, True)
                                    oldPhotoFile.Delete()
                                    Exit For
                                End If

                            End If
                        Next
                    End If
                End If
                ' Reached only if every statement above ran without throwing. Any exception in
                ' this block leaves OK_Status False and produces the strFailed message after the
                ' connection is closed.
                OK_Status = True
                ' The log entry records the selected user's display text and the change as
                ' old=>new card number.
                wgLog(Me.Text & ":" & Me.dvOptionalUsers(Me.lstOptionalUsers.SelectedIndex)("f_UserFullName") & _
                "[" & Me.txtLostCardNO.Text & "=>" & Me.txtNewCardNo.Text & "]", EventLogEntryType.Information, Nothing)

            Catch ex As Exception
                Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try


        Catch ex As Exception
            Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, MSGTITLE)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
            End If
        End Try
        If OK_Status Then
            ' A call with no sender, made from code rather than a click, skips the success message
            ' and leaves the form open.
            If sender Is Nothing Then Exit Sub
            MsgBox(Me.resStr.GetString("strSuccess"), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, MSGTITLE)

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()

        Else
            MsgBox(Me.resStr.GetString("strFailed"), MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, MSGTITLE)
        End If


    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The lost-card box always mirrors the selected row's card number. A row without a card, or no
    ''' selection, disables OK, Upload and Next, so btnOK_Click is reached only with a selected
    ''' consumer that has a card.
    ''' </summary>
    Private Sub lstOptionalUsers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstOptionalUsers.SelectedIndexChanged
        Try
            If Me.lstOptionalUsers.SelectedIndex >= 0 Then
                Me.txtLostCardNO.Text = wgTools.SetObjToStr(Me.dvOptionalUsers(Me.lstOptionalUsers.SelectedIndex)("f_CardNO"))
            Else
                Me.txtLostCardNO.Text = ""
            End If

            If Me.txtLostCardNO.Text = "" Then
                '禁用OK按钮，禁用upload按钮
                Me.btnOK.Enabled = False
                Me.btnUpload.Enabled = False
                Me.btnNext.Enabled = False
            Else
                Me.btnUpload.Enabled = True
                Me.btnOK.Enabled = True
                Me.btnNext.Enabled = True
            End If
        Catch ex As Exception
            Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub


    ''' <summary>
    ''' The form and the group combo box both route KeyDown here, so one key press can arrive twice.
    ''' After the first call shows the find window, the Visible check makes the second call return.
    ''' A focused ListBox or ComboBox becomes the search target; any other focus searches the user
    ''' list.
    ''' </summary>
    Private Sub dfrmCardLostRegister_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, cbof_Group.KeyDown
        Try
            If (e.Control = True And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3 Then

                If Me.dfrmFind1 Is Nothing Then
                    Me.dfrmFind1 = New dfrmFind
                Else
                    If Me.dfrmFind1.Visible Then
                        Exit Sub
                    End If
                End If

                If TypeOf Me.ActiveControl Is ListBox OrElse _
                    TypeOf Me.ActiveControl Is ComboBox Then

                    Me.dfrmFind1.setObjtoFind(Me.ActiveControl)
                    Me.dfrmFind1.Show()

                Else
                    Me.dfrmFind1.setObjtoFind(Me.lstOptionalUsers)
                    Me.dfrmFind1.Show()

                End If

            End If

        Catch ex As Exception
            Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reuses the same find window as the keyboard shortcut. It is not reopened while visible, and
    ''' it always searches the user list.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            If Me.dfrmFind1 Is Nothing Then
                Me.dfrmFind1 = New dfrmFind
            Else
                If Me.dfrmFind1.Visible Then
                    Exit Sub
                End If
            End If
            Me.dfrmFind1.setObjtoFind(Me.lstOptionalUsers)
            Me.dfrmFind1.Show()
        Catch ex As Exception
            Call wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub
#End Region

End Class
