' Talks to door controllers over a serial port or IP for the card-loss register form. Each command
' is a hex frame made of a byte-swapped serial header, a command code and zero-filled data,
' followed by a checksum and wrapped in "7E" … "0D". Each exchange opens the port through
' wgCommOp, calls comm_get and closes the port in a Finally. Before sendCommand4Mj4SingleClient
' sends anything, controllerAllowAccess consults a per-serial allow-access state held in the
' parallel lists arrControlSN, arrControlAllowAccess and arrControlAllowAccessStartTime, which
' checkControllerAllowAccess fills. uploadDeleted_V50 finds a door's controller through the
' t_b_Controller lookups and deletes each selected card, reporting progress in gRunInfo.
' getIntervalComport4SingleClient loads commTimeOut and the retry settings that the exchanges use.
Partial Public Class dfrmCardLostRegister
    Inherits System.Windows.Forms.Form

#Region "Field"

    'private resourceManager

    'params for upload deleted data

    '将所有控制器序列号加入队列
    '将所有允许访问标志加入队列
    '将所有允许访问标志数组加入队列

#End Region

#Region "Method"

    '从控制器中删除挂失卡
    Private Sub uploadDeleted_V50(ByVal doorIndex As Long, ByVal consumerSelected As String)
        ' Sends one delete frame per card in dvSelectedUsers to the controller that owns row
        ' doorIndex of dtSelectedDoors, using a single open and close of its port. The outcome is
        ' reported only through gRunInfo and the debug log. An invalid card number stops the run
        ' with a message box and status -53.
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
        Dim iReturn As Integer

        Dim strIPAddr As String = ""
        Dim ipPort As String = ""

        iReturn = 0

        cn = New OleDb.OleDbConnection(g_cnStrAcc)

        strIPAddr = ""
        ipPort = ""

        byteCount = 0
        retValue = -1
        ' commTimeOut, loaded by getIntervalComport4SingleClient, is the timeout for opening the
        ' port; each card's exchange gets its own longer timeout below.
        iTimeMul = commTimeOut
        Try
            '第index个用户信息

            '写入控制器
            index = doorIndex
            ' doorIndex must be a valid row of dtSelectedDoors; an out-of-range index throws into
            ' the Catch, which only logs it.
            iControllerNo = dtSelectedDoors.Rows(index).Item("f_ControllerNO")
            strControllerSN = getControllerSn(iControllerNo)
            strComport = getComPort(iControllerNo)
            Dim conSn_hex As String = Hex(CLng(strControllerSN)).PadLeft(4, "0"c)
            strIPAddr = getIP(iControllerNo)
            ipPort = getIPport(iControllerNo)
            ' -53 is the status used throughout this class when wgCommOp is missing, and it is
            ' then handled like any failed open.
            If wgCommOp Is Nothing Then
                iReturn = -53
            Else
                iReturn = wgCommOp.comm_open(strComport, strIPAddr, ipPort, CInt(iTimeMul), byteCount)
            End If

            ' Cards are sent only after a successful open; otherwise the Else branch reports the
            ' open failure through getCommStatusDesc.
            If iReturn = 0 Then
                rowCount = 0
                Dim i As Long = 0

                ' A failed send ends the loop, so the status reported after it is that of the
                ' failing card.
                While i <= dvSelectedUsers.Count - 1
                    ' Users with an empty card number are skipped and do not count toward
                    ' rowCount.
                    If SetObjToStr(dvSelectedUsers.Item(CInt(i))("f_CardNO")) <> "" Then
                        ' tmpStr is searched as a list of "-card-" entries; a card found in it is
                        ' skipped, and an empty list lets every card through.
                        If tmpStr = "" OrElse tmpStr.IndexOf("-" & SetObjToStr(dvSelectedUsers.Item(CInt(i))("f_CardNO")) & "-") < 0 Then
                            lRowIndex = 0
                            ' Validation runs before the frame is built, so an invalid card stops
                            ' the loop before anything is sent for it; cards earlier in the view
                            ' have already been deleted.
                            If Not isValidWg10Card(CLng(dvSelectedUsers.Item(CInt(i))("f_CardNO"))) Then
                                wgDebugWrite(CStr(CLng(dvSelectedUsers.Item(CInt(i))("f_CardNO"))) & "--" & resStr.GetString("strCardNOisWrong10"), EventLogEntryType.Error)
                                MsgBox(vbCrLf & vbCrLf & vbCrLf & vbCrLf & CStr(CLng(dvSelectedUsers.Item(CInt(i))("f_CardNO"))) & "--" & resStr.GetString("strCardNOisWrong10"), MsgBoxStyle.Critical, MSGTITLE)

                                iReturn = -53
                                Exit While
                            End If
                            '删除挂失卡 
                            show = ""
                            ' The header takes only the first four hex digits of the serial, with
                            ' the two pairs swapped: serial 0x1234 gives "3412". Fewer than four
                            ' digits are padded with leading zeros, and digits past the fourth are
                            ' dropped.
                            show &= Mid(conSn_hex, 3, 2) & Mid(conSn_hex, 1, 2)
                            ' After the four header digits come the four-digit command code,
                            ' intToStr4(0) and the card number as lngToStr8; the rest of the body
                            ' is zero-filled to 60 characters.
                            show &= "0811"
                            show &= intToStr4(0)
                            show &= lngToStr8(CLng(dvSelectedUsers.Item(CInt(i))("f_CardNO")))
                            show = show.PadRight(60, "0"c)
                            ' The checksum covers only the 60-character body. It is computed
                            ' before the "7E" start and "0D" end markers are added, so this order
                            ' must be kept.
                            show &= _checkSum(show)
                            show = "7E" & show & "0D"
                            sendCmd = show

                            ' totalUploaded + i is the running position shown to the user; the
                            ' attempt count is appended only when time4upload exceeds 1.
                            If time4upload > 1 Then
                                gRunInfo = resStr.GetString("strDownloading") & ":" & CStr(totalUploaded + i) & "......" & resStr.GetString("strTime4Upload") & CStr(time4upload)
                            Else
                                gRunInfo = resStr.GetString("strDownloading") & ":" & CStr(totalUploaded + i)
                            End If

                            ' DoEvents lets the form process pending messages, so the new gRunInfo
                            ' text can appear while the loop blocks on each exchange.
                            System.Windows.Forms.Application.DoEvents()

                            If wgCommOp Is Nothing Then
                                iReturn = -53
                            Else
                                Dim uploadStart As DateTime = Now()
                                ' The reply timeout is in milliseconds: if
                                ' getTimeout4UploadUpdateOneRegister returns 2, the wait is 2 *
                                ' 1000 + 400 = 2400 ms. The reply text lands in szrBuffer, but
                                ' only the returned status decides whether the loop goes on.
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

                ' iReturn now holds the status of the last exchange, or -53 from an invalid card,
                ' and it is 0 only when every non-skipped card went through.
                szrBuffer = iReturn.ToString

                retValue = iReturn

                If iReturn = 0 Then
                    ' rowCount counts only the cards that were actually sent.
                    gRunInfo = Now() & resStr.GetString("strDownloadSuccessfullyTotal") & rowCount
                Else
                    ' On failure i still points at the card that failed, so the number shown is
                    ' the position reached, not the count of deleted cards.
                    gRunInfo = Now() & resStr.GetString("strDownloadFailed") & "[" & iReturn & "]......" & resStr.GetString("strDownloaded") & ":" & (totalUploaded + i)
                End If

                wgDebugWrite(strControllerSN & "--" & "DEL" & "-" & resStr.GetString("strDownloadTries") & " = " & lRowCounted, EventLogEntryType.Error)
            Else
                szrBuffer = iReturn.ToString
                retValue = iReturn
                ' For port names containing "SMALL" or "IP", the message includes the IP address;
                ' other port names appear alone.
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

            ' comm_close runs on every exit path, including after an exception, and its own errors
            ' are swallowed so they cannot replace the outcome already logged.
            If wgCommOp Is Nothing Then
                iReturn = -53
            Else
                Try
                    wgCommOp.comm_close()
                Catch eclose As Exception

                End Try
            End If
        End Try
    End Sub

    '读取系统通信参数
    Private Sub getIntervalComport4SingleClient()
        ' Reads the communication settings from t_a_SystemParam into shared fields, matching each
        ' row by f_No, and then copies them into wgCommOp.
        Dim cn As OleDb.OleDbConnection = Nothing
        Dim dtr As OleDb.OleDbDataReader
        Dim cms As OleDb.OleDbCommand
        Dim strSelect As String
        Dim strCon As String
        Dim strPort As String = DefaultComPort
        Try
            strCon = g_cnStrAcc
            ' Ascending f_No order lets the watch settings default to the general ones: row 13
            ' sets both commTimeOut and watchTimeout, and a later row 19 overrides watchTimeout
            ' alone. Rows 14 and 20, and rows 15 and 21, pair up the same way.
            strSelect = "SELECT * FROM t_a_SystemParam " & "ORDER BY f_NO ASC "
            cn = New OleDb.OleDbConnection(strCon)
            cn.Open()

            cms = New OleDb.OleDbCommand(strSelect, cn)
            dtr = cms.ExecuteReader(CommandBehavior.Default)

            While dtr.Read()
                ' bDataServer becomes True as soon as any parameter row is read, so an empty table
                ' leaves it unchanged.
                bDataServer = True
                If dtr("f_No") = 11 Then
                    DefaultComPort = dtr("f_value")
                End If
                If dtr("f_No") = 13 Then
                    commTimeOut = dtr("f_value")
                    watchTimeout = dtr("f_value")
                End If

                If dtr("f_No") = 14 Then
                    triesMax = dtr("f_value")
                    watchTries = dtr("f_value")
                End If

                If dtr("f_No") = 15 Then
                    tryInterval = dtr("f_value")
                    watchTryInterval = dtr("f_value")
                End If

                If dtr("f_No") = 19 Then
                    watchTimeout = dtr("f_value")
                End If

                If dtr("f_No") = 20 Then
                    watchTries = dtr("f_value")
                End If

                If dtr("f_No") = 21 Then
                    watchTryInterval = dtr("f_value")
                End If
            End While
            dtr.Close()
        Catch ex As Exception
            ' A failed read sets DefaultComPort to "-1", but the timeout and retry fields keep
            ' whatever values they held before.
            DefaultComPort = CStr(-1)
        Finally
            If Not cn Is Nothing Then
                cn.Close()
            End If
        End Try
        ' These copies run after the Try, so wgCommOp receives the settings whether or not the
        ' read succeeded; wgCommOp must already exist at this point.
        wgCommOp.bTCPIP = gbTCPIP
        wgCommOp.tryInterval = tryInterval
        wgCommOp.watchTimeout = watchTimeout
        wgCommOp.watchTries = watchTries
        wgCommOp.triesMax = triesMax
        wgCommOp.watchTryInterval = watchTryInterval
    End Sub


    ''' <summary>
    ''' Sends commandString to controller sn only after controllerAllowAccess approves it, using one
    ''' open, one comm_get and one close. The reply goes to dataString and the numeric status to
    ''' receiveStatus. When access is refused, nothing is sent and receiveStatus keeps what the
    ''' access check left, such as "-90". An exception sets receiveStatus to "".
    ''' </summary>
    Private Sub sendCommand4Mj4SingleClient(ByVal sn As String, ByVal commandString As String, ByVal comport As String, Optional ByRef dataString As String = "", Optional ByRef receiveStatus As String = "", Optional ByVal ipaddr As String = "", Optional ByVal port As String = "")
        If controllerAllowAccess(sn, comport, receiveStatus, ipaddr, port) Then
            Dim iRetXX As Long
            Dim send_szBuffer(33) As Byte
            Dim iTimeMul As Long = 1000
            Dim byteCount As Integer = 0
            Dim iReturn As Integer = 0

            iTimeMul = commTimeOut
            iRetXX = -1
            Try
                If wgCommOp Is Nothing Then
                    iRetXX = -53
                Else
                    iRetXX = wgCommOp.comm_open(comport, ipaddr, port, CInt(iTimeMul), byteCount)
                End If
                If iRetXX = 0 Then
                    If wgCommOp Is Nothing Then
                        iRetXX = -53
                    Else
                        ' Unlike the card upload, the reply wait here is the plain commTimeOut.
                        iRetXX = wgCommOp.comm_get(comport, ipaddr, commandString, CInt(iTimeMul), byteCount, dataString, getValidIPPort(port))
                    End If

                    receiveStatus = CStr(iRetXX)
                Else
                    If UCase(comport).IndexOf("SMALL") >= 0 OrElse UCase(comport).IndexOf("IP") >= 0 Then
                        wgDebugWrite(comport & "." & ipaddr & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(iRetXX) & "]", EventLogEntryType.Error)
                        gRunInfo = comport & "." & ipaddr & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(iRetXX) & "]"
                    Else
                        wgDebugWrite(wgTools.SetObjToStr(comport) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(iRetXX) & "]", EventLogEntryType.Error)
                        gRunInfo = wgTools.SetObjToStr(comport) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(iRetXX) & "]"
                    End If
                End If
                ' After a failed open, receiveStatus carries the open status, so callers see a
                ' nonzero code on either failure path.
                receiveStatus = CStr(iRetXX)
            Catch ex As Exception
                receiveStatus = ""
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                If wgCommOp Is Nothing Then
                    iRetXX = -53
                Else
                    Try
                        wgCommOp.comm_close()
                    Catch eclose As Exception

                    End Try
                End If

            End Try
        End If
    End Sub

    ''' <summary>
    ''' The communication-password check that sendCommand4Mj4SingleClient runs before it sends a
    ''' command to sn: True when the controller allows this PC. False when it refuses (receiveStatus
    ''' -90, and the first refusal is shown) or when it could not be checked.
    ''' </summary>
    Friend Function controllerAllowAccess(ByVal sn As String, ByVal comport As String, ByRef receiveStatus As String, ByVal ipaddr As String, ByVal port As String) As Boolean
        ' bJudged records that the check ran in this call because the state was still
        ' ALLOWACCESS_NOT_CONNECTED. A refusal is shown only in that case, so a cached refusal
        ' returns quietly.
        Dim bJudged As Boolean = False

        ' sn must be present in arrControlSN, because its position indexes both
        ' arrControlAllowAccess and arrControlAllowAccessStartTime.
        If Me.arrControlAllowAccess(Me.arrControlSN.IndexOf(sn)) = ALLOWACCESS_NOT_CONNECTED Then
            Me.checkControllerAllowAccess(sn, comport, receiveStatus, ipaddr, port)
            bJudged = True
        End If
        ' checkControllerAllowAccess changes the state only after a successful exchange, so a
        ' state still not connected here means the controller could not be reached.
        If Me.arrControlAllowAccess(Me.arrControlSN.IndexOf(sn)) = ALLOWACCESS_NOT_CONNECTED Then
            Return False
        End If

        If Me.arrControlAllowAccess(Me.arrControlSN.IndexOf(sn)) = ALLOWACCESS_TRUE Then
            ' A granted state is trusted for 100 seconds in either direction of time, since
            ' Math.Abs also catches a clock set back. For example, access granted at 10:00:00 is
            ' rechecked by a call at 10:01:41. If that recheck cannot reach the controller, the
            ' old ALLOWACCESS_TRUE stands and the method returns True.
            If Math.Abs(Me.arrControlAllowAccessStartTime(Me.arrControlSN.IndexOf(sn)).Subtract(Now).TotalSeconds) > 100 Then
                Me.checkControllerAllowAccess(sn, comport, receiveStatus, ipaddr, port)
            End If
        End If

        If Me.arrControlAllowAccess(Me.arrControlSN.IndexOf(sn)) = ALLOWACCESS_FALSE Then
            receiveStatus = CStr(-90)
            If bJudged Then
                ' The message is suppressed only when bEnabledCheckFalseBoard is True and the
                ' KaoqinStartNo key equals "74000"; in every other case it is shown.
                If bEnabledCheckFalseBoard = False OrElse wgTools.GetKeyVal("KaoqinStartNo") <> "74000" Then
                    MsgBox(sn & "." & resStr.GetString("strNetControlWrongPassword"), MsgBoxStyle.Critical, MSGTITLE)
                End If
            End If
            Return False
        End If
        Return True
    End Function

    '检查控制器是否允许通信
    Private Sub checkControllerAllowAccess(ByVal sn As String, ByVal comport As String, Optional ByRef receiveStatus As String = "", Optional ByVal ipaddr As String = "", Optional ByVal port As String = "")
        ' Decides access for sn in up to two exchanges and stores the result in
        ' arrControlAllowAccess, with the time in arrControlAllowAccessStartTime. The first frame
        ' reads the firmware version. Firmware below &HB is allowed at once. Newer firmware gets a
        ' second frame carrying the current and old passwords and is allowed only if the password
        ' stored on the controller matches either one or is unset. iFirmwareVersion is reset here
        ' so that a failed check leaves it at 0.
        iFirmwareVersion = 0
        Dim conSn_hex As String = Hex(CLng(sn))
        Dim show As String
        '检查系统密码
        show = ""
        ' The header swaps the hex pairs as in the upload frame, but this hex text is not padded
        ' to four digits first.
        show &= Mid(conSn_hex, 3, 2) & Mid(conSn_hex, 1, 2)
        show &= "8210"
        ' No data follows the command code, so the body is just the header and code zero-filled to
        ' 60 characters.
        show = show.PadRight(60, "0"c)
        show &= _checkSum(show)
        show = "7E" & show & "0D"
        Dim sendCmd As String = show
        Dim szrBuffer As String = ""
        Dim sznBuffer(33) As Byte
        Dim iTimeMul As Long = 1000
        Dim byteCount As Integer = 0
        Dim iReturn As Integer = 0

        iTimeMul = commTimeOut
        Try
            If wgCommOp Is Nothing Then
                iReturn = -53
            Else
                iReturn = wgCommOp.comm_open(comport, ipaddr, port, CInt(iTimeMul), byteCount)
            End If

            If iReturn = 0 Then

                If wgCommOp Is Nothing Then
                    iReturn = -53
                Else
                    iReturn = wgCommOp.comm_get(comport, ipaddr, sendCmd, CInt(iTimeMul), byteCount, szrBuffer, getValidIPPort(port))

                End If

                If iReturn = 0 Then
                    Dim ix As Integer = 11
                    ' The firmware byte is the two hex characters at positions 17 and 18 of the
                    ' reply (ix + 6). For example, "0A" gives 10, which is below &HB, so that
                    ' controller is allowed without a password check.
                    iFirmwareVersion = CLng("&H" & Mid$(szrBuffer, ix + 6, 2)) 'first byte
                    If iFirmwareVersion < &HB Then
                        arrControlAllowAccess(Me.arrControlSN.IndexOf(sn)) = ALLOWACCESS_TRUE
                        arrControlAllowAccessStartTime(Me.arrControlSN.IndexOf(sn)) = Now

                    Else
                        '读取密码比较是否相符 2012-04-20   
                        show = ""
                        show &= Mid(conSn_hex, 3, 2) & Mid(conSn_hex, 1, 2)
                        show &= "0111"
                        show &= "01"
                        show &= "000000"
                        If gNetControlCurrentPassword > 0 Then
                            ' Each password is split into its low 16 bits (Mod 65536), written
                            ' with intToStr4, and the rest (\ 65536), written with lngToStr8; for
                            ' example, 70000 gives 4464 and 1. A password of 0 or less is sent as
                            ' twelve zeros.
                            show &= intToStr4(gNetControlCurrentPassword Mod (CLng(&HFFFF) + 1)) 'last 2 bytes
                            show &= lngToStr8(gNetControlCurrentPassword \ (CLng(&HFFFF) + 1))   'first 4 bytes
                        Else
                            show &= "0".PadRight(12, "0"c)
                        End If
                        If gNetControlOldPassword > 0 Then
                            show &= intToStr4(gNetControlOldPassword Mod (CLng(&HFFFF) + 1)) 'last 2 bytes
                            show &= lngToStr8(gNetControlOldPassword \ (CLng(&HFFFF) + 1))   'first 4 bytes
                        Else
                            show &= "0".PadRight(12, "0"c)
                        End If
                        show = show.PadRight(60, "0"c)
                        show &= _checkSum(show)
                        show = "7E" & show & "0D"
                        sendCmd = show
                        If wgCommOp Is Nothing Then
                            iReturn = -53
                        Else
                            iReturn = wgCommOp.comm_get(comport, ipaddr, sendCmd, CInt(iTimeMul), byteCount, szrBuffer, getValidIPPort(port))
                        End If
                        If iReturn = 0 Then
                            Dim sysPassword As Long
                            Dim ii As Integer = 3 * 16 + 3
                            ' The stored password is read back in the same split, starting at
                            ' position 51 (3 * 16 + 3): four hex characters hold the low part and
                            ' the next eight hold the high part, which is multiplied by 65536. For
                            ' example, parts 4464 and 1 give 70000.
                            sysPassword = strToLng(Mid(szrBuffer, ii, 4)) + 65536 * strToLng(Mid(szrBuffer, ii + 4, 8))
                            ' 281474976710655 is 2^48 − 1, meaning all 48 bits are set; like 0, it
                            ' grants access without any password match.
                            If sysPassword = 0 OrElse sysPassword = 281474976710655 Then
                                arrControlAllowAccess(Me.arrControlSN.IndexOf(sn)) = ALLOWACCESS_TRUE   'first time hasn't set password yet
                                arrControlAllowAccessStartTime(Me.arrControlSN.IndexOf(sn)) = Now
                            ElseIf sysPassword = gNetControlCurrentPassword OrElse sysPassword = gNetControlOldPassword Then
                                arrControlAllowAccess(Me.arrControlSN.IndexOf(sn)) = ALLOWACCESS_TRUE
                                arrControlAllowAccessStartTime(Me.arrControlSN.IndexOf(sn)) = Now
                            Else
                                ' A mismatch stores ALLOWACCESS_FALSE, which controllerAllowAccess
                                ' turns into receiveStatus -90. The time is still stamped below
                                ' because the exchange itself succeeded.
                                arrControlAllowAccess(Me.arrControlSN.IndexOf(sn)) = ALLOWACCESS_FALSE

                                wgLog(sn & ".p" & Hex(Now.Ticks).ToString.PadLeft(16, "0"c) & Hex(sysPassword * CLng(&H162E)).ToString.Length.ToString.PadLeft(2, "0"c) & Hex(sysPassword * CLng(&H162E)).ToString & Hex(Now.Ticks).PadRight(16, "0"c), EventLogEntryType.Information, Nothing)

                            End If
                        End If
                    End If
                Else
                    ' If the firmware query fails, the method returns without touching the stored
                    ' state or receiveStatus, and the Finally still closes the port.
                    Return
                End If
                If iReturn = 0 Then
                    arrControlAllowAccessStartTime(Me.arrControlSN.IndexOf(sn)) = Now
                End If
                receiveStatus = CStr(iReturn)
            Else

                If UCase(comport).IndexOf("SMALL") >= 0 OrElse UCase(comport).IndexOf("IP") >= 0 Then
                    wgDebugWrite(comport & "." & ipaddr & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(iReturn) & "]", EventLogEntryType.Error)
                    gRunInfo = comport & "." & ipaddr & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(iReturn) & "]"
                Else
                    wgDebugWrite(wgTools.SetObjToStr(comport) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(iReturn) & "]", EventLogEntryType.Error)
                    gRunInfo = wgTools.SetObjToStr(comport) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(iReturn) & "]"
                End If
            End If
            receiveStatus = CStr(iReturn)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If wgCommOp Is Nothing Then
                iReturn = -53
            Else
                Try
                    wgCommOp.comm_close()
                Catch eclose As Exception

                End Try
            End If
        End Try
    End Sub

    '获取控制器序列号
    Public Function getControllerSn(ByVal controllerNo As String) As String
        ' Looks up the serial of controllerNo in t_b_Controller and returns "0" if an exception
        ' occurs before the value is read. The result is text, and callers such as
        ' uploadDeleted_V50 apply CLng to it.
        getControllerSn = "0"
        Dim cn As OleDb.OleDbConnection = Nothing
        Try
            cn = New OleDb.OleDbConnection(g_cnStrAcc)
            Dim cms As OleDb.OleDbCommand
            Dim cmd As String = "SELECT f_ControllerSN FROM t_b_Controller WHERE [f_ControllerNO]= " & PrepareStr(controllerNo, False, "")

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            cms = New OleDb.OleDbCommand(cmd, cn)
            getControllerSn = SetObjToStr(cms.ExecuteScalar)
            ' Setting cn to Nothing after a normal close makes the Finally skip a second Close, so
            ' the Finally closes only a connection that an exception left set. The next three
            ' lookups follow the same pattern.
            cn.Close()
            cn = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn IsNot Nothing Then
                cn.Close()
            End If
        End Try
    End Function

    '获取串口号
    Public Function getComPort(ByVal controllerNo As String) As String
        ' Same lookup for f_ComPort, which falls back to "COM1" only when an exception occurs
        ' before the value is read.
        getComPort = "COM1"
        Dim cn As OleDb.OleDbConnection = Nothing
        Try
            cn = New OleDb.OleDbConnection(g_cnStrAcc)
            Dim cms As OleDb.OleDbCommand
            Dim cmd As String = "SELECT f_ComPort FROM t_b_Controller WHERE [f_ControllerNO]= " & PrepareStr(controllerNo, False, "")

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            cms = New OleDb.OleDbCommand(cmd, cn)
            getComPort = SetObjToStr(cms.ExecuteScalar)
            cn.Close()
            cn = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn IsNot Nothing Then
                cn.Close()
            End If
        End Try
    End Function

    '获取IP
    Public Function getIP(ByVal controllerNo As String) As String
        ' Same lookup for f_IP with "" as the fallback; callers pass the result to comm_open and
        ' comm_get together with the port name.
        getIP = ""
        Dim cn As OleDb.OleDbConnection = Nothing
        Try
            cn = New OleDb.OleDbConnection(g_cnStrAcc)
            Dim cms As OleDb.OleDbCommand
            Dim cmd As String = "SELECT f_IP FROM t_b_Controller WHERE [f_ControllerNO]= " & PrepareStr(controllerNo, False, "")

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            cms = New OleDb.OleDbCommand(cmd, cn)
            getIP = SetObjToStr(cms.ExecuteScalar)
            cn.Close()
            cn = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn IsNot Nothing Then
                cn.Close()
            End If
        End Try
    End Function
    '获取Ipport
    Public Function getIPport(ByVal controllerNo As String) As String
        ' Same lookup for f_Port with "" as the fallback; comm_open receives the value unchanged,
        ' while comm_get receives it through getValidIPPort.
        getIPport = ""
        Dim cn As OleDb.OleDbConnection = Nothing
        Try
            cn = New OleDb.OleDbConnection(g_cnStrAcc)
            Dim cms As OleDb.OleDbCommand
            Dim cmd As String = "SELECT f_Port FROM t_b_Controller WHERE [f_ControllerNO]= " & PrepareStr(controllerNo, False, "")

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            cms = New OleDb.OleDbCommand(cmd, cn)
            getIPport = SetObjToStr(cms.ExecuteScalar)
            cn.Close()
            cn = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn IsNot Nothing Then
                cn.Close()
            End If
        End Try
    End Function
#End Region

End Class
