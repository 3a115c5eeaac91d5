' Reads communication timing settings from the t_a_SystemParam table and talks to door controllers
' through the shared wgCommOp object to read product and running information for one selected
' door. getIntervalComport4SingleClient loads the timing values into form fields and copies them
' onto wgCommOp. Each information read looks up the controller's serial, port, IP and port number
' in t_b_Controller and builds a hex command frame. It then goes through
' sendCommand4Mj4SingleClient, which first runs the access check in checkControllerAllowAccess and
' caches its result per controller. The parallel arrays arrControlSN, arrControlAllowAccess and
' arrControlAllowAccessStartTime hold that per-controller state across calls.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Partial Public Class dfrmPrivilegeUpdate
    Inherits System.Windows.Forms.Form

    '------------------------
    'mj
    '------------------------获取参数
    '----------------------------

    Private Sub getIntervalComport4SingleClient()
        Dim cnDB As OleDbConnection = Nothing
        Dim sql As String
        Dim cmdOle As OleDbCommand
        Dim rsoleDB As OleDbDataReader
        '-----------------------------------------------
        '得到默认的通讯端口号
        Dim str As String = DefaultComPort
        '-----------------------------------------------
        Try
            '---------------------
            Dim cnStr As String = iCCardGlobal.g_cnStrAcc
            ' Rows are read in ascending f_No order, so rows 19, 20 and 21 come after 13, 14 and
            ' 15. They therefore override the watch values that 13 to 15 seeded; reordering the
            ' query would change which value wins.
            sql = "SELECT * FROM t_a_SystemParam ORDER BY f_NO ASC "
            cnDB = New OleDbConnection(cnStr)
            cnDB.Open()
            '---------------------
            cmdOle = New OleDbCommand(sql, cnDB)
            rsoleDB = cmdOle.ExecuteReader
            While rsoleDB.Read
                ' Set as soon as any row exists, so it records only that the parameter table could
                ' be read, not which parameters were present.
                bDataServer = True
                ' f_No 11 holds the default communication port; when that row is absent,
                ' DefaultComPort keeps its earlier value.
                If rsoleDB("f_No") = 11 Then
                    DefaultComPort = rsoleDB("f_value")
                End If
                If rsoleDB("f_No") = 13 Then 'MJ Serial Driver Communication Interval Default Timeout ms 
                    ' f_No 13 fills both the general timeout and the watch timeout. The watch
                    ' timeout keeps this value unless row 19 replaces it later in the loop.
                    commTimeOut = rsoleDB("f_value") 'ms
                    watchTimeout = rsoleDB("f_value") 'ms
                End If
                If rsoleDB("f_No") = 14 Then 'MJ Serial Driver Communication Interval MAX Tries 
                    triesMax = rsoleDB("f_value")
                    watchTries = rsoleDB("f_value")
                End If
                If rsoleDB("f_No") = 15 Then
                    tryInterval = rsoleDB("f_value") 'ms
                    watchTryInterval = rsoleDB("f_value") 'ms
                End If
                '-------------------------
                If rsoleDB("f_No") = 19 Then
                    ' Rows 19 to 21 give separate watch settings; only when they exist do the
                    ' watch values differ from the general ones.
                    watchTimeout = rsoleDB("f_value") 'ms
                End If
                If rsoleDB("f_No") = 20 Then
                    watchTries = rsoleDB("f_value")
                End If
                If rsoleDB("f_No") = 21 Then
                    watchTryInterval = rsoleDB("f_value") 'ms
                End If
                '-------------------------
            End While
            rsoleDB.Close()
            '----------------------
        Catch ex As Exception
            ' Any database error marks the default port as -1, while the timing fields keep
            ' whatever was loaded before the failure.
            DefaultComPort = -1
        Finally
            If Not cnDB Is Nothing Then
                cnDB.Close()
            End If
        End Try
        '-----------------------------------------------
        wgCommOp.bTCPIP = iCCardGlobal.gbTCPIP    '原先准备用一个参数来区分母卡是使用TCPIP还是用GPRS
        '-------------------------------------
        wgCommOp.tryInterval = tryInterval    'ms
        ' This runs after the Try block, so the timing fields are pushed to wgCommOp even when the
        ' table read failed. commTimeOut stays on the form and is passed to each open and get call
        ' instead.
        wgCommOp.watchTimeout = watchTimeout    'ms
        wgCommOp.watchTries = watchTries
        wgCommOp.triesMax = triesMax
        wgCommOp.watchTryInterval = watchTryInterval
        '-------------------------------------
    End Sub

    ''' <summary>
    ''' 2006-6-12:Union the fixed device&GPRS device
    ''' </summary>
    Private Sub sendCommand4Mj4SingleClient(ByVal sn As String, ByVal commandString As String, ByVal comport As String, Optional ByRef dataString As String = "", Optional ByRef receiveStatus As String = "", Optional ByVal ipaddr As String = "", Optional ByVal port As String = "")
        ' True only when this call made the first access check for the controller; it decides
        ' below whether a wrong password is shown to the user.
        Dim bNeedCheckAllowAccess As Boolean = False
        ' sn must be present in arrControlSN. IndexOf returns -1 otherwise, and the array access
        ' then throws outside this method's Try, so the exception reaches the caller.
        If arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_NOT_CONNECTED Then                'the Controller's Password is not checked.
            checkControllerAllowAccess(sn, comport, receiveStatus, ipaddr, port)
            bNeedCheckAllowAccess = True
        End If
        ' The check could not reach the controller, so nothing is sent. receiveStatus keeps
        ' whatever checkControllerAllowAccess left in it.
        If arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_NOT_CONNECTED Then
            Exit Sub
        End If

        If arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_TRUE Then
            ' A passed check is trusted for 100 seconds from its start time. Math.Abs makes a
            ' clock set backwards by more than 100 seconds trigger a recheck as well.
            If Math.Abs(arrControlAllowAccessStartTime(arrControlSN.IndexOf(sn)).Subtract(Now).TotalSeconds) > 100 Then     '<=100秒不检查密码
                checkControllerAllowAccess(sn, comport, receiveStatus, ipaddr, port)
            End If
        End If

        If arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_FALSE Then
            ' -90 marks a refused password; it is stored in the String receiveStatus and no frame
            ' is sent.
            receiveStatus = -90
            If bNeedCheckAllowAccess Then   '在上下传数据时候才检查密码,不是单纯测试密码
                ' The message box appears only when the false-board check is disabled or the
                ' KaoqinStartNo key is not "74000". Otherwise the refusal is silent apart from the
                ' -90 status.
                If (iCCardGlobal.bEnabledCheckFalseBoard = False) OrElse (wgTools.GetKeyVal("KaoqinStartNo") <> "74000") Then
                    MsgBox(sn + "." + resStr.GetString("strNetControlWrongPassword"), MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
                End If
            End If
            Exit Sub
        End If
        Dim lngCommState As Long
        Dim datapackage As Byte()
        datapackage = New Byte(33) {}

        Dim timeOutValue As Long = 1000
        Dim recByteLen As Integer = 0
        Dim handle As Integer = 0

        ' The hard-coded 1000 ms is replaced by the commTimeOut loaded from the parameter table.
        timeOutValue = commTimeOut
        '-------------------------------------------------------------------------------
        Try
            If wgCommOp Is Nothing Then
                ' -53 is the status used when no communication object exists; it skips the send
                ' and becomes receiveStatus.
                lngCommState = -53
            Else
                ' The open call returns 0 on success and fills handle; the following comm_get is
                ' given that same handle.
                lngCommState = wgCommOp.comm_open(comport, ipaddr, port, timeOutValue, handle)
            End If
            If lngCommState = 0 Then
                If wgCommOp Is Nothing Then
                    lngCommState = -53
                Else
                    lngCommState = wgCommOp.comm_get(comport, ipaddr, commandString, timeOutValue, handle, dataString, wgTools.getValidIPPort(port))       'lngCommState : 0 -- succeed, othes fail.
                End If
                receiveStatus = lngCommState
                '----------------------------------------
            Else
                ' Ports whose name contains SMALL or IP are network links, so the IP address is
                ' added to the failure text. Serial ports log the port name alone.
                If UCase(comport).IndexOf("SMALL") >= 0 _
                        OrElse UCase(comport).IndexOf("IP") >= 0 Then
                    iCCardGlobal.wgDebugWrite(comport + "." + ipaddr + resStr.GetString("strOpenFailed") + "[" + iCCardGlobal.getCommStatusDesc(lngCommState) + "]", EventLogEntryType.Error)
                    iCCardGlobal.gRunInfo = comport + "." + ipaddr + resStr.GetString("strOpenFailed") + "[" + iCCardGlobal.getCommStatusDesc(lngCommState) + "]"
                Else
                    iCCardGlobal.wgDebugWrite(wgTools.SetObjToStr(comport) + resStr.GetString("strOpenFailed") + "[" + iCCardGlobal.getCommStatusDesc(lngCommState) + "]", EventLogEntryType.Error)
                    iCCardGlobal.gRunInfo = wgTools.SetObjToStr(comport) + resStr.GetString("strOpenFailed") + "[" + iCCardGlobal.getCommStatusDesc(lngCommState) + "]"
                End If
            End If
            ' Whatever happened above, the last status code wins, including the open-failure code.
            receiveStatus = lngCommState
        Catch ex As Exception
            ' An exception leaves an empty status, which callers do not treat as the success value
            ' "0".
            receiveStatus = ""
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' The link is closed in every path, and errors from closing are swallowed so they
            ' cannot replace the status.
            If wgCommOp Is Nothing Then
                lngCommState = -53
            Else
                Try
                    wgCommOp.comm_close()
                Catch ex As Exception
                End Try
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sets arrControlAllowAccess for sn to true or false and stamps the time; it also leaves the
    ''' controller's firmware version in iFirmwareVersion. When the controller cannot be reached,
    ''' the entry is left unchanged.
    ''' </summary>
    Private Sub checkControllerAllowAccess(ByVal sn As String, ByVal comport As String, Optional ByRef receiveStatus As String = "", Optional ByVal ipaddr As String = "", Optional ByVal port As String = "")
        '-------------------------------
        iFirmwareVersion = 0
        '-------------------------------
        Dim strControllerSn As String
        ' Mid takes the two-byte serial low byte first. For example, sn "4660" gives Hex "1234",
        ' and the command starts with "34" then "12".
        strControllerSn = Hex(CLng(sn))
        Dim strCurrentDataString As String
        Dim datapackage As Byte()

        Dim strCommand As String = ""
        strCommand = strCommand + Mid(strControllerSn, 3, 2) + Mid(strControllerSn, 1, 2)
        '-------------------------
        strCommand = strCommand & "8210"
        ' The frame body is padded to 60 characters and followed by its checksum. It is then
        ' wrapped in "7E" and "0D", the same layout every command in this class uses.
        strCommand = strCommand.PadRight(60, "0")
        strCommand = strCommand + wgTools._checkSum(strCommand)
        strCommand = "7E" + strCommand + "0D"
        '-------------------------
        Dim lngCommState As Long
        '------------------------
        datapackage = New Byte(33) {}
        '------------------------
        Dim timeOutValue As Long = 1000
        Dim recByteLen As Integer = 0
        strCurrentDataString = ""
        '------------------------
        Dim handle As Integer
        handle = 0
        '------------------------
        timeOutValue = commTimeOut
        '-------------------------------------------------------------------
        Try
            If wgCommOp Is Nothing Then
                lngCommState = -53
            Else
                lngCommState = wgCommOp.comm_open(comport, ipaddr, port, timeOutValue, handle)
            End If
            If lngCommState = 0 Then
                If wgCommOp Is Nothing Then
                    lngCommState = -53
                Else
                    lngCommState = wgCommOp.comm_get(comport, ipaddr, strCommand, timeOutValue, handle, strCurrentDataString, wgTools.getValidIPPort(port))
                End If
                If lngCommState = 0 Then
                    Dim intCurrentProcessPos As Integer
                    intCurrentProcessPos = 11
                    ' Characters 17 and 18 of the reply are read as a hex byte through the "&H"
                    ' string conversion; a reply shorter than that makes the conversion fail into
                    ' the Catch.
                    iFirmwareVersion = [String].Concat("&H", Mid(strCurrentDataString, intCurrentProcessPos + 6, 2))
                    ' Firmware below &HB (11) gets no password query at all, and the controller is
                    ' marked allowed straight away.
                    If iFirmwareVersion < &HB Then     '&B版本以下的没有
                        arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_TRUE
                        arrControlAllowAccessStartTime(arrControlSN.IndexOf(sn)) = Now
                    Else
                        '-------------------------
                        strCommand = ""
                        ' Builds the 0111 command with sub-operation 01 (read), followed by the
                        ' current and old passwords, each in 12 characters.
                        strCommand = strCommand + Mid(strControllerSn, 3, 2) + Mid(strControllerSn, 1, 2)
                        '-------------------------
                        strCommand = strCommand & "0111"
                        '-------------------------
                        strCommand = strCommand & "01" '读取子操作码
                        '-------------------------
                        strCommand = strCommand & "000000"
                        '-------------------------
                        If iCCardGlobal.gNetControlCurrentPassword > 0 Then
                            ' Mod binds more loosely than *, so this is the password Mod 65536 in
                            ' four characters, followed by the password \ 65536 in eight. For
                            ' example, 123456 splits into 57920 and 1.
                            strCommand = strCommand & wgTools.intToStr4(iCCardGlobal.gNetControlCurrentPassword Mod 256 * 256)
                            strCommand = strCommand & wgTools.lngToStr8(iCCardGlobal.gNetControlCurrentPassword \ (256 * 256))
                        Else
                            ' A password of zero or less is sent as twelve zeros.
                            strCommand = strCommand & "0".PadRight(12, "0")
                        End If
                        '-------------------------
                        If iCCardGlobal.gNetControlOldPassword > 0 Then
                            strCommand = strCommand & wgTools.intToStr4(iCCardGlobal.gNetControlOldPassword Mod 256 * 256)
                            strCommand = strCommand & wgTools.lngToStr8(iCCardGlobal.gNetControlOldPassword \ (256 * 256))
                        Else
                            strCommand = strCommand & "0".PadRight(12, "0")
                        End If
                        '-------------------------
                        strCommand = strCommand.PadRight(60, "0")
                        strCommand = strCommand + wgTools._checkSum(strCommand)
                        strCommand = "7E" + strCommand + "0D"
                        '-------------------------------------------------------------------
                        lngCommState = wgCommOp.comm_get(comport, ipaddr, strCommand, timeOutValue, handle, strCurrentDataString, wgTools.getValidIPPort(port))
                        If lngCommState = 0 Then
                            intCurrentProcessPos = 51
                            Dim DeviceInputPassword As Long
                            ' Reverses the split: four characters at position 51 give the low
                            ' part, and the next eight are multiplied by 65536 and added.
                            DeviceInputPassword = wgTools.strToLng(Mid(strCurrentDataString, intCurrentProcessPos, 4)) + 256 * 256 * wgTools.strToLng(Mid(strCurrentDataString, intCurrentProcessPos + 4, 8))
                            ' 0 and 281474976710655 (2^48-1, the largest value twelve hex digits
                            ' hold) are both accepted without comparing passwords.
                            If DeviceInputPassword = 0 OrElse DeviceInputPassword = 281474976710655 Then
                                arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_TRUE
                                arrControlAllowAccessStartTime(arrControlSN.IndexOf(sn)) = Now
                            ElseIf DeviceInputPassword = iCCardGlobal.gNetControlCurrentPassword OrElse DeviceInputPassword = iCCardGlobal.gNetControlOldPassword Then
                                arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_TRUE
                                arrControlAllowAccessStartTime(arrControlSN.IndexOf(sn)) = Now
                            Else
                                ' A mismatch marks the controller refused, so
                                ' sendCommand4Mj4SingleClient returns -90 until a later check
                                ' changes it.
                                arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_FALSE
                                iCCardGlobal.wgLog(sn + ".p" + Hex(Now.Ticks).ToString.PadLeft(16, "0") + Hex(DeviceInputPassword * 5678).ToString.Length.ToString.PadLeft(2, "0") + Hex(DeviceInputPassword * 5678).ToString + Hex(Now.Ticks).PadRight(16, "0"), EventLogEntryType.Information, Nothing)
                            End If
                        End If
                    End If
                Else
                    ' If the first query fails, the method leaves without setting receiveStatus;
                    ' the Finally block still closes the link.
                    Exit Sub
                End If
                ' A successful exchange restarts the 100-second window that
                ' sendCommand4Mj4SingleClient checks.
                If lngCommState = 0 Then
                    arrControlAllowAccessStartTime(arrControlSN.IndexOf(sn)) = Now
                End If
                receiveStatus = lngCommState
                '----------------------------------------
            Else
                If UCase(comport).IndexOf("SMALL") >= 0 _
                        OrElse UCase(comport).IndexOf("IP") >= 0 Then
                    iCCardGlobal.wgDebugWrite(comport + "." + ipaddr + resStr.GetString("strOpenFailed") + "[" + iCCardGlobal.getCommStatusDesc(lngCommState) + "]", EventLogEntryType.Error)
                    iCCardGlobal.gRunInfo = comport + "." + ipaddr + resStr.GetString("strOpenFailed") + "[" + iCCardGlobal.getCommStatusDesc(lngCommState) + "]"
                Else
                    iCCardGlobal.wgDebugWrite(wgTools.SetObjToStr(comport) + resStr.GetString("strOpenFailed") + "[" + iCCardGlobal.getCommStatusDesc(lngCommState) + "]", EventLogEntryType.Error)
                    iCCardGlobal.gRunInfo = wgTools.SetObjToStr(comport) + resStr.GetString("strOpenFailed") + "[" + iCCardGlobal.getCommStatusDesc(lngCommState) + "]"
                End If
            End If
            receiveStatus = lngCommState
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If wgCommOp Is Nothing Then
                lngCommState = -53
            Else
                Try
                    wgCommOp.comm_close()
                Catch ex As Exception
                End Try
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the f_ControllerSN of the controller row matching controllerNo, or "0" if the query
    ''' throws.
    ''' </summary>
    Public Function getControllerSn(ByVal controllerNo As String) As String
        Dim result As String = "0"
        Dim cnDB As OleDbConnection = Nothing
        Dim sql As String
        Dim cmdOle As OleDbCommand
        Try
            cnDB = New OleDbConnection(iCCardGlobal.g_cnStrAcc)
            ' The controller number is passed through wgTools.PrepareStr before it is concatenated
            ' into the SQL.
            sql = "SELECT f_ControllerSN FROM t_b_Controller WHERE [f_ControllerNO]= " + wgTools.PrepareStr(controllerNo, False, "")
            If cnDB.State = ConnectionState.Closed Then cnDB.Open()
            cmdOle = New OleDbCommand(sql, cnDB)

            result = wgTools.SetObjToStr(cmdOle.ExecuteScalar)
            cnDB.Close()
            ' Clearing the reference after a normal close makes the Finally block close only on
            ' the exception path.
            cnDB = Nothing
            '-------------------------------------------------------
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            '-------------------------------------------------------
        Finally
            If Not cnDB Is Nothing Then
                cnDB.Close()
            End If
        End Try
        Return result
    End Function

    Public Function getComPort(ByVal controllerNo As String) As String
        ' "COM1" is returned only when the query throws; a successful query returns whatever
        ' SetObjToStr makes of the scalar.
        Dim result As String = "COM1"
        Dim cnDB As OleDbConnection = Nothing
        Dim sql As String
        Dim cmdOle As OleDbCommand
        Try
            cnDB = New OleDbConnection(iCCardGlobal.g_cnStrAcc)
            sql = "SELECT f_ComPort FROM t_b_Controller WHERE [f_ControllerNO]= " + wgTools.PrepareStr(controllerNo, False, "")
            If cnDB.State = ConnectionState.Closed Then cnDB.Open()
            cmdOle = New OleDbCommand(sql, cnDB)

            result = wgTools.SetObjToStr(cmdOle.ExecuteScalar)
            cnDB.Close()
            cnDB = Nothing
            '-------------------------------------------------------
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            '-------------------------------------------------------
        Finally
            If Not cnDB Is Nothing Then
                cnDB.Close()
            End If
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Same lookup pattern as getControllerSn, returning f_IP, or an empty string on error.
    ''' </summary>
    Public Function getIP(ByVal controllerNo As String) As String
        Dim result As String = ""
        Dim cnDB As OleDbConnection = Nothing
        Dim sql As String
        Dim cmdOle As OleDbCommand
        Try
            cnDB = New OleDbConnection(iCCardGlobal.g_cnStrAcc)
            sql = "SELECT f_IP FROM t_b_Controller WHERE [f_ControllerNO]= " + wgTools.PrepareStr(controllerNo, False, "")
            If cnDB.State = ConnectionState.Closed Then cnDB.Open()
            cmdOle = New OleDbCommand(sql, cnDB)
            result = wgTools.SetObjToStr(cmdOle.ExecuteScalar)
            cnDB.Close()
            cnDB = Nothing
            '-------------------------------------------------------
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            '-------------------------------------------------------
        Finally
            If Not cnDB Is Nothing Then
                cnDB.Close()
            End If
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Same lookup pattern, returning f_Port, which callers pass on as the network port.
    ''' </summary>
    Public Function getIPport(ByVal controllerNo As String) As String
        Dim result As String = ""
        Dim cnDB As OleDbConnection = Nothing
        Dim sql As String
        Dim cmdOle As OleDbCommand
        Try
            cnDB = New OleDbConnection(iCCardGlobal.g_cnStrAcc)
            sql = "SELECT f_Port FROM t_b_Controller WHERE [f_ControllerNO]= " + wgTools.PrepareStr(controllerNo, False, "")
            If cnDB.State = ConnectionState.Closed Then cnDB.Open()
            cmdOle = New OleDbCommand(sql, cnDB)
            result = wgTools.SetObjToStr(cmdOle.ExecuteScalar)
            cnDB.Close()
            cnDB = Nothing
            '-------------------------------------------------------
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            '-------------------------------------------------------
        Finally
            If Not cnDB Is Nothing Then
                cnDB.Close()
            End If
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Sends command 8210 to the controller of row doorIndex in dtSelectedDoors. It returns a text
    ''' with the product date, firmware, product type and restart count, or the not-read text. It
    ''' also sets newInfo, runerror and iFirmwareVersion.
    ''' </summary>
    Private Function _GetProductInfo4SingleClient(ByVal doorIndex As Long) As String
        '-------------------------------------------------------------------------------------
        iFirmwareVersion = 0
        '-------------------------------------------------------------------------------------
        Dim bAllowControlPasswordErr As Boolean = False      '测试密码是否错误
        Dim timeOutValue As Long = 1000
        '--------------------------------------
        Dim lngDeviceListIndex As Long = -1
        '-----------------------------------------------------------
        Dim comport As String
        Dim strControllerSn As String
        Dim strHexSn As String
        Dim ControllerNo As Integer
        Dim iDeviceIndex As Integer
        '-----------------------------------------------------------
        runerror = -1003
        '---------------------------------------------------------------------
        Dim ctrlHardware As String = ""
        Dim filterID As String = ""
        ' doorIndex selects a row of dtSelectedDoors, and each of the four lookups below opens its
        ' own database connection.
        iDeviceIndex = doorIndex
        ControllerNo = dtSelectedDoors.Rows(iDeviceIndex)("f_ControllerNO")
        strControllerSn = getControllerSn(ControllerNo)
        comport = getComPort(ControllerNo)
        ctrlHardware = getIP(ControllerNo)
        filterID = getIPport(ControllerNo)

        ' The serial from the database must convert with CLng; "0" from a failed lookup gives Hex
        ' "0", and Mid then yields empty serial bytes.
        strHexSn = Hex(CLng(strControllerSn))
        Dim strCommand As String = ""
        strCommand = strCommand + Mid(strHexSn, 3, 2) + Mid(strHexSn, 1, 2)
        '-------------------------
        strCommand = strCommand & "8210"
        strCommand = strCommand.PadRight(60, "0")
        strCommand = strCommand + wgTools._checkSum(strCommand)
        strCommand = "7E" + strCommand + "0D"
        '-------------------------
        newInfo = Format(Now(), "HH:mm:ss") + ";" + ControllerNo.ToString & resStr.GetString("strUnitController") + "[" + strControllerSn + "];" + resStr.GetString("strErrNotRead") + ";Red"
        ' newInfo and the return value are preset to not read, marked Red, so every failure path
        ' reports that.
        _GetProductInfo4SingleClient = resStr.GetString("strErrNotRead")
        Try
            Dim receiveStatus As String
            Dim dataString As String
            ' dataString and receiveStatus come back through ByRef parameters; on the
            ' refused-password path receiveStatus becomes -90.
            sendCommand4Mj4SingleClient(strControllerSn, strCommand, comport, dataString, receiveStatus, ctrlHardware, filterID)
            ' runerror becomes 0 once the send returns, whether or not the reply succeeded.
            runerror = 0
            If receiveStatus = "0" Then            'OK
                runerror = 0
                '-----------------------------------------------------------------------------------------------
                Dim intCurrentProcessPos As Integer
                intCurrentProcessPos = 11
                Dim tmp As String = ""
                tmp = tmp & "20"
                ' Characters 11 to 16 are two-digit year, month and day, and the year gets a "20"
                ' prefix.
                tmp = tmp & Mid(dataString, intCurrentProcessPos, 2) & "-"
                tmp = tmp & Mid(dataString, intCurrentProcessPos + 2, 2) & "-"
                tmp = tmp & Mid(dataString, intCurrentProcessPos + 4, 2) & " "
                ' Characters 17 and 18 hold the firmware byte, stored as a number and also shown
                ' in text.
                iFirmwareVersion = "&H" + Mid(dataString, intCurrentProcessPos + 6, 2)
                tmp = tmp & "  " & resStr.GetString("strFirmware") & ":" & Mid(dataString, intCurrentProcessPos + 6, 2)
                tmp = tmp & "  " & resStr.GetString("strProductType") & ":" & Mid(dataString, intCurrentProcessPos + 8, 2)
                ' Characters 21 to 24 hold the restart count, converted with wgTools.strToInt.
                tmp = tmp & "  " & resStr.GetString("strRestartTimes") & ":" & wgTools.strToInt(Mid(dataString, intCurrentProcessPos + 10, 4)).ToString
                _GetProductInfo4SingleClient = tmp
                ' On success newInfo repeats the text twice, separated by ";;", where the failure
                ' form has ";Red".
                newInfo = Format(Now(), "HH:mm:ss") + ";" + ControllerNo.ToString & resStr.GetString("strUnitController") + "[" + strControllerSn + "];" + tmp + ";;" + tmp
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
        Finally
            '-------------------------------------------------
        End Try
    End Function

    ''' <summary>
    ''' Sends command 8110 to the controller of row doorIndex. On success it fills clockTime,
    ''' cardRecordNum and registerCardNum and returns "0"; otherwise it returns the not-read text.
    ''' </summary>
    Private Function _GetRunInfo4SingleClient(ByVal doorIndex As Long) As String
        ' registerCardNum is reset first, so a failed read leaves 0 rather than a previous
        ' controller's count.
        registerCardNum = 0
        Dim bAllowControlPasswordErr As Boolean = False      '测试密码是否错误
        Dim timeOutValue As Long = 1000
        '--------------------------------------
        Dim lngDeviceListIndex As Long = -1
        '-----------------------------------------------------------
        Dim comport As String
        Dim strControllerSn As String
        Dim strHexSn As String
        Dim ControllerNo As Integer
        Dim iDeviceIndex As Integer
        '-----------------------------------------------------------
        runerror = -1003
        '---------------------------------------------------------------------
        Dim ctrlHardware As String = ""
        Dim filterID As String = ""
        iDeviceIndex = doorIndex
        ControllerNo = dtSelectedDoors.Rows(iDeviceIndex)("f_ControllerNO")
        strControllerSn = getControllerSn(ControllerNo)
        comport = getComPort(ControllerNo)
        ctrlHardware = getIP(ControllerNo)
        filterID = getIPport(ControllerNo)

        strHexSn = Hex(CLng(strControllerSn))
        Dim strCommand As String = ""
        strCommand = strCommand + Mid(strHexSn, 3, 2) + Mid(strHexSn, 1, 2)
        '-------------------------
        strCommand = strCommand & "8110"
        strCommand = strCommand.PadRight(60, "0")
        strCommand = strCommand + wgTools._checkSum(strCommand)
        strCommand = "7E" + strCommand + "0D"
        '-------------------------
        newInfo = Format(Now(), "HH:mm:ss") + ";" + ControllerNo.ToString & resStr.GetString("strUnitController") + "[" + strControllerSn + "];" + resStr.GetString("strErrNotRead") + ";Red"
        _GetRunInfo4SingleClient = resStr.GetString("strErrNotRead")
        Try
            Dim receiveStatus As String
            Dim dataString As String
            sendCommand4Mj4SingleClient(strControllerSn, strCommand, comport, dataString, receiveStatus, ctrlHardware, filterID)
            runerror = 0
            ' Success means the status string is exactly "0"; the empty string from an exception
            ' and -90 both fail here.
            If receiveStatus = "0" Then            'OK
                runerror = 0
                '--------------------------
                Dim intCurrentProcessPos As Integer
                Dim tmp As String = ""
                '-------------------------
                intCurrentProcessPos = 11
                tmp = tmp & "20"
                tmp = tmp & Mid(dataString, intCurrentProcessPos, 2) & "-"
                tmp = tmp & Mid(dataString, intCurrentProcessPos + 2, 2) & "-"
                tmp = tmp & Mid(dataString, intCurrentProcessPos + 4, 2) & " "
                ' Characters 19 to 24 are hour, minute and second. Characters 17 and 18 between
                ' the date and the time hold the weekday, which is added in brackets.
                tmp = tmp & Mid(dataString, intCurrentProcessPos + 8, 2) & ":"
                tmp = tmp & Mid(dataString, intCurrentProcessPos + 10, 2) & ":"
                tmp = tmp & Mid(dataString, intCurrentProcessPos + 12, 2)
                '--------------------------
                clockTime = tmp + "[" + wgTools.weekdayToChsName(Mid(dataString, intCurrentProcessPos + 6, 2)) + "]"
                '==========================刷卡记录总数================================
                intCurrentProcessPos = 25
                ' Record count is six characters from position 25 and registered card count is
                ' four from position 31. Both positions are hard-coded; intCurrentProcessPos is
                ' set but not used for them.
                cardRecordNum = wgTools.strToLng(Mid(dataString, 25, 6))
                registerCardNum = wgTools.strToLng(Mid(dataString, 31, 4))
                ' The function returns the status "0" here rather than a description, unlike the
                ' product query.
                _GetRunInfo4SingleClient = receiveStatus
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
        Finally
            '-------------------------------------------------
        End Try
    End Function


End Class
