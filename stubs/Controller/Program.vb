' Stand-in for a door controller (a device that can't be had here). It listens on 127.0.0.1 only,
' UDP and TCP on one port, for any number of controllers (serial numbers), answers the 34-byte
' frames that the program builds (DoorController.Handle) and keeps each controller's state in
' <state folder>/<sn>.state. Swipes are added from its console and from <state folder>/swipes.txt,
' one "sn card door" line each (lines already in the file when it starts are not read again).
'
'   mono Controller.exe [port=60000] [sn[:firmwareHex],...=17123] [firmwareHex=50] [password=0] [stateFolder=ControllerState]
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Private ReadOnly controllers As New Dictionary(Of String, DoorController)   ' key: frame bytes 1-2 as hex
    Private ReadOnly gate As New Object
    Private stateFolder As String

    Sub Main(ByVal args() As String)
        Dim port As Integer = CInt(Arg(args, 0, "60000"))
        stateFolder = Path.GetFullPath(Arg(args, 4, "ControllerState"))
        Directory.CreateDirectory(stateFolder)
        For Each item As String In Arg(args, 1, "17123").Split(","c)
            Dim c As New DoorController
            Dim parts() As String = item.Split(":"c)
            c.SN = CInt(parts(0))
            c.StateFile = Path.Combine(stateFolder, c.SN & ".state")
            c.Load()
            If parts.Length > 1 Then
                c.Firmware = CInt("&H" & parts(1))
            ElseIf args.Length > 2 Then
                c.Firmware = CInt("&H" & args(2))
            End If
            If args.Length > 3 Then c.Password = CLng(args(3))
            If c.NetSettings = "" Then c.NetSettings = DoorController.NetDefaults(port)
            c.Restarts += 1
            c.Save()
            Dim hexSn As String = Hex(c.SN).PadLeft(4, "0"c)
            controllers(Mid(hexSn, 3, 2) & Mid(hexSn, 1, 2)) = c
        Next

        Dim udp As New UdpClient(New IPEndPoint(IPAddress.Loopback, port))
        Dim tcp As New TcpListener(IPAddress.Loopback, port)
        tcp.Start()
        Start(Sub() ServeTcp(tcp))
        Start(AddressOf WatchSwipeFile)
        Start(AddressOf ReadConsole)
        Console.WriteLine("controller stand-in on 127.0.0.1:" & port & " (UDP, TCP), controllers " & Arg(args, 1, "17123") & ", state in " & stateFolder)

        Dim remote As New IPEndPoint(IPAddress.Any, 0)
        Do
            Dim datagram() As Byte
            Try
                datagram = udp.Receive(remote)
            Catch ex As SocketException
                Continue Do
            End Try
            Dim reply() As Byte = Answer(datagram)
            ' One 34-byte datagram per controller that answers.
            If reply IsNot Nothing Then
                For i As Integer = 0 To reply.Length - 34 Step 34
                    Dim one(33) As Byte
                    Array.Copy(reply, i, one, 0, 34)
                    udp.Send(one, 34, remote)
                Next
            End If
        Loop
    End Sub

    Private Function Arg(ByVal args() As String, ByVal i As Integer, ByVal defaultValue As String) As String
        Return IIf(args.Length > i, args(i), defaultValue)
    End Function

    Private Sub Start(ByVal work As ThreadStart)
        Dim t As New Thread(work)
        t.IsBackground = True
        t.Start()
    End Sub

    ' The replies (34 bytes each) for a valid 34-byte frame to a controller of this process, or to
    ' every one for SN FFFF; Nothing for anything else (such as the program's 0D 0D start-up
    ' datagram, or a code no handler knows).
    Private Function Answer(ByVal frame() As Byte) As Byte()
        If frame.Length <> 34 OrElse frame(0) <> &H7E OrElse frame(33) <> &HD Then Return Nothing
        Dim hexFrame As String = ""
        For Each b As Byte In frame
            hexFrame &= wgTools.bytToStr(b)
        Next
        If wgTools._checkSum(Mid(hexFrame, 3, 60)) <> Mid(hexFrame, 63, 4) Then Return Nothing
        Dim targets As New List(Of DoorController)
        Dim c As DoorController = Nothing
        If Mid(hexFrame, 3, 4) = "FFFF" Then
            targets.AddRange(controllers.Values)
        ElseIf controllers.TryGetValue(Mid(hexFrame, 3, 4), c) Then
            targets.Add(c)
        End If
        Dim replies As New List(Of Byte)
        For Each c In targets
            Dim reply As String
            SyncLock gate
                reply = c.Handle(hexFrame)
            End SyncLock
            Console.WriteLine(Format(Now, "HH:mm:ss") & " " & c.SN & " " & Mid(hexFrame, 7, 4) & IIf(reply Is Nothing, " (no reply)", ""))
            If reply IsNot Nothing Then replies.AddRange(wgTools.ConvertStringToByteArrayHex(reply))
        Next
        If replies.Count = 0 Then Return Nothing
        Return replies.ToArray()
    End Function

    Private Sub ServeTcp(ByVal listener As TcpListener)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Start(Sub() ServeTcpClient(client))
        Loop
    End Sub

    ' Frames may arrive split or joined; each answer goes back in one write of 34 bytes.
    Private Sub ServeTcpClient(ByVal client As TcpClient)
        Try
            Dim stream As NetworkStream = client.GetStream()
            Dim pending As New List(Of Byte)
            Dim buf(1023) As Byte
            Do
                Dim n As Integer = stream.Read(buf, 0, buf.Length)
                If n <= 0 Then Exit Do
                For i As Integer = 0 To n - 1
                    pending.Add(buf(i))
                Next
                Do While pending.Count >= 34
                    Dim reply() As Byte = Answer(pending.GetRange(0, 34).ToArray())
                    If reply Is Nothing AndAlso Not (pending(0) = &H7E AndAlso pending(33) = &HD) Then
                        pending.RemoveAt(0)
                    Else
                        pending.RemoveRange(0, 34)
                        If reply IsNot Nothing Then stream.Write(reply, 0, reply.Length)
                    End If
                Loop
            Loop
        Catch ex As IOException
        Finally
            client.Close()
        End Try
    End Sub

    ' "sn card door": a swipe at that door of that controller.
    Private Sub AddSwipe(ByVal line As String)
        Dim f() As String = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
        If f.Length = 0 Then Return
        Dim c As DoorController = Nothing
        For Each one As DoorController In controllers.Values
            If f.Length = 3 AndAlso one.SN.ToString() = f(0) Then c = one
        Next
        If c Is Nothing OrElse Not IsNumeric(f(1)) OrElse Not IsNumeric(f(2)) Then
            Console.WriteLine("not a swipe (sn card door): " & line)
            Return
        End If
        Dim r As DoorController.SwipeRecord
        SyncLock gate
            r = c.AddSwipe(CLng(f(1)), CInt(f(2)))
        End SyncLock
        Console.WriteLine(Format(Now, "HH:mm:ss") & " " & c.SN & " swipe " & r.Card & " door " & r.Door & " status " & wgTools.bytToStr(r.Status))
    End Sub

    Private Sub ReadConsole()
        Dim line As String = Console.ReadLine()
        Do While line IsNot Nothing
            AddSwipe(line)
            line = Console.ReadLine()
        Loop
    End Sub

    ' The complete lines of the swipe file (a line still being written is left for the next look).
    Private Function SwipeLines(ByVal swipeFile As String) As String()
        If Not File.Exists(swipeFile) Then Return New String() {}
        Dim text As String = File.ReadAllText(swipeFile)
        Return text.Substring(0, text.LastIndexOf(vbLf) + 1).Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Private Sub WatchSwipeFile()
        Dim swipeFile As String = Path.Combine(stateFolder, "swipes.txt")
        Dim done As Integer = SwipeLines(swipeFile).Length
        Do
            Thread.Sleep(200)
            Try
                Dim lines() As String = SwipeLines(swipeFile)
                If lines.Length < done Then done = 0
                For i As Integer = done To lines.Length - 1
                    AddSwipe(lines(i).Trim())
                Next
                done = lines.Length
            Catch ex As IOException
            End Try
        Loop
    End Sub
End Module
