' Holds module-wide helpers for resource text, card-number checks, file checks and reader numbers
' in card records, plus a group of checks that decide bAllowCheckCon4E. ch4E drives that group:
' bEnabledCheckFalseBoard gates it, it calls eventChk to read boot entries from the Windows System
' event log, and then it reads record counts and dates from the database. eventChk sets
' sysStartTime, sysStartIndex and bTimeChange, and ch4E reads them right after the call.
' updateSystemParam18 and updateSystemParam11 cache the f_Notes text of t_a_SystemParam rows 18
' and 11 in module fields and append one line per newly seen device. Most routines swallow
' exceptions and return a default.
Imports System
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Management
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.IO
Imports C1.Win.C1TrueDBGrid

Partial Module iCCardGlobal

    ''' <summary>
    ''' Highest driver version that checkValidiFirmwareVersion accepts; any higher version ends the
    ''' application.
    ''' </summary>
    Public Const APP_SUPPORT_DRIVER_MAXVERSION As Long = 89
    ''' <summary>
    ''' Master switch read first by ch4E; when False, ch4E clears bAllowCheckCon4E and does nothing
    ''' else.
    ''' </summary>
    Public bEnabledCheckFalseBoard As Boolean
    ''' <summary>
    ''' Result of ch4E. The database path only ever sets it to True, so an earlier True survives a
    ''' later failed check.
    ''' </summary>
    Public bAllowCheckCon4E As Boolean
    ''' <summary>
    ''' Time of the newest System-log entry with EventID 6005, set by eventChk and compared by ch4E.
    ''' </summary>
    Public sysStartTime As Date
    Public sysStartIndex As Long
    ''' <summary>
    ''' Set to True by eventChk when the boot time plus uptime is more than an hour away from the
    ''' clock; nothing shown here resets it.
    ''' </summary>
    Public bTimeChange As Boolean
    ''' <summary>
    ''' Ids 0 to 5 map to the resource keys strMeetingIdentity0 to strMeetingIdentity5; any other id
    ''' comes back as its number text, and a failed lookup returns "" after logging.
    ''' </summary>
    Public Function getStrMeetingIdentity(ByVal id As Long) As String
        Dim str As String = ""
        Try
            Select Case id
                Case 0, 1, 2, 3, 4, 5
                    str = resStr.GetString("strMeetingIdentity" & id)
                Case Else
                    str = id.ToString
            End Select
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Return str
    End Function
    ''' <summary>
    ''' Same pattern as getStrMeetingIdentity, for resource keys StrSignWay0 to StrSignWay2.
    ''' </summary>
    Public Function getStrSignWay(ByVal id As Long) As String
        Dim str As String = ""
        Try
            Select Case id
                Case 0, 1, 2
                    str = resStr.GetString("StrSignWay" & id)
                Case Else
                    str = id.ToString
            End Select
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Return str
    End Function


    ''' <summary>
    ''' Returns "" when the resource lookup throws.
    ''' </summary>
    Public Function getResStr(ByVal str As String) As String
        getResStr = ""
        Try
            getResStr = resStr.GetString(str)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the first card number of the controller that fails the format check for the given
    ''' card type: Wg10 when cardType is 10, Wg26 for any other value. Returns "" when every card
    ''' passes or on any error.
    ''' </summary>
    Public Function getFirstInvalidCardStr(ByVal controllerID As Long, ByVal cardType As Integer) As String
        getFirstInvalidCardStr = ""
        Try
            Dim cn As New OleDbConnection(g_cnStrAcc)
            Dim cmd As OleDbCommand
            Dim rd As OleDbDataReader
            ' Padding with 20 spaces and taking the right 20 characters right-aligns the numbers,
            ' so text order matches numeric order for digit strings: "99" sorts before "100".
            Dim sql As String = " SELECT f_CardNO from v_d_Privilege where (NOT ([f_CardNO] IS NULL)) AND [f_controllerID]= " & controllerID & "  ORDER BY Right('                    ' + [f_CardNO],20) ASC"
            cmd = New OleDbCommand(sql, cn)
            If cn.State = ConnectionState.Closed Then cn.Open()
            rd = cmd.ExecuteReader
            If rd.HasRows Then
                Do While rd.Read
                    If cardType = 10 Then
                        If isValidWg10Card(rd(0)) Then Continue Do
                    Else
                        If isValidWg26Card(rd(0)) Then Continue Do
                    End If
                    getFirstInvalidCardStr = rd(0)
                    Exit Do
                Loop
            End If
            rd.Close()
            cn.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns True when it cannot judge: no System source, an empty log, no boot entry above
    ''' position 0, or an exception. Returns False after a clock mismatch or when it stores a new
    ''' marker. Returns True after a check only when more than 10 distinct boot days lie between now
    ''' and the stored logTimes marker.
    ''' </summary>
    Private Function eventChk() As Boolean
        Dim result As Boolean = True
        Try
            If Not EventLog.SourceExists("System") Then Return result

            Dim eventLogs6 As New EventLog("System")
            Dim logTime6 As DateTime = Now
            Dim logID6 As Long = -1
            Dim logIndex6 As Long = -1
            If eventLogs6.Entries.Count <= 0 Then Return True
            Dim i As Long
            Dim anEvent As EventLogEntry

            ' Walks from the newest entry backwards and stops at the first EventID 6005 entry,
            ' recording its position and its Index.
            i = eventLogs6.Entries.Count
            Do While i > 0
                i -= 1
                anEvent = eventLogs6.Entries(i)
                If anEvent.EventID = 6005 Then
                    logIndex6 = i
                    logID6 = anEvent.Index
                    logTime6 = anEvent.TimeGenerated
                    sysStartTime = anEvent.TimeGenerated
                    sysStartIndex = anEvent.Index
                    Exit Do
                End If
            Loop
            If logIndex6 <= 0 Then Return True

            ' Boot time plus uptime should equal the current time. For example, a boot at 08:00
            ' with TickCount 3,600,000 ms gives 09:00. A result more than one hour off now counts
            ' as a clock change.
            If DateTime.Compare((sysStartTime.AddSeconds(System.Environment.TickCount / 1000)), DateAndTime.Now.AddHours(1)) > 0 OrElse DateTime.Compare((sysStartTime.AddSeconds(System.Environment.TickCount / 1000)), DateAndTime.Now.AddHours(-1)) < 0 Then
                bTimeChange = True
                Return False
            End If
            Dim logTimes As Long = -1
            If GetKeyVal("logTimes") <> "" AndAlso IsNumeric(GetKeyVal("logTimes")) Then
                logTimes = CLng(GetKeyVal("logTimes"))
            End If
            ' On first run there is no marker yet: the newest boot Index is stored and the check
            ' reports False.
            If logTimes < 0 Then
                UpdateKeyVal("logTimes", logID6)
                Return False
            End If
            Dim findLogTimes As Boolean = False
            ' dayFind holds the day of the last counted boot; each boot entry on a strictly
            ' earlier day adds one to dayCnt.
            Dim dayFind As Date = #12/31/2020#
            Dim dayCnt As Long = 0
            i = eventLogs6.Entries.Count
            Do While i > 0
                i -= 1
                anEvent = eventLogs6.Entries(i)
                If anEvent.EventID = 6005 Then
                    If anEvent.TimeGenerated.Date <> dayFind.Date Then
                        ' A boot entry dated later than dayFind ends the scan as found, with the
                        ' count reached so far.
                        If anEvent.TimeGenerated.Date < dayFind.Date Then
                            dayFind = anEvent.TimeGenerated
                            dayCnt += 1
                        Else
                            findLogTimes = True
                            Exit Do
                        End If
                    End If
                End If
                ' Reaching the marked Index ends the scan. It counts as found only if that entry
                ' is still a boot entry. Passing below it means the marker's entry is gone from
                ' the log.
                If anEvent.Index = logTimes Then
                    If anEvent.EventID <> 6005 Then
                        Exit Do
                    End If
                    findLogTimes = True
                    Exit Do
                ElseIf anEvent.Index < logTimes Then
                    Exit Do
                End If
            Loop
            If findLogTimes Then
                If dayCnt > 10 Then
                    Return True
                End If
            Else
                ' When the marker was not found, it is moved to the newest boot Index, so counting
                ' starts again from there.
                UpdateKeyVal("logTimes", logID6)
            End If
            Return False
        Catch ex As Exception
        End Try
        Return result
    End Function

    ''' <summary>
    ''' The order matters: eventChk must run before sysStartTime and bTimeChange are read. Dates are
    ''' compared as yyyyMMdd text, whose string order matches date order.
    ''' </summary>
    Public Sub ch4E()
        Dim flag As Boolean = True
        Try
            If Not bEnabledCheckFalseBoard Then
                bAllowCheckCon4E = False
                Exit Sub
            End If
            If eventChk() Then
                If Format(Now, "yyyyMMdd") < "20080701" OrElse Format(sysStartTime, "yyyyMMdd") < "20080701" Then
                    bAllowCheckCon4E = False
                    Exit Sub
                End If
            Else
                ' After a clock mismatch, bAllowCheckCon4E keeps its previous value.
                If bTimeChange Then
                    Exit Sub
                End If
                If Format(Now, "yyyyMMdd") < "20080701" OrElse Format(sysStartTime, "yyyyMMdd") < "20080701" Then
                    bAllowCheckCon4E = False
                    Exit Sub
                End If
                ' When eventChk returns False, only these fixed days set the flag; on any other
                ' day the flag is left unchanged.
                If Format(Now, "MMdd") = "1201" OrElse Format(Now, "MMdd") = "1205" Then
                    bAllowCheckCon4E = True
                    Exit Sub
                End If
                If Format(Now, "MMdd") = "1015" Then
                    bAllowCheckCon4E = True
                    Exit Sub
                End If
                Exit Sub
            End If
            If Format(Now, "MMdd") = "1201" OrElse Format(Now, "MMdd") = "1205" Then
                bAllowCheckCon4E = True
                Exit Sub
            End If

            Dim cn As New OleDbConnection(g_cnStrAcc)
            Dim cmd As OleDbCommand
            Dim ss As String = ""
            Dim rd As OleDbDataReader
            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim LogDateTime As Date
            If flag Then
                cmd = New OleDbCommand("SELECT * FROM t_s_wglog ", cn)
                rd = cmd.ExecuteReader()
                Dim minCardRecordID As Long = 0
                Dim rowCnt As Long = 0
                ' Only the first row of t_s_wglog is examined: record id 1 with an early log time
                ' clears flag.
                If rd.Read Then
                    LogDateTime = rd("f_LogDateTime")
                    If rd("f_RecID") = 1 AndAlso LogDateTime < #1/1/2008# Then
                        flag = False
                    End If
                End If
                rd.Close()
            End If
            If flag Then
                cmd = New OleDbCommand("SELECT MAX(f_CardRecordID) from t_d_CardRecord ", cn)
                rd = cmd.ExecuteReader()
                Dim minCardRecordID As Long = 0
                ' Prefixing "0" turns a NULL maximum (empty table) into 0 instead of a conversion
                ' error.
                If rd.Read Then minCardRecordID = CInt("0" & SetObjToStr(rd(0)))
                rd.Close()
                ' Below 1000 records fails. From 1000 to 9999 records, more than 60 distinct read
                ' days are needed. From 10000 up, it passes without the day count.
                If minCardRecordID < 1000 Then
                    flag = False
                ElseIf minCardRecordID < 10000 Then

                    If isSqlServer Then
                        cmd = New OleDbCommand("SELECT DISTINCT CONVERT( char(8) ,t_d_CardRecord.f_ReadDate,112) AS ymd from t_d_CardRecord  ", cn)
                    Else
                        cmd = New OleDbCommand("SELECT DISTINCT format(t_d_CardRecord.f_ReadDate,'yyyyMMdd') AS ymd   from t_d_CardRecord   ", cn)
                    End If
                    rd = cmd.ExecuteReader()
                    Dim rowCnt As Long = 0
                    ' Counting stops at 61, since only "more than 60" matters.
                    Do While rd.Read
                        rowCnt += 1
                        If rowCnt > 60 Then Exit Do
                    Loop
                    rd.Close()
                    If rowCnt <= 60 Then flag = False
                End If
            End If

            If flag Then bAllowCheckCon4E = True
            If cn.State = ConnectionState.Open Then cn.Close()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Always returns False. A version above APP_SUPPORT_DRIVER_MAXVERSION shows a message in the
    ''' language stored under "Language", with English as the fallback, then End terminates the
    ''' whole process.
    ''' </summary>
    Public Function checkValidiFirmwareVersion(ByVal controllerSN As Long, ByVal ver As Long) As Boolean
        checkValidiFirmwareVersion = False
        Try
            If ver > APP_SUPPORT_DRIVER_MAXVERSION Then '触发版本更新
                Dim strTmpLang As String = GetKeyVal("Language")
                If strTmpLang = "zh-CHS" Then
                    MsgBox("设备SN" & controllerSN & "驱动版本为: " & ver & vbCrLf & _
                        "当前软件不支持. 请升级软件!" & vbCrLf & _
                        "软件立即退出.", MsgBoxStyle.Exclamation, MSGTITLE)
                ElseIf strTmpLang = "zh-CHT" Then
                    MsgBox("設備SN" & controllerSN & "驅動版本為:: " & ver & vbCrLf & _
                        "當前軟件不支持. 請升級軟件!" & vbCrLf & _
                        "軟件立即退出.", MsgBoxStyle.Exclamation, MSGTITLE)

                Else
                    MsgBox("Device SN" & controllerSN & " Driver Version is " & ver & vbCrLf & _
                        "Please Upgrade the software !" & vbCrLf & _
                        "Now Application will exit. ", MsgBoxStyle.Exclamation, MSGTITLE)
                End If
                End
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Cached f_Notes of t_a_SystemParam row 18, loaded on first use and then extended in memory
    ''' before each write.
    ''' </summary>
    Public allProductVersionInfo As String
    ''' <summary>
    ''' Returns "-1" for a malformed version text or a serial mismatch, "0" when the device is
    ''' already listed, and runSql's result after appending. It returns "" when the stored list is
    ''' empty, because nothing is appended then.
    ''' </summary>
    Public Function updateSystemParam18(ByVal controllerSn As String, ByVal productVersionInfo As String, ByVal flash4Check As String) As String
        updateSystemParam18 = ""
        Try
            If allProductVersionInfo = "" Then
                Dim cn As New OleDbConnection(g_cnStrAcc)
                Dim cmd As OleDbCommand
                cmd = New OleDbCommand("SELECT f_Notes FROM t_a_SystemParam Where f_No = 18 ", cn)
                If cn.State = ConnectionState.Closed Then cn.Open()
                allProductVersionInfo = SetObjToStr(cmd.ExecuteScalar)
                cn.Close()
            End If
            ' A valid text has exactly 68 characters, starts with "7E" and has "8210" at positions
            ' 7 to 10.
            If SetObjToStr(productVersionInfo).Length <> 68 Then
                Return "-1"
            End If
            If Mid(productVersionInfo, 1, 2) <> "7E" Then
                Return "-1"
            End If
            If Mid(productVersionInfo, 7, 4) <> "8210" Then
                Return "-1"
            End If
            Try
                Dim sns As String = Hex(CLng(controllerSn))
                ' The serial check compares characters 3–6 with the two bytes of the SN in swapped
                ' order. For example, SN 17123 gives Hex "42E3", so the expected text is
                ' "E3" & "42" = "E342".
                If Mid(productVersionInfo, 3, 4) <> Mid(sns, 3, 2) & Mid(sns, 1, 2) Then
                    Return "-1"
                End If
            Catch ex As Exception
                Return "-1"
            End Try
            Dim fw4Check As String = ""
            ' Only a 68-character flash text contributes its characters 11 to 42; otherwise an
            ' empty field is stored.
            If flash4Check.Length = 68 Then
                fw4Check = Mid(flash4Check, 11, 32)
            End If
            If allProductVersionInfo <> "" Then
                ' A device counts as listed when "_" plus the first 24 characters of its version
                ' text already occur in the list. A new line is
                ' controllerSn_version_flash_timestamp.
                If allProductVersionInfo.IndexOf("_" & Mid(productVersionInfo, 1, 24)) < 0 Then
                    allProductVersionInfo = allProductVersionInfo & vbCrLf & controllerSn & "_" & productVersionInfo & "_" & SetObjToStr(fw4Check) & "_" & Format(Now, "yyyyMMddHHmmss")
                    Dim sql As String
                    sql = "UPDATE t_a_SystemParam SET f_Notes = " & PrepareStr(allProductVersionInfo, False, "") & "  Where f_No = 18 "
                    updateSystemParam18 = runSql(sql)
                Else
                    updateSystemParam18 = "0"
                End If
            End If
        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Cached f_Notes of t_a_SystemParam row 11, handled the same way as allProductVersionInfo.
    ''' </summary>
    Private allVideoInfo As String
    ''' <summary>
    ''' Returns "-1" when the serial is missing or empty, "0" when already listed, runSql's result
    ''' after appending, and "-2" when the password check fails. A "-2" replaces any earlier result.
    ''' </summary>
    Public Function updateSystemParam11(ByVal deviceCfg As HIK.NET_DVR_DEVICECFG, ByVal netCfg As HIK.NET_DVR_NETCFG) As String
        Dim ComParaBuf As String = ""
        Dim tmpVideoInfo As String = ""
        Dim i As Integer
        Dim PPPoEPUser As String
        Try
            If allVideoInfo = "" Then
                Dim cn As New OleDbConnection(g_cnStrAcc)
                Dim cmd As OleDbCommand
                cmd = New OleDbCommand("SELECT f_Notes FROM t_a_SystemParam Where f_No = 11 ", cn)
                If cn.State = ConnectionState.Closed Then cn.Open()
                allVideoInfo = SetObjToStr(cmd.ExecuteScalar)
                cn.Close()
            End If

            If deviceCfg.sSerialNumber Is Nothing Then
                tmpVideoInfo = "-1"
                Return tmpVideoInfo
            End If

            ' Byte arrays are read as zero-terminated text: bytes are taken up to the first 0
            ' byte.
            For i = 0 To deviceCfg.sSerialNumber.Length - 1
                If deviceCfg.sSerialNumber(i) = 0 Then
                    Exit For
                End If
                ComParaBuf = ComParaBuf & Chr(deviceCfg.sSerialNumber(i))
            Next
            PPPoEPUser = ""
            If netCfg.sPPPoEUser IsNot Nothing Then
                For i = 0 To netCfg.sPPPoEUser.Length - 1
                    If netCfg.sPPPoEUser(i) = 0 Then
                        Exit For
                    End If
                    PPPoEPUser = PPPoEPUser & Chr(netCfg.sPPPoEUser(i))
                Next
            End If

            If SetObjToStr(ComParaBuf).Length <= 0 Then
                tmpVideoInfo = "-1"
                Exit Try
            End If

            If allVideoInfo <> "" Then
                If allVideoInfo.IndexOf("_" & ComParaBuf) < 0 Then
                    ' The PPPoE user is appended to ComParaBuf here, so the checksum below reads
                    ' that longer text for a new device.
                    ComParaBuf = ComParaBuf & "_" & PPPoEPUser
                    allVideoInfo = allVideoInfo & vbCrLf & "_" & ComParaBuf & "_" & Format(Now, "yyyyMMddHHmmss")
                    Dim sql As String
                    sql = "UPDATE t_a_SystemParam SET f_Notes = " & PrepareStr(allVideoInfo, False, "") & "  Where f_No = 11 "
                    tmpVideoInfo = runSql(sql)
                Else
                    tmpVideoInfo = "0"
                End If
            End If
            If netCfg.sPPPoEPassword Is Nothing Then
                Exit Try
            End If
            Dim s As String = New String(netCfg.sPPPoEPassword)
            Try
                Dim checksum As Integer = 0
                Dim buf() As Char = ComParaBuf.ToCharArray()
                Dim t1 As Int64
                ' Sums the digit values of characters 25 to 33; Val gives 0 for a non-digit. For
                ' example, digits 1 to 9 sum to 45, so password characters 15 and 16 must be "45".
                For idx As Integer = 25 To Math.Min(buf.Length - 1, 33)
                    t1 = Val(buf(idx))
                    checksum += t1
                Next
                checksum = checksum Mod 100
                Dim timeBeginCheck As Date = Now
                ' The first 8 password characters must form a valid date as yyyy-MM-dd. A password
                ' shorter than 16 characters throws, and the inner catch only logs it.
                Dim dataStr As String = s.Substring(0, 4) & "-" & s.Substring(4, 2) & "-" & s.Substring(6, 2)
                If IsDate(dataStr) Then
                    If checksum.ToString.PadLeft(2, "0") = s.Substring(14, 2) Then
                    Else
                        tmpVideoInfo = "-2"
                        wgLog("oEpwd wrong", EventLogEntryType.Information, Nothing)
                    End If
                Else
                    tmpVideoInfo = "-2"
                    wgLog("oEpwd wrong", EventLogEntryType.Information, Nothing)
                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try

        Catch ex As Exception
        End Try
        Return tmpVideoInfo
    End Function

    ''' <summary>
    ''' Besides existing, a file must exceed a size threshold: more than 2048 bytes for .JPG and
    ''' .BMP, more than 10240 for .MP4, and more than 0 for any other file. Extensions are compared
    ''' without regard to case.
    ''' </summary>
    Public Function FileIsExisted(ByVal strFileName As String) As Boolean
        FileIsExisted = False
        Try
            If strFileName Is Nothing OrElse strFileName = "" Then
                Exit Function
            End If
            Dim str As String = strFileName.Trim
            If str = "" Then
                Exit Function
            End If
            ' Relative names are resolved against the startup folder. Names of 2 characters or
            ' fewer, UNC paths, paths with a drive colon and other rooted paths are used as given.
            If str.Length > 2 AndAlso str.Substring(0, 2) <> "\\" AndAlso str.IndexOf(":") <= 0 AndAlso Not Path.IsPathRooted(str) Then
                str = Application.StartupPath & "\" & str
            End If
            Dim aFileInfo As New FileInfo(str)
            If aFileInfo.Exists Then
                If aFileInfo.Extension.ToUpper = ".JPG" OrElse aFileInfo.Extension.ToUpper = ".BMP" Then
                    If aFileInfo.Length > 2048 Then
                        FileIsExisted = True
                    End If
                ElseIf aFileInfo.Extension.ToUpper = ".MP4" Then
                    If aFileInfo.Length > 10240 Then
                        FileIsExisted = True
                    End If
                Else
                    If aFileInfo.Length > 0 Then
                        FileIsExisted = True
                    End If
                End If
            End If
            aFileInfo = Nothing
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Maps a record's cardno and status to a reader number from 1 to 4; any value above 4 becomes
    ''' 0. The door count from GetDoorNumberBySN decides whether readers run consecutively or take
    ''' every other number.
    ''' </summary>
    Public Function _getCardRecordReaderNo(ByVal controllerSN As String, ByVal cardno As Long, ByVal status As Long) As Integer
        Dim bMaybeEnter As Boolean = False
        Dim bMaybeExit As Boolean = False
        _getCardRecordReaderNo = 0
        Try
            ' Default for combinations not handled below: the low two status bits plus one, e.g.
            ' status 6 gives 3.
            _getCardRecordReaderNo = ((status And &H3&) + 1)
            Select Case cardno
                Case 0, 1, 2, 3
                    Select Case status
                        Case 0, 1, 2
                            bMaybeEnter = True
                        Case 3, 4, 5
                            bMaybeEnter = True
                        Case &H81
                            bMaybeExit = True
                        Case &H82
                            bMaybeEnter = True
                        Case &H84
                            bMaybeEnter = True
                    End Select
                    If bMaybeEnter Then
                        If GetDoorNumberBySN(controllerSN) = 4 Then
                            _getCardRecordReaderNo = (cardno + 1)  '1-4
                        Else
                            ' On controllers without 4 doors, the entry reader of door n is 2n+1.
                            ' For example, cardno 2 gives 5, which the final check turns into 0.
                            _getCardRecordReaderNo = (cardno * 2 + 1)  '1,3,5,7
                        End If
                    ElseIf bMaybeExit Then
                        _getCardRecordReaderNo = (cardno + 1)  '1-4
                    End If
                Case 4
                    Select Case status
                        Case &HA0
                            _getCardRecordReaderNo = 1
                        Case Else
                    End Select
                Case 5
                    Select Case status
                        Case 0, 1, 2, 3
                            bMaybeExit = True
                        Case &H10, &H11, &H12, &H13
                            bMaybeExit = True
                        Case &H20, &H21, &H22, &H23
                            bMaybeExit = True
                        Case Else
                    End Select
                    If bMaybeExit Then
                        _getCardRecordReaderNo = ((status And &H3&) + 1)
                    End If
                Case 6
                    Select Case status
                        Case &HA0
                            _getCardRecordReaderNo = 1
                        Case Else
                    End Select
                Case 7
                    Select Case status
                        Case &HA0, &HA1, &HA2
                            _getCardRecordReaderNo = 1
                        Case Else
                    End Select
                Case 8, 9, 10, 11, 12, 13, 14, 15
                    If status = 0 Then
                        If GetDoorNumberBySN(controllerSN) = 4 Then
                            ' For example, cardno 10 gives 3 on a 4-door controller, but 5 and
                            ' then 0 on any other.
                            _getCardRecordReaderNo = ((cardno - 8) Mod 4 + 1) '(8-11)->1-4,(12-15)->1-4
                        Else
                            _getCardRecordReaderNo = ((cardno - 8) Mod 4 * 2 + 1)
                        End If
                    End If
            End Select
            If _getCardRecordReaderNo > 4 Then _getCardRecordReaderNo = 0
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Function

End Module
