' Stand-in for a door controller (a device that can't be had here): the state of one controller
' (serial number) and its answers to the 34-byte frames that the program builds. Frames are
' handled as the program writes them, upper-case hex of 68 characters, with BrinoNixComm's wgTools
' for the checksum, the little-endian fields and the packed dates.

Public Class DoorController
    Public Class Privilege
        Public Card As Long
        Public Door As Integer
        Public BeginDate As String = "-"      ' "-" where the layout sends none (V50)
        Public EndDate As Date
        Public Seg As Integer
        Public Pin As Long
        Public FirstCard As Integer
        Public Group As Integer
    End Class

    Public Class SwipeRecord
        Public Card As Long
        Public Door As Integer
        Public Status As Integer
        Public Time As Date
    End Class

    Public SN As Integer
    Public Firmware As Integer = &H50
    Public Password As Long = 0
    Public ClockOffset As Long = 0              ' seconds added to this PC's clock
    Public ProductDate As Date = #1/1/2024#
    Public Restarts As Integer = 0
    Public Privileges As New SortedDictionary(Of String, Privilege)   ' key "card door"
    Public Records As New List(Of SwipeRecord)
    Public Config As New SortedDictionary(Of String, String)           ' key "item key": item data (0511)
    Public StateFile As String
    ' 9010/9011 (inferred codes): the network settings as their 24 data bytes in hex: IP, mask,
    ' gateway, port (LE16), data server IP, its port, the port toward it, send cycle (LE16).
    Public NetSettings As String = ""

    ' Settings of a controller that listens on this machine at port.
    Public Shared Function NetDefaults(ByVal port As Integer) As String
        Return "7F000001" & "FF000000" & "7F000001" & wgTools.intToStr4(port) & "C0000000" & wgTools.intToStr4(61001) & wgTools.intToStr4(61002) & wgTools.intToStr4(0)
    End Function

    Public Function ClockNow() As Date
        Return Now.AddSeconds(ClockOffset)
    End Function

    ' Byte i of a frame (0 = the 7E), and 2- and 4-byte little-endian fields starting there.
    Private Shared Function B(ByVal frame As String, ByVal i As Integer) As Integer
        Return wgTools.strToByt(Mid(frame, 2 * i + 1, 2))
    End Function
    Private Shared Function W(ByVal frame As String, ByVal i As Integer) As Integer
        Return wgTools.strToInt(Mid(frame, 2 * i + 1, 4))
    End Function
    Private Shared Function L(ByVal frame As String, ByVal i As Integer, Optional ByVal n As Integer = 4) As Long
        ' As wgTools.strToLng, but read as a Long so that cards of 2^31 and above stay whole.
        Dim s As String = Mid(frame, 2 * i + 1, 2 * n).PadRight(8, "0"c)
        Return CLng("&H" & Mid(s, 7, 2) & Mid(s, 5, 2) & Mid(s, 3, 2) & Mid(s, 1, 2))
    End Function

    ''' <summary>
    ''' The reply frame for a checked request frame, or Nothing where a controller gives none. One
    ''' handler per function code: a command is added as one more Case.
    ''' </summary>
    Public Function Handle(ByVal frame As String) As String
        Dim data As String
        Select Case Mid(frame, 7, 4)
            Case "8110"
                data = RunInfo(L(frame, 5))
            Case "8210"
                data = ProductInfo()
            Case "0111"
                data = CommPassword(frame)
            Case "0711"
                data = AddCard(frame)
            Case "0811"
                data = DeleteCard(frame)
            Case "9010"
                data = NetSettings
            Case "9011"
                NetSettings = Mid(frame, 11, 48)
                Save()
                data = NetSettings
            Case "0211"         ' set the clock (inferred): BCD yy MM dd weekday HH mm ss at bytes 5-11
                Dim t As New Date(2000 + CInt(Mid(frame, 11, 2)), CInt(Mid(frame, 13, 2)), CInt(Mid(frame, 15, 2)), CInt(Mid(frame, 19, 2)), CInt(Mid(frame, 21, 2)), CInt(Mid(frame, 23, 2)))
                ClockOffset = CLng(t.Subtract(Now).TotalSeconds)
                Save()
                data = Mid(RunInfo(-1), 1, 14)
            Case "0311"         ' remote open (inferred): byte 5 the door; logged as event record "remote open door"
                Records.Add(New SwipeRecord With {.Card = B(frame, 5) - 1, .Door = B(frame, 5), .Status = 3, .Time = ClockNow()})
                Save()
                data = Mid(frame, 11, 52)
            Case "0511"         ' a configuration item (inferred): byte 5 the item, byte 6 its key, the rest its data
                ' (items 01-0B of the program's upload, such as 08 a keypad password: reader, password)
                Config(Mid(frame, 11, 2) & " " & Mid(frame, 13, 2)) = Mid(frame, 15, 48)
                Save()
                data = Mid(frame, 11, 52)
            Case "0911"         ' clear the swipe records (inferred)
                Records.Clear()
                Save()
                data = Mid(frame, 11, 52)
            Case Else
                data = Nothing
        End Select
        If data Is Nothing Then Return Nothing
        ' Bytes 1-2 are this controller's SN also where the request names every controller (FFFF).
        Dim hexSn As String = Hex(SN).PadLeft(4, "0"c)
        Dim body As String = Mid(hexSn, 3, 2) & Mid(hexSn, 1, 2) & Mid(frame, 7, 4) & data
        body = body.PadRight(60, "0"c)
        Return "7E" & body & wgTools._checkSum(body) & "0D"
    End Function

    ' 8110: clock (BCD), record count, card count and the record slot for the requested index
    ' (0 = the latest, past the count = empty); byte 30 bit 2 marks the 4-byte card layout.
    Private Function RunInfo(ByVal index As Long) As String
        Dim t As Date = ClockNow()
        Dim s As String = Format(t, "yyMMdd") & wgTools.bytToStr(Weekday(t) - 1) & Format(t, "HHmmss")
        s &= Mid(wgTools.lngToStr8(Records.Count), 1, 6)
        Dim cards As New HashSet(Of Long)
        For Each p As Privilege In Privileges.Values
            cards.Add(p.Card)
        Next
        s &= wgTools.intToStr4(cards.Count)
        If index = 0 Then index = Records.Count
        Dim flags As Integer = IIf(Firmware >= &H50, 4, 0)
        If index >= 1 AndAlso index <= Records.Count Then
            Dim r As SwipeRecord = Records(CInt(index) - 1)
            Dim ymdh, ymdl, hmsh, hmsl As Byte
            wgTools.msDateToWgDate(r.Time, ymdh, ymdl, hmsh, hmsl)
            If Second(r.Time) Mod 2 = 1 Then ymdh = ymdh Or &H80
            Dim dt As String = wgTools.bytToStr(ymdl) & wgTools.bytToStr(ymdh) & wgTools.bytToStr(hmsl) & wgTools.bytToStr(hmsh)
            If flags = 4 Then
                s &= wgTools.lngToStr8(r.Card) & dt & wgTools.bytToStr(r.Status)
                If r.Card > 99999999 Then flags = flags Or 1
            Else
                s &= wgTools.intToStr4(r.Card Mod 100000) & wgTools.bytToStr(r.Card \ 100000) & wgTools.bytToStr(r.Status) & dt
            End If
        End If
        Return s.PadRight(50, "0"c) & wgTools.bytToStr(flags)
    End Function

    ' 8210: product date (BCD), firmware byte, product type (the door count), restarts.
    Private Function ProductInfo() As String
        Return Format(ProductDate, "yyMMdd") & wgTools.bytToStr(Firmware) & wgTools.bytToStr(wgTools.GetDoorNumberBySN(SN)) & wgTools.intToStr4(Restarts)
    End Function

    ' 0111 sub-op 01: the controller's password, low 16 bits at bytes 25-26, the rest at 27-30.
    Private Function CommPassword(ByVal frame As String) As String
        If B(frame, 5) <> 1 Then Return Nothing
        Return "01".PadRight(40, "0"c) & wgTools.intToStr4(Password Mod 65536) & wgTools.lngToStr8(Password \ 65536)
    End Function

    ' 0711: add or replace a card, in the layout that the firmware byte selects (the program
    ' chooses it the same way); the reply echoes the request's data.
    Private Function AddCard(ByVal frame As String) As String
        If Firmware >= &H50 Then
            Dim card As Long = L(frame, 7)
            RemoveCard(card, 0)
            For door As Integer = 1 To 4
                Dim seg As Integer = B(frame, 18 + door)
                If seg <> 0 Then
                    Dim p As New Privilege
                    p.Card = card
                    p.Door = door
                    p.EndDate = wgTools.wgDateToMsDate(B(frame, 14), B(frame, 13))
                    p.Seg = seg
                    p.Pin = L(frame, 16, 3)
                    p.FirstCard = (B(frame, 15) >> (door - 1)) And 1
                    p.Group = (B(frame, 11 + (door - 1) \ 2) >> (4 * ((door - 1) Mod 2))) And &HF
                    Privileges(card & " " & door) = p
                End If
            Next
        Else
            Dim p As New Privilege
            p.Card = W(frame, 7) + B(frame, 9) * 100000L
            p.Door = B(frame, 10)
            p.BeginDate = Format(wgTools.wgDateToMsDate(B(frame, 12), B(frame, 11)), "yyyy-MM-dd")
            p.EndDate = wgTools.wgDateToMsDate(B(frame, 14), B(frame, 13))
            p.Seg = B(frame, 15)
            p.Pin = L(frame, 16, 3)
            p.FirstCard = B(frame, 19)
            p.Group = B(frame, 20)
            Privileges(p.Card & " " & p.Door) = p
        End If
        Save()
        Return Mid(frame, 11, 52)
    End Function

    ' 0811: delete a card from one door (legacy) or from the controller (V50).
    Private Function DeleteCard(ByVal frame As String) As String
        If Firmware >= &H50 Then
            RemoveCard(L(frame, 7), 0)
        Else
            RemoveCard(W(frame, 7) + B(frame, 9) * 100000L, B(frame, 10))
        End If
        Save()
        Return Mid(frame, 11, 52)
    End Function

    ' door 0 = every door
    Private Sub RemoveCard(ByVal card As Long, ByVal door As Integer)
        For d As Integer = 1 To 4
            If door = 0 OrElse door = d Then Privileges.Remove(card & " " & d)
        Next
    End Sub

    ''' <summary>
    ''' Logs a swipe at the controller's clock, its status from the stored privileges: allowed
    ''' (&amp;H00), no privilege on that door (&amp;H90), outside the card's dates (&amp;H80); the
    ''' low two bits are the reader (the door on a 4-door controller, else its entry reader).
    ''' </summary>
    Public Function AddSwipe(ByVal card As Long, ByVal door As Integer) As SwipeRecord
        Dim r As New SwipeRecord
        r.Card = card
        r.Door = door
        r.Time = ClockNow()
        Dim reader As Integer = IIf(wgTools.GetDoorNumberBySN(SN) = 4, door, door * 2 - 1)
        Dim p As Privilege = Nothing
        If Not Privileges.TryGetValue(card & " " & door, p) Then
            r.Status = &H90
        ElseIf r.Time.Date > p.EndDate.Date OrElse (p.BeginDate <> "-" AndAlso r.Time.Date < CDate(p.BeginDate)) Then
            r.Status = &H80
        Else
            r.Status = 0
        End If
        r.Status = r.Status Or ((reader - 1) And 3)
        Records.Add(r)
        Save()
        Return r
    End Function

    ' The state file, one "name value ..." line each, so that a test can read it.
    Public Sub Save()
        Dim w As New System.Text.StringBuilder
        w.AppendLine("sn " & SN)
        w.AppendLine("firmware " & wgTools.bytToStr(Firmware))
        w.AppendLine("password " & Password)
        w.AppendLine("clockOffset " & ClockOffset)
        w.AppendLine("productDate " & Format(ProductDate, "yyyy-MM-dd"))
        w.AppendLine("restarts " & Restarts)
        w.AppendLine("net " & NetSettings)
        For Each p As Privilege In Privileges.Values
            w.AppendLine("card " & p.Card & " door " & p.Door & " begin " & p.BeginDate & " end " & Format(p.EndDate, "yyyy-MM-dd") & " seg " & p.Seg & " pin " & p.Pin & " first " & p.FirstCard & " group " & p.Group)
        Next
        For Each item As KeyValuePair(Of String, String) In Config
            w.AppendLine("config " & item.Key & " " & item.Value)
        Next
        For i As Integer = 0 To Records.Count - 1
            Dim r As SwipeRecord = Records(i)
            w.AppendLine("record " & (i + 1) & " card " & r.Card & " door " & r.Door & " status " & wgTools.bytToStr(r.Status) & " time " & Format(r.Time, "yyyy-MM-dd HH:mm:ss"))
        Next
        File.WriteAllText(StateFile & ".tmp", w.ToString())
        If File.Exists(StateFile) Then
            File.Replace(StateFile & ".tmp", StateFile, Nothing)
        Else
            File.Move(StateFile & ".tmp", StateFile)
        End If
    End Sub

    Public Sub Load()
        If Not File.Exists(StateFile) Then Return
        For Each line As String In File.ReadAllLines(StateFile)
            Dim f() As String = line.Split(" "c)
            Select Case f(0)
                Case "firmware" : Firmware = CInt("&H" & f(1))
                Case "password" : Password = CLng(f(1))
                Case "clockOffset" : ClockOffset = CLng(f(1))
                Case "productDate" : ProductDate = CDate(f(1))
                Case "restarts" : Restarts = CInt(f(1))
                Case "net" : NetSettings = f(1)
                Case "card"
                    Dim p As New Privilege
                    p.Card = CLng(f(1)) : p.Door = CInt(f(3)) : p.BeginDate = f(5) : p.EndDate = CDate(f(7))
                    p.Seg = CInt(f(9)) : p.Pin = CLng(f(11)) : p.FirstCard = CInt(f(13)) : p.Group = CInt(f(15))
                    Privileges(p.Card & " " & p.Door) = p
                Case "config"
                    Config(f(1) & " " & f(2)) = If(f.Length > 3, f(3), "")
                Case "record"
                    Dim r As New SwipeRecord
                    r.Card = CLng(f(3)) : r.Door = CInt(f(5)) : r.Status = CInt("&H" & f(7)) : r.Time = CDate(f(9) & " " & f(10))
                    Records.Add(r)
            End Select
        Next
    End Sub
End Class
