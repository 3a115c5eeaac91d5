' Sends a command string to a device and collects its reply, picking serial, UDP or TCP transport
' from a mode string. The caller opens the link with comm_open, exchanges frames with comm_get and
' closes the serial port with comm_close. comm_get hands commands coded F810 or F910 to
' comm_get4Largeframe, which retries more times and waits between UDP attempts. Serial traffic
' goes through runSendCommand, which sets the baud rate and retries. All instances share one
' serial port object, and the TCP pool's restartWatch slots are shared state that the last two
' methods reset.
Imports System.Threading
Public Class wgCommOperate
    ''' <summary>
    ''' Zero selects UDP for IP modes. Any nonzero value switches comm_open and comm_get to the TCP
    ''' pool.
    ''' </summary>
    Public bTCPIP = 0
    ''' <summary>
    ''' When set, the retry loops stop after their current attempt.
    ''' </summary>
    Public bStopComm
    ''' <summary>
    ''' Zero lets runSendCommand derive the baud rate from the product number in the command. Any
    ''' other value is used as the fixed rate.
    ''' </summary>
    Public custBaudrate = 0
    Private wgtcp As New WGTCPPool
    Private wgudp As New WGUDPComm
    ''' <summary>
    ''' Shared by every instance, so one instance opening, closing or reconfiguring the port affects
    ''' all the others.
    ''' </summary>
    Private Shared wgSerialPort As New wgSerialComm
    Public tryInterval As Integer = 100
    Public watchTimeout As Integer = 300 '游标器128合计最大回送时间为285ms，3个来回时间累计
    Public watchTries As Integer = 2
    Public triesMax As Integer = 3
    Public watchTryInterval As Integer = 100

    Public Sub New()
        ' Each new instance closes the shared port, so a caller must reopen it with comm_open
        ' before serial traffic.
        Try
            If wgSerialPort Is Nothing Then
                wgSerialPort = New wgSerialComm
            Else
                wgSerialPort.ClosePort()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Function comm_open(ByVal commMode As String, ByVal ipaddr As String, ByVal port As String, ByVal waitms As Integer, ByRef tcpClientIndex As Integer) As Long
        ' -53 stays as the result when an exception is caught, for example when CByte overflows on
        ' a port number above 255.
        comm_open = -53
        Try
            If wgSerialPort Is Nothing Then
                wgSerialPort = New wgSerialComm
            End If
            If IsDBNull(commMode) Then
                wgSerialPort.ClosePort()
                wgSerialPort.CommPort = 1
                wgSerialPort.ClosePort()
                comm_open = wgSerialPort.OpenPort
                Return comm_open
            End If
            If commMode = "" Then
                wgSerialPort.ClosePort()
                wgSerialPort.CommPort = 1
                wgSerialPort.ClosePort()
                comm_open = wgSerialPort.OpenPort
            Else
                ' SMALL mode and UDP-based IP mode open nothing and report 0, since later UDP
                ' calls need no prior connection.
                If UCase(commMode).IndexOf("SMALL") >= 0 Then
                    comm_open = 0
                ElseIf UCase(commMode).IndexOf("IP") >= 0 Then
                    If Not bTCPIP Then
                        comm_open = 0
                    Else
                        comm_open = wgtcp.tcpip_open(ipaddr, port, watchTimeout, tcpClientIndex)
                    End If
                Else
                    wgSerialPort.ClosePort()
                    ' Strips "COM" and parses the rest, so "COM3" selects port 3 and a non-numeric
                    ' remainder falls back to port 1. The port is closed both before and after the
                    ' change so that OpenPort starts from a closed state.
                    If IsNumeric(UCase(commMode).Replace("COM", "")) Then
                        wgSerialPort.CommPort = CByte(UCase(commMode).Replace("COM", ""))
                    Else
                        wgSerialPort.CommPort = 1
                    End If
                    wgSerialPort.ClosePort()
                    comm_open = wgSerialPort.OpenPort
                End If
            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Returns True when the text holds any character other than a digit or ".", for example a host
    ''' name. A dotted numeric address or an empty string returns False.
    ''' </summary>
    Public Function isInternetIPAddr(ByVal ipaddr As String) As Boolean
        Try
            isInternetIPAddr = False
            Dim bval As Boolean
            Dim s As String
            Dim j As Integer
            If ipaddr = "" Then Exit Function

            bval = True
            For j = 0 To ipaddr.Length - 1
                s = ipaddr.Substring(j, 1)
                If Not ((IsNumeric(s)) Or (s = ".")) Then
                    bval = False
                    Exit For
                End If
            Next
            If Not bval Then
                isInternetIPAddr = True
            End If

        Catch ex As Exception

        End Try
    End Function

    Public Function comm_get(ByVal commMode As String, ByVal ipaddr As String, ByVal cmdString As String, _
    ByVal WaitMs As Integer, ByVal tcpClientIndex As Integer, ByRef recString As String, Optional ByVal ipPort As Integer = 60000) As Long
        Dim i As Integer = 0, j As Integer = 0
        Dim maxTries As Integer = triesMax

        comm_get = -53
        Try
            ' Characters 7 to 10 hold the command code. A command shorter than ten characters
            ' throws here, the exception is swallowed, and the normal path runs.
            If cmdString.Substring(6, 4) = "F810" Or cmdString.Substring(6, 4) = "F910" Then
                Return comm_get4Largeframe(commMode, ipaddr, cmdString, WaitMs, tcpClientIndex, recString, ipPort)
            End If
        Catch ex As Exception

        End Try

        Try
            If IsDBNull(commMode) Then
                runSendCommand(comm_get, recString, cmdString, WaitMs)
            ElseIf commMode = "" Then
                runSendCommand(comm_get, recString, cmdString, WaitMs)
            ElseIf UCase(commMode).IndexOf("SMALL") >= 0 Then
                i = 0
                maxTries = 3
                Do
                    comm_get = wgudp.udp_get(cmdString, WaitMs, tcpClientIndex, recString, IIf(wgTools.GetKeyVal("broadcastIP") = "", "255.255.255.255", wgTools.GetKeyVal("broadcastIP")), 60000)
                    If comm_get = 0 Then Exit Do

                    i = i + 1
                    If bStopComm OrElse i > maxTries Then Exit Do
                Loop While (i <= maxTries) And Not (bStopComm)

            ElseIf UCase(commMode).IndexOf("IP") >= 0 Then
                If Not bTCPIP Then
                    i = 0
                    maxTries = 3
                    Do
                        comm_get = wgudp.udp_get(cmdString, WaitMs, tcpClientIndex, recString, ipaddr, ipPort)
                        If comm_get = 0 Then Exit Do

                        i = i + 1
                        If bStopComm OrElse i > maxTries Then Exit Do
                    Loop While (i <= maxTries) And Not (bStopComm)
                Else
                    ' Non-numeric addresses get a 30000 ms timeout, while numeric ones use
                    ' watchTimeout.
                    If isInternetIPAddr(ipaddr) Then
                        comm_get = wgtcp.tcpip_get(cmdString, 30000, tcpClientIndex, recString)
                    Else
                        comm_get = wgtcp.tcpip_get(cmdString, watchTimeout, tcpClientIndex, recString)
                    End If
                End If
            Else
                runSendCommand(comm_get, recString, cmdString, WaitMs)
            End If

        Catch ex As Exception

        End Try
    End Function


    Public Function comm_get4Largeframe(ByVal commMode As String, ByVal ipaddr As String, ByVal cmdString As String, _
    ByVal WaitMs As Integer, ByVal tcpClientIndex As Integer, ByRef recString As String, Optional ByVal ipPort As Integer = 60000) As Long
        Dim i As Integer = 0, j As Integer = 0
        Dim maxTries As Integer = triesMax

        comm_get4Largeframe = -53
        Try

            If IsDBNull(commMode) Then
                runSendCommand(comm_get4Largeframe, recString, cmdString, WaitMs)

            ElseIf commMode = "" Then
                runSendCommand(comm_get4Largeframe, recString, cmdString, WaitMs)
            ElseIf UCase(commMode).IndexOf("SMALL") >= 0 Then
                i = 0
                ' With the default triesMax of 3 this allows up to seven attempts. Each failure
                ' sleeps tryInterval*i/2, so 50, 100, 150 ms and so on.
                maxTries = triesMax + 3
                Do
                    comm_get4Largeframe = wgudp.udp_get(cmdString, WaitMs, tcpClientIndex, recString, IIf(wgTools.GetKeyVal("broadcastIP") = "", "255.255.255.255", wgTools.GetKeyVal("broadcastIP")), 60000)

                    If comm_get4Largeframe = 0 Then Exit Do

                    i = i + 1
                    If bStopComm OrElse i > maxTries Then Exit Do
                    Thread.Sleep(CInt(tryInterval * i / 2))
                Loop While (i <= maxTries) And Not (bStopComm)

            ElseIf UCase(commMode).IndexOf("IP") >= 0 Then
                If Not bTCPIP Then
                    i = 0
                    maxTries = triesMax + 3
                    If isInternetIPAddr(ipaddr) Then
                        ' Non-numeric addresses get up to 31 attempts.
                        maxTries = 30
                    End If
                    Do
                        comm_get4Largeframe = wgudp.udp_get(cmdString, WaitMs, tcpClientIndex, recString, ipaddr, ipPort)

                        If comm_get4Largeframe = 0 Then Exit Do

                        i = i + 1
                        If bStopComm OrElse i > maxTries Then Exit Do
                        Thread.Sleep(CInt(tryInterval * i / 2))
                    Loop While (i <= maxTries) And Not (bStopComm)

                Else
                    If isInternetIPAddr(ipaddr) Then
                        comm_get4Largeframe = wgtcp.tcpip_get(cmdString, 30000, tcpClientIndex, recString)
                    Else
                        comm_get4Largeframe = wgtcp.tcpip_get(cmdString, watchTimeout, tcpClientIndex, recString)
                    End If
                End If
            Else
                runSendCommand(comm_get4Largeframe, recString, cmdString, WaitMs)
            End If

        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' ret and recString are written back to the caller. On success recString holds the 34 reply
    ''' bytes converted by bytToStr; on failure it holds the last error code as text.
    ''' </summary>
    Public Sub runSendCommand(ByRef ret, ByRef recString, ByVal cmdString, ByVal waitms)
        Dim j As Integer
        Dim baseBps As Long
        Dim returnbyte(33) As Byte
        Try
            '抽取命令中的产品号，根据产品号决定波特率
            If custBaudrate = 0 Then
                ' Characters 3 to 6 of the command are the product number that selects the baud
                ' rate.
                baseBps = wgTools.GetBaudrateBySn(UCase(Mid(cmdString, 3, 4)))
            Else
                baseBps = custBaudrate
            End If
            ' The port is reopened only when the rate changes, and ret then carries the OpenPort
            ' result until the first send overwrites it.
            If Not (wgSerialPort.Baudrate = baseBps) Then
                wgSerialPort.ClosePort()
                wgSerialPort.Baudrate = baseBps
                ret = wgSerialPort.OpenPort
            End If
            If UCase(Mid(cmdString, 7, 4)) = "8110" Or UCase(Mid(cmdString, 7, 4)) = "8C10" Then '思科命令
                waitms = watchTimeout '由于思科命令工作时间较长，直接设置等待时间
                ' Very large intervals are reset to 100 ms to cap the growing sleeps.
                If (Me.watchTryInterval > 10000) Then
                    Me.watchTryInterval = 100
                End If
                Dim watchCount As Integer = 0
                Do
                    ret = wgSerialPort.DirectCmd4Mj(cmdString, returnbyte, waitms)
                    recString = ret.ToString()
                    ' Codes -14 and -55 still keep the received bytes but return at once. A zero
                    ' result whose bytes exactly equal the sent command is turned into -56.
                    If ret = 0 OrElse ret = -14 OrElse ret = -55 Then
                        recString = ""
                        For j = 0 To 33
                            recString = recString & wgTools.bytToStr(returnbyte(j))
                        Next

                        If Not (ret = 0) Then
                            Exit Sub
                        Else
                            If recString = cmdString Then '接收到的命令与发送的命令相吻合
                                ret = -56
                            End If
                        End If
                        Exit Sub
                    Else
                        watchCount = watchCount + 1
                        If bStopComm Then Exit Sub '前台可以通过调用函数强制中断

                        ' The sleeps grow linearly, and stale input is discarded before resending.
                        ' With watchTries = 2 and a 100 ms interval, three attempts run, with
                        ' sleeps of 100, 200 and 300 ms.
                        Thread.Sleep(watchTryInterval * watchCount)
                        Me.wgSerialPort.wgRs232.ClearInputBuffer()
                    End If
                Loop While (watchCount <= Me.watchTries) And (watchCount < 10) And Not (bStopComm)
                Exit Sub
            End If

            ' Other commands accept only 0 as success. With triesMax = 3, up to nine attempts run,
            ' each failure sleeping 50 to 450 ms, even after the last attempt.
            Dim m As Integer = 0
            Do
                ret = wgSerialPort.DirectCmd4Mj(cmdString, returnbyte, waitms)
                recString = ret.ToString()
                If ret = 0 Then
                    recString = ""
                    For j = 0 To 33
                        recString = recString & wgTools.bytToStr(returnbyte(j))
                    Next
                    Exit Do
                Else
                    m = m + 1
                    If bStopComm Then Exit Do
                    Thread.Sleep(CInt(tryInterval * m / 2))
                    Me.wgSerialPort.wgRs232.ClearInputBuffer()
                End If
            Loop While (m < (triesMax * 3)) And Not (bStopComm)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only the shared serial port is closed; TCP connections in the pool are left open.
    ''' </summary>
    Public Sub comm_close()

        Try
            wgSerialPort.ClosePort()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub retryTcpconnect()
        Try
            ' Slots already holding 1 are left alone, and every other slot is set to 0 atomically.
            Dim slotCount As Integer = WGTCPPool.restartWatch.Length
            If slotCount > 0 Then
                For i As Integer = 0 To slotCount - 1
                    If Not WGTCPPool.restartWatch(i) = 1 Then
                        System.Threading.Interlocked.Exchange(WGTCPPool.restartWatch(i), 0)
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unlike retryTcpconnect, this clears every slot, including those at 1, with plain writes
    ''' rather than Interlocked.
    ''' </summary>
    Public Sub restartWatchTcpconnect()
        Try
            Dim slotCount As Integer = WGTCPPool.restartWatch.Length
            For i As Integer = 0 To slotCount - 1
                WGTCPPool.restartWatch(i) = 0
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
