' Exchanges hex-string command frames with access controllers and reads the controller's
' connection details from the t_b_Controller table. Both read routines take a row of
' dtSelectedDoors, look up the controller's serial number, port, IP and IP port, and build a
' frame. They pass it to sendCommand4Mj4SingleClient, which first calls checkControllerAllowAccess
' to confirm that the controller accepts this program's password. Only then does it open a
' connection, send the frame and close the connection again. Access results are cached in the
' shared arrays arrControlAllowAccess and arrControlAllowAccessStartTime, indexed by the serial
' number's position in arrControlSN.
Imports System.Data.OleDb
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1Command
Imports wgUsbCommLib
Imports wgTools
Partial Public Class dfrmPrivilegeCopy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends one framed command and returns the reply through dataString and the status code
    ''' through receiveStatus ("0" means success). The serial number must be present in
    ''' arrControlSN: every array access uses IndexOf(sn), and these lookups run outside the Try.
    ''' </summary>
    Private Sub sendCommand4Mj4SingleClient(ByVal sn As String, ByVal commandString As String, ByVal comport As String,
                                   Optional ByRef dataString As String = "", Optional ByRef receiveStatus As String = "", Optional ByVal ipaddr As String = "",
                                   Optional ByVal port As String = "")
        ' Set only when this call performed the first access check, so the password error box is
        ' shown once and not on every later command to the same controller.
        Dim bNeedCheckAccess As Boolean = False
        If arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_NOT_CONNECTED Then
            checkControllerAllowAccess(sn, comport, receiveStatus, ipaddr, port)
            bNeedCheckAccess = True
        End If
        ' The check leaves the state NOT_CONNECTED when it could not talk to the controller, so
        ' the command is skipped and receiveStatus keeps whatever the check wrote.
        If arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_NOT_CONNECTED Then
            Return
        End If
        If arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_TRUE Then
            ' A granted access is re-verified once its timestamp is more than 100 seconds old in
            ' either direction (Abs), so a password changed on the controller is noticed.
            If Math.Abs(arrControlAllowAccessStartTime(arrControlSN.IndexOf(sn)).Subtract(Now).TotalSeconds) > 100 Then
                checkControllerAllowAccess(sn, comport, receiveStatus, ipaddr, port)
            End If
        End If
        If arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_FALSE Then
            ' "-90" is the status callers see when the controller's password matched neither known
            ' password.
            receiveStatus = CStr(-90)
            If bNeedCheckAccess = True Then
                ' The empty branch suppresses the message only when bEnabledCheckFalseBoard is set
                ' and the KaoqinStartNo key equals "74000".
                If bEnabledCheckFalseBoard AndAlso GetKeyVal("KaoqinStartNo") = "74000" Then
                Else
                    MsgBox(sn & "." & resStr.GetString("strNetControlWrongPassword"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                End If
            End If
            Return
        End If
        Dim recvBuffer() As Byte = New Byte(33) {}
        Dim result As Long
        Dim nLenOfBuffer As Integer = 0
        Dim nConnIndex As Integer = 0
        ' The 1000 default is always replaced by the shared commTimeOut.
        Dim comm_timeout As Long = 1000
        comm_timeout = commTimeOut
        Try
            If wgCommOp Is Nothing Then
                result = -53
            Else
                result = wgCommOp.comm_open(comport, ipaddr, port, comm_timeout, nConnIndex)
            End If
            If (result = 0) Then
                If wgCommOp Is Nothing Then
                    result = -53
                Else
                    result = wgCommOp.comm_get(comport, ipaddr, commandString, comm_timeout, nConnIndex, dataString, getValidIPPort(port))
                End If
                ' The status is written here and again after the If, so both paths report the
                ' comm_get or comm_open result code.
                receiveStatus = CStr(result)
            Else
                ' For comport values containing SMALL or IP, the IP address is added to the log
                ' text and to gRunInfo.
                If UCase(comport).IndexOf("SMALL") >= 0 Or UCase(comport).IndexOf("IP") >= 0 Then
                    wgDebugWrite(comport & "." & ipaddr & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(result) & "]", EventLogEntryType.Error)
                    gRunInfo = comport & "." & ipaddr & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(result) & "]"
                Else
                    wgDebugWrite(SetObjToStr(comport) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(result) & "]", EventLogEntryType.Error)
                    gRunInfo = SetObjToStr(comport) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(result) & "]"
                End If
            End If
            receiveStatus = CStr(result)
        Catch exp As System.Exception
            ' An exception yields an empty status, which callers treat the same as any other
            ' non-"0" value.
            receiveStatus = ""
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            ' The connection is closed on every path, including early failures, and errors from
            ' closing are swallowed.
            If wgCommOp Is Nothing Then
                result = -53
            Else
                Try
                    wgCommOp.comm_close()
                Catch ex As Exception
                End Try
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Decides whether this program may talk to controller sn and records the result in
    ''' arrControlAllowAccess. It sends one request first; if the reply's version byte is 11 or
    ''' higher, it sends a second request and compares the password stored in the controller with
    ''' the current and old passwords.
    ''' </summary>
    Private Sub checkControllerAllowAccess(ByVal sn As String, ByVal comport As String,
                                             Optional ByRef receiveStatus As String = "", Optional ByVal ipaddr As String = "",
                                             Optional ByVal port As String = "")
        iFirmwareVersion = 0
        Dim sSN As String
        ' get firmware version
        sSN = Hex(CLng(sn))
        Dim sRecebuf As String
        Dim result As Long
        Dim sendBuf As String = ""
        sendBuf = sendBuf & Mid(sSN, 3, 2) & Mid(sSN, 1, 2)
        sendBuf = sendBuf & "8210"
        ' Pads the body to 60 hex characters (30 bytes) before the checksum; the frame is then
        ' enclosed between 7E and 0D.
        sendBuf = sendBuf.PadRight(30 * 2, "0")
        sendBuf = sendBuf & _checkSum(sendBuf)
        sendBuf = "7E" & sendBuf & "0D"
        Dim recvBuffer() As Byte = New Byte(33) {}
        Dim comm_timeout As Long = 1000
        Dim nLenOfBuffer As Integer = 0
        sRecebuf = ""
        Dim nConnIndex As Integer = 0
        comm_timeout = commTimeOut
        Try
            If wgCommOp Is Nothing Then
                result = -53
            Else
                result = wgCommOp.comm_open(comport, ipaddr, port, comm_timeout, nConnIndex)
            End If
            If (result = 0) Then
                If wgCommOp Is Nothing Then
                    result = -53
                Else
                    result = wgCommOp.comm_get(comport, ipaddr, sendBuf, comm_timeout, nConnIndex, sRecebuf, getValidIPPort(port))
                End If
                If (result = 0) Then
                    Dim i As Integer
                    i = 11
                    ' The "&H" prefix makes the implicit conversion parse the two characters at
                    ' positions 17–18 of the reply as hex.
                    iFirmwareVersion = "&H" & Mid(sRecebuf, i + 6, 2)
                    ' Below version 11, access is granted without any password exchange.
                    If iFirmwareVersion < 11 Then      ' <11 firmware
                        arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_TRUE
                        arrControlAllowAccessStartTime(arrControlSN.IndexOf(sn)) = Now
                    Else
                        sendBuf = ""
                        sendBuf = sendBuf & Mid(sSN, 3, 2) & Mid(sSN, 1, 2)
                        sendBuf = sendBuf & "0111"
                        sendBuf = sendBuf & "01"  ' read special info only
                        sendBuf = sendBuf & "000000"  ' read special info only
                        ' Each password is split into its remainder and quotient by 65536. For
                        ' example, 70000 gives 4464 and 1. A zero or negative password fills the
                        ' same field with 12 zeros.
                        If gNetControlCurrentPassword > 0 Then
                            sendBuf = sendBuf & intToStr4(gNetControlCurrentPassword Mod 65536)
                            sendBuf = sendBuf & lngToStr8(gNetControlCurrentPassword \ 65536)
                        Else
                            sendBuf = sendBuf & "0".PadRight(12, "0")
                        End If
                        If gNetControlOldPassword > 0 Then
                            sendBuf = sendBuf & intToStr4(gNetControlOldPassword Mod 65536)
                            sendBuf = sendBuf & lngToStr8(gNetControlOldPassword \ 65536)
                        Else
                            sendBuf = sendBuf & "0".PadRight(12, "0")
                        End If
                        sendBuf = sendBuf.PadRight(30 * 2, "0")
                        sendBuf = sendBuf & _checkSum(sendBuf)
                        sendBuf = "7E" & sendBuf & "0D"
                        ' Reuses the connection opened above; only one close happens, in Finally.
                        result = wgCommOp.comm_get(comport, ipaddr, sendBuf, comm_timeout, nConnIndex, sRecebuf, getValidIPPort(port))
                        If (result = 0) Then
                            i = 51
                            Dim nCurrentPasswordInBoard As Long
                            ' Rebuilds the stored password from the reply: 4 characters starting
                            ' at position 51 form the low part, and the next 8 characters are
                            ' multiplied by 65536.
                            nCurrentPasswordInBoard = strToLng(Mid(sRecebuf, i, 4)) + 65536 * strToLng(Mid(sRecebuf, i + 4, 8))
                            ' A stored value of 0 or 281474976710655 grants access without
                            ' comparing passwords.
                            If nCurrentPasswordInBoard = 0 Or nCurrentPasswordInBoard = 281474976710655 Then
                                arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_TRUE
                                arrControlAllowAccessStartTime(arrControlSN.IndexOf(sn)) = Now
                            Else
                                If nCurrentPasswordInBoard = gNetControlCurrentPassword Or nCurrentPasswordInBoard = gNetControlOldPassword Then
                                    arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_TRUE
                                    arrControlAllowAccessStartTime(arrControlSN.IndexOf(sn)) = Now
                                Else
                                    arrControlAllowAccess(arrControlSN.IndexOf(sn)) = ALLOWACCESS_FALSE
                                    ' On a mismatch, a line with the serial number, tick values
                                    ' and a scaled form of the stored password is written to the
                                    ' log.
                                    wgLog(sn & ".p" & Hex(Now.Ticks).ToString.PadLeft(16, "0") & Hex(nCurrentPasswordInBoard * 5678).ToString.Length.ToString.PadLeft(2, "0") & Hex(nCurrentPasswordInBoard * 5678).ToString & Hex(Now.Ticks).PadRight(16, "0"), EventLogEntryType.Information, Nothing)
                                End If
                            End If
                        End If
                    End If
                Else
                    ' If the first request fails, the method leaves without changing the cached
                    ' state, so the entry stays NOT_CONNECTED and the caller skips its command;
                    ' Finally still closes the connection.
                    Return
                End If
                If (result = 0) Then
                    ' The timestamp is refreshed after any successful exchange, including one that
                    ' set ALLOWACCESS_FALSE.
                    arrControlAllowAccessStartTime(arrControlSN.IndexOf(sn)) = Now
                End If
                receiveStatus = CStr(result)
            Else
                If UCase(comport).IndexOf("SMALL") >= 0 Or UCase(comport).IndexOf("IP") >= 0 Then
                    wgDebugWrite(comport & "." & ipaddr & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(result) & "]", EventLogEntryType.Error)
                    gRunInfo = comport & "." & ipaddr & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(result) & "]"
                Else
                    wgDebugWrite(SetObjToStr(comport) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(result) & "]", EventLogEntryType.Error)
                    gRunInfo = SetObjToStr(comport) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(result) & "]"
                End If
            End If
            receiveStatus = CStr(result)
        Catch exp As System.Exception
            ' On an exception, receiveStatus and the cached state are left as they were.
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            If wgCommOp Is Nothing Then
                result = -53
            Else
                Try
                    wgCommOp.comm_close()
                Catch ex As Exception
                End Try
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the serial number for a controller number through a parameterized query. "0" is
    ''' returned only if an exception occurs before the result is assigned; otherwise the result is
    ''' whatever SetObjToStr makes of the scalar, even when no row matches.
    ''' </summary>
    Public Function getControllerSn(ByVal controllerNo As String) As String
        Dim strReturn As String = "0"
        Dim cnAccess As OleDbConnection = Nothing

        Try

            Dim mySelectQuery As String = "SELECT f_ControllerSN FROM t_b_Controller WHERE [f_ControllerNO]= ?"
            cnAccess = New OleDbConnection(g_cnStrAcc)
            If cnAccess.State = ConnectionState.Closed Then
                cnAccess.Open()
            End If
            Dim cmdAccess As New OleDbCommand(mySelectQuery, cnAccess)
            cmdAccess.Parameters.AddWithValue("@f_ControllerNO", controllerNo)
            strReturn = SetObjToStr(cmdAccess.ExecuteScalar)
            cnAccess.Close()
            ' Clearing the reference stops Finally from closing the connection a second time on
            ' the success path; after an exception, Finally still closes it.
            cnAccess = Nothing
        Catch exp As System.Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            If cnAccess IsNot Nothing Then cnAccess.Close()
        End Try

        Return strReturn
    End Function

    ''' <summary>
    ''' Same lookup pattern as getControllerSn, for f_ComPort. "COM1" is returned only when the
    ''' query throws before assigning.
    ''' </summary>
    Public Function getComPort(ByVal controllerNo As String) As String
        Dim strReturn As String = "COM1"
        Dim cnAccess As OleDbConnection = Nothing

        Try

            Dim mySelectQuery As String = "SELECT f_ComPort FROM t_b_Controller WHERE [f_ControllerNO]= ?"
            cnAccess = New OleDbConnection(g_cnStrAcc)
            If cnAccess.State = ConnectionState.Closed Then
                cnAccess.Open()
            End If
            Dim cmdAccess As New OleDbCommand(mySelectQuery, cnAccess)
            cmdAccess.Parameters.AddWithValue("@f_ControllerNO", controllerNo)
            strReturn = SetObjToStr(cmdAccess.ExecuteScalar)
            cnAccess.Close()
            cnAccess = Nothing
        Catch exp As System.Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            If cnAccess IsNot Nothing Then cnAccess.Close()
        End Try

        Return strReturn
    End Function

    ''' <summary>
    ''' Same lookup pattern, for f_IP. An exception leaves an empty string.
    ''' </summary>
    Public Function getIP(ByVal controllerNo As String) As String
        Dim strReturn As String = ""
        Dim cnAccess As OleDbConnection = Nothing

        Try

            Dim mySelectQuery As String = "SELECT f_IP FROM t_b_Controller WHERE [f_ControllerNO]= ?"
            cnAccess = New OleDbConnection(g_cnStrAcc)
            If cnAccess.State = ConnectionState.Closed Then
                cnAccess.Open()
            End If
            Dim cmdAccess As New OleDbCommand(mySelectQuery, cnAccess)
            cmdAccess.Parameters.AddWithValue("@f_ControllerNO", controllerNo)
            strReturn = SetObjToStr(cmdAccess.ExecuteScalar)
            cnAccess.Close()
            cnAccess = Nothing
        Catch exp As System.Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            If cnAccess IsNot Nothing Then cnAccess.Close()
        End Try

        Return strReturn
    End Function

    ''' <summary>
    ''' Same lookup pattern, for f_Port. An exception leaves an empty string.
    ''' </summary>
    Public Function getIPport(ByVal controllerNo As String) As String
        Dim strReturn As String = ""
        Dim cnAccess As OleDbConnection = Nothing

        Try

            Dim mySelectQuery As String = "SELECT f_Port FROM t_b_Controller WHERE [f_ControllerNO]= ?"
            cnAccess = New OleDbConnection(g_cnStrAcc)
            If cnAccess.State = ConnectionState.Closed Then
                cnAccess.Open()
            End If
            Dim cmdAccess As New OleDbCommand(mySelectQuery, cnAccess)
            cmdAccess.Parameters.AddWithValue("@f_ControllerNO", controllerNo)
            strReturn = SetObjToStr(cmdAccess.ExecuteScalar)
            cnAccess.Close()
            cnAccess = Nothing
        Catch exp As System.Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            If cnAccess IsNot Nothing Then cnAccess.Close()
        End Try

        Return strReturn
    End Function


    ''' <summary>
    ''' Reads product details from the controller in row doorIndex of dtSelectedDoors. It returns a
    ''' text summary or the localized "not read" text, sets iFirmwareVersion and writes a status
    ''' line to newInfo.
    ''' </summary>
    Private Function _GetProductInfo4SingleClient(ByVal doorIndex As Long) As String
        iFirmwareVersion = 0
        Dim MJ3rdByte As Boolean = False

        Dim recvString As String
        Dim result As Long
        Dim sendBuf As String
        Dim sRecebuf As String

        Dim comm_timeout As Long = 1000
        Dim iCurrentRow As Integer
        Dim iController As Integer
        Dim iCFlag As Integer

        Dim controllerSN As String
        Dim comport As String
        Dim ipaddr As String
        Dim port As String
        Dim sSN As String

        Dim receiveStatus As String

        ' always use first com
        MJ3rdByte = False
        result = -1
        ' runerror is set to 0 once the send call returns without throwing, whether or not the
        ' controller answered.
        runerror = -1003
        ipaddr = ""
        port = ""
        iCurrentRow = doorIndex
        ' The controller number is converted to Integer here and passed back as a string to each
        ' lookup.
        iController = dtSelectedDoors.Rows(iCurrentRow)("f_ControllerNO")   '  as "4002"
        controllerSN = getControllerSn(iController)
        comport = getComPort(iController)
        ipaddr = getIP(iController)
        port = getIPport(iController)

        sSN = Hex(CLng(controllerSN))

        sendBuf = ""
        sendBuf = sendBuf & Mid(sSN, 3, 2) & Mid(sSN, 1, 2)
        sendBuf = sendBuf & "8210"
        sendBuf = sendBuf.PadRight(30 * 2, "0")
        sendBuf = sendBuf & _checkSum(sendBuf)
        sendBuf = "7E" & sendBuf & "0D"

        ' newInfo holds semicolon-separated fields. The preset failure line ends with a Red field
        ' and stays in place unless the reply parses.
        newInfo = Format(Now, "HH:mm:ss") & ";" & iController & resStr.GetString("strUnitController") & "[" & controllerSN & "];" & resStr.GetString("strErrNotRead") & ";Red"
        recvString = resStr.GetString("strErrNotRead")
        Try
            sendCommand4Mj4SingleClient(controllerSN, sendBuf, comport, sRecebuf, receiveStatus, ipaddr, port)
            runerror = 0
            If receiveStatus = "0" Then
                runerror = 0
                iCFlag = 11
                Dim productData As String
                productData = ""
                productData = productData & "20"
                ' Characters 11–16 of the reply are shown as a date with "20" in front, so
                ' "AABBCC" becomes "20AA-BB-CC".
                productData = productData & Mid(sRecebuf, iCFlag, 2) & "-"
                productData = productData & Mid(sRecebuf, iCFlag + 2, 2) & "-"
                productData = productData & Mid(sRecebuf, iCFlag + 4, 2) & " "

                iFirmwareVersion = "&H" & Mid(sRecebuf, iCFlag + 6, 2)
                productData = productData + "  " + resStr.GetString("strFirmware") & ":" & Mid(sRecebuf, iCFlag + 6, 2)
                productData = productData + "  " + resStr.GetString("strProductType") & ":" & Mid(sRecebuf, iCFlag + 8, 2)
                ' The restart count comes from the four characters at positions 21–24, converted
                ' through strToInt.
                productData = productData + "  " + resStr.GetString("strRestartTimes") & ":" & CStr(strToInt((Mid(sRecebuf, iCFlag + 10, 4))))

                recvString = productData
                newInfo = Format(Now, "HH:mm:ss") & ";" & iController & resStr.GetString("strUnitController") & "[" & controllerSN & "];" & productData & ";;" & productData

            End If
        Catch ex As System.Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
        Finally
            ' Assigning the result in Finally returns recvString even after the exception branch
            ' has shown its message box.
            _GetProductInfo4SingleClient = recvString
        End Try

    End Function

    ''' <summary>
    ''' Reads the controller clock, record count and registered card count into the shared fields
    ''' clockTime, cardRecordNum and registerCardNum. It returns "0" on success or the localized
    ''' "not read" text.
    ''' </summary>
    Private Function _GetRunInfo4SingleClient(ByVal doorIndex As Long) As String
        ' registerCardNum is reset so a failed read never leaves a value from an earlier
        ' controller; cardRecordNum is not reset here.
        registerCardNum = 0
        Dim MJ3rdByte As Boolean = False
        Dim recvString As String
        Dim result As Long
        Dim sRecebuf As String
        Dim sendBuf As String
        Dim comm_timeout As Long = 1000
        Dim iCurrentRow As Integer
        Dim iController As Integer
        Dim iCFlag As Integer

        Dim controllerSN As String
        Dim comport As String
        Dim ipaddr As String
        Dim port As String

        Dim sSN As String
        Dim timeString As String

        Dim receiveStatus As String
        ' always use first com
        MJ3rdByte = False
        result = -1
        runerror = -1003
        ipaddr = ""
        port = ""
        iCurrentRow = doorIndex
        iController = dtSelectedDoors.Rows(iCurrentRow)("f_ControllerNO")   '  as "4002"
        controllerSN = getControllerSn(iController)
        comport = getComPort(iController)

        ipaddr = getIP(iController)
        port = getIPport(iController)

        sSN = Hex(CLng(controllerSN))

        sendBuf = ""
        sendBuf = sendBuf & Mid(sSN, 3, 2) & Mid(sSN, 1, 2)
        ' Same frame layout as the product request, with command 8110.
        sendBuf = sendBuf & "8110"
        sendBuf = sendBuf.PadRight(30 * 2, "0")
        sendBuf = sendBuf & _checkSum(sendBuf)
        sendBuf = "7E" & sendBuf & "0D"

        newInfo = Format(Now, "HH:mm:ss") & ";" & iController & resStr.GetString("strUnitController") & "[" & controllerSN & "];" & resStr.GetString("strErrNotRead") & ";Red"

        recvString = resStr.GetString("strErrNotRead")
        Try
            sendCommand4Mj4SingleClient(controllerSN, sendBuf, comport, sRecebuf, receiveStatus, ipaddr, port)
            runerror = 0
            If receiveStatus = "0" Then
                runerror = 0

                iCFlag = 11
                timeString = ""
                timeString = timeString & "20"
                timeString = timeString & Mid(sRecebuf, iCFlag, 2)
                timeString = timeString & "-"
                timeString = timeString & Mid(sRecebuf, iCFlag + 2, 2)
                timeString = timeString & "-"
                timeString = timeString & Mid(sRecebuf, iCFlag + 4, 2)
                timeString = timeString & " "
                ' The time comes from characters 19–24 and is joined as hh:mm:ss. Characters
                ' 17–18, skipped in the date, hold the weekday passed to weekdayToChsName.
                timeString = timeString & Mid(sRecebuf, iCFlag + 8, 2)
                timeString = timeString & ":"
                timeString = timeString & Mid(sRecebuf, iCFlag + 10, 2)
                timeString = timeString & ":"
                timeString = timeString & Mid(sRecebuf, iCFlag + 12, 2)
                clockTime = timeString & "[" & weekdayToChsName(Mid(sRecebuf, iCFlag + 6, 2)) & "]"

                iCFlag = 25
                ' The record count is read from the six characters at 25–30 and the registered
                ' card count from the four characters at 31–34.
                cardRecordNum = strToLng(Mid(sRecebuf, 25, 6))
                registerCardNum = strToLng(Mid(sRecebuf, 31, 4))

                ' On success the method returns the status "0" rather than the parsed text;
                ' callers read the results from the shared fields.
                recvString = receiveStatus

            End If
        Catch ex As System.Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
        Finally
            _GetRunInfo4SingleClient = recvString
        End Try
    End Function


End Class
