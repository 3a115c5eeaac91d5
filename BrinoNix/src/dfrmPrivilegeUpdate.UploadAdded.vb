' Uploads one door's card privileges to its access controller, sending one framed command per
' card. uploadAdded looks up the controller's serial, port and IP from the selected-door row,
' opens the link through wgCommOp, then reads v_d_Privilege rows in card-number order. For each
' selected consumer with a valid card it builds a hex frame and sends it with comm_get. The
' first-card and multi-card tables are read once into DataViews and filtered per card to set two
' trailing flag fields. Progress goes to gRunInfo, gProcVal and totalUploaded; any failure sets
' bHaveErrorID, and Finally closes the database connection and the link.
Option Strict Off
Option Explicit On
Imports System.Resources

Partial Public Class dfrmPrivilegeUpdate

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' doorIndex is a row position in dtSelectedDoors, not a door ID; the real f_DoorID is read
    ''' from that row. consumerSelected is either empty, meaning every privilege for the door, or
    ''' text spliced verbatim into an SQL IN list, so it must be a comma-separated list of consumer
    ''' IDs.
    ''' </summary>
    Private Sub uploadAdded(ByVal doorIndex As Long, ByVal consumerSelected As String)
        Dim cmdCommand As OleDb.OleDbCommand
        Dim sendStr As String
        Dim cnMdb As OleDb.OleDbConnection
        Dim commPort As String
        Dim controllerNo As Integer
        Dim strControllerSN As String
        Dim doorId As Integer
        Dim cnt As Long
        Dim strIP, strIPPort As String
        Dim plainTxt As Byte() = New Byte(34 - 1) {}
        Dim recvStr As String = ""
        Dim commOpenStatus, newRecordNum As Long
        Dim outPut, cmdText As String
        Dim commStatus, cardTries As Integer
        Dim uploadTries As Long
        Dim timeout4Receive As Long = 1000
        cardTries = 0
        uploadTries = 0
        cnMdb = New OleDb.OleDbConnection(g_cnStrAcc)
        strIP = ""
        strIPPort = ""
        commStatus = 0
        newRecordNum = -1
        commOpenStatus = -1
        ' The starting value of 1000 is always replaced here by commTimeOut before the link is
        ' opened.
        timeout4Receive = commTimeOut
        Dim u8ymdHigh, u8ymdLow As Byte
        Dim strICcardSN As String
        Dim userNum As Long
        Dim dsDoorCardControl As DataSet
        Dim tbDoorFirstCardUsers, dtDoorMoreCardsUsers As DataTable
        Dim dvDoorFirstCardUsers, dvDoorMoreCardsUsers As DataView
        Dim dvDoor_FirstCardCount, dvDoor_MoreCardsCount As Long
        Dim dtrPrivi4upload As OleDb.OleDbDataReader
        Dim strFirstCard As String
        Dim msNow As DateTime
        Dim oneErr, err As Exception

        Try

            doorId = CInt(doorIndex)
            controllerNo = Me.dtSelectedDoors.Rows.Item(doorId).Item("f_ControllerNO")
            strControllerSN = Me.getControllerSn(controllerNo)
            commPort = Me.getComPort(controllerNo)
            ' The serial is turned into hex text so its first two bytes can be placed, swapped, at
            ' the head of every frame. For example, serial 4660 gives "1234", which the frame
            ' writes as "3412".
            strICcardSN = Hex(CLng(strControllerSN))
            strIP = getIP(controllerNo)
            strIPPort = getIPport(controllerNo)

            If wgCommOp Is Nothing Then
                commOpenStatus = -53
            Else
                ' A status of 0 means the link opened. Any other value skips the whole upload and
                ' goes to the failure reporting in the Else branch.
                commOpenStatus = wgCommOp.comm_open(commPort, strIP, strIPPort, timeout4Receive, commStatus)
            End If
            If commOpenStatus = 0 Then
                cnt = 0
                userNum = 1

                '枚举Privilege数据

                '新建所选用户数据
                If consumerSelected = "" Then
                    ' Right-padding the card number with spaces to 20 characters makes text
                    ' ordering match numeric ordering. For example, "   99" sorts before "  100"
                    ' because a space sorts below a digit.
                    cmdText = " SELECT * from v_d_Privilege where  [f_DoorID]= " & dtSelectedDoors.Rows.Item(doorId).Item("f_DoorID") _
                              & "  ORDER BY   Right('                    ' + [f_CardNO],20) ASC"

                Else

                    cmdText = " SELECT * from v_d_Privilege where  [f_DoorID]= " & dtSelectedDoors.Rows.Item(doorId).Item("f_DoorID") & " AND f_ConsumerID IN (" & consumerSelected _
                                  & " )   ORDER BY   Right('                    ' + [f_CardNO],20) ASC"

                End If
                cmdCommand = New OleDb.OleDbCommand(cmdText, cnMdb)
                If cnMdb.State = ConnectionState.Closed Then
                    cnMdb.Open()
                End If

                dsDoorCardControl = New DataSet("doorCardControl")

                cmdText = " SELECT * from t_d_doorFirstCardUsers  "

                Dim daDoor_FirstCard As New OleDb.OleDbDataAdapter(cmdText, cnMdb)

                ' Both helper tables are loaded in full once per call and narrowed later with
                ' RowFilter for each card, rather than queried per row.
                daDoor_FirstCard.Fill(dsDoorCardControl, "t_d_doorFirstCardUsers")

                tbDoorFirstCardUsers = dsDoorCardControl.Tables("t_d_doorFirstCardUsers")

                dvDoorFirstCardUsers = New DataView(tbDoorFirstCardUsers)

                ' The count is taken before any filter is set, so it is the table's total. It lets
                ' the per-card lookup be skipped when the table is empty.
                dvDoor_FirstCardCount = dvDoorFirstCardUsers.Count

                cmdText = " SELECT * from t_d_doorMoreCardsUsers  "

                Dim daDoor_MoreCards As New OleDb.OleDbDataAdapter(cmdText, cnMdb)

                daDoor_MoreCards.Fill(dsDoorCardControl, "t_d_doorMoreCardsUsers")

                dtDoorMoreCardsUsers = dsDoorCardControl.Tables("t_d_doorMoreCardsUsers")
                dvDoorMoreCardsUsers = New DataView(dtDoorMoreCardsUsers)

                dvDoor_MoreCardsCount = dvDoorMoreCardsUsers.Count


                dtrPrivi4upload = cmdCommand.ExecuteReader(CommandBehavior.Default)

                ' userNum restarts at 0, so the user numbers sent in frames run 1, 2, 3 and so on
                ' across the cards actually sent in this call.
                userNum = 0
                Do While dtrPrivi4upload.Read

                    If GlobalVar.gbStopComm Then
                        commOpenStatus = -54
                        Exit Do
                    End If

                    ' The status of the previous card's send is checked here, so the first
                    ' rejected or invalid card stops the loop before the next one is sent.
                    If commOpenStatus <> 0 Then
                        Exit Do
                    End If


                    ' A privilege row is sent only when its consumer is marked bSelected = 1 in
                    ' the form's selection view and its card number is numeric. Other rows are
                    ' skipped without affecting userNum.
                    Me.dvSelectedUsers4upload.RowFilter = "bSelected = 1 AND f_ConsumerID = " & dtrPrivi4upload.Item("f_ConsumerID")
                    If Me.dvSelectedUsers4upload.Count > 0 AndAlso IsNumeric(wgTools.SetObjToStr(dtrPrivi4upload.Item("f_CardNo"))) Then
                        userNum = userNum + 1

                        ' This form-level counter keeps growing across calls and feeds the
                        ' per-card receive timeout computed for comm_get below.
                        Me.registerCardNum = Me.registerCardNum + 1
                        cardTries = 0

                        If Not wgTools.isValidWg26Card(CLng(dtrPrivi4upload.Item("f_CardNo"))) Then
                            wgDebugWrite(dtrPrivi4upload.Item("f_CardNo") & "--" & resStr.GetString("strCardNOisWrong"), EventLogEntryType.Error)
                            MsgBox(vbCrLf & vbCrLf & vbCrLf & vbCrLf & dtrPrivi4upload.Item("f_CardNo") & "--" & resStr.GetString("strCardNOisWrong"), MsgBoxStyle.Critical, MSGTITLE)
                            ' Setting a nonzero status here makes the top of the loop exit on the
                            ' next row, so no further cards are sent after an invalid one.
                            commOpenStatus = -53
                            Me.bHaveErrorID = True
                        Else

                            outPut = ""

                            ' The frame body is hex text. It opens with the controller serial
                            ' bytes swapped, as in the "3412" example above, followed by the
                            ' command code.
                            outPut = outPut & Mid(strICcardSN, 3, 2) & Mid(strICcardSN, 1, 2)

                            '命令码
                            outPut = outPut + "0711"

                            '新用户编号；4字节
                            outPut = outPut + wgTools.intToStr4(CInt(userNum))

                            '卡片编号；
                            outPut = outPut + wgTools.intToStr4(CInt(CLng(dtrPrivi4upload.Item("f_CardNo")) Mod 100000))
                            '识别码
                            outPut = outPut + wgTools.bytToStr(CLng(Int(CLng(dtrPrivi4upload.Item("f_CardNo")) / 100000)))

                            outPut = outPut + wgTools.bytToStr(CLng(dtrPrivi4upload.Item("f_DoorNO")))

                            Dim dtBegin As Date = CDate(dtrPrivi4upload.Item("f_BeginYMD"))
                            Dim u8ext1 As Byte
                            Dim u8ext2 As Byte = 0
                            u8ext1 = 0
                            wgTools.msDateToWgDate(dtBegin, u8ymdHigh, u8ymdLow, u8ext2, u8ext1)
                            ' The date's low byte is written before its high byte, and the same
                            ' order is used for the end date.
                            outPut = outPut + wgTools.bytToStr(u8ymdLow)
                            outPut = outPut + wgTools.bytToStr(u8ymdHigh)

                            Dim dtEnd As Date = CDate(dtrPrivi4upload.Item("f_EndYMD"))
                            u8ext1 = 0
                            u8ext2 = 0
                            ' This call overwrites u8ymdHigh and u8ymdLow, so the begin date
                            ' must already be appended before it.
                            wgTools.msDateToWgDate(dtEnd, u8ymdHigh, u8ymdLow, u8ext1, u8ext2)
                            outPut = outPut + wgTools.bytToStr(u8ymdLow)
                            outPut = outPut + wgTools.bytToStr(u8ymdHigh)

                            outPut = outPut + wgTools.bytToStr(CLng(dtrPrivi4upload.Item("f_ControlSegID")))


                            ' Only the first six characters of the eight-character password text
                            ' go into the frame.
                            outPut = outPut + Mid(wgTools.lngToStr8(dtrPrivi4upload.Item("f_Password")), 1, 6)

                            ' strFirstCard is reused for both flag fields. It holds "01" when this
                            ' consumer is a first-card user for this door, otherwise "00".
                            strFirstCard = "00"
                            '检查FirstCard的设置
                            If dvDoor_FirstCardCount > 0 Then
                                dvDoorFirstCardUsers.RowFilter = "f_DoorID=" & dtrPrivi4upload.Item("f_DoorID") & " AND f_ConsumerID= " & dtrPrivi4upload.Item("f_ConsumerID")
                                If dvDoorFirstCardUsers.Count > 0 Then
                                    strFirstCard = "01"
                                End If
                            End If
                            outPut = outPut + strFirstCard

                            strFirstCard = "00"
                            '检查MoreCards的配置，主要是给多卡开门组标识

                            If dvDoor_MoreCardsCount > 0 Then
                                dvDoorMoreCardsUsers.RowFilter = "f_DoorID=" & dtrPrivi4upload.Item("f_DoorID") & " AND f_ConsumerID= " & dtrPrivi4upload.Item("f_ConsumerID")
                                If dvDoorMoreCardsUsers.Count > 0 Then
                                    ' For a multi-card consumer, the group ID comes from the first
                                    ' matching row. If no row matches, "00" is sent.
                                    strFirstCard = wgTools.bytToStr(CLng(dvDoorMoreCardsUsers.Item(0)("f_MoreCards_GrpID")))
                                End If
                            End If
                            outPut = outPut + strFirstCard

                            ' The body is padded with '0' characters to 60 hex characters before
                            ' the checksum is added. PadRight leaves a longer body unchanged.
                            outPut = outPut.PadRight(60, "0"c)
                            outPut = outPut + wgTools._checkSum(outPut)
                            ' The checksum covers only the padded body; the 7E and 0D markers are
                            ' added around it afterwards.
                            outPut = "7E" & outPut & "0D"

                            sendStr = outPut

                            If time4upload > 1 Then
                                gRunInfo = resStr.GetString("strDownloading") & ":" & totalUploaded + userNum & "......" & resStr.GetString("strTime4Upload") & time4upload
                            Else
                                gRunInfo = resStr.GetString("strDownloading") & ":" & totalUploaded + userNum
                            End If
                            '记录当前的用户数
                            gProcVal = totalUploaded + userNum
                            ' The message queue is processed so the form can show the new progress
                            ' text before the blocking send.
                            Application.DoEvents()

                            If wgCommOp Is Nothing Then
                                commOpenStatus = -53
                            Else
                                '记录开始时间
                                msNow = Now
                                ' The receive timeout in milliseconds is the helper's value for
                                ' the current registerCardNum times 1000, plus 400. The returned
                                ' status is checked at the top of the next loop pass.
                                commOpenStatus = wgCommOp.comm_get(commPort, strIP, sendStr, _
                                                        CInt((getTimeout4UploadUpdateOneRegister(registerCardNum) * 1000) + 400), _
                                                        commStatus, recvStr, wgTools.getValidIPPort(strIPPort))
                            End If
                        End If

                    End If

                Loop

                recvStr = commOpenStatus.ToString
                newRecordNum = commOpenStatus

                '条件全部满足才能正确进行下去
                If commOpenStatus = 0 Then
                    gRunInfo = Now & resStr.GetString("strDownloadSuccessfullyTotal")

                    ' userNum counts every card sent in this call, so the running total advances
                    ' by that amount.
                    totalUploaded = totalUploaded + userNum

                    gProcVal = totalUploaded

                    wgLog(strControllerSN & "--" & resStr.GetString("strAdd") & "  " & userNum & "  " & resStr.GetString("strUnit") & ".", EventLogEntryType.Information, Nothing)
                Else

                    gRunInfo = Now & resStr.GetString("strDownloadFailed") & "[" & commOpenStatus & "]......" & resStr.GetString("strDownloaded") & ":" & totalUploaded + userNum
                    ' userNum already includes the card whose send failed, because it is
                    ' incremented before the frame is built. The total and the logged count
                    ' therefore include that card.
                    totalUploaded = totalUploaded + userNum

                    '记录当前的用户数
                    gProcVal = totalUploaded
                    '写入下载错误信息到日志文件；

                    wgLog(strControllerSN & "--" & resStr.GetString("strDownloadFailed") & "[" & commOpenStatus & "]......" & resStr.GetString("strDownloaded") & ":" & userNum, EventLogEntryType.Information, Nothing)
                End If


                wgDebugWrite(strControllerSN & "--ADD-" & resStr.GetString("strDownloadTries") & " = " & uploadTries, EventLogEntryType.Error)
            Else
                recvStr = commOpenStatus.ToString
                newRecordNum = commOpenStatus
                ' Port names containing SMALL or IP include the IP address in the message; other
                ' ports report the port name alone.
                If UCase(commPort).IndexOf("SMALL") >= 0 OrElse UCase(commPort).IndexOf("IP") >= 0 Then
                    wgDebugWrite(commPort + "." + strIP + resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commOpenStatus) + "]", System.Diagnostics.EventLogEntryType.Error)

                    gRunInfo = commPort + "." + strIP + resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commOpenStatus) + "]"
                Else
                    wgDebugWrite(wgTools.SetObjToStr(commPort) + resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commOpenStatus) + "]", System.Diagnostics.EventLogEntryType.Error)

                    gRunInfo = wgTools.SetObjToStr(commPort) + resStr.GetString("strOpenFailed") + "[" + getCommStatusDesc(commOpenStatus) + "]"
                End If

            End If
            ' A link that did not open, or a card the controller did not take, is an error too.
            If commOpenStatus <> 0 Then Me.bHaveErrorID = True



        Catch oneErr
            ' Any exception, such as a bad date or card value in a row, ends the upload for this
            ' door and still adds the cards counted so far to totalUploaded.
            wgDebugWrite(oneErr.ToString, System.Diagnostics.EventLogEntryType.Error)
            Me.bHaveErrorID = True
            gRunInfo = Now & resStr.GetString("strDownloadFailed") & "......" & resStr.GetString("strDownloaded") & ":" & totalUploaded + userNum
            totalUploaded = totalUploaded + userNum
            gProcVal = totalUploaded
        Finally
            ' The connection is closed on every path, including early exits and exceptions.
            If cnMdb.State = ConnectionState.Open Then
                cnMdb.Close()
            End If

            If Me.wgCommOp Is Nothing Then
                commOpenStatus = -53
            Else
                ' Errors from closing the link are caught and ignored, so a failed close cannot
                ' replace the outcome already reported.
                Try
                    Me.wgCommOp.comm_close()
                Catch err
                End Try
            End If
        End Try

    End Sub

End Class
