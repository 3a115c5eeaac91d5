' Sends card privilege records to the access controllers of the selected doors and shows a
' progress window while it runs. Each upload routine looks up the door's controller, opens a link
' through wgCommOp, builds one hex frame per card (command "0711" to add, "0811" to delete), sends
' it with comm_get, and stops at the first nonzero status. The link and the database connection
' are closed in Finally whatever happens. The routines report through shared state: gRunInfo and
' gProcVal for progress text and value, totalUploaded as a running count across calls,
' bHaveErrorID for errors, and registerCardNum, which sizes the delete timeouts. doBeforeUpload
' sets gbStopComm, and the caller must clear it before uploadAdded_V50, whose loop stops as soon
' as it sees it set.
Imports System.Data.OleDb
Partial Public Class dfrmPrivilegeUpdate
    Inherits System.Windows.Forms.Form

    ' The upload helpers that dfrmPrivilegeUpdate.UploadAdded/.AddDeleteAndUpload call, as
    ' dfrmCardLostRegister holds them.
    ' Status of the last uploadAdded_V50.
    Private retVal As Long

    ''' <summary>
    ''' Readies an upload: marks the program busy (gBDealing, cleared when the upload ends) and
    ''' stops the communication already running, giving it half a second to let go of the
    ''' controllers; the caller then clears gbStopComm for its own upload.
    ''' </summary>
    Private Function doBeforeUpload() As Boolean
        Try
            gBDealing = True
            gbStopComm = True
            Threading.Thread.Sleep(500)
            ' After the pause, DoEvents lets queued window messages run before the caller goes on,
            ' so the form stays responsive.
            Application.DoEvents()
            Return True
        Catch ex As Exception
            ' Any exception is logged and turned into False; gBDealing and gbStopComm keep
            ' whatever values were already set.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns a timeout in seconds that grows linearly with regnum, as an untyped (Double) result.
    ''' For example, regnum 5000 gives 0.0006537 * 5000 = 3.2685 s; the delete routines turn that
    ''' into 3268.5 + 400 = 3668.5 ms.
    ''' </summary>
    Public Function getTimeout4UploadUpdateOneRegister(ByVal regnum As Long)
        Return 0.0006537 * regnum
    End Function
    ''' <summary>
    ''' Creates the progress window only when none exists, so a second call while it is shown
    ''' changes nothing, including its Maximum.
    ''' </summary>
    Private Sub _displayProc()
        If dfrmProc Is Nothing Then
            dfrmProc = New dfrmProcess
            ' The bar's range is fixed from recNum at creation; a later change to recNum does not
            ' reach a window that is already open.
            dfrmProc.ProgressBar1.Maximum = recNum
            dfrmProc.StartPosition = FormStartPosition.CenterScreen
            dfrmProc.SizeGripStyle = SizeGripStyle.Hide
            ' With no control box, the user cannot close the window; it goes away only through
            ' _HideProc.
            dfrmProc.ControlBox = False
            dfrmProc.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
            dfrmProc.TopLevel = True
            dfrmProc.Show()
        End If
    End Sub
    ''' <summary>
    ''' Hides and closes the progress window and clears dfrmProc, so the next _displayProc builds a
    ''' fresh one; calling it with no window open does nothing.
    ''' </summary>
    Private Sub _HideProc()
        If dfrmProc Is Nothing Then
        Else
            dfrmProc.Hide()
            dfrmProc.Close()
            dfrmProc = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Uploads the privileges of one selected door's controller, one add frame per card returned by
    ''' getSql4PrivilegeV50. For each card it also reads the multi-card group and first-card
    ''' settings for doors 1 to 4. The last status is stored in the retVal field; totalUploaded
    ''' grows by the cards sent, even when the upload fails.
    ''' </summary>
    Private Sub uploadAdded_V50(ByVal doorIndex As Long, ByVal consumerSelected As String)
        Dim doSel As Integer
        Dim controllerSN As String '门禁系统中的序列号
        Dim doorComPort As String
        Dim cmd As OleDbCommand
        Dim cmdText As String
        Dim sncnn As OleDbConnection
        Dim ip As String
        Dim ipport As String
        Dim totalSent As Long
        Dim totalCards As Long
        Dim retBuff(33) As Byte
        Dim sLog As String = ""
        Dim commStatus As Long
        Dim iCom As Integer
        Dim tries As Long
        Dim bPass As Integer
        Dim controllerNo As Integer
        ''wg 门禁选择
        Dim SendMsg As String
        Dim Msgbody As String
        Dim nTimeout As Long

        nTimeout = 1000
        bPass = 0
        tries = 0
        sncnn = New OleDbConnection(g_cnStrAcc)
        ip = ""
        ipport = ""
        iCom = 0 ''wg 门禁选择
        retVal = -1
        commStatus = -1

        ' The 1000 ms set above is replaced at once by the shared commTimeOut, which is used both
        ' to open the link and for each send.
        nTimeout = commTimeOut
        Try
            doSel = doorIndex
            ' doorIndex is a row position in dtSelectedDoors, not a door ID; a position out of
            ' range throws and ends up in the Catch.
            controllerNo = dtSelectedDoors.Rows(doSel)("f_ControllerNO")

            controllerSN = getControllerSn(controllerNo)
            doorComPort = getComPort(controllerNo)

            ' The serial is sent as hex text. Its first two character pairs are swapped into the
            ' frame below, so "1A2B" goes out as "2B1A".
            Dim sn As String = Hex(CLng(controllerSN))

            ip = getIP(controllerNo)
            ipport = getIPport(controllerNo)


            ' -53 stands for a missing comm object here, and the same code is used below for an
            ' invalid card number.
            If wgCommOp Is Nothing Then
                commStatus = -53
            Else
                commStatus = wgCommOp.comm_open(doorComPort, ip, ipport, nTimeout, iCom)
            End If

            '' 从2.02版开始, 权限分配可能并不按卡号排序
            '' 致使权限下传 到控制器后, 控制器反而改变了权限顺序
            ''ver2.729  排序
            ''wg 门禁选择
            If commStatus = 0 Then
                'OK 可以通信

                totalSent = 0

                totalCards = 1
                ' The sort pads each card number with spaces to 20 characters, taken from the
                ' right, so shorter numbers sort first and digit strings come out in numeric
                ' order: "99" sorts before "100" because a space sorts before "1".
                cmdText = getSql4PrivilegeV50(dtSelectedDoors.Rows(doSel)("f_ControllerID"), consumerSelected, "  ORDER BY  Right('                    ' + [f_CardNO],20) ASC")
                cmd = New OleDbCommand(cmdText, sncnn)


                'upload extend controls
                If sncnn.State = ConnectionState.Closed Then
                    sncnn.Open()
                End If
                ' Both extension tables are loaded in full once, before the card loop, and then
                ' filtered in memory for each card and door instead of being queried per card.
                Dim ds_temp As New DataSet("doorCardControl")
                cmdText = " SELECT a.*, b.f_ControllerID,b.f_DoorNO from t_d_doorFirstCardUsers a,t_b_Door b where a.f_DoorID=b.f_DoorID "
                Dim daFc As New OleDbDataAdapter(cmdText, sncnn)
                daFc.Fill(ds_temp, "t_d_doorFirstCardUsers")
                Dim dtt1 As DataTable = ds_temp.Tables("t_d_doorFirstCardUsers")
                Dim dvSelectedFc As DataView = New DataView(dtt1)
                Dim dvSelected_cnt_Fc As Long = dvSelectedFc.Count
                cmdText = " SELECT a.*, b.f_ControllerID,b.f_DoorNO  from t_d_doorMoreCardsUsers   a,t_b_Door b where a.f_DoorID=b.f_DoorID "
                daFc = New OleDbDataAdapter(cmdText, sncnn)
                daFc.Fill(ds_temp, "t_d_doorMoreCardsUsers")
                Dim dtt2 As DataTable = ds_temp.Tables("t_d_doorMoreCardsUsers")
                Dim dvSelectedMc As DataView = New DataView(dtt2)
                Dim dvSelected_cnt_Mc As Long = dvSelectedMc.Count

                ' totalCards was 1 only as a placeholder; from here on it counts the cards read
                ' and becomes the 1-based index sent in each frame.
                Dim rdr As OleDbDataReader = cmd.ExecuteReader(CommandBehavior.Default)
                totalCards = 0

                Dim i As Integer
                Dim iMoreCardsGrpID(3) As Integer
                Dim controlAttri As Integer
                While rdr.Read() = True
                    ' gbStopComm is checked before each card, so a stop request ends the upload
                    ' with status -54 between frames, never in the middle of one.
                    If gbStopComm Then
                        commStatus = -54
                        Exit While
                    End If

                    If commStatus <> 0 Then
                        Exit While
                    End If

                    ' One bad card number stops the whole upload: it is logged, shown to the user,
                    ' and reported as -53 with bHaveErrorID set.
                    If isValidWg10Card(rdr("f_CardNo")) = False Then
                        wgDebugWrite(rdr("f_CardNo") & "--" & resStr.GetString("strCardNOisWrong10"), EventLogEntryType.Error)
                        MsgBox(vbCrLf & vbCrLf & vbCrLf & vbCrLf & rdr("f_CardNo") & "--" & resStr.GetString("strCardNOisWrong10"), MsgBoxStyle.Critical, MSGTITLE)
                        commStatus = -53
                        bHaveErrorID = True
                        Exit While
                    End If

                    '''再添加制定应用控制数据
                    controlAttri = 0
                    ' Group IDs and the first-card bits are reset for every card, so settings from
                    ' the previous card never carry over.
                    For i = 0 To 3
                        iMoreCardsGrpID(i) = 0
                    Next

                    For i = 0 To 3
                        If dvSelected_cnt_Mc > 0 Then
                            ' Door numbers in the filter run from 1 to 4, while the array index i
                            ' runs from 0 to 3. When several rows match, only the first row's
                            ' group ID is used.
                            dvSelectedMc.RowFilter = "f_ControllerID=" & rdr("f_ControllerID") & " AND f_ConsumerID= " & rdr("f_ConsumerID") & " AND f_DoorNO= " & (i + 1)
                            If dvSelectedMc.Count > 0 Then
                                iMoreCardsGrpID(i) = dvSelectedMc(0)("f_MoreCards_GrpID")
                            End If
                        End If
                        If dvSelected_cnt_Fc > 0 Then
                            dvSelectedFc.RowFilter = "f_ControllerID=" & rdr("f_ControllerID") & " AND f_ConsumerID= " & rdr("f_ConsumerID") & " AND f_DoorNO= " & (i + 1)
                            If dvSelectedFc.Count > 0 Then
                                ' Bit i marks door i + 1 as needing the first card. First-card rows
                                ' for doors 1 and 3 give 1 + 4 = 5.
                                controlAttri = controlAttri Or (1 << i)
                            End If
                        End If
                    Next

                    'OK
                    totalCards = totalCards + 1
                    ' registerCardNum is a count kept across calls and is never reset here; the
                    ' delete routines use it to size their per-card timeout.
                    registerCardNum = registerCardNum + 1
                    SendMsg = ""
                    'wg begin
                    SendMsg = SendMsg + Mid(sn, 3, 2) + Mid(sn, 1, 2)

                    SendMsg = SendMsg + "0711" '''+ " "
                    ' The 1-based position of the card in this upload; its bits above 16 are sent
                    ' again near the end of the frame.
                    SendMsg = SendMsg + intToStr4(totalCards) ''+ " "
                    SendMsg = SendMsg + lngToStr8(rdr("f_CardNo"))

                    'iMoreCardsGrpID 2字节
                    SendMsg = SendMsg + bytToStr(iMoreCardsGrpID(0) + (iMoreCardsGrpID(1) << 4))
                    ' Each of these two bytes packs two doors' group IDs, the lower door in the
                    ' low nibble: groups 3 and 2 give 3 + (2 << 4) = 35. Group IDs have to stay
                    ' within 0 to 15, or they spill into the neighbouring door's nibble.
                    SendMsg = SendMsg + bytToStr(iMoreCardsGrpID(2) + (iMoreCardsGrpID(3) << 4))

                    Dim byt1, byt2 As Byte
                    Dim byt3, byt4 As Byte
                    ' Of the four bytes msDateToWgDate fills in, only byt1 and byt2 are sent, byt2
                    ' first; byt3 and byt4 go unused.
                    msDateToWgDate(CDate(rdr("f_EndYMD")), byt1, byt2, byt3, byt4)

                    SendMsg = SendMsg + bytToStr(byt2)
                    SendMsg = SendMsg + bytToStr(byt1)

                    SendMsg = SendMsg + bytToStr(controlAttri)

                    ' Only the first six characters of the password's eight-character form go into
                    ' the frame.
                    SendMsg = SendMsg + Mid(lngToStr8(rdr("f_Password")), 1, 6)
                    SendMsg = SendMsg + bytToStr(rdr("f_ControlSegID1")) + bytToStr(rdr("f_ControlSegID2")) + bytToStr(rdr("f_ControlSegID3")) + bytToStr(rdr("f_ControlSegID4"))
                    ' The frame is filled with "0" characters to 54, and after the high index part
                    ' to 60, before the checksum. PadRight only adds characters, so a longer frame
                    ' is left as it is.
                    SendMsg = SendMsg.PadRight(54, "0")

                    ' The index shifted right by 16 bits: 0 for fewer than 65536 cards, and for
                    ' example 70000 >> 16 = 1.
                    SendMsg = SendMsg + intToStr4(Int(totalCards >> 16))
                    SendMsg = SendMsg.PadRight(60, "0")
                    ' The checksum covers everything built so far, and the 7E and 0D framing is
                    ' added only after it.
                    SendMsg = SendMsg + _checkSum(SendMsg)


                    SendMsg = "7E" + SendMsg + "0D"

                    Msgbody = SendMsg
                    gRunInfo = resStr.GetString("strDownloading") + ":" + CStr(totalCards)
                    gBDealing = True
                    ' gProcVal follows the count for this controller alone, while the delete
                    ' routines add totalUploaded to theirs.
                    gProcVal = totalCards


                    'Grant command
                    If wgCommOp Is Nothing Then
                        commStatus = -53
                    Else
                        commStatus = wgCommOp.comm_get(doorComPort, ip, Msgbody, nTimeout, iCom, sLog, getValidIPPort(ipport))
                    End If

                    If commStatus <> 0 Then
                        ' The selector is the constant 3, so any nonzero status from comm_get ends
                        ' the loop through the Case 3 branch, keeping that status.
                        Select Case 3
                            Case 4

                            Case 5
                                commStatus = 0
                                Exit While
                            Case 3
                                Exit While
                        End Select
                    End If

                End While
                ' sLog, which comm_get filled with reply text, is overwritten here with the final
                ' status code.
                sLog = commStatus.ToString
                retVal = commStatus

                If commStatus = 0 Then
                    ' totalUploaded adds up over successive calls. With 100 already uploaded and
                    ' 20 cards sent now, the message shows 120 and totalUploaded becomes 120.
                    gRunInfo = (Now & resStr.GetString("strDownloadSuccessfullyTotal") & (totalUploaded + totalCards))    '' rec_Cnt
                    totalUploaded = totalUploaded + totalCards

                Else
                    gRunInfo = Now & resStr.GetString("strDownloadFailed") + "[" + CStr(commStatus) + _
                        "]......" + _
                        resStr.GetString("strDownloaded") + ":" & (totalUploaded + totalCards)
                    ' Cards sent before a failure are counted too, so the total reflects what
                    ' reached the controller.
                    totalUploaded = totalUploaded + totalCards
                End If


                ' tries is never raised in this routine, so the log always shows 0.
                wgDebugWrite(controllerSN + "--" + "ADD-" + resStr.GetString("strDownloadTries") + " = " + CStr(tries), EventLogEntryType.Error)

            Else
                'error has happened
                sLog = commStatus.ToString
                retVal = commStatus

                ' The comparison is made in upper case. For port names containing SMALL or IP, the
                ' IP address is added after a dot in the log and the status text.
                If UCase(doorComPort).IndexOf("SMALL") >= 0 OrElse UCase(doorComPort).IndexOf("IP") >= 0 Then
                    wgDebugWrite(doorComPort & "." & ip & resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commStatus) & "]", EventLogEntryType.Error)
                    gRunInfo = doorComPort & "." & ip & resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commStatus) & "]"
                Else
                    ''wg 门禁选择
                    wgDebugWrite(SetObjToStr(doorComPort) + resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commStatus) & "]", EventLogEntryType.Error)
                    gRunInfo = SetObjToStr(doorComPort) + resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commStatus) & "]"
                End If

            End If
            ' A link that did not open, or a card the controller did not take, is an error too.
            If commStatus <> 0 Then bHaveErrorID = True

            gBDealing = False

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            bHaveErrorID = True
        Finally
            ' gBDealing is cleared here as well, so an exception thrown partway through still ends
            ' the busy state.
            gBDealing = False
            If sncnn.State = ConnectionState.Open Then
                sncnn.Close()
            End If

            If wgCommOp Is Nothing Then
                commStatus = -53
            Else
                Try
                    ' Errors on closing are swallowed so that they cannot hide the status of the
                    ' upload.
                    wgCommOp.comm_close()
                Catch exx As Exception
                End Try
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Sends one delete frame per selected user with a card number, using rows from dvSelectedUsers
    ''' rather than a query, and includes the door number in each frame. Rows with an empty card
    ''' number are skipped, but they still take up an index.
    ''' </summary>
    Private Sub uploadDeleted(ByVal doorIndex As Long)
        Dim Msgbody As String
        Dim doSel As Integer
        Dim controllerSN As String '门禁系统中的序列号
        Dim doorComPort As String
        Dim sncnn As OleDbConnection
        Dim ip As String
        Dim ipport As String
        Dim totalSent As Long
        Dim totalCards As Long
        Dim retBuff(33) As Byte
        Dim sLog As String = ""
        Dim commStatus As Long
        ' This local retVal hides the field, so this routine leaves the field's status from
        ' uploadAdded_V50 as it was.
        Dim retVal As Long
        Dim iCom As Integer
        Dim tries As Long
        Dim bPass As Integer
        Dim controllerNo As Integer
        ''wg 门禁选择
        Dim SendMsg As String
        Dim nTimeout As Long

        nTimeout = 1000
        bPass = 0
        tries = 0
        sncnn = New OleDbConnection(g_cnStrAcc)
        ip = ""
        ipport = ""
        iCom = 0 ''wg 门禁选择
        retVal = -1
        commStatus = -1

        nTimeout = commTimeOut
        Try
            doSel = doorIndex
            ' The door row gives both the controller and, further down, the door number sent in
            ' each frame.
            controllerNo = dtSelectedDoors.Rows(doSel)("f_ControllerNO")
            controllerSN = getControllerSn(controllerNo)
            doorComPort = getComPort(controllerNo)
            Dim sn As String = Hex(CLng(controllerSN))

            ip = getIP(controllerNo)
            ipport = getIPport(controllerNo)


            If wgCommOp Is Nothing Then
                commStatus = -53
            Else
                commStatus = wgCommOp.comm_open(doorComPort, ip, ipport, nTimeout, iCom)
            End If
            ''wg 门禁选择
            If commStatus = 0 Then
                'OK 可以通信

                totalSent = 0
                totalCards = 1

                ' totalCards is the loop variable here. After a full pass it equals
                ' dvSelectedUsers.Count, and after Exit For it is the index of the failing row;
                ' the totals below use it in both cases.
                For totalCards = 0 To dvSelectedUsers.Count - 1
                    If Not SetObjToStr(dvSelectedUsers(CInt(totalCards))("f_CardNO")) = "" Then

                        bPass = 0
                        ' This routine checks cards with isValidWg26Card, while the two V50
                        ' routines use isValidWg10Card.
                        If (isValidWg26Card(dvSelectedUsers(CInt(totalCards))("f_CardNO"))) = False Then
                            wgDebugWrite(CLng(dvSelectedUsers(CInt(totalCards))("f_CardNO")) & "--" & resStr.GetString("strCardNOisWrong"), EventLogEntryType.Error)
                            MsgBox(vbCrLf & vbCrLf & vbCrLf & vbCrLf & CLng(dvSelectedUsers(CInt(totalCards))("f_CardNO")) & "--" & resStr.GetString("strCardNOisWrong"), MsgBoxStyle.Critical, MSGTITLE)
                            commStatus = -53
                            Exit For
                        End If

                        SendMsg = ""
                        SendMsg = SendMsg + Mid(sn, 3, 2) + Mid(sn, 1, 2)

                        SendMsg = SendMsg + "0811" '''+ " "
                        ' The 0-based row index is sent, so skipped rows leave gaps in the
                        ' numbering.
                        SendMsg = SendMsg + intToStr4(totalCards) ''+ " "
                        ' The card number is split into a remainder and a quotient by 100000. For
                        ' card 12345678, the remainder 45678 goes into this field and
                        ' Int(123.45678) = 123 into the byte after it.
                        SendMsg = SendMsg + intToStr4(CLng(dvSelectedUsers(CInt(totalCards))("f_CardNO")) Mod 100000)
                        SendMsg = SendMsg + bytToStr(Int(CLng(dvSelectedUsers(CInt(totalCards))("f_CardNO")) / 100000))

                        ' Takes the door number from the row for doorIndex, so the controller is
                        ' told which of its doors to drop the card from.
                        SendMsg = SendMsg + bytToStr(dtSelectedDoors.Rows(doorIndex)("f_DoorNO"))
                        SendMsg = SendMsg.PadRight(60, "0")
                        SendMsg = SendMsg + _checkSum(SendMsg)

                        SendMsg = "7E" + SendMsg + "0D"

                        Msgbody = SendMsg
                        ' The upload time estimate is shown only when time4upload exceeds 1.
                        If time4upload > 1 Then
                            gRunInfo = resStr.GetString("strDownloading") + ":" + CStr(totalUploaded + totalCards) + "......" + resStr.GetString("strTime4Upload") & time4upload
                        Else
                            gRunInfo = resStr.GetString("strDownloading") + ":" + CStr(totalUploaded + totalCards)
                        End If

                        gProcVal = totalUploaded + totalCards

                        ' DoEvents before each send keeps the progress text and the rest of the UI
                        ' updating while the loop runs on the UI thread.
                        Application.DoEvents()

                        If wgCommOp Is Nothing Then
                            commStatus = -53
                        Else
                            ''wg 门禁选择
                            ' The timeout is the seconds from getTimeout4UploadUpdateOneRegister
                            ' times 1000, plus 400 ms. For example, 3 seconds give 3400 ms.
                            commStatus = wgCommOp.comm_get(doorComPort, ip, Msgbody, getTimeout4UploadUpdateOneRegister(registerCardNum) * 1000 + 400, iCom, sLog, getValidIPPort(ipport))
                        End If
                        ' The first nonzero status stops the loop, and the frames already sent are
                        ' not undone.
                        If commStatus <> 0 Then
                            Exit For
                        End If

                    End If


                Next

                '2.729
                sLog = commStatus.ToString
                retVal = commStatus

                If commStatus = 0 Then
                    ' On success the message gives totalCards, the number of rows walked,
                    ' including rows skipped for an empty card number, not the number of frames
                    ' sent.
                    gRunInfo = (Now & resStr.GetString("strDownloadSuccessfullyTotal") & totalCards)    '' rec_Cnt
                    gProcVal = totalUploaded + totalCards
                    ' gProcVal and totalUploaded both end up as the running total, in the same way
                    ' on success and on failure.
                    totalUploaded = gProcVal

                Else
                    gRunInfo = Now & resStr.GetString("strDownloadFailed") + "[" + CStr(commStatus) + _
                        "]......" + _
                        resStr.GetString("strDownloaded") + ":" & (totalUploaded + totalCards)
                    gProcVal = totalUploaded + totalCards
                    totalUploaded = gProcVal
                End If

                wgDebugWrite(controllerSN + "--" + "DEL-" + resStr.GetString("strDownloadTries") + " = " + CStr(tries), EventLogEntryType.Error)
            Else
                'error has happened
                sLog = commStatus.ToString
                retVal = commStatus

                If UCase(doorComPort).IndexOf("SMALL") >= 0 OrElse UCase(doorComPort).IndexOf("IP") >= 0 Then
                    wgDebugWrite(doorComPort & "." & ip & resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commStatus) & "]", EventLogEntryType.Error)
                    gRunInfo = doorComPort & "." & ip & resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commStatus) & "]"
                Else
                    ''wg 门禁选择
                    wgDebugWrite(SetObjToStr(doorComPort) + resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commStatus) & "]", EventLogEntryType.Error)
                    gRunInfo = SetObjToStr(doorComPort) + resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commStatus) & "]"
                End If

            End If


        Catch ex As Exception
            ' An exception here is only logged; unlike uploadAdded_V50, it does not set
            ' bHaveErrorID.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If sncnn.State = ConnectionState.Open Then
                sncnn.Close()
            End If

            If wgCommOp Is Nothing Then
                commStatus = -53
            Else
                Try
                    wgCommOp.comm_close()
                Catch exx As Exception

                End Try
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Sends delete frames like uploadDeleted, but with the full card number, index 0 in every
    ''' frame and no door number, and it validates cards with isValidWg10Card. Its status stays in
    ''' local variables, and it does not change totalUploaded or gProcVal.
    ''' </summary>
    Private Sub uploadDeleted_V50(ByVal doorIndex As Long, ByVal consumerSelected As String)
        Dim tmpStr As String
        Dim cn As OleDb.OleDbConnection
        Dim iControllerNo As Integer
        Dim strControllerSN As String
        Dim sznBuffer(33) As Byte
        Dim szrBuffer As String = ""
        Dim retValue As Long
        Dim lRowIndex As Long = 0
        Dim lRowCounted As Long = 0
        Dim strComport As String
        Dim iTimeMul As Long = 1000
        Dim rowCount As Long = 0
        Dim index As Long = 0
        Dim sendCmd As String
        Dim show As String
        Dim byteCount As Integer = 0
        Dim iReturn As Integer = -1

        Dim strIPAddr As String = ""
        Dim ipPort As String = ""

        iReturn = 0

        cn = New OleDb.OleDbConnection(g_cnStrAcc)

        strIPAddr = ""
        ipPort = ""

        byteCount = 0
        retValue = -1
        ' Despite its name, iTimeMul holds commTimeOut and is used only as the timeout for opening
        ' the link.
        iTimeMul = commTimeOut
        Try
            '第index个用户信息

            '写入控制器
            index = doorIndex
            iControllerNo = dtSelectedDoors.Rows(index).Item("f_ControllerNO")
            strControllerSN = getControllerSn(iControllerNo)
            strComport = getComPort(iControllerNo)
            ' As in the other routines, the frame starts with the first two character pairs of
            ' this hex serial in swapped order.
            Dim conSn_hex As String = Hex(CLng(strControllerSN))
            strIPAddr = getIP(iControllerNo)
            ipPort = getIPport(iControllerNo)
            If wgCommOp Is Nothing Then
                iReturn = -53
            Else
                iReturn = wgCommOp.comm_open(strComport, strIPAddr, ipPort, CInt(iTimeMul), byteCount)
            End If

            If iReturn = 0 Then
                rowCount = 0
                Dim i As Long = 0

                ' A failed send ends the loop, so the status reported after it is that of the
                ' failing card.
                While i <= dvSelectedUsers.Count - 1
                    ' Rows with an empty card number are passed over, and i still advances at the
                    ' bottom of the loop.
                    If SetObjToStr(dvSelectedUsers.Item(CInt(i))("f_CardNO")) <> "" Then
                        If tmpStr = "" OrElse tmpStr.IndexOf("-" & SetObjToStr(dvSelectedUsers.Item(CInt(i))("f_CardNO")) & "-") < 0 Then
                            lRowIndex = 0
                            ' The card number is converted with CLng first, so a value that is not
                            ' numeric throws and is handled by the Catch instead of this check.
                            If Not isValidWg10Card(CLng(dvSelectedUsers.Item(CInt(i))("f_CardNO"))) Then
                                wgDebugWrite(CStr(CLng(dvSelectedUsers.Item(CInt(i))("f_CardNO"))) & "--" & resStr.GetString("strCardNOisWrong10"), EventLogEntryType.Error)
                                MsgBox(vbCrLf & vbCrLf & vbCrLf & vbCrLf & CStr(CLng(dvSelectedUsers.Item(CInt(i))("f_CardNO"))) & "--" & resStr.GetString("strCardNOisWrong10"), MsgBoxStyle.Critical, MSGTITLE)

                                iReturn = -53
                                Exit While
                            End If
                            '删除挂失卡 
                            show = ""
                            show &= Mid(conSn_hex, 3, 2) & Mid(conSn_hex, 1, 2)
                            show &= "0811"
                            ' Each frame uses index 0 and carries the full card number in eight
                            ' characters, unlike uploadDeleted, which splits the number and adds a
                            ' door byte.
                            show &= intToStr4(0)
                            show &= lngToStr8(CLng(dvSelectedUsers.Item(CInt(i))("f_CardNO")))
                            show = show.PadRight(60, "0"c)
                            show &= _checkSum(show)
                            show = "7E" & show & "0D"
                            sendCmd = show

                            ' Progress text counts rows walked, i, on top of totalUploaded; this
                            ' routine never sets gProcVal.
                            If time4upload > 1 Then
                                gRunInfo = resStr.GetString("strDownloading") & ":" & CStr(totalUploaded + i) & "......" & resStr.GetString("strTime4Upload") & CStr(time4upload)
                            Else
                                gRunInfo = resStr.GetString("strDownloading") & ":" & CStr(totalUploaded + i)
                            End If

                            System.Windows.Forms.Application.DoEvents()

                            If wgCommOp Is Nothing Then
                                iReturn = -53
                            Else
                                Dim uploadStart As DateTime = Now()
                                ' CInt rounds the timeout to the nearest even whole number on a
                                ' tie: 3668.5 ms becomes 3668.
                                iReturn = wgCommOp.comm_get(strComport, strIPAddr, sendCmd, CInt(getTimeout4UploadUpdateOneRegister(registerCardNum) * 1000 + 400), byteCount, szrBuffer, getValidIPPort(ipPort))
                                rowCount = rowCount + 1

                            End If
                            If iReturn <> 0 Then
                                Exit While
                            End If
                        End If
                    End If
                    i = i + 1
                End While

                szrBuffer = iReturn.ToString

                retValue = iReturn

                If iReturn = 0 Then
                    ' rowCount counts only the cards that were actually sent.
                    gRunInfo = Now() & resStr.GetString("strDownloadSuccessfullyTotal") & rowCount
                Else
                    ' i here is the index of the row that failed, so totalUploaded + i counts the
                    ' rows before it, including skipped ones.
                    gRunInfo = Now() & resStr.GetString("strDownloadFailed") & "[" & iReturn & "]......" & resStr.GetString("strDownloaded") & ":" & (totalUploaded + i)
                End If

                wgDebugWrite(strControllerSN & "--" & "DEL" & "-" & resStr.GetString("strDownloadTries") & " = " & lRowCounted, EventLogEntryType.Error)
            Else
                ' When the link did not open, the status is recorded and reported, and no frame is
                ' sent.
                szrBuffer = iReturn.ToString
                retValue = iReturn
                If UCase(strComport).IndexOf("SMALL") >= 0 OrElse UCase(strComport).IndexOf("IP") >= 0 Then
                    wgDebugWrite(strComport & "." & strIPAddr & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(iReturn) & "]", EventLogEntryType.Error)
                    gRunInfo = strComport & "." & strIPAddr & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(iReturn) & "]"
                Else
                    wgDebugWrite(wgTools.SetObjToStr(strComport) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(iReturn) & "]", EventLogEntryType.Error)
                    gRunInfo = wgTools.SetObjToStr(strComport) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(iReturn) & "]"
                End If
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If

            If wgCommOp Is Nothing Then
                iReturn = -53
            Else
                Try
                    ' Errors on closing are ignored so that the status already reported is kept.
                    wgCommOp.comm_close()
                Catch eclose As Exception

                End Try
            End If
        End Try
    End Sub

End Class
