Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports BrinoNix

' The BrinoNixComm rules that the controller jobs rest on: the frame, dates, SQL values, card numbers,
' the serial speed and the channel picked from the port text.
Public Class wgToolsTests

    ' Built as dfrmWatchCard builds its 8110 request.
    Private Shared Function frame8110(ByVal sn As Long, ByVal recordIndex As Long) As String
        ' Hex gives no leading zeros, so the two Mid calls swap bytes as intended for a four-digit
        ' hex SN: 17123 gives 42E3, which becomes E342.
        Dim hexSn As String = Hex(sn)
        ' The body is SN low byte, SN high byte, command 8110, then the record index as eight hex
        ' characters.
        Dim cmd As String = Mid(hexSn, 3, 2) & Mid(hexSn, 1, 2) & "8110" & wgTools.lngToStr8(recordIndex)
        ' Padding to 60 characters makes the body 30 bytes, the span that the checksum covers.
        cmd = cmd.PadRight(60, "0"c)
        ' 7E, the 30 body bytes, the two checksum bytes and 0D make a 34-byte frame, the length
        ' the IP test server reads.
        Return "7E" & cmd & wgTools._checkSum(cmd) & "0D"
    End Function

    <Fact>
    Public Sub Frame_PutsSnLowByteFirst_AndChecksumOfBytes1To30()
        ' SN 17123 = 0x42E3; E3+42+81+10+05 = 0x01BB, stored low byte first.
        Assert.Equal("7EE342811005000000" & New String("0"c, 44) & "BB010D", frame8110(17123, 5))
    End Sub

    <Fact>
    Public Sub ReplyFields_ReadBackLittleEndian()
        ' Bytes are read lowest first: 01 02 03 is 0x030201, and 34 12 is 0x1234.
        Assert.Equal(&H30201L, wgTools.strToLng("010203"))
        Assert.Equal(&H1234, wgTools.strToInt("3412"))
        ' DBNull is written as eight zeros rather than failing.
        Assert.Equal("00000000", wgTools.lngToStr8(DBNull.Value))
    End Sub

    <Fact>
    Public Sub StrToLng_ReadsFourBytesOf2Pow31AndAbove()
        ' With byte 80 on top the value is 2147483648, which only fits the Long result; it must
        ' not come back negative.
        Assert.Equal(&H80000000L, wgTools.strToLng("00000080"))
    End Sub

    <Fact>
    Public Sub MsDateToWgDate_PacksDateAndTimeIntoFourBytes()
        Dim ymdh, ymdl, hmsh, hmsl As Byte
        ' Worked: year 24, month 3 and day 15 pack as 24*512+3*32+15 = 12399 = 0x306F, giving 48
        ' and 111; 5:14:30 packs as 5*2048+14*32+30/2 = 10703 = 0x29CF, giving 41 and 207.
        wgTools.msDateToWgDate(New Date(2024, 3, 15, 5, 14, 30), ymdh, ymdl, hmsh, hmsl)
        Assert.Equal(New Byte() {48, 111, 41, 207}, New Byte() {ymdh, ymdl, hmsh, hmsl})
    End Sub

    <Fact>
    Public Sub WgDateToMsDate_UnpacksTheBytes_WithTheOddSecondInBit7()
        ' The time bytes hold seconds halved, so 30 and 31 share 207; bit 7 of the first byte,
        ' 48+128, supplies the odd second.
        Assert.Equal(New Date(2024, 3, 15, 5, 14, 30), wgTools.wgDateToMsDate(CByte(48), CByte(111), CByte(41), CByte(207)))
        Assert.Equal(New Date(2024, 3, 15, 5, 14, 31), wgTools.wgDateToMsDate(CByte(48 + 128), CByte(111), CByte(41), CByte(207)))
    End Sub

    ''' <summary>
    ''' Month 13 cannot form a date, and the conversion gives 2000-01-01 instead of throwing.
    ''' </summary>
    <Fact>
    Public Sub WgDateToMsDate_GivesYear2000_ForAnImpossibleDate()
        ' Month (49 Mod 2) * 8 + 160 \ 32 = 13.
        Assert.Equal(New Date(2000, 1, 1), wgTools.wgDateToMsDate(CByte(49), CByte(160), CByte(0), CByte(0)))
    End Sub

    <Theory>
    <InlineData(Nothing)>
    <InlineData("   ")>
    Public Sub PrepareStr_GivesNull_ForNothingOrBlank(ByVal value As String)
        ' Nothing and whitespace-only text both become the unquoted SQL word NULL.
        Assert.Equal("NULL", wgTools.PrepareStr(value))
    End Sub

    <Fact>
    Public Sub PrepareStr_QuotesText_AndWritesJetOrSqlServerDates()
        Dim d As New Date(2024, 3, 15, 5, 14, 30)
        Assert.Equal("NULL", wgTools.PrepareStr(DBNull.Value))
        ' Text is trimmed and each single quote is doubled before it is wrapped in quotes.
        Assert.Equal("'O''Brien'", wgTools.PrepareStr(" O'Brien "))
        ' With the date flag set, a Date is formatted by the given pattern and wrapped in # as Jet
        ' expects.
        Assert.Equal("#2024-03-15 05:14:30#", wgTools.PrepareStr(d, True, "yyyy-MM-dd HH:mm:ss"))
        ' A date given as text is wrapped as it stands, without reformatting.
        Assert.Equal("#2024-3-15#", wgTools.PrepareStr("2024-3-15", True))
        ' isSqlServer is shared state that every later PrepareStr call reads, so the Finally
        ' resets it even when the assertion fails.
        Try
            wgTools.isSqlServer = True
            Assert.Equal("CONVERT( datetime, '2024-03-15 05:14:30')", wgTools.PrepareStr(d, True, "yyyy-MM-dd HH:mm:ss"))
        Finally
            wgTools.isSqlServer = False
        End Try
    End Sub

    ''' <summary>
    ''' The number splits as facility*100000 + card: 25565535 is 255 and 65535 and passes; 12365536
    ''' has card 65536 and 25600000 has facility 256, so both are refused.
    ''' </summary>
    <Theory>
    <InlineData(25565535L, True)>
    <InlineData(12365536L, False)>
    <InlineData(25600000L, False)>
    Public Sub IsValidWg26Card_NeedsFacilityBelow256_AndNumberBelow65536(ByVal cardNo As Long, ByVal valid As Boolean)
        Assert.Equal(valid, wgTools.isValidWg26Card(cardNo))
    End Sub

    ''' <summary>
    ''' 4294967295 is FFFFFFFF, the all-ones value, and is refused while one less passes.
    ''' </summary>
    <Theory>
    <InlineData(4294967294L, True)>
    <InlineData(4294967295L, False)>
    Public Sub IsValidWg10Card_NeedsFourBytes(ByVal cardNo As Long, ByVal valid As Boolean)
        Assert.Equal(valid, wgTools.isValidWg10Card(cardNo))
    End Sub

    ''' <summary>
    ''' For 17123 the argument is E342; 10500 maps to 38400 and 17123 to 9600.
    ''' </summary>
    <Theory>
    <InlineData(10500L, 38400L)>
    <InlineData(17123L, 9600L)>
    Public Sub GetBaudrateBySn_ReadsTheSnFromTheFrame(ByVal sn As Long, ByVal baud As Long)
        ' runSendCommand passes characters 3-6 of the frame: the SN, low byte first.
        Assert.Equal(baud, wgTools.GetBaudrateBySn(Mid(frame8110(sn, 0), 3, 4)))
    End Sub

    <Fact>
    Public Sub IpPort_SendsTheFrameToTheControllerAddress_AndReturnsItsReply()
        ' Port 0 lets the system pick a free port, which is read back from LocalEndpoint for the
        ' client.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        Dim cmd As String = frame8110(17123, 0)
        Dim reply As String = frame8110(17123, 7)
        Dim received As String = ""
        Dim server As New Thread(Sub()
                                     ' Poll counts microseconds, so the server waits at most ten
                                     ' seconds for a connection and then ends.
                                     If Not listener.Server.Poll(10000000, SelectMode.SelectRead) Then Return
                                     Using c As TcpClient = listener.AcceptTcpClient()
                                         Dim s As NetworkStream = c.GetStream()
                                         Dim buf(33) As Byte, n As Integer = 0
                                         ' Read may return fewer bytes than asked, so the loop
                                         ' gathers the whole 34-byte frame.
                                         Do While n < 34
                                             n += s.Read(buf, n, 34 - n)
                                         Loop
                                         ' The bytes are turned back into hex text so they can be
                                         ' compared with the frame string.
                                         For Each b As Byte In buf
                                             received &= wgTools.bytToStr(b)
                                         Next
                                         ' The reply carries record index 7, so it cannot pass for
                                         ' an echo of the request.
                                         s.Write(wgTools.ConvertStringToByteArrayHex(reply), 0, 34)
                                         ' The pause keeps the connection open while the client
                                         ' reads the reply.
                                         Thread.Sleep(500)
                                     End Using
                                 End Sub)
        ' As a background thread, a server stuck in Read cannot keep the test process alive.
        server.IsBackground = True
        server.Start()
        Try
            Dim comm As New wgCommOperate
            comm.bTCPIP = True
            Dim idx As Integer
            Dim rec As String = ""
            ' Both calls return 0 on success; comm_open gives back the channel index in idx, which
            ' comm_get uses together with the port.
            Assert.Equal(0L, comm.comm_open("IP", "127.0.0.1", port.ToString(), 300, idx))
            Assert.Equal(0L, comm.comm_get("IP", "127.0.0.1", cmd, 300, idx, rec, port))
            Assert.Equal(reply, rec)
            ' Joining after the reply ensures that received has been fully written before it is
            ' compared.
            server.Join()
            Assert.Equal(cmd, received)
        Finally
            listener.Stop()
        End Try
    End Sub

    <Theory>
    <InlineData("SMALL")>
    <InlineData("COM3")>
    Public Sub OtherPorts_DoNotOpenTheControllerAddress(ByVal portText As String)
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Try
            Dim comm As New wgCommOperate
            comm.bTCPIP = True
            Dim idx As Integer
            comm.comm_open(portText, "127.0.0.1", CType(listener.LocalEndpoint, IPEndPoint).Port.ToString(), 300, idx)
            ' The wait gives any connect attempt time to arrive before Pending is checked.
            Thread.Sleep(300)
            Assert.False(listener.Pending())
        Finally
            listener.Stop()
        End Try
    End Sub
End Class
