' Keeps one TCP client per distinct "ip:port" pair in shared slot arrays and exchanges fixed-size
' frames, given as hex text, with the device at the other end. findIPPORT maps a host and port to
' a slot index. tcpip_open starts MainData.main on a thread pool thread to connect that slot and
' polls for success. tcpip_get sends a command on an opened slot and waits for a 34-byte or
' 524-byte reply, checking its start byte, end byte and checksum. The shared restartWatch,
' tcpReadFalse and tcpClientArr arrays, indexed by slot, carry connection status and failure
' counts between these calls and the connect thread; tcpip_close drops every client and clears
' every status.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class WGTCPPool


    Public tcp As TcpClient
    Public ipaddr As String
    Public port As String
    Public connect As Boolean
    Public tcpIndex As Integer
    ''' <summary>
    ''' Receive timeout in milliseconds given to each new client, raised to minTCPWaitTimeout when
    ''' that is larger.
    ''' </summary>
    Public watchTimeout As Integer = 300
    ''' <summary>
    ''' Seconds a slot waits after its last connect attempt or teardown before tcpip_open tries
    ''' again, unless its status is 0.
    ''' </summary>
    Public RetriesInterval As Long = 120    'default 120 seconds
    ''' <summary>
    ''' Reset to 100 in tcpip_get whenever it is above 10000.
    ''' </summary>
    Public watchTryInterval As Integer = 100

    Private Const TCPCLIENT_DEFAULT_NUMBER As Integer = 32
    ''' <summary>
    ''' Slot status: 0 lets tcpip_open connect at once, 1 is set by MainData.main on a successful
    ''' connect and is required before tcpip_get tears a slot down, 2 is set on that teardown, and 5
    ''' makes tcpip_open skip connecting.
    ''' </summary>
    Public Shared restartWatch(TCPCLIENT_DEFAULT_NUMBER - 1) As Integer  '0:初始化,1:已初始化,2:初始化失败
    ''' <summary>
    ''' Counts tcpip_get calls on a slot since its last completed exchange or teardown; compared
    ''' with tryMax4TCPIPRead or 2 when the stream cannot be read.
    ''' </summary>
    Public Shared tcpReadFalse(TCPCLIENT_DEFAULT_NUMBER - 1) As Integer '监控不能通讯的,帮助关闭套接字
    ''' <summary>
    ''' Connected clients by slot; Nothing means the slot must be opened. These three arrays are
    ''' Shared, while the key list and create times below belong to each instance.
    ''' </summary>
    Public Shared tcpClientArr(TCPCLIENT_DEFAULT_NUMBER - 1) As System.Net.Sockets.TcpClient
    ''' <summary>
    ''' Time of the last connect attempt or teardown per slot, used with RetriesInterval to space
    ''' reconnects.
    ''' </summary>
    Private tcpClientLastCreateDate(TCPCLIENT_DEFAULT_NUMBER - 1) As DateTime
    '*守护进程共享变量*****************************************************************
    Public Shared bstopComm As Boolean = False
    ''' <summary>
    ''' Holds "ip:port" keys; a key's position is its slot index in the arrays above.
    ''' </summary>
    Private arrIPAndPort As New ArrayList

    Public Shared minTCPWaitTimeout As Long = 0
    ''' <summary>
    ''' Milliseconds slept between polls of the stream while waiting for a reply.
    ''' </summary>
    Public Const delayTest As Integer = 30


    ''' <summary>
    ''' A 34-byte reply must have 0x7E at byte 0 and 13 at byte 33; a 524-byte reply has the same
    ''' values at bytes 0 and 523.
    ''' </summary>
    Const conFrameStart As Byte = &H7E 'Asc("~")
    Const conFrameEnd As Byte = 13
    Const conFrameLength As Byte = 34

    Public bGettingRecord4TCPIP As Boolean = False
    ''' <summary>
    ''' Failed-read limit used instead of 2 while bGettingRecord4TCPIP is set.
    ''' </summary>
    Const tryMax4TCPIPRead = 6

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Converts milliseconds to DateTime ticks at 10000 per millisecond, so 30000 ms gives
    ''' 300000000 ticks.
    ''' </summary>
    Public Function msToTicks(ByVal ms As Long) As Long
        Return ms * TimeSpan.TicksPerMillisecond
    End Function

    ''' <summary>
    ''' Returns the slot for ipaddr:port, adding the key on first use, so each distinct pair keeps
    ''' its slot for the life of the instance; -1 comes back only if an exception occurs. When the
    ''' key list outgrows the client array the shared arrays grow: adding the 33rd key takes
    ''' tcpClientArr from 32 to 65 elements, because ReDim takes an upper bound.
    ''' </summary>
    Private Function findIPPORT(ByVal ipaddr As String, ByVal port As String) As Object
        Dim retIndex As Integer = -1
        Dim ipAndPort = ipaddr + ":" & port
        Try
            retIndex = arrIPAndPort.IndexOf(ipAndPort)
            If retIndex < 0 Then
                arrIPAndPort.Add(ipAndPort)
                If arrIPAndPort.Count > tcpClientArr.Length Then '扩充缓冲
                    ReDim Preserve tcpClientArr(tcpClientArr.Length + TCPCLIENT_DEFAULT_NUMBER)
                    ReDim Preserve restartWatch(restartWatch.Length + TCPCLIENT_DEFAULT_NUMBER)
                    ReDim Preserve tcpReadFalse(tcpReadFalse.Length + TCPCLIENT_DEFAULT_NUMBER)
                    ReDim Preserve tcpClientLastCreateDate(restartWatch.Length + TCPCLIENT_DEFAULT_NUMBER)
                    ' New slots start in status 0 with no failed reads, so their first open
                    ' connects at once.
                    For i = restartWatch.Length - TCPCLIENT_DEFAULT_NUMBER To restartWatch.Length - 1
                        restartWatch(i) = 0
                        tcpReadFalse(i) = 0
                    Next
                End If
                retIndex = arrIPAndPort.IndexOf(ipAndPort)
            End If
        Catch ex As Exception

        End Try
        Return retIndex
    End Function

    'Open Network TCPIP connection
    Public Function tcpip_open(ByVal ipaddr As String, ByVal port As String, ByVal waitms As Integer, ByRef tcpClientIndex As Integer) As Long
        Dim linger As System.Net.Sockets.LingerOption
        Dim returnCode As Long = -13
        Dim tcp As TcpClient
        tcpClientIndex = findIPPORT(ipaddr, port)
        If tcpClientIndex < 0 Then
            Return -13
        End If

        Try

            If tcpClientArr(tcpClientIndex) Is Nothing Then '建立连接
                returnCode = -13 ' 建立失败。


                ' Status 5 blocks connecting; status 0 connects at once, and any other status only
                ' once RetriesInterval seconds have passed since the last attempt. With the
                ' default 120, a slot torn down at time t gets no new attempt before t plus 120
                ' seconds.
                If Not restartWatch(tcpClientIndex) = 5 Then

                    If restartWatch(tcpClientIndex) = 0 OrElse tcpClientLastCreateDate(tcpClientIndex).AddSeconds(RetriesInterval) < Now Then
                        ' Stamped before connecting, so a failed attempt also waits out
                        ' RetriesInterval.
                        tcpClientLastCreateDate(tcpClientIndex) = Now
                        tcp = New System.Net.Sockets.TcpClient
                        ' A linger of 1 second bounds how long Close waits for unsent data.
                        linger = New System.Net.Sockets.LingerOption(True, 1)
                        tcp.ReceiveTimeout = Math.Max(watchTimeout, minTCPWaitTimeout)
                        tcp.LingerState = linger
                        tcp.NoDelay = True
                        Try

                            ' The connect runs on a thread pool thread; MainData.main sets connect
                            ' and stores the client in tcpClientArr only on success.
                            Dim connectData As New WGTCPPool.MainData
                            connectData.tcp = tcp
                            connectData.ipaddr = ipaddr
                            connectData.port = port
                            connectData.connect = False
                            connectData.tcpIndex = tcpClientIndex
                            If Not ThreadPool.QueueUserWorkItem(AddressOf connectData.main, New Object) Then
                            End If

                            ' Polls 20 times at 300 ms, about 6 seconds, stopping early on success
                            ' or when bstopComm is set; a connect that finishes later still fills
                            ' the slot for the next call.
                            For i As Integer = 0 To 20 - 1
                                If bstopComm Then
                                    Exit For
                                End If
                                Thread.Sleep(100 * 3)
                                If connectData.connect Then
                                    returnCode = 0
                                    Exit For
                                End If
                            Next
                        Catch ex As System.Net.Sockets.SocketException
                            returnCode = -ex.ErrorCode
                        Catch ex As Exception
                            returnCode = -13
                        End Try
                    End If

                End If

            Else
                returnCode = 0
            End If


        Catch ex As Exception
            tcpClientArr(tcpClientIndex) = Nothing
            returnCode = -13
        End Try


        Return returnCode
    End Function

    'Close Network TCPIP connection
    Public Sub tcpip_close()
        Try
            For i As Integer = 0 To tcpClientArr.Length - 1
                Try
                    If tcpClientArr(i) Is Nothing Then Continue For
                    tcpClientArr(i).GetStream().Close()
                    tcpClientArr(i).Close()
                    tcpClientArr(i) = Nothing
                Catch ex As Exception

                End Try
            Next
            For i As Integer = 0 To restartWatch.Length - 1
                Try
                    restartWatch(i) = 0
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception
        End Try

    End Sub

    'get the content of the card from Network TCPIP connection

    Public Function tcpip_get(ByVal commandString As String, ByVal parWaitMs As Integer, ByVal tcpClientIndex As Integer, ByRef recString As String) As Long

        Dim WriteBuf(524) As Byte
        Dim ReadBuf(524) As Byte
        Dim sCommand As String
        Dim i As Integer
        Dim tcpStream As System.Net.Sockets.NetworkStream
        Dim readLen As Integer
        Dim readLen2 As Integer
        Dim startTime As Long
        Dim sTIPs As String
        Dim returncode As Long = -13
        sTIPs = ""

        ' Counted before anything else and reset only after a completed exchange or a teardown, so
        ' repeated failures add up across calls.
        tcpReadFalse(tcpClientIndex) += 1

        ' A missing client or stream drops the slot to status 2 and restarts its retry timer.
        Try
            tcpStream = tcpClientArr(tcpClientIndex).GetStream()
        Catch ex As Exception
            If tcpClientArr(tcpClientIndex) IsNot Nothing Then tcpClientArr(tcpClientIndex).Close()
            tcpClientArr(tcpClientIndex) = Nothing
            restartWatch(tcpClientIndex) = 2
            tcpReadFalse(tcpClientIndex) = 0
            tcpClientLastCreateDate(tcpClientIndex) = Now
            Return returncode
        End Try

        Try
            ' Sized ReceiveBufferSize+1; with the 523 set in MainData.main this gives 524 bytes,
            ' enough for one long frame.
            Dim tcpReadBuf(tcpClientArr(tcpClientIndex).ReceiveBufferSize) As Byte
            sCommand = commandString
            If tcpStream.CanWrite And tcpStream.CanRead Then
                ' Drains bytes already waiting so that a stale reply is not taken as the answer to
                ' this command.
                If tcpStream.DataAvailable Then
                    Try
                        readLen = tcpStream.Read(tcpReadBuf, 0, tcpReadBuf.Length)
                    Catch ex As Exception
                    End Try
                End If
                readLen2 = 0
                ' Each pair of hex digits becomes a byte, and a pair that is not valid hex gives
                ' 0, so "7E0D" gives 0x7E then 0x0D. Commands of at least 1048 characters become a
                ' 524-byte frame, shorter ones a 34-byte frame, and pairs past the end of the
                ' string give 0.
                If sCommand.Length >= 524 * 2 Then
                    For i = 0 To 523
                        WriteBuf(i) = (IIf(IsNumeric("&H" + Mid$(sCommand, 1 + 2 * i, 2)), Val("&H" + Mid$(sCommand, 1 + 2 * i, 2)), 0))
                    Next
                Else
                    For i = 0 To 33
                        WriteBuf(i) = (IIf(IsNumeric("&H" + Mid$(sCommand, 1 + 2 * i, 2)), Val("&H" + Mid$(sCommand, 1 + 2 * i, 2)), 0))
                    Next
                End If
                If bstopComm Then Return returncode

                Dim writeBuf2(67) As Byte
                For i = 0 To 33
                    writeBuf2(i) = WriteBuf(i)
                    writeBuf2(i + 34) = WriteBuf(i)
                Next

                Try
                    If sCommand.Length >= 524 * 2 Then
                        tcpStream.Write(WriteBuf, 0, 524)
                    Else
                        tcpStream.Write(WriteBuf, 0, conFrameLength)
                    End If
                Catch ex As Exception

                    ' Stream write failures wrap the socket error in InnerException; its code is
                    ' negated, so 10054 gives -10054.
                    If TypeOf ex.InnerException Is Sockets.SocketException Then
                        returncode = -CType(ex.InnerException, Sockets.SocketException).ErrorCode
                    Else
                        returncode = -13
                    End If
                    ' Only a slot marked connected is torn down and set to status 2.
                    If restartWatch(tcpClientIndex) = 1 Then '已连接成功，TCPIP才能关闭
                        Try
                            tcpClientArr(tcpClientIndex).GetStream().Close()
                        Catch ex2 As Exception
                        End Try
                        tcpClientArr(tcpClientIndex).Close()
                        tcpClientArr(tcpClientIndex) = Nothing
                        restartWatch(tcpClientIndex) = 2
                        tcpReadFalse(tcpClientIndex) = 0
                        tcpClientLastCreateDate(tcpClientIndex) = Now
                    End If
                    Return returncode
                End Try


                '获取返回码
                If isWaitBack(sCommand) = False Then
                    Return 0
                End If

                If watchTryInterval > 10000 Then
                    watchTryInterval = 100 ' 没设置为100
                End If

                ' The wait window is the larger of parWaitMs and 30000 ms, so a request of 500 ms,
                ' or a negative one replaced by 40, still waits up to 30 seconds.
                Dim maxWaitTime As Integer = parWaitMs
                If maxWaitTime < 0 Then
                    maxWaitTime = 40
                End If
                Dim ticktime As Long

                ticktime = Math.Max(msToTicks(maxWaitTime), msToTicks(30000))

                startTime = DateTime.Now.Ticks
                Dim endTime As Long
                endTime = startTime + ticktime

                Dim iLoop As Integer = 0
                Dim boolWaitTimeout As Boolean = False
                Dim startTime1 As Long = 0 '启动计时
                Dim stopTime1 As Long = 0 '停止计时

                Dim countBytes As Long = 0

                ' Each pass reads what is available into ReadBuf and sTIPs, or sleeps delayTest ms
                ' when nothing is waiting.
                While (DateTime.Now.Ticks < endTime) '返回码的处理 
                    If bstopComm Then Return returncode

                    startTime1 = DateTime.Now.Ticks
                    readLen = 0

                    Try                                         ' 有null异常

                        If tcpStream.CanRead Then
                            If tcpStream.DataAvailable Then
                                readLen = tcpStream.Read(tcpReadBuf, 0, tcpReadBuf.Length)
                            Else
                                GoTo waitNext
                            End If
                        Else
                            GoTo waitNext
                        End If

                    Catch ex As Exception
                        ' After an exception the read is retried once, and only if the window has
                        ' already ended; a failure there sets the return code and ends the wait.
                        If endTime < DateTime.Now.Ticks Then
                            Thread.Sleep(100)
                            Try
                                readLen = tcpStream.Read(tcpReadBuf, 0, tcpReadBuf.Length)
                            Catch ex2 As Exception
                                If TypeOf ex2.InnerException Is Sockets.SocketException Then
                                    returncode = -CType(ex2.InnerException, Sockets.SocketException).ErrorCode
                                Else
                                    returncode = -13
                                End If
                                Exit While
                            End Try
                        End If
                    End Try

                    ' Short reads accumulate in ReadBuf at offset readLen2; a single read of 524
                    ' bytes or more fills up to 524 bytes.
                    If readLen > 0 Then '收到数据
                        If readLen < 524 Then
                            For i = 0 To readLen - 1
                                ' Reads shorter than 524 bytes fill only the first 68 positions of
                                ' ReadBuf (two replies). readLen2 still counts every byte.
                                If i + readLen2 < 68 Then ReadBuf(i + readLen2) = tcpReadBuf(i)
                                sTIPs &= Hex(tcpReadBuf(i)).ToString.PadLeft(2, "0")
                            Next
                            readLen2 = readLen + readLen2
                        Else
                            For i = 0 To readLen - 1
                                If i + readLen2 < 524 Then ReadBuf(i + readLen2) = tcpReadBuf(i)
                                sTIPs &= Hex(tcpReadBuf(i)).ToString.PadLeft(2, "0")
                            Next
                            readLen2 = readLen + readLen2
                        End If
                    End If

                    ' countBytes counts passes that reach this point, not bytes; the wait ends
                    ' after 10000 such passes or once at least 34 bytes have arrived.
                    countBytes += 1
                    If countBytes > 10000 OrElse readLen2 >= conFrameLength Then
                        Exit While
                    End If

waitNext:
                    Thread.Sleep(delayTest)
                End While

                ' If exactly two 34-byte replies arrived, the second is moved to the front and
                ' readLen2 drops to 34, so the later reply is the one checked.
                If readLen2 = conFrameLength * 2 Then

                    For i = 0 To conFrameLength - 1
                        ReadBuf(i) = ReadBuf(conFrameLength + i)
                    Next
                    readLen2 = readLen2 - conFrameLength
                End If

                ' recString gets all 68 hex characters before the checks, so it is filled even
                ' when -14 is returned.
                If readLen2 = conFrameLength Then

                    Dim recChkStr As String = "", cHead As Char = "0"
                    For i = 0 To 33
                        recChkStr &= Hex(ReadBuf(i)).ToString.PadLeft(2, cHead)
                    Next
                    recString = recChkStr

                    '检校true 命令和帧头 帧尾
                    If ReadBuf(33) <> conFrameEnd Or ReadBuf(0) <> conFrameStart Then

                        returncode = -14 '非法帧尾
                        ' Waiting bytes after a bad frame are drained so they do not spill into
                        ' the next call.
                        Try
                            If tcpStream.DataAvailable Then
                                readLen = tcpStream.Read(tcpReadBuf, 0, tcpReadBuf.Length)
                            End If
                        Catch ex As Exception

                        End Try
                    Else
                        '求和校验
                        Dim checkSUM As Long = 0
                        ' Bytes 1 to 30 are summed and compared with byte 32 as the high byte and
                        ' byte 31 as the low byte; a sum of 0x0123 needs byte 31 = 0x23 and byte
                        ' 32 = 0x01.
                        For i = 1 To 30
                            checkSUM += CInt(ReadBuf(i))
                        Next
                        If checkSUM <> CInt(ReadBuf(32)) * 256 + CInt(ReadBuf(31)) Then
                            returncode = -14 'checksum检验异常
                            Try
                                If tcpStream.DataAvailable Then
                                    readLen = tcpStream.Read(tcpReadBuf, 0, tcpReadBuf.Length)
                                End If
                            Catch ex As Exception

                            End Try
                        Else
                            returncode = 0

                        End If
                    End If


                ElseIf readLen2 = 524 Then
                    ' Handles a run of 524-byte frames, appending 1048 hex characters per frame to
                    ' recString. A frame failing its checks sets -14, and Continue Do then tests
                    ' the loop condition, which ends the loop.
                    recString = ""
                    Do
                        Dim recChkStr As String = "", cHead As Char = "0"
                        For i = 0 To 523
                            recChkStr &= Hex(ReadBuf(i)).ToString.PadLeft(2, cHead)
                        Next
                        recString += recChkStr
                        If ReadBuf(523) <> conFrameEnd Or ReadBuf(0) <> conFrameStart Then

                            returncode = -14 '非法帧尾

                            Try
                                If tcpStream.DataAvailable Then
                                    readLen = tcpStream.Read(tcpReadBuf, 0, tcpReadBuf.Length)
                                End If
                            Catch ex As Exception

                            End Try
                            Continue Do
                        End If

                        '求和校验
                        Dim checkSUM As Long = 0
                        ' Bytes 1 to 520 are summed and kept to 16 bits, then compared with byte
                        ' 522 as high and byte 521 as low; a sum of 0x1FF00 is compared as 0xFF00.
                        For i = 1 To 520
                            checkSUM += ReadBuf(i)
                        Next

                        If (checkSUM And &HFFFF) <> CInt(ReadBuf(524 - 2)) * 256 + CInt(ReadBuf(524 - 3)) Then
                            returncode = -14 'checksum检验异常

                            Try
                                If tcpStream.DataAvailable Then
                                    readLen = tcpStream.Read(tcpReadBuf, 0, tcpReadBuf.Length)
                                End If
                            Catch ex As Exception

                            End Try
                            Continue Do
                        End If

                        If tcpStream.DataAvailable Then
                            ' The next frame is read on until its 524 bytes are in, so a frame that
                            ' arrives in parts is taken whole and one that follows it is left for
                            ' the next pass.
                            readLen = 0
                            Do
                                i = tcpStream.Read(tcpReadBuf, readLen, 524 - readLen)
                                readLen += i
                            Loop While i > 0 AndAlso readLen < 524
                            ' Only a fully read 524-byte frame replaces ReadBuf for the next
                            ' pass's checks.
                            If readLen = 524 Then
                                For i = 0 To readLen - 1
                                    ReadBuf(i) = tcpReadBuf(i)
                                    sTIPs &= Hex(tcpReadBuf(i)).ToString.PadLeft(2, "0")
                                Next
                            End If
                            readLen2 = readLen
                        ElseIf tcpStream.DataAvailable Then
                            readLen = tcpStream.Read(tcpReadBuf, 0, tcpReadBuf.Length)
                            If readLen = 524 Then
                                For i = 0 To readLen - 1
                                    ReadBuf(i) = tcpReadBuf(i)
                                    sTIPs &= Hex(tcpReadBuf(i)).ToString.PadLeft(2, "0")
                                Next
                            End If
                            readLen2 = readLen
                        Else
                            ' No further data waiting ends the run with success.
                            returncode = 0
                            Exit Do
                        End If

                        returncode = 0
                    Loop While returncode = 0
                End If


                ' Reached after any write and reply handling, so the failed-read count starts
                ' over.
                tcpReadFalse(tcpClientIndex) = 0


            Else
                ' Reached when the stream cannot both read and write. An unreadable stream on a
                ' connected slot is torn down only after more than 2 counted calls, or more than
                ' tryMax4TCPIPRead (6) while bGettingRecord4TCPIP is set; an unwritable one on a
                ' connected slot is torn down at once.
                If tcpStream.CanRead = False Then
                    If restartWatch(tcpClientIndex) = 1 Then
                        If (bGettingRecord4TCPIP AndAlso (tcpReadFalse(tcpClientIndex) > tryMax4TCPIPRead)) _
                        OrElse ((Not bGettingRecord4TCPIP) AndAlso (tcpReadFalse(tcpClientIndex) > 2)) Then
                            tcpClientArr(tcpClientIndex).GetStream().Close()
                            tcpClientArr(tcpClientIndex).Close()
                            tcpClientArr(tcpClientIndex) = Nothing
                            restartWatch(tcpClientIndex) = 2
                            tcpReadFalse(tcpClientIndex) = 0
                            tcpClientLastCreateDate(tcpClientIndex) = Now
                        End If
                    End If
                Else
                    If tcpStream.CanWrite = False Then
                        If restartWatch(tcpClientIndex) = 1 Then
                            tcpClientArr(tcpClientIndex).GetStream().Close()
                            tcpClientArr(tcpClientIndex).Close()
                            tcpClientArr(tcpClientIndex) = Nothing
                            restartWatch(tcpClientIndex) = 2
                            tcpReadFalse(tcpClientIndex) = 0
                            tcpClientLastCreateDate(tcpClientIndex) = Now
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        Finally

        End Try

        Return returncode
    End Function

    ''' <summary>
    ''' Carries one connect attempt's client and target to the thread pool; main connects and
    ''' reports the result through connect, restartWatch and tcpClientArr.
    ''' </summary>
    Public Class MainData
        Public tcp As TcpClient
        Public ipaddr As String
        Public port As String
        Public connect As Boolean
        Public tcpIndex As Integer
        ''' <summary>
        ''' An ipaddr made only of digits and dots is parsed as an address; anything else is
        ''' resolved by DNS, and its first address is used. Success sets both buffer sizes to 523,
        ''' sets connect, sets status 1 and stores the client in its slot; a failed lookup or
        ''' connect resets the status to 0 unless it is already 1.
        ''' </summary>
        Public Sub main(ByVal so As Object)
            Dim address As Boolean
            Dim tt As String
            Try
                address = True
                For i As Integer = 0 To ipaddr.Length - 1
                    tt = ipaddr.Substring(i, 1)
                    If Not (IsNumeric(tt) Or tt = ".") Then address = False : Exit For
                Next
                If address Then
                    tcp.Connect(System.Net.IPAddress.Parse(ipaddr), CType(port, Integer))
                Else
                    Dim ipHostInfo As IPHostEntry = Dns.GetHostByName(ipaddr)
                    Dim IpList() As IPAddress = ipHostInfo.AddressList
                    Dim AliasList() As String = ipHostInfo.Aliases
                    If IpList.Length > 0 Then
                        tcp.Connect(IpList(0), CType(port, Integer))
                    Else
                        If Not restartWatch(tcpIndex) = 1 Then
                            System.Threading.Interlocked.Exchange(restartWatch(tcpIndex), 0)
                        End If
                        Return
                    End If

                End If

                tcp.ReceiveBufferSize = 523
                tcp.SendBufferSize = 523
                connect = True
                System.Threading.Interlocked.Exchange(restartWatch(tcpIndex), 1)

                tcpClientArr(tcpIndex) = tcp
            Catch ex As Exception
                If Not restartWatch(tcpIndex) = 1 Then
                    System.Threading.Interlocked.Exchange(restartWatch(tcpIndex), 0)
                End If
            End Try
        End Sub
    End Class
End Class
