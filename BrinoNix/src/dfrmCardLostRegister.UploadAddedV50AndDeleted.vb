' Sends card data for one selected door's controller as framed hex-text messages, one message per
' card, over a link opened through wgCommOp. uploadAdded_V50 reads privilege rows from the
' database sorted by card number. It looks up first-card and more-cards settings for doors 1 to 4
' and packs them into each message. uploadDeleted walks the rows of dvSelectedUsers and sends each
' card number with the door's own number. Both methods open the link first and stop at the first
' nonzero status. Both report through gRunInfo and gProcVal, add to the running totalUploaded, and
' close the database connection and the link in Finally.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Imports WgTools.wgTools
Imports WgUaze.RunLog
Imports WgUaze.DotNetMail
Partial Public Class dfrmCardLostRegister
    Inherits System.Windows.Forms.Form
#Region " Windows Form 设计器生成的代码 "


    'wg comm test --------------------------------------------------------


#End Region

    '--------------------------------------------------------------------------------
    '
    Private Sub uploadAdded_V50(ByVal doorIndex As Long, ByVal consumerSelected As String)
        ' Opens the link to the controller that owns row doorIndex of dtSelectedDoors and streams
        ' one message per privilege row for consumerSelected. The result is left in retVal, which
        ' is not declared here, so code outside this method can read it after return.
        Dim doSel As Integer
        Dim doorControllerID As String '门禁系统中的序列号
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
        Dim controllerNO As Integer
        ''wg 门禁选择
        Dim SendMsg As String
        Dim Msgbody As String
        Dim nTimeout As Long

        ' nTimeout starts at 1000, but it is replaced by commTimeOut before the link is opened.
        nTimeout = 1000
        bPass = 0
        tries = 0
        sncnn = New OleDbConnection(g_cnStrAcc)
        ip = ""
        ipport = ""
        iCom = 0 ''wg 门禁选择
        ' retVal and commStatus start at -1, so an exception before the upload loop leaves a
        ' nonzero result.
        retVal = -1
        commStatus = -1

        nTimeout = commTimeOut
        Try
            doSel = doorIndex
            ' The door row only supplies the controller number; the serial, port, IP and IP port
            ' are all looked up from it.
            controllerNO = dtSelectedDoors.Rows(doSel)("f_ControllerNO")

            doorControllerID = getControllerSn(controllerNO)
            doorComPort = getComPort(controllerNO)

            ' The serial becomes hex text. The header later takes its first four hex digits with
            ' the two pairs swapped, so serial 6699 (hex 1A2B) is written as 2B1A.
            Dim sn As String = Hex(CLng(doorControllerID))

            ip = getIP(controllerNO)
            ipport = getIPport(controllerNO)


            ' Without a wgCommOp the status becomes -53 and nothing is sent; the same value is
            ' used below for a bad card number.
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
                ' The extra ORDER BY pads each card number on the left to 20 characters so that
                ' the text sort follows numeric order, putting 99 before 100.
                cmdText = getSql4PrivilegeV50(dtSelectedDoors.Rows(doSel)("f_ControllerID"), consumerSelected, "  ORDER BY  Right('                    ' + [f_CardNO],20) ASC")
                cmd = New OleDbCommand(cmdText, sncnn)


                'upload extend controls
                If sncnn.State = ConnectionState.Closed Then
                    sncnn.Open()
                End If
                ' First-card and more-cards rows for all doors are loaded once, joined to t_b_Door
                ' for the controller ID and door number, and then filtered per card inside the
                ' loop.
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

                Dim rdr As OleDbDataReader = cmd.ExecuteReader(CommandBehavior.Default)
                ' totalCards restarts at 0 and is raised before each message is built, so the
                ' first card is sent with index 1.
                totalCards = 0

                Dim i As Integer
                Dim iMoreCardsGrpID(3) As Integer
                Dim controlAttri As Integer
                While rdr.Read() = True
                    ' gbStopComm is checked before each card; when it is set, the loop ends with
                    ' status -54 and the cards already sent stay counted.
                    If gbStopComm Then
                        commStatus = -54
                        Exit While
                    End If

                    If commStatus <> 0 Then
                        Exit While
                    End If

                    ' One invalid card number stops the whole upload: it is logged, shown in a
                    ' message box, and the status is set to -53.
                    If isValidWg10Card(rdr("f_CardNo")) = False Then
                        wgDebugWrite(rdr("f_CardNo") & "--" & resStr.GetString("strCardNOisWrong10"), EventLogEntryType.Error)
                        MsgBox(vbCrLf & vbCrLf & vbCrLf & vbCrLf & rdr("f_CardNo") & "--" & resStr.GetString("strCardNOisWrong10"), MsgBoxStyle.Critical, MSGTITLE)
                        commStatus = -53
                        Exit While
                    End If

                    '''再添加制定应用控制数据
                    controlAttri = 0
                    For i = 0 To 3
                        iMoreCardsGrpID(i) = 0
                    Next

                    ' For each door 1 to 4, only the first matching more-cards row gives that
                    ' door's group ID, and any first-card row sets that door's bit in
                    ' controlAttri. With no matching rows, both stay 0.
                    For i = 0 To 3
                        If dvSelected_cnt_Mc > 0 Then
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
                    ' registerCardNum is not reset in this method, so it keeps growing across
                    ' calls; uploadDeleted uses it to size its timeout.
                    registerCardNum = registerCardNum + 1
                    SendMsg = ""
                    'wg begin
                    SendMsg = SendMsg + Mid(sn, 3, 2) + Mid(sn, 1, 2)

                    SendMsg = SendMsg + "0711" '''+ " "
                    SendMsg = SendMsg + intToStr4(totalCards) ''+ " "
                    SendMsg = SendMsg + lngToStr8(rdr("f_CardNo"))

                    'iMoreCardsGrpID 2字节
                    SendMsg = SendMsg + bytToStr(iMoreCardsGrpID(0) + (iMoreCardsGrpID(1) << 4))
                    ' Doors 3 and 4 share this byte, packed the same way as doors 1 and 2 in the
                    ' line above, with the lower door in the low four bits. Groups 2 and 3 give 2
                    ' + 48 = 50.
                    SendMsg = SendMsg + bytToStr(iMoreCardsGrpID(2) + (iMoreCardsGrpID(3) << 4))

                    Dim byt1, byt2 As Byte
                    Dim byt3, byt4 As Byte
                    ' Only byt2 and then byt1 of the four converted bytes are sent for the end
                    ' date.
                    msDateToWgDate(CDate(rdr("f_EndYMD")), byt1, byt2, byt3, byt4)

                    SendMsg = SendMsg + bytToStr(byt2)
                    SendMsg = SendMsg + bytToStr(byt1)

                    SendMsg = SendMsg + bytToStr(controlAttri)

                    ' Only the first six characters of the password text go into the message.
                    SendMsg = SendMsg + Mid(lngToStr8(rdr("f_Password")), 1, 6)
                    SendMsg = SendMsg + bytToStr(rdr("f_ControlSegID1")) + bytToStr(rdr("f_ControlSegID2")) + bytToStr(rdr("f_ControlSegID3")) + bytToStr(rdr("f_ControlSegID4"))
                    ' Padding with "0" to 54 characters fixes where the high part of the index
                    ' goes. If the text is already longer, PadRight leaves it unchanged.
                    SendMsg = SendMsg.PadRight(54, "0")

                    ' The index shifted right by 16 carries the part above 16 bits: index 70000
                    ' gives 1 here.
                    SendMsg = SendMsg + intToStr4(Int(totalCards >> 16))
                    SendMsg = SendMsg.PadRight(60, "0")
                    ' The checksum covers everything built so far, and the 7E and 0D markers are
                    ' added only after it.
                    SendMsg = SendMsg + _checkSum(SendMsg)


                    SendMsg = "7E" + SendMsg + "0D"

                    Msgbody = SendMsg
                    ' Progress is reported per card through these shared fields.
                    gRunInfo = resStr.GetString("strDownloading") + ":" + CStr(totalCards)
                    gBDealing = True
                    gProcVal = totalCards


                    'Grant command
                    If wgCommOp Is Nothing Then
                        commStatus = -53
                    Else
                        ' Each card waits up to nTimeout for its answer, and the IP port is passed
                        ' through getValidIPPort.
                        commStatus = wgCommOp.comm_get(doorComPort, ip, Msgbody, nTimeout, iCom, sLog, getValidIPPort(ipport))
                    End If

                    ' The Select always takes Case 3, so any nonzero status ends the loop and is
                    ' kept as the result.
                    If commStatus <> 0 Then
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
                ' Whether the loop finished or stopped, the status becomes retVal. The cards
                ' counted in this call are added to totalUploaded, and both messages show the
                ' running total.
                sLog = commStatus.ToString
                retVal = commStatus

                If commStatus = 0 Then
                    gRunInfo = (Now & resStr.GetString("strDownloadSuccessfullyTotal") & (totalUploaded + totalCards))    '' rec_Cnt
                    totalUploaded = totalUploaded + totalCards

                Else
                    gRunInfo = Now & resStr.GetString("strDownloadFailed") + "[" + CStr(commStatus) + _
                        "]......" + _
                        resStr.GetString("strDownloaded") + ":" & (totalUploaded + totalCards)
                    totalUploaded = totalUploaded + totalCards
                End If


                wgDebugWrite(doorControllerID + "--" + "ADD-" + resStr.GetString("strDownloadTries") + " = " + CStr(tries), EventLogEntryType.Error)

            Else
                'error has happened
                sLog = commStatus.ToString
                retVal = commStatus

                ' For port names containing SMALL or IP, the message includes the IP address; for
                ' other ports it shows only the port name.
                If UCase(doorComPort).IndexOf("SMALL") >= 0 OrElse UCase(doorComPort).IndexOf("IP") >= 0 Then
                    wgDebugWrite(doorComPort & "." & ip & resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commStatus) & "]", EventLogEntryType.Error)
                    gRunInfo = doorComPort & "." & ip & resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commStatus) & "]"
                Else
                    ''wg 门禁选择
                    wgDebugWrite(SetObjToStr(doorComPort) + resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commStatus) & "]", EventLogEntryType.Error)
                    gRunInfo = SetObjToStr(doorComPort) + resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commStatus) & "]"
                End If

            End If

            gBDealing = False

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' gBDealing is cleared on the normal path and again here, so it is also false after an
            ' exception.
            gBDealing = False
            ' Cleanup runs whatever happened: the database connection is closed if open, and the
            ' link is closed with any error from comm_close ignored.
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

    '--------------------------------------------------------------------------------
    '
    Private Sub uploadDeleted(ByVal doorIndex As Long)
        ' Sends one message per row of dvSelectedUsers that has a card number, each carrying that
        ' number and the door number from row doorIndex of dtSelectedDoors. retVal is local here,
        ' so the result is only reported through gRunInfo and the log.
        Dim Msgbody As String
        Dim doSel As Integer
        Dim doorControllerID As String '门禁系统中的序列号
        Dim doorComPort As String
        Dim sncnn As OleDbConnection
        Dim ip As String
        Dim ipport As String
        Dim totalSent As Long
        Dim totalCards As Long
        Dim retBuff(33) As Byte
        Dim sLog As String = ""
        Dim commStatus As Long
        Dim retVal As Long
        Dim iCom As Integer
        Dim tries As Long
        Dim bPass As Integer
        Dim controllerNO As Integer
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
            controllerNO = dtSelectedDoors.Rows(doSel)("f_ControllerNO")
            doorControllerID = getControllerSn(controllerNO)
            doorComPort = getComPort(controllerNO)
            Dim sn As String = Hex(CLng(doorControllerID))

            ip = getIP(controllerNO)
            ipport = getIPport(controllerNO)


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

                ' totalCards doubles as the row index, so messages here are numbered from 0,
                ' unlike in uploadAdded_V50. After a full loop it equals dvSelectedUsers.Count,
                ' for example 3 for three rows.
                For totalCards = 0 To dvSelectedUsers.Count - 1
                    ' Rows with an empty card number are skipped without sending, but they still
                    ' advance the index.
                    If Not SetObjToStr(dvSelectedUsers(CInt(totalCards))("f_CardNO")) = "" Then

                        bPass = 0
                        ' The card check here is isValidWg26Card, and one failure stops all
                        ' further sends with status -53.
                        If (isValidWg26Card(dvSelectedUsers(CInt(totalCards))("f_CardNO"))) = False Then
                            wgDebugWrite(CLng(dvSelectedUsers(CInt(totalCards))("f_CardNO")) & "--" & resStr.GetString("strCardNOisWrong"), EventLogEntryType.Error)
                            MsgBox(vbCrLf & vbCrLf & vbCrLf & vbCrLf & CLng(dvSelectedUsers(CInt(totalCards))("f_CardNO")) & "--" & resStr.GetString("strCardNOisWrong"), MsgBoxStyle.Critical, MSGTITLE)
                            commStatus = -53
                            Exit For
                        End If

                        SendMsg = ""
                        SendMsg = SendMsg + Mid(sn, 3, 2) + Mid(sn, 1, 2)

                        SendMsg = SendMsg + "0811" '''+ " "
                        SendMsg = SendMsg + intToStr4(totalCards) ''+ " "
                        ' The card number is split in decimal: 12345678 sends 45678 through
                        ' intToStr4, and sends 123, the floor of the division by 100000, as one
                        ' byte.
                        SendMsg = SendMsg + intToStr4(CLng(dvSelectedUsers(CInt(totalCards))("f_CardNO")) Mod 100000)
                        SendMsg = SendMsg + bytToStr(Int(CLng(dvSelectedUsers(CInt(totalCards))("f_CardNO")) / 100000))

                        ' The door number comes from the door row, not from the user row.
                        SendMsg = SendMsg + bytToStr(dtSelectedDoors.Rows(doorIndex)("f_DoorNO"))
                        SendMsg = SendMsg.PadRight(60, "0")
                        SendMsg = SendMsg + _checkSum(SendMsg)

                        SendMsg = "7E" + SendMsg + "0D"

                        Msgbody = SendMsg
                        ' When time4upload is above 1, the progress text also shows it.
                        If time4upload > 1 Then
                            gRunInfo = resStr.GetString("strDownloading") + ":" + CStr(totalUploaded + totalCards) + "......" + resStr.GetString("strTime4Upload") & time4upload
                        Else
                            gRunInfo = resStr.GetString("strDownloading") + ":" + CStr(totalUploaded + totalCards)
                        End If

                        gProcVal = totalUploaded + totalCards

                        ' DoEvents lets the form handle pending window messages before each send.
                        Application.DoEvents()

                        If wgCommOp Is Nothing Then
                            commStatus = -53
                        Else
                            ''wg 门禁选择
                            ' The timeout is the seconds from getTimeout4UploadUpdateOneRegister
                            ' times 1000, plus 400 ms. For example, 3 seconds give 3400 ms.
                            commStatus = wgCommOp.comm_get(doorComPort, ip, Msgbody, getTimeout4UploadUpdateOneRegister(registerCardNum) * 1000 + 400, iCom, sLog, getValidIPPort(ipport))
                        End If
                        ' The first nonzero status ends the loop, leaving totalCards at the
                        ' failing row.
                        If commStatus <> 0 Then
                            Exit For
                        End If

                    End If


                Next

                '2.729
                sLog = commStatus.ToString
                retVal = commStatus

                ' On success the text shows only this call's count, while failure shows the
                ' running total. Both branches add totalCards to totalUploaded through gProcVal.
                If commStatus = 0 Then
                    gRunInfo = (Now & resStr.GetString("strDownloadSuccessfullyTotal") & totalCards)    '' rec_Cnt
                    gProcVal = totalUploaded + totalCards
                    totalUploaded = gProcVal

                Else
                    gRunInfo = Now & resStr.GetString("strDownloadFailed") + "[" + CStr(commStatus) + _
                        "]......" + _
                        resStr.GetString("strDownloaded") + ":" & (totalUploaded + totalCards)
                    gProcVal = totalUploaded + totalCards
                    totalUploaded = gProcVal
                End If

                wgDebugWrite(doorControllerID + "--" + "DEL-" + resStr.GetString("strDownloadTries") + " = " + CStr(tries), EventLogEntryType.Error)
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
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' Finally closes the connection if it is open and closes the link, ignoring errors
            ' from comm_close. Unlike uploadAdded_V50, gBDealing is not changed here.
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


End Class
