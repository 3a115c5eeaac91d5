' Saves the controller edit dialog to the database. btnOK_Click chooses _addController in "New"
' mode or _updateController in "Edit" mode, then calls enableNeedUpload. Both save routines read
' the form controls and the door and reader tables dtDoor and dtReader. Each opens an OleDb
' connection on g_cnStrAcc and runs all its writes between BEGIN and COMMIT TRANSACTION, sent as
' SQL text on that one connection. The feature flags gbAntiBack, gbInterLock, gbWarn and
' gbMoreCards first clear the matching controls, so options that are switched off are stored as 0.
' A failure inside the transaction is logged, rolled back and reported while the form stays open;
' success closes the form.
Imports System.Data.OleDb
Imports System.Diagnostics

Imports BrinoNix.iCCardGlobal

Partial Public Class dfrmController
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the door names, then inserts one controller row, its door rows and its reader rows in
    ''' a single transaction. On success it stores the port choice and closes the form. On a
    ''' validation or database failure it shows a message and returns with the form still open.
    ''' </summary>
    Private Sub _addController()
        ' The connection is created outside the Try so that the Finally block can close it on
        ' every path, even when opening fails.
        Dim cnAdo As New OleDbConnection(g_cnStrAcc)
        Try

            Dim lngControllerID As Long
            Dim iRet As Integer
            Dim i As Integer, j As Integer
            Dim strInfo As String
            Dim sSQL As String
            Dim bRet As Boolean
            Dim strDoorName As String
            strInfo = ""
            bRet = False
            Dim cmd As OleDbCommand
            ' Scans every door name. bRet becomes True at the first blank or repeated name, and
            ' both loops stop. For names A, B, A, the pair i=0, j=2 matches, so the save is
            ' refused before any database work.
            For i = 0 To dtDoor.Rows.Count - 1
                '判断是否为空    
                If Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorName"))) = "" Then
                    bRet = True
                    Exit For
                Else
                    ' j starts at i, so each pair is compared once; the i <> j test skips
                    ' comparing a row with itself.
                    For j = i To dtDoor.Rows.Count - 1

                        '判断是否唯一  
                        If Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorName"))) = Trim(wgTools.SetObjToStr(dtDoor.Rows(j)("DoorName"))) AndAlso i <> j Then

                            bRet = True
                            Exit For
                        End If
                    Next
                End If
                If bRet = True Then
                    Exit For
                End If
            Next

            ' A validation failure returns before the connection is opened, so nothing is written.
            ' The Finally still runs but finds the connection closed.
            If bRet = True Then
                MsgBox(resStr.GetString("strValWrong"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            If cnAdo.State <> ConnectionState.Open Then
                cnAdo.Open()

            End If

            ' The transaction is begun as plain SQL on cnAdo, so every later command on this same
            ' connection falls inside it until COMMIT or ROLLBACK is sent.
            sSQL = "BEGIN TRANSACTION"
            cmd = New OleDbCommand(sSQL, cnAdo)
            cmd.ExecuteNonQuery()
            Try
                strDoorName = ""
                ' Builds the note column from all door names, each followed by a semicolon and
                ' three spaces. Doors Front and Back give "Front;   Back;   ".
                For i = 0 To dtDoor.Rows.Count - 1
                    strDoorName = strDoorName & Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorName"))) & ";   "
                Next

                ' When a feature flag is off, the matching controls are forced clear before the
                ' SQL is built. The row then stores 0 for that feature, whatever the user ticked.
                If gbAntiBack = False Then
                    chkAntiBack.Checked = False
                End If
                If gbInterLock = False Then
                    chkInterLock12.Checked = False
                    chkInterLock34.Checked = False
                    ' An exception while clearing these extra interlock boxes is only logged. The
                    ' remaining assignments in this inner block are skipped, but the save carries
                    ' on.
                    Try
                        chkMoreDoorInterLock1.Checked = False
                        chkMoreDoorInterLock2.Checked = False
                        chkMoreDoorInterLock3.Checked = False
                        chkMoreDoorInterLock4.Checked = False
                        chkInterLock123.Checked = False
                        chkInterLock1234.Checked = False
                    Catch ex As Exception
                        iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                    End Try
                End If
                If gbWarn = False Then
                    chkDoorInvalidOpen.Checked = False
                    chkDoorOpenTooLong.Checked = False
                    chkForceWarn.Checked = False
                    Try
                        chkInvalidCardWarn.Checked = False
                    Catch ex As Exception
                        iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                    End Try
                End If
                If gbMoreCards = False Then
                    nudCards.Value = 0
                End If
                ' Values follow the column list position by position, so a new column needs its
                ' value appended at the same place in the VALUES part.
                sSQL = " INSERT INTO [t_b_Controller]( "
                sSQL = sSQL & " [f_ControllerNO], [f_ControllerSN], [f_Enabled], [f_ControllerName], [f_ComPort] "
                sSQL = sSQL & ",[f_AntiBack],[f_InterLock12], [f_InterLock34], [f_DoorInvalidOpen], [f_DoorOpenTooLong], [f_ForceWarn],[f_MoreCards],[f_Note], [f_IP], [f_PORT] "
                sSQL = sSQL & ",[f_MoreDoorsInterlock],[f_InvalidCardWarn], [f_DayNoPassword] "
                sSQL = sSQL & ") "
                sSQL = sSQL & " VALUES(" & wgTools.PrepareStr(txtf_ControllerNO.Text, False, "")
                sSQL = sSQL & "  ," & wgTools.PrepareStr(txtf_ControllerSN.Text, False, "")

                sSQL = sSQL & ("  ," & IIf(chkProductEnable.Checked = True, 1, 0))

                sSQL = sSQL & "  ," & wgTools.PrepareStr(txtf_ControllerName.Text, False, "")

                ' The port column holds "IP" for the TCP/IP option, "SMALL" for the UDP option,
                ' and otherwise the text of the port combo box.
                If optTCPIP.Checked = True Then
                    sSQL = sSQL & "  ," & wgTools.PrepareStr("IP", False, "")
                ElseIf optUDP.Checked = True Then
                    sSQL = sSQL & "  ," & wgTools.PrepareStr("SMALL", False, "")
                Else
                    sSQL = sSQL & "  ," & wgTools.PrepareStr(cbof_ComPort.Text, False, "")
                End If

                sSQL = sSQL & ("  ," & IIf(chkAntiBack.Checked = True, 1, 0))
                sSQL = sSQL & ("  ," & IIf(chkInterLock12.Checked = True, 1, 0))
                sSQL = sSQL & ("  ," & IIf(chkInterLock34.Checked = True, 1, 0))
                sSQL = sSQL & ("  ," & IIf(chkDoorInvalidOpen.Checked = True, 1, 0))
                sSQL = sSQL & ("  ," & IIf(chkDoorOpenTooLong.Checked = True, 1, 0))
                sSQL = sSQL & ("  ," & IIf(chkForceWarn.Checked = True, 1, 0))
                ' When gbMoreCards is off, nudCards was reset to 0 above, so the stored card count
                ' is 0.
                sSQL = sSQL & "  ," & nudCards.Value
                sSQL = sSQL & "  ," & wgTools.PrepareStr(strDoorName, False, "")
                sSQL = sSQL & "  ," & wgTools.PrepareStr(txtIPAddr.Text, False, "")
                sSQL = sSQL & "  ," & wgTools.PrepareStr(nudPort.Value, False, "")
                ' Sums 7 and 15 for the two ticked boxes and multiplies by 16. Only 123 ticked
                ' gives 112, only 1234 gives 240, both give 352 and neither gives 0.
                sSQL = sSQL & ("  ," & ((IIf(chkInterLock123.Checked = True, 7, 0) + IIf(chkInterLock1234.Checked = True, 15, 0)) * 16))
                sSQL = sSQL & ("  ," & IIf(chkInvalidCardWarn.Checked = True, 1, 0))
                sSQL = sSQL & ("  ," & IIf(chkDayNoPassword.Checked = True, 1, 0))
                sSQL = sSQL & "  )"

                cmd = New OleDbCommand(sSQL, cnAdo)
                iRet = cmd.ExecuteNonQuery()


                ''清除之前的door/reader信息
                sSQL = "select [f_ControllerID] from t_b_Controller where [f_ControllerNO]=" & wgTools.PrepareStr(txtf_ControllerNO.Text, False, "")
                cmd = New OleDbCommand(sSQL, cnAdo)
                ' ExecuteScalar returns the first column of the first row whose controller number
                ' matches the one just inserted. That f_ControllerID links the door and reader
                ' rows inserted below.
                lngControllerID = CType(cmd.ExecuteScalar, Long)

                ' Door rows already carrying this ID are removed first, so the inserts below do
                ' not sit beside leftover rows.
                sSQL = " DELETE FROM [t_b_Door] "
                sSQL = sSQL & " WHERE [f_ControllerID] = " & lngControllerID
                cmd = New OleDbCommand(sSQL, cnAdo)
                iRet = cmd.ExecuteNonQuery()

                For i = 0 To dtDoor.Rows.Count - 1
                    ' Before each insert, any door row with the same name is deleted whatever its
                    ' controller. A name already held by another controller's door therefore ends
                    ' up only on this controller.
                    sSQL = " DELETE FROM [t_b_Door] "
                    sSQL = sSQL & " WHERE [f_DoorName] = " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorName"))), False, "")
                    cmd = New OleDbCommand(sSQL, cnAdo)
                    iRet = cmd.ExecuteNonQuery()

                    sSQL = " INSERT INTO [t_b_Door] "
                    sSQL = sSQL & "([f_ControllerID], [f_DoorNO], [f_DoorName], [f_DoorControl], [f_DoorDelay], [f_DoorEnabled])"
                    sSQL = sSQL & " Values(" & wgTools.PrepareStr(lngControllerID, False, "")
                    sSQL = sSQL & " , " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorNo"))), False, "")

                    sSQL = sSQL & " , " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorName"))), False, "")
                    sSQL = sSQL & " , " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorControl"))), False, "")
                    sSQL = sSQL & " , " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorDelay"))), False, "")
                    sSQL = sSQL & " , " & wgTools.PrepareStr(dtDoor.Rows(i)("DoorEnabled"), False, "")
                    sSQL = sSQL & ")"
                    cmd = New OleDbCommand(sSQL, cnAdo)
                    iRet = cmd.ExecuteNonQuery()
                Next

                ' Reader rows are inserted without a prior delete, one per row of dtReader, all
                ' pointing at the new controller ID.
                For i = 0 To dtReader.Rows.Count - 1
                    sSQL = " INSERT INTO [t_b_Reader] "
                    sSQL = sSQL & "([f_ControllerID], [f_ReaderNo], [f_ReaderName], [f_PasswordEnabled], [f_Attend])"
                    sSQL = sSQL & " Values(" & wgTools.PrepareStr(lngControllerID, False, "")
                    sSQL = sSQL & " , " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtReader.Rows(i)("ReaderNo"))), False, "")
                    sSQL = sSQL & " , " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtReader.Rows(i)("ReaderName"))), False, "")
                    sSQL = sSQL & " , " & wgTools.PrepareStr(dtReader.Rows(i)("Password"), False, "")
                    sSQL = sSQL & " , " & wgTools.PrepareStr(dtReader.Rows(i)("Attend"), False, "")
                    sSQL = sSQL & ")"
                    cmd = New OleDbCommand(sSQL, cnAdo)
                    iRet = cmd.ExecuteNonQuery()
                Next

                ' After the commit, the port combo box text is stored through setSystemParam under
                ' parameter 18, and the dialog closes.
                sSQL = "COMMIT TRANSACTION"
                cmd = New OleDbCommand(sSQL, cnAdo)
                cmd.ExecuteNonQuery()
                setSystemParam(18, cbof_ComPort.Text, "")
                Me.Close()
            Catch ex As Exception
                ' A failure anywhere inside the transaction is logged and undone with ROLLBACK on
                ' the same connection. The user then sees the generic strValWrong message.
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                sSQL = "ROLLBACK TRANSACTION"
                cmd = New OleDbCommand(sSQL, cnAdo)
                cmd.ExecuteNonQuery()

                MsgBox(resStr.GetString("strValWrong"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End Try
        Catch ex As Exception
            ' Reached when opening the connection, sending BEGIN or sending ROLLBACK throws. In
            ' that case the exception's own message is shown.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)

            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
            Exit Sub

        Finally
            ' Closes the connection on every path, including the early returns above.
            If cnAdo.State <> ConnectionState.Closed Then
                cnAdo.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the controller row for ControllerID. It then either updates the doors and readers
    ''' in place, or parks the old rows under a shifted ID and inserts fresh ones, all in one
    ''' transaction. Success and failure end the same way as in _addController.
    ''' </summary>
    Private Sub _updateController()
        Dim cnAdo As New OleDbConnection(g_cnStrAcc)

        ' lngControllerID is captured once and used for newly inserted door and reader rows, while
        ' the WHERE clauses read ControllerID directly.
        Dim lngControllerID As Long = ControllerID
        Try
            Dim iRet As Integer
            Dim sSQL As String, i As Integer
            Dim cmd As OleDbCommand

            If cnAdo.State <> ConnectionState.Open Then
                cnAdo.Open()
            End If

            ' Same text-based transaction as in _addController. The flag-driven clearing below
            ' runs after BEGIN but only changes form controls.
            sSQL = "BEGIN TRANSACTION"
            cmd = New OleDbCommand(sSQL, cnAdo)
            cmd.ExecuteNonQuery()

            '设置无此参数的不能改变 


            If gbAntiBack = False Then
                chkAntiBack.Checked = False
            End If
            If gbInterLock = False Then
                chkInterLock12.Checked = False
                chkInterLock34.Checked = False
                Try
                    chkMoreDoorInterLock1.Checked = False
                    chkMoreDoorInterLock2.Checked = False
                    chkMoreDoorInterLock3.Checked = False
                    chkMoreDoorInterLock4.Checked = False
                    chkInterLock123.Checked = False
                    chkInterLock1234.Checked = False
                Catch ex As Exception
                    iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                End Try
            End If
            If gbWarn = False Then
                chkDoorInvalidOpen.Checked = False
                chkDoorOpenTooLong.Checked = False
                chkForceWarn.Checked = False
                Try
                    chkInvalidCardWarn.Checked = False
                Catch ex As Exception
                    iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                End Try
            End If
            If gbMoreCards = False Then
                nudCards.Value = 0
            End If
            ' Errors from here on roll the transaction back. Earlier errors, such as in opening or
            ' BEGIN, go to the outer catch instead.
            Try
                Dim strDoorName As String
                strDoorName = ""
                For i = 0 To dtDoor.Rows.Count - 1
                    strDoorName = strDoorName & Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorName"))) & ";   "
                Next
                ' This statement sets the number, serial, enabled flag, name, port, option, note,
                ' IP and port columns. The anti-back, interlock, warning, card and password columns
                ' take the values shown on the form.
                sSQL = " update [t_b_Controller] "
                sSQL = sSQL & "set [f_ControllerNO]=" & wgTools.PrepareStr(txtf_ControllerNO.Text, False, "")
                sSQL = sSQL & "  , [f_ControllerSN]=" & wgTools.PrepareStr(txtf_ControllerSN.Text, False, "")
                sSQL = sSQL & ("  ,[f_Enabled]=" & IIf(chkProductEnable.Checked = True, 1, 0))
                sSQL = sSQL & "  ,[f_ControllerName]=" & wgTools.PrepareStr(txtf_ControllerName.Text, False, "")
                If optTCPIP.Checked = True Then
                    sSQL = sSQL & "  ,[f_ComPort]=" & wgTools.PrepareStr("IP", False, "")
                ElseIf optUDP.Checked = True Then
                    sSQL = sSQL & "  ,[f_ComPort]=" & wgTools.PrepareStr("SMALL", False, "")
                Else
                    sSQL = sSQL & "  ,[f_ComPort]=" & wgTools.PrepareStr(cbof_ComPort.Text, False, "")
                End If

                ' These placeholders are positional. OleDb ignores parameter names and binds
                ' values in the order they are added, so the AddWithValue calls below must keep
                ' this same order.
                sSQL = sSQL & "  ,[f_AntiBack]=?"
                sSQL = sSQL & "  ,[f_InterLock12]=?"
                sSQL = sSQL & "  ,[f_InterLock34]=?"
                sSQL = sSQL & "  ,[f_DoorInvalidOpen]=?"
                sSQL = sSQL & "  ,[f_DoorOpenTooLong]=?"
                sSQL = sSQL & "  ,[f_ForceWarn]=?"
                sSQL = sSQL & "  ,[f_MoreCards]=?"
                sSQL = sSQL & "  ,[f_MoreDoorsInterlock]=?"
                sSQL = sSQL & "  ,[f_InvalidCardWarn]=?"
                sSQL = sSQL & "  ,[f_DayNoPassword]=?"
                sSQL = sSQL & "  ,[f_Note]=" & wgTools.PrepareStr(strDoorName, False, "")
                sSQL = sSQL & "  ,[f_IP]=" & wgTools.PrepareStr(txtIPAddr.Text, False, "")
                sSQL = sSQL & "  ,[f_PORT]=" & wgTools.PrepareStr(nudPort.Value, False, "")
                ' Matching on ControllerID rather than on the number means a changed controller
                ' number still edits the same row.
                sSQL = sSQL & "  WHERE [f_ControllerID]=" & ControllerID
                cmd = New OleDbCommand(sSQL, cnAdo)
                ' Checkbox states become 1 or 0, matching how _addController writes the same
                ' columns.
                cmd.Parameters.AddWithValue("@f_AntiBack", IIf(chkAntiBack.Checked = True, 1, 0))
                cmd.Parameters.AddWithValue("@f_InterLock12", IIf(chkInterLock12.Checked = True, 1, 0))
                cmd.Parameters.AddWithValue("@f_InterLock34", IIf(chkInterLock34.Checked = True, 1, 0))
                cmd.Parameters.AddWithValue("@f_DoorInvalidOpen", IIf(chkDoorInvalidOpen.Checked = True, 1, 0))
                cmd.Parameters.AddWithValue("@f_DoorOpenTooLong", IIf(chkDoorOpenTooLong.Checked = True, 1, 0))
                cmd.Parameters.AddWithValue("@f_ForceWarn", IIf(chkForceWarn.Checked = True, 1, 0))
                cmd.Parameters.AddWithValue("@f_MoreCards", nudCards.Value)
                ' Same encoding as in _addController: (7 + 15 for the ticked boxes) × 16, for
                ' example 112 when only the three-door box is ticked.
                cmd.Parameters.AddWithValue("@f_MoreDoorsInterlock", (IIf(chkInterLock123.Checked = True, 7, 0) + IIf(chkInterLock1234.Checked = True, 15, 0)) * 16)
                cmd.Parameters.AddWithValue("@f_InvalidCardWarn", IIf(chkInvalidCardWarn.Checked = True, 1, 0))
                cmd.Parameters.AddWithValue("@f_DayNoPassword", IIf(chkDayNoPassword.Checked = True, 1, 0))
                iRet = cmd.ExecuteNonQuery()


                ' The in-place update is chosen only when doorNo and readerNo both equal the
                ' values that GetDoorNumberBySN and GetReaderNumberBySN return for oldSn. Because
                ' And does not short-circuit, both calls always run. Otherwise the door and reader
                ' sets are rebuilt.
                If doorNo = wgTools.GetDoorNumberBySN(oldSn) And _
                readerNo = GetReaderNumberBySN(oldSn) Then
                    ' Each door row is matched by controller ID and DoorNo. A DoorNo in dtDoor
                    ' with no stored row updates nothing, and no row is added for it.
                    For i = 0 To dtDoor.Rows.Count - 1
                        sSQL = " Update [t_b_Door] "
                        sSQL = sSQL & "SET [f_DoorName]= " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorName"))), False, "")
                        sSQL = sSQL & " , [f_DoorControl]=" & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorControl"))), False, "")
                        sSQL = sSQL & " , [f_DoorDelay]=" & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorDelay"))), False, "")

                        sSQL = sSQL & " , [f_DoorEnabled]=" & wgTools.PrepareStr(dtDoor.Rows(i)("DoorEnabled"), False, "")

                        sSQL = sSQL & "  WHERE [f_ControllerID]=" & ControllerID
                        sSQL = sSQL & "  AND [f_DoorNO]=" & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorNo"))), False, "")
                        cmd = New OleDbCommand(sSQL, cnAdo)
                        iRet = cmd.ExecuteNonQuery()
                    Next

                    ' Readers are matched the same way, by ReaderNo, and ReaderNo itself is not
                    ' changed here.
                    For i = 0 To dtReader.Rows.Count - 1
                        sSQL = " Update [t_b_Reader] "
                        sSQL = sSQL & "SET [f_ReaderName]=" & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtReader.Rows(i)("ReaderName"))), False, "")
                        sSQL = sSQL & " , [f_PasswordEnabled]=" & wgTools.PrepareStr(dtReader.Rows(i)("Password"), False, "")

                        sSQL = sSQL & " , [f_Attend]=" & wgTools.PrepareStr(dtReader.Rows(i)("Attend"), False, "")

                        sSQL = sSQL & "  WHERE [f_ControllerID]=" & ControllerID
                        sSQL = sSQL & "  AND [f_ReaderNo]=" & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtReader.Rows(i)("ReaderNo"))), False, "")
                        cmd = New OleDbCommand(sSQL, cnAdo)
                        iRet = cmd.ExecuteNonQuery()
                    Next
                Else
                    'update controller id
                    sSQL = " Update [t_b_Door] SET [f_ControllerID] = 600000+[f_ControllerID] "
                    ' Old door rows are moved off this controller by adding 600000 to their ID and
                    ' appending that shifted ID to their names, so the fresh inserts can reuse
                    ' both. With ControllerID 12, door Front becomes Front600012 under ID 600012.
                    ' CONVERT turns the number into text on SQL Server, and CSTR does so
                    ' otherwise.
                    If wgTools.isSqlServer Then
                        sSQL = sSQL & " , [f_DoorName] =  [f_DoorName] +  CONVERT(nvarchar(50),(600000+[f_ControllerID]))"
                    Else
                        sSQL = sSQL & " , [f_DoorName] =  [f_DoorName] +  CSTR(600000+[f_ControllerID])"
                    End If
                    sSQL = sSQL & "  WHERE [f_ControllerID]=" & ControllerID
                    cmd = New OleDbCommand(sSQL, cnAdo)
                    iRet = cmd.ExecuteNonQuery()

                    ' Readers get the same ID shift but keep their names.
                    sSQL = " Update [t_b_Reader] SET [f_ControllerID] = 600000+[f_ControllerID] "
                    sSQL = sSQL & "  WHERE [f_ControllerID]=" & ControllerID
                    cmd = New OleDbCommand(sSQL, cnAdo)
                    iRet = cmd.ExecuteNonQuery()

                    ' New door and reader rows are inserted under the original ID, as in
                    ' _addController, but without first deleting rows by name.
                    For i = 0 To dtDoor.Rows.Count - 1
                        sSQL = " INSERT INTO [t_b_Door] "
                        sSQL = sSQL & "([f_ControllerID], [f_DoorNO], [f_DoorName], [f_DoorControl], [f_DoorDelay], [f_DoorEnabled])"
                        sSQL = sSQL & " Values(" & wgTools.PrepareStr(lngControllerID, False, "")
                        sSQL = sSQL & " , " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorNo"))), False, "")

                        sSQL = sSQL & " , " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorName"))), False, "")
                        sSQL = sSQL & " , " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorControl"))), False, "")
                        sSQL = sSQL & " , " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i)("DoorDelay"))), False, "")
                        sSQL = sSQL & " , " & wgTools.PrepareStr(dtDoor.Rows(i)("DoorEnabled"), False, "")
                        sSQL = sSQL & ")"
                        cmd = New OleDbCommand(sSQL, cnAdo)
                        iRet = cmd.ExecuteNonQuery()
                    Next

                    For i = 0 To dtReader.Rows.Count - 1
                        sSQL = " INSERT INTO [t_b_Reader] "
                        sSQL = sSQL & "([f_ControllerID], [f_ReaderNo], [f_ReaderName], [f_PasswordEnabled], [f_Attend])"
                        sSQL = sSQL & " Values(" & wgTools.PrepareStr(lngControllerID, False, "")
                        sSQL = sSQL & " , " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtReader.Rows(i)("ReaderNo"))), False, "")
                        sSQL = sSQL & " , " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtReader.Rows(i)("ReaderName"))), False, "")
                        sSQL = sSQL & " , " & wgTools.PrepareStr(dtReader.Rows(i)("Password"), False, "")
                        sSQL = sSQL & " , " & wgTools.PrepareStr(dtReader.Rows(i)("Attend"), False, "")
                        sSQL = sSQL & ")"
                        cmd = New OleDbCommand(sSQL, cnAdo)
                        iRet = cmd.ExecuteNonQuery()
                    Next
                End If
                ' Commit, then store the port combo box text through setSystemParam and close, as
                ' in _addController.
                sSQL = "COMMIT TRANSACTION"
                cmd = New OleDbCommand(sSQL, cnAdo)
                cmd.ExecuteNonQuery()
                setSystemParam(18, cbof_ComPort.Text, "")
                Me.Close()
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                sSQL = "ROLLBACK TRANSACTION"
                cmd = New OleDbCommand(sSQL, cnAdo)
                cmd.ExecuteNonQuery()

                MsgBox(resStr.GetString("strValWrong"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
            Exit Sub
        Finally
            If cnAdo.State <> ConnectionState.Closed Then
                cnAdo.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Dispatches on operateMode: "New" adds, "Edit" updates, and any other value does nothing.
    ''' enableNeedUpload runs once the save routine returns, whether or not the save succeeded.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If operateMode = "New" Then
            _addController()
            enableNeedUpload()
        End If
        If operateMode = "Edit" Then
            _updateController()
            enableNeedUpload()
        End If


    End Sub

    ''' <summary>
    ''' Closes the dialog without writing anything.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
