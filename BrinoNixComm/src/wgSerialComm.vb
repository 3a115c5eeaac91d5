Imports System.IO.Ports
Imports System.Threading

''' <summary>
''' Serial (RS232) link to a controller, or to the PC card reader of dfrmPCCheckAccess.
''' wgCommOperate sets CommPort and Baudrate, opens the port, and sends 34-byte frames through
''' DirectCmd4Mj; the card reader reads bytes one at a time through wgRs232.
''' </summary>
Public Class wgSerialComm
    Public CommPort As Byte = 1
    Public Baudrate As Long = 9600
    Private m_Rs232 As New wgRs232Port

    Public Class wgRs232Port
        Friend Port As SerialPort
        Public InputStream() As Byte

        ' Reads up to count bytes that have already arrived, without waiting; returns how many
        ' were read (0 when none or the port is closed).
        Public Function Read(ByVal count As Integer) As Long
            Read = 0
            Try
                If Port Is Nothing OrElse Not Port.IsOpen OrElse Port.BytesToRead = 0 Then Exit Function
                ReDim InputStream(count - 1)
                Read = Port.Read(InputStream, 0, Math.Min(count, Port.BytesToRead))
            Catch ex As Exception

            End Try
        End Function

        Public Sub ClearInputBuffer()
            Try
                If Not Port Is Nothing AndAlso Port.IsOpen Then Port.DiscardInBuffer()
            Catch ex As Exception

            End Try
        End Sub
    End Class

    Public ReadOnly Property wgRs232() As wgRs232Port
        Get
            Return m_Rs232
        End Get
    End Property

    ' 0 when the port is open, -53 when it cannot be opened.
    Public Function OpenPort() As Long
        Dim portName As String = "COM" & CommPort
        OpenPort = -53
        Try
            If Not m_Rs232.Port Is Nothing AndAlso m_Rs232.Port.IsOpen Then Return 0
            ' Under Mono on Linux COMn is the device /dev/ttyS(n-1).
            If Environment.OSVersion.Platform = PlatformID.Unix Then portName = "/dev/ttyS" & (CommPort - 1)
            m_Rs232.Port = New SerialPort(portName, CInt(Baudrate), Parity.None, 8, StopBits.One)
            m_Rs232.Port.Open()
            OpenPort = 0
        Catch ex As Exception
            m_Rs232.Port = Nothing
        End Try
    End Function

    Public Sub ClosePort()
        Try
            If Not m_Rs232.Port Is Nothing Then
                m_Rs232.Port.Close()
                m_Rs232.Port = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    ' Sends the 34-byte frame written as hex in cmdString and waits up to waitms for the 34-byte
    ' reply, put in returnbyte. 0 = valid reply from the addressed controller, -13 = no whole
    ' reply in time, -14 = bad frame (start, end or checksum), -55 = valid frame from another
    ' controller (bytes 1-2 differ), -53 = port not open.
    Public Function DirectCmd4Mj(ByVal cmdString As String, ByRef returnbyte() As Byte, ByVal waitms As Integer) As Long
        Dim sendBytes(33) As Byte
        Dim i, readLen As Integer
        Dim endtime, checkSum As Long
        DirectCmd4Mj = -53
        Try
            If m_Rs232.Port Is Nothing OrElse Not m_Rs232.Port.IsOpen Then Exit Function
            For i = 0 To 33
                sendBytes(i) = IIf(IsNumeric("&H" & Mid(cmdString, 1 + 2 * i, 2)), Val("&H" & Mid(cmdString, 1 + 2 * i, 2)), 0)
            Next
            m_Rs232.Port.DiscardInBuffer()
            m_Rs232.Port.Write(sendBytes, 0, 34)

            DirectCmd4Mj = -13
            endtime = Now.Ticks + wgTools.msToTicks(Math.Max(waitms, 40))
            readLen = 0
            Do While readLen < 34 AndAlso Now.Ticks < endtime
                If m_Rs232.Port.BytesToRead > 0 Then
                    readLen += m_Rs232.Port.Read(returnbyte, readLen, Math.Min(34 - readLen, m_Rs232.Port.BytesToRead))
                Else
                    Thread.Sleep(10)
                End If
            Loop
            If readLen < 34 Then Exit Function

            DirectCmd4Mj = -14
            If returnbyte(0) <> &H7E Or returnbyte(33) <> 13 Then Exit Function
            checkSum = 0
            For i = 1 To 30
                checkSum += returnbyte(i)
            Next
            If checkSum <> returnbyte(32) * 256 + returnbyte(31) Then Exit Function

            If returnbyte(1) <> sendBytes(1) Or returnbyte(2) <> sendBytes(2) Then
                DirectCmd4Mj = -55
            Else
                DirectCmd4Mj = 0
            End If
        Catch ex As Exception

        End Try
    End Function
End Class
