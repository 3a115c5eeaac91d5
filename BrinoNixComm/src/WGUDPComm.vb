' Runs a background UDP receiver that checks incoming frames and queues them as uppercase hex
' strings. udp_get sends a hex-encoded command and waits for the matching reply. The constructor
' creates UDPQueue and starts UDPListenProc on a background thread. udp_get sends through the same
' UdpClient that the listener reads from, so replies reach the listener, which queues them while
' udp_get polls the queue. Both sides lock UDPQueue.SyncRoot around queue changes.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Public Class WGUDPComm
    '问题1：仅限于CPU卡密码验证等简单通讯情况使用，本函数不保证数据的完整性，一旦读入前面未被提走的数据，将被删除，所以应保证只有一个线程采用本函数
    Public bUDPListenStop As Boolean = False
    ''' <summary>
    ''' Created without a bound port; the probe send in UDPListenProc binds it to a system-chosen
    ''' local port before the first Receive.
    ''' </summary>
    Dim udpListenServer As New UdpClient

    ''' <summary>
    ''' Holds checked frames as hex strings: 68 characters for a 34-byte frame, 1048 for a 524-byte
    ''' block.
    ''' </summary>
    Public UDPQueue As Queue
    Public watchTryInterval As Long
    Dim UDPListenThread As Thread
    ''' <summary>
    ''' Shared by all instances as the lower bound, in milliseconds, of every udp_get wait.
    ''' </summary>
    Public Shared minUDPWaitTimeout As Long = 0                           '最小的等待时间
    Private Sub UDPListenProc()
        Try
            Dim i As Integer
            Dim recLenth As Integer
            Dim blockCheckSum As Long
            Dim checkSum As Long
            Dim retVal As Long

            Dim verifyString() As Byte
            Dim UDPListenMsg As Byte()
            Dim onereceive As String
            Dim ctrl As Char
            ' Two-byte probe of carriage returns (13, 13), broadcast once before listening starts.
            ReDim verifyString(1)
            Dim dTickStart As Long = Now.Ticks
            verifyString(0) = 13
            verifyString(1) = 13
            Try
                Dim ipEndpoint As New IPEndPoint(IPAddress.Any, 0)                       '接收任何发来的数据
                ' Uses the broadcastIP setting when it is not empty, otherwise the limited
                ' broadcast address, always on port 60000.
                Dim sendEndpoint As New IPEndPoint(IPAddress.Parse(IIf(wgTools.GetKeyVal("broadcastIP") = "", "255.255.255.255", wgTools.GetKeyVal("broadcastIP"))), 60000)          'udp服务器广播端点
                udpListenServer.Send(verifyString, verifyString.Length, sendEndpoint)                     '发出UDP检测命令
                Do

                    Try
                        UDPListenMsg = udpListenServer.Receive(ipEndpoint)
                    Catch ex As SocketException
                        ' A receive error drops only that pass; the loop goes straight to the stop
                        ' check and receives again.
                        Continue Do
                    End Try
                    recLenth = UDPListenMsg.Length
                    ' A short frame must have 126 in byte 0 and 13 in byte 33, and bytes 31 and 32
                    ' must hold the little-endian sum of bytes 1 to 30.
                    If recLenth = 34 Then
                        onereceive = ""
                        ctrl = "0"
                        For i = 0 To 33
                            ' Hex gives uppercase digits with no leading zero, so PadLeft makes
                            ' every byte exactly two characters, e.g. 7 becomes "07".
                            onereceive = onereceive + Hex(UDPListenMsg(i)).ToString.PadLeft(2, ctrl)
                        Next
                        If UDPListenMsg(33) <> 13 Or UDPListenMsg(0) <> 126 Then
                            retVal = -14
                        Else
                            checkSum = 0
                            ' Thirty bytes sum to at most 30 × 255 = 7650, so the total fits in 16
                            ' bits without a modulo.
                            For i = 1 To 30
                                checkSum = (UDPListenMsg(i) + checkSum)
                            Next
                            If checkSum <> (UDPListenMsg(32) * 256 + UDPListenMsg(31)) Then
                                retVal = -14
                            Else
                                SyncLock UDPQueue.SyncRoot
                                    UDPQueue.Enqueue(onereceive)
                                End SyncLock
                                ' Limits growth when nothing reads the queue: once it holds more
                                ' than 4096 entries, all of them are discarded.
                                If UDPQueue.Count > 4096 Then
                                    SyncLock UDPQueue.SyncRoot
                                        UDPQueue.Clear()
                                    End SyncLock
                                End If
                                retVal = 0
                            End If

                        End If
                    End If
                    ' Any length that is a multiple of 524 counts as a block, but only its first
                    ' 524 bytes are converted and checked.
                    If recLenth > 0 AndAlso recLenth Mod 524 = 0 Then
                        onereceive = ""
                        ctrl = "0"
                        For i = 0 To 523
                            onereceive = onereceive + Hex(UDPListenMsg(i)).ToString.PadLeft(2, ctrl)
                        Next
                        '计算校验和
                        blockCheckSum = 0
                        For i = 1 To 520
                            blockCheckSum = UDPListenMsg(i) + blockCheckSum
                        Next
                        ' The block checksum is the sum of bytes 1 to 520 modulo 65536, compared
                        ' with byte 521 (low) and byte 522 (high); no start or end marker is
                        ' checked.
                        If blockCheckSum Mod 65536 <> (UDPListenMsg(522) * 256 + UDPListenMsg(521)) Then
                            retVal = -14
                        Else
                            SyncLock UDPQueue.SyncRoot
                                UDPQueue.Enqueue(onereceive)
                            End SyncLock
                            If UDPQueue.Count > 4096 Then
                                SyncLock UDPQueue.SyncRoot
                                    UDPQueue.Clear()
                                End SyncLock
                            End If
                            retVal = 0
                        End If

                    End If
                Loop While Not bUDPListenStop
                ' Reached only after bUDPListenStop is set; once the socket is closed, udp_get
                ' sends throw and return -13.
                udpListenServer.Close()
            Catch ex As Exception

            End Try
        Catch ex As ThreadInterruptedException
            '线程被停止1、Network not available 通讯模块未插入或没有安装好   2、Net work cable unplugged 网线未插入   3、Address already in use 已有同名的设备存在 
        Catch ex As Exception
        Finally
        End Try

    End Sub
    '通过UDP协议返回数据
    Public Function udp_get(ByVal commandString As String, ByVal parWaitMs As Integer, ByVal tcpClientIndex As Integer, ByRef recString As String, ByVal ipAddr As String, Optional ByVal ipPort As Integer = 60000) As Long
        ' udp_get returns 0 when a matching reply arrives or no reply is expected. It returns -13
        ' on timeout, failed name lookup or any exception. The reply goes out through recString.
        Dim sendBytes(33) As Byte                         '发送的字节缓冲
        Dim endP As IPEndPoint                            '远程机器的端点  
        Dim acommand As String
        Dim i As Integer
        ' Sends through the listener's socket, so replies arrive on the port the listener reads.
        Dim UDPClient As UdpClient = udpListenServer

        Dim retval As Long
        Dim waitMs As Integer

        retval = -13
        Try
            '计算ipEp
            If ipAddr = "" Then
                ' An empty address broadcasts on port 60000 and ignores ipPort.
                endP = New IPEndPoint(IPAddress.Parse(IIf(wgTools.GetKeyVal("broadcastIP") = "", "255.255.255.255", wgTools.GetKeyVal("broadcastIP"))), 60000)          'udp服务器广播端点
            Else
                Dim isIPString As Boolean
                isIPString = True
                Dim onech As String
                ' Only digits and dots count as a literal address; anything else goes to DNS, and
                ' the first address returned is used.
                For i = 0 To ipAddr.Length - 1
                    onech = ipAddr.Substring(i, 1)
                    If Not (IsNumeric(onech) Or onech = ".") Then
                        isIPString = False
                        Exit For
                    End If
                Next
                If isIPString = False Then
                    Dim HostInfo As IPHostEntry
                    Dim aliases As String()
                    Dim ipHostAddr As IPAddress()
                    HostInfo = System.Net.Dns.GetHostByName(ipAddr)
                    ipHostAddr = HostInfo.AddressList
                    aliases = HostInfo.Aliases

                    If ipHostAddr.Length > 0 Then
                        endP = New IPEndPoint(ipHostAddr(0), ipPort)
                    Else
                        ' A name that resolves to no address returns -13 without sending.
                        udp_get = retval
                        Exit Function
                    End If
                Else
                    endP = New IPEndPoint(IPAddress.Parse(ipAddr), ipPort)
                End If
            End If

            acommand = commandString
            ' Clears replies left over from earlier exchanges so a stale frame cannot answer this
            ' command; recString is reset again before the wait.
            Do While UDPQueue.Count > 0
                SyncLock UDPQueue.SyncRoot
                    recString = UDPQueue.Dequeue()
                End SyncLock
            Loop
            SyncLock UDPQueue.SyncRoot
                UDPQueue.Clear()
            End SyncLock
            ' A 1048-character command becomes a 524-byte block; any other length is sent as 34
            ' bytes, and pairs that are missing or not hex become 0, while "7E" becomes 126.
            If acommand.Length = 1048 Then
                ReDim sendBytes(523)
                For i = 0 To 523
                    sendBytes(i) = IIf(IsNumeric("&H" & Mid(acommand, 1 + 2 * i, 2)), Val("&H" & Mid(acommand, 1 + 2 * i, 2)), 0)
                Next
            Else
                For i = 0 To 33
                    sendBytes(i) = IIf(IsNumeric("&H" & Mid(acommand, 1 + 2 * i, 2)), Val("&H" & Mid(acommand, 1 + 2 * i, 2)), 0)
                Next
            End If
            UDPClient.Send(sendBytes, sendBytes.Length, endP)                     '发出UDP检测命令
            ' Commands for which mdlGlobalComm.isWaitBack returns False are sent without waiting
            ' and report success.
            If mdlGlobalComm.isWaitBack(acommand) = False Then
                retval = 0
                udp_get = retval
                Exit Function
            End If
            If watchTryInterval > 10000L Then                  '轮询时间-->轮询频率
                watchTryInterval = 100
            End If
            waitMs = parWaitMs
            waitMs = Math.Max(waitMs, minUDPWaitTimeout)
            ' The wait is negative only when both parWaitMs and minUDPWaitTimeout are negative; it
            ' then becomes 40 ms before the floor below is applied.
            If waitMs < 0 Then waitMs = 40

            Dim tryWait, sttime, nowtime, endtime, watchTicks As Long
            Dim watchStr As String
            If ipAddr = "" Then
                ' Broadcasts wait at least 500 ms and direct sends at least 1000 ms; e.g.
                ' parWaitMs 200 to an address gives max(2,000,000, 10,000,000) ticks, one second.
                tryWait = Math.Max(msToTicks(waitMs), msToTicks(500))            '频率一定要高
            Else
                tryWait = Math.Max(msToTicks(waitMs), msToTicks(1000))          '等待为1000的倍数，以方便通过isWaitback确定帧号；系统UDP发一次包的时间为15ms（静态时有时可haul到400ms，如果外部发烧包，可滞留的1-8s），因此这一间隔不应当小于10ms，以1000ms为宜，以免连续发送IP包时，系统UDP缓冲区溢出
            End If

            sttime = Date.Now.Ticks                          '对整个函数进程计时
            endtime = sttime + tryWait
            watchTicks = 0
            recString = ""
            Do While Date.Now.Ticks < endtime
                nowtime = Now.Ticks                                                             '循环看守
                If UDPQueue.Count > 0 Then
                    SyncLock UDPQueue.SyncRoot
                        watchStr = UDPQueue.Dequeue()            '直接取出第一个元素先
                    End SyncLock
                    ' A reply of 68 characters or fewer is kept in recString even when it does not
                    ' match, so on timeout recString holds the last short frame seen.
                    If watchStr.Length <= 68 Then
                        recString = watchStr                          '可以此寄放一个可能的TCP包头
                        ' Matching compares characters 3 to 6, the hex of bytes 1 and 2: a command
                        ' starting "7E1234" accepts a reply starting "7E1234", and "FFFF" there
                        ' accepts any short frame.
                        If UCase(Mid(acommand, 3, 4)) = "FFFF" OrElse UCase(Mid(acommand, 3, 4)) = UCase(Mid(recString, 3, 4)) Then
                            retval = 0
                            Exit Do
                        End If
                    ElseIf watchStr.Length Mod 1048 = 0 Then        '改装支持读取1024块的情况
                        recString = recString + watchStr                '可以此寄放一个可能的TCP包头
                        retval = 0
                        Exit Do
                    End If
                Else
                    ' Polls every 30 ms while the queue is empty; an entry that fits neither
                    ' branch is dropped and the next one is read without sleeping.
                    Thread.Sleep(30)
                End If
                watchTicks = watchTicks + 1
                ' Caps the loop at 10000 passes, apart from the time limit.
                If watchTicks > 10000 Then Exit Do
                ' tmax keeps the longest elapsed time, in ticks, seen by any wait on this
                ' instance.
                If tmax < (Date.Now.Ticks - sttime) Then tmax = (Date.Now.Ticks - sttime)
            Loop

        Catch ex As Exception
        End Try
        udp_get = retval
    End Function
    Private tmax As Long = 0
    ''' <summary>
    ''' One millisecond is 10000 ticks, so 500 gives 5,000,000.
    ''' </summary>
    Public Function msToTicks(ByVal ms As Long) As Long
        msToTicks = ms * TimeSpan.TicksPerMillisecond
    End Function
    Public Sub New()
        Try
            UDPQueue = New Queue             '支持多线程队列，以防止通讯错位
            UDPListenThread = New Thread(AddressOf UDPListenProc)
            UDPListenThread.IsBackground = True
            ' The listener is a background thread, so it does not keep the process alive.
            UDPListenThread.Start()
        Catch ex As Exception
        End Try
    End Sub

End Class
