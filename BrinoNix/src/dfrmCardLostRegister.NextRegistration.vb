' Reads controller status over the shared single-client send routine and re-registers a user's
' lost card under a new card number. The two query functions build a fixed-length hex packet from
' the selected door's controller serial and parse fixed character positions of the reply into
' form-level fields (iFirmwareVersion, clockTime, cardRecordNum, registerCardNum, newInfo,
' runerror). The Next button checks the new number against the minimum and the database, marks the
' lost card, replaces the card row and moves its photo. It then updates the cached user list so
' the form shows the new number without reloading.
Partial Public Class dfrmCardLostRegister
    Inherits System.Windows.Forms.Form

    Private Function _GetProductInfo4SingleClient(ByVal doorIndex As Long) As String
        Dim TimeOuts As Long
        Dim isAll As Boolean
        Dim controllerNO As Integer
        Dim Snstr As String
        Dim ComStr As String
        Dim HexSnstr As String
        Dim rec As String
        Dim err As String
        Dim ipAddr As String = ""
        Dim ipPort As String = ""
        Dim dindex As Integer
        Dim str As String
        Dim res As Long
        Dim tok As String
        ' Cleared first so a failed read leaves zero rather than the previous controller's
        ' firmware.
        iFirmwareVersion = 0
        TimeOuts = 1000
        isAll = False
        res = -1

        ' Stays at -1003 only if sendCommand4Mj4SingleClient throws; once it returns, runerror
        ' becomes 0 whatever tok holds.
        runerror = -1003
        ipAddr = ""
        ipPort = ""
        dindex = doorIndex
        controllerNO = dtSelectedDoors.Rows(dindex).Item("f_ControllerNO")
        Snstr = getControllerSn(controllerNO)
        ComStr = getComPort(controllerNO)
        ipAddr = getIP(controllerNO)
        ipPort = getIPport(controllerNO)
        ' Only the first four hex digits are used, with the second pair placed first: serial 4660
        ' gives Hex "1234" and the packet starts "3412"; serial 70000 gives "11170" and starts
        ' "1711".
        HexSnstr = Hex(CLng(Snstr))
        str = ""
        str = str & Mid(HexSnstr, 3, 2) & Mid(HexSnstr, 1, 2)
        str = str & "8210"
        ' The padded body is always 60 characters before the checksum and the 7E/0D wrapping are
        ' added.
        str = str.PadRight(60, "0")
        str = str & wgTools._checkSum(str)
        str = "7E" & str & "0D"
        newInfo = Format(Now, "HH:mm:ss") & ";" & controllerNO & resStr.GetString("strUnitController") & _
                 "[" & Snstr & "];" & resStr.GetString("strErrNotRead") & ";Red"
        ' The not-read text is what the Finally block returns when the call throws or tok is not
        ' "0".
        err = resStr.GetString("strErrNotRead")
        Try
            sendCommand4Mj4SingleClient(Snstr, str, ComStr, rec, tok, ipAddr, ipPort)
            runerror = 0
            If tok = "0" Then
                runerror = 0
                dindex = 11
                str = ""
                str = str & "20" 'Century
                ' The reply's date starts at character 11 as two-digit year, month and day, so
                ' "240115" becomes "2024-01-15 ".
                str = str & Mid(rec, dindex, 2) & "-" 'year
                str = str & Mid(rec, dindex + 2, 2) & "-"
                str = str & Mid(rec, dindex + 4, 2) & " "
                ' The firmware pair is parsed as hexadecimal, so "1A" stores 26 while the display
                ' shows "1A" unchanged.
                iFirmwareVersion = CLng("&H" & Mid(rec, (dindex + 6), 2))
                str = str & "  " & resStr.GetString("strFirmware") & ":" & Mid(rec, (dindex + 6), 2)
                str = str & "  " & resStr.GetString("strProductType") & ":" & Mid(rec, (dindex + 8), 2)
                ' Characters 21 to 24 hold the restart count, converted by wgTools.strToInt.
                str = str & "  " & resStr.GetString("strRestartTimes") & ":" & wgTools.strToInt(Mid(rec, (dindex + 10), 4))
                err = str
                ' On success newInfo carries no ";Red" marker and the formatted text appears in
                ' both of its last two fields.
                newInfo = Format(Now, "HH:mm:ss") & ";" & controllerNO & resStr.GetString("strUnitController") & _
                    "[" & Snstr & "];" & str & ";;" & str

            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            _GetProductInfo4SingleClient = err
        End Try

    End Function

    Private Function _GetRunInfo4SingleClient(ByVal doorIndex As Long) As String
        Dim TimeOuts As Long
        Dim isAll As Boolean
        Dim controllerNO As Integer
        Dim Snstr As String
        Dim ComStr As String
        Dim HexSnstr As String
        Dim rec As String
        Dim err As String
        Dim ipAddr As String = ""
        Dim ipPort As String = ""
        Dim dindex As Integer
        Dim str As String
        Dim res As Long
        Dim tok As String
        ' Reset so a failed read never reports a count from an earlier call.
        registerCardNum = 0
        TimeOuts = 1000
        isAll = False
        res = -1

        runerror = -1003
        ipAddr = ""
        ipPort = ""
        dindex = doorIndex
        controllerNO = dtSelectedDoors.Rows(dindex).Item("f_ControllerNO")
        Snstr = getControllerSn(controllerNO)
        ComStr = getComPort(controllerNO)
        ipAddr = getIP(controllerNO)
        ipPort = getIPport(controllerNO)
        HexSnstr = Hex(CLng(Snstr))
        str = ""
        str = str & Mid(HexSnstr, 3, 2) & Mid(HexSnstr, 1, 2)
        str = str & "8110"
        str = str.PadRight(60, "0")
        str = str & wgTools._checkSum(str)
        str = "7E" & str & "0D"
        newInfo = Format(Now, "HH:mm:ss") & ";" & controllerNO & resStr.GetString("strUnitController") & _
            "[" & Snstr & "];" & resStr.GetString("strErrNotRead") & ";Red"
        err = resStr.GetString("strErrNotRead")
        Try
            sendCommand4Mj4SingleClient(Snstr, str, ComStr, rec, tok, ipAddr, ipPort)
            runerror = 0
            If tok = "0" Then
                runerror = 0
                dindex = 11
                str = ""
                ' Unlike the product reply, characters 17-18 hold the weekday, so the time is read
                ' from 19-24.
                str = str & "20" 'Century
                str = str & Mid(rec, dindex, 2)
                str = str & "-" & Mid(rec, dindex + 2, 2)
                str = str & "-" & Mid(rec, dindex + 4, 2)
                str = str & " " & Mid(rec, dindex + 8, 2)
                str = str & ":" & Mid(rec, dindex + 10, 2)
                str = str & ":" & Mid(rec, dindex + 12, 2)
                ' Example: date "240115", weekday pair, time "083005" give "2024-01-15 08:30:05["
                ' plus the weekday name and "]".
                clockTime = str & "[" & wgTools.weekdayToChsName(Mid(rec, dindex + 6, 2)) & "]"
                dindex = 25
                ' Characters 25-30 hold the record count and 31-34 the registered-card count; both
                ' positions are absolute, not taken from dindex.
                cardRecordNum = wgTools.strToLng(Mid$(rec, 25, 6))
                registerCardNum = wgTools.strToLng(Mid$(rec, 31, 4))
                ' Success returns tok itself, so callers compare the result with "0" rather than
                ' reading a formatted string.
                err = tok
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            _GetRunInfo4SingleClient = err
        End Try

    End Function
    Public Function getTimeout4UploadUpdateOneRegister(ByVal regnum As Long)
        ' Grows linearly with the register count: 10000 registers give 6.537. With no declared
        ' return type the value is returned as Object.
        Return 0.0006537 * regnum
    End Function
    Private Sub _displayProc()
        ' Only one progress window exists at a time; a second call while it is shown does nothing.
        If dfrmProc Is Nothing Then
            dfrmProc = New dfrmProcess
            dfrmProc.ProgressBar1.Maximum = recNum
            dfrmProc.StartPosition = FormStartPosition.CenterScreen
            dfrmProc.SizeGripStyle = SizeGripStyle.Hide
            dfrmProc.ControlBox = False
            dfrmProc.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
            dfrmProc.TopLevel = True
            dfrmProc.Show()
        End If
    End Sub
    Private Sub _HideProc()
        If dfrmProc Is Nothing Then
        Else
            dfrmProc.Hide()
            dfrmProc.Close()
            ' Clearing the reference lets the next _displayProc build a fresh window.
            dfrmProc = Nothing
        End If
    End Sub

    Private Sub dfrmCardLostRegister_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Closes any open progress window with the form; errors are only logged, so closing is
            ' never cancelled.
            _HideProc()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click


        Dim myConn As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim myCmd As OleDb.OleDbCommand
        Dim myCmdStr As String
        Dim j As Integer
        Dim Res As Boolean = False
        Dim objResult As Object
        Dim cardMinNO As Integer
        Dim strMsg As String
        cardMinNO = wgTools.GetKeyVal("registerCardMinNo")
        ' An empty new number skips all validation, and the lost card is then only marked without
        ' a replacement.
        txtNewCardNo.Text = txtNewCardNo.Text.Trim
        If Not (txtNewCardNo.Text = "") Then
            Dim cardNum As Long
            Dim newCardValid As Boolean
            newCardValid = False
            If IsNumeric(txtNewCardNo.Text) Then
                cardNum = CLng(txtNewCardNo.Text)
                ' Rewrites the field in canonical form, e.g. "00123" becomes "123", so the
                ' database and photo names use the same text.
                txtNewCardNo.Text = cardNum.ToString
                ' A number equal to the minimum is rejected as well; it must be strictly greater.
                If (cardNum <= cardMinNO) Then
                    strMsg = resStr.GetString("strCardLargeThanMinNo") & cardMinNO & vbCrLf & resStr.GetString("strCardNoInvalid") & ":" & cardNum
                    MsgBox(strMsg, MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub

                End If

                Try
                    myConn.Open()
                    myCmdStr = "SELECT count(*) FROM t_b_IDCard WHERE f_CardStatusDesc='0' AND f_CardNO=" & wgTools.PrepareStr(txtNewCardNo.Text, False, "")
                    myCmd = New OleDb.OleDbCommand(myCmdStr, myConn)

                    ' Prefixing "0" makes a null scalar read as 0 and a count of 2 read as "02",
                    ' that is 2.
                    objResult = CInt("0" & wgTools.SetObjToStr(myCmd.ExecuteScalar))
                    If objResult Is Nothing OrElse objResult = 0 Then
                        newCardValid = True
                    Else
                        MsgBox(resStr.GetString("CardAlreadyUsed"), MsgBoxStyle.OkOnly, MSGTITLE)
                        Exit Sub
                    End If
                Catch ex As Exception
                    wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                Finally
                    myConn.Close()
                End Try
            End If
            ' newCardValid also stays False when the duplicate check throws, so a database error
            ' is reported as a wrong card number.
            If newCardValid = False Then
                MsgBox(resStr.GetString("CardNOisWrong"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If
        End If

        Try
            ' The validation block's Finally closed the connection, so it is reopened here.
            If Not (myConn.State = ConnectionState.Open) Then
                myConn.Open()
            End If
            ' j is reused below as the photo loop counter, so this value is not kept.
            j = dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_ConsumerID")
            Dim dataUserID As Long = CLng(dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_ConsumerID"))
            ' The statements run one by one without a transaction; if a later one throws, earlier
            ' changes stay in the database and Res stays False.
            Try

                '' Update t_b_IDCard  with new Cardno
                If txtLostCardNO.Text <> "" AndAlso IsNumeric(txtLostCardNO.Text) Then
                    myCmdStr = "Update [t_b_IDCard]"
                    myCmdStr += "SET [f_CardStatusDesc]=" & wgTools.PrepareStr(resStr.GetString("CardLostRegistered"), False, "")
                    ' The lost card is only re-marked when it belongs to the selected consumer.
                    myCmdStr &= " WHERE [f_CardNo]= " & wgTools.PrepareStr(txtLostCardNO.Text, False, "") & " AND [f_ConsumerID]=" & dataUserID
                    myCmd = New OleDb.OleDbCommand(myCmdStr, myConn)
                    objResult = myCmd.ExecuteNonQuery
                End If
                If txtNewCardNo.Text <> "" Then
                    myCmdStr = "Delete from [t_b_IDCard] "
                    ' Any row with the new number, including rows whose status is not '0' and so
                    ' passed the check above, is removed before the insert.
                    myCmdStr &= " WHERE  [f_CardNo]=" & wgTools.PrepareStr(txtNewCardNo.Text, False, "")
                    myCmd = New OleDb.OleDbCommand(myCmdStr, myConn)
                    objResult = myCmd.ExecuteNonQuery
                    myCmdStr = "Insert Into [t_b_IDCard] ([f_Cardno], [f_ConsumerID], [f_CardStatusDesc]) "
                    myCmdStr &= " values (" & wgTools.PrepareStr(txtNewCardNo.Text, False, "")
                    myCmdStr &= "  , " & CStr(dataUserID)
                    myCmdStr &= "  , " & "'0'"
                    myCmdStr &= ")"

                    myCmd = New OleDb.OleDbCommand(myCmdStr, myConn)
                    objResult = myCmd.ExecuteNonQuery
                    Dim photoFileName As String
                    Dim photoFileInfo As System.IO.FileInfo
                    Dim newphotoFileInfo As System.IO.FileInfo

                    If txtLostCardNO.Text <> "" AndAlso IsNumeric(txtLostCardNO.Text) Then
                        photoFileName = ""
                        'Try to find the photo of the old card and copy to the new file
                        Dim lostCardNO As Long
                        lostCardNO = CLng(txtLostCardNO.Text)
                        ' Tries the lost number zero-padded from its own length up to 10 digits:
                        ' card 123 tries "123.jpg", "0123.jpg" and so on to "0000000123.jpg".
                        For j = lostCardNO.ToString.Length To 10
                            photoFileName = gPath4Photo & lostCardNO.ToString.PadLeft(j, "0") & ".jpg"
                            If Not FileIsExisted(photoFileName) Then
                                ' The whole path is lowercased before switching to the .bmp name.
                                photoFileName = photoFileName.ToLower(New System.Globalization.CultureInfo("en-US", False)).Replace(".jpg", ".bmp")
                            End If
                            If FileIsExisted(photoFileName) Then
                                photoFileInfo = New IO.FileInfo(photoFileName)
                                ' The new photo uses the unpadded new number with the found file's
                                ' extension.
                                newphotoFileInfo = New IO.FileInfo(gPath4Photo & txtNewCardNo.Text & photoFileInfo.Extension)
                                Try

                                    ' The existing target is removed first because FileInfo.CopyTo
                                    ' without overwrite throws when the target exists.
                                    If newphotoFileInfo.Exists Then newphotoFileInfo.Delete()

                                Catch ex As Exception
                                    wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                                End Try

                                If photoFileInfo.Exists Then

                                    photoFileInfo.CopyTo(newphotoFileInfo.FullName)
                                    ' Copy then delete moves the photo; the first match ends the
                                    ' search.
                                    photoFileInfo.Delete()
                                    Exit For
                                End If
                            End If
                        Next

                    End If
                End If
                ' Only reached when every statement above succeeded; any exception leaves Res
                ' False and the failure message.
                Res = True
                wgLog(Me.Text & ":" & dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_UserFullName") & "[" & txtLostCardNO.Text & "=>" & txtNewCardNo.Text & "]", EventLogEntryType.Information, Nothing)
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If Not (myConn.State = ConnectionState.Closed) Then
                myConn.Close()
            End If
        End Try
        If Res Then
            ' A call with no sender stops here, without updating the list or showing a message.
            If sender Is Nothing Then Exit Sub
            Me.btnUpload.Visible = False
            If lstOptionalUsers.SelectedIndex >= 0 Then
                ' The cached row is changed only if it still shows the lost number; otherwise only
                ' the success message appears.
                If txtLostCardNO.Text = wgTools.SetObjToStr(dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_CardNO")) Then
                    If txtNewCardNo.Text <> "" Then
                        dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_CardNO") = txtNewCardNo.Text
                    Else
                        dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_CardNO") = DBNull.Value

                    End If
                    If txtNewCardNo.Text = "" Then
                        dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_UserFullName") = _
                    CStr(dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_UserFullName")).Replace(txtLostCardNO.Text & " -", "        -")
                    Else
                        dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_UserFullName") = _
                    CStr(dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_UserFullName")).Replace(txtLostCardNO.Text & " -", txtNewCardNo.Text & " -")

                    End If

                    ' Accepting changes keeps the edited cached row from staying marked as
                    ' modified.
                    dtOptionalUsers.AcceptChanges()
                    lstOptionalUsers.Refresh()
                    Me.Refresh()

                    txtLostCardNO.Text = txtNewCardNo.Text
                    ' Re-runs the selection handler so the fields that depend on the selected user
                    ' are reloaded.
                    lstOptionalUsers_SelectedIndexChanged(Nothing, Nothing)

                    txtNewCardNo.Text = ""
                End If
            Else
                txtLostCardNO.Text = ""
            End If
            MsgBox(resStr.GetString("strSuccess"), MsgBoxStyle.Information, MSGTITLE)
        Else
            MsgBox(resStr.GetString("strFailed"), MsgBoxStyle.Critical, MSGTITLE)
        End If
    End Sub

    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        ' Each tick sets the wait cursor again.
        Cursor.Current = Cursors.WaitCursor
    End Sub

End Class
