Imports System.Text
Imports System.IO
Imports System.Security.Cryptography
Imports System.Data

''' <summary>
''' Shared helper class. It converts between numbers and little-endian hex text, packs dates into
''' four bytes and unpacks them, and reads a config file. It also checks card numbers, IP addresses
''' and versions, builds SQL literals, and encrypts or decrypts files, all without any instance
''' state.
''' </summary>
Public Class wgTools

#Region "配置信息"
    ''' <summary>
    ''' An empty value makes weekdayToChsName return English abbreviations. Any other value returns
    ''' single Chinese characters.
    ''' </summary>
    Public Shared CultureInfoStr As String = ""
    ''' <summary>
    ''' PrepareStr reads this flag. When it is True, strings are quoted and dates are wrapped in
    ''' CONVERT(datetime, ...). Otherwise dates use #...# delimiters.
    ''' </summary>
    Public Shared isSqlServer As Boolean = False
    ''' <summary>
    ''' GetKeyVal looks for this file in the current working directory, not in the executable's
    ''' folder.
    ''' </summary>
    Public Const customConfigureFileName As String = "iCCardCust.config"
    Public Shared KaoqinStartNo As Long
    Public Shared KaoqinEndNo As Long
    Public Shared SingleDoorStartNo As Long
    Public Shared SingleDoorEndNo As Long
    Public Shared TwoDoorStartNo As Long
    Public Shared TwoDoorEndNo As Long
    Public Shared FourDoorStartNo As Long
    Public Shared FourDoorEndNo As Long

#End Region

#Region "AES加解密"
    ''' <summary>
    ''' EncryptByAES and DecryptByAES share this one Rijndael instance and the Key/IV below. A file
    ''' decrypts only with the same Key and IV that encrypted it.
    ''' </summary>
    Private Shared RMCrypto As New RijndaelManaged
    ''' <summary>
    ''' ASCII encoding of a 16-character string gives 16 bytes, which Rijndael accepts as a 128-bit
    ''' key. The IV below is also 16 bytes, matching the default 128-bit block.
    ''' </summary>
    Private Shared Key() As Byte = System.Text.Encoding.ASCII.GetBytes("PLACEHOLDER_KEY1")
    Private Shared IV() As Byte = System.Text.Encoding.ASCII.GetBytes("PLACEHOLDER_IV01")
#End Region


#Region "左右派发函数"
    ''' <summary>
    ''' Keeps only the low 8 bits and returns two uppercase hex digits. For example, 10 gives "0A"
    ''' and &amp;H1A5 gives "A5". EncryptByAES uses this to expand each file byte into two ASCII
    ''' characters.
    ''' </summary>
    Public Shared Function bytToStr(ByVal valA As Long) As String
        Dim returnStr As String
        returnStr = Hex$(valA And &HFF).PadLeft(2, "0")
        Return returnStr
    End Function
#End Region


#Region "周转换，用vb"
    ''' <summary>
    ''' The text is parsed as hex, so "3" gives 3 and returns "Wed" or "三". An empty string becomes
    ''' "&amp;H0", which is 0, so it returns Sunday. Values above 6 return "". Text that is not hex
    ''' throws inside Try, which is swallowed, so the result is also "".
    ''' </summary>
    Public Shared Function weekdayToChsName(ByVal dayStr As String) As String
        Dim retStr As String = ""
        Dim iday As Integer
        Try
            iday = CInt("&H0" & dayStr)
            If CultureInfoStr = "" Then
                Select Case iday
                    Case 0
                        retStr = "Sun"
                    Case 1
                        retStr = "Mon"
                    Case 2
                        retStr = "Tue"
                    Case 3
                        retStr = "Wed"
                    Case 4
                        retStr = "Thu"
                    Case 5
                        retStr = "Fri"
                    Case 6
                        retStr = "Sat"
                    Case Else
                        retStr = ""
                End Select
                ' Leaves the Try so the English name is not overwritten by the Chinese Select
                ' below.
                Exit Try
            End If

            Select Case iday
                Case 0
                    retStr = "日"
                Case 1
                    retStr = "一"
                Case 2
                    retStr = "二"
                Case 3
                    retStr = "三"
                Case 4
                    retStr = "四"
                Case 5
                    retStr = "五"
                Case 6
                    retStr = "六"
                Case Else
                    retStr = ""
            End Select

        Catch ex As Exception

        End Try
        Return retStr
    End Function
#End Region


#Region "检验码计算"
    ''' <summary>
    ''' Adds each two-character hex pair as a byte value and treats pairs that are not hex as 0. It
    ''' then returns the 16-bit sum low byte first. For example, "0102FF" gives 1+2+255 = 258 =
    ''' &amp;H0102, which returns "0201". With an odd length, the last single character is read as
    ''' one hex digit.
    ''' </summary>
    Public Shared Function _checkSum(ByVal valString As String) As String
        Dim tmpLng, i As Integer
        Dim tmpStr As String
        tmpLng = 0

        For i = 0 To valString.Length - 1 Step 2
            tmpLng += IIf(IsNumeric("&H" & Mid(valString, 1 + i, 2)), Val("&H" & Mid(valString, 1 + i, 2)), 0)
        Next

        ' Keeps the sum within 16 bits so Hex$ yields at most four digits before padding.
        tmpLng = tmpLng Mod 65536
        tmpStr = Hex$(tmpLng)
        tmpStr = tmpStr.PadLeft(4, "0")
        ' Swaps the two bytes so the checksum is emitted little-endian, as the other helpers here
        ' do.
        Return Mid(tmpStr, 3, 2) & Mid(tmpStr, 1, 2)
    End Function
#End Region

#Region "字符转换为数字 "
    ''' <summary>
    ''' Reads up to eight hex digits as a little-endian 32-bit value. Short input is padded with "0"
    ''' on the right, so its missing high bytes become zero. For example, "3412" becomes "34120000",
    ''' is reordered to "00001234", and gives 4660. Only the first eight characters count. Text that
    ''' is not hex returns 0 because the exception is swallowed.
    ''' </summary>
    Public Shared Function strToLng(ByVal strVal As String) As Long
        Dim tmpStr As String
        Dim returnLng As Long = 0
        Try
            tmpStr = strVal.PadRight(8, "0")
            returnLng = Convert.ToInt64(Mid(tmpStr, 7, 2) & Mid(tmpStr, 5, 2) & Mid(tmpStr, 3, 2) & Mid(tmpStr, 1, 2), 16)
        Catch ex As Exception

        End Try

        Return returnLng
    End Function

#End Region

#Region "字符转换为数字 "
    ''' <summary>
    ''' This is the 16-bit form of strToLng. "3412" is read as &amp;H1234 = 4660, and "01" is padded
    ''' to "0100" and gives 1. There is no Try here, so text that is not hex raises a conversion
    ''' exception to the caller.
    ''' </summary>
    Public Shared Function strToInt(ByVal strVal As String) As Int32
        Dim tmpStr As String
        Dim returnLng As Int32

        tmpStr = strVal.PadRight(4, "0")
        returnLng = CInt("&H" & Mid(tmpStr, 3, 2) & Mid(tmpStr, 1, 2))
        Return returnLng
    End Function

#End Region


#Region "字符转换为数字 "
    ''' <summary>
    ''' Pads on the left, so "A" becomes "0A" and gives 10. Only the first two characters are used.
    ''' </summary>
    Public Shared Function strToByt(ByVal strVal As String) As Byte
        Dim tmpStr As String
        Dim returnByt As Byte
        tmpStr = strVal.PadLeft(2, "0")
        returnByt = CByte("&H" & Mid(tmpStr, 1, 2))
        Return returnByt
    End Function
#End Region


#Region "数字转换为字符 intToStr4 "
    ''' <summary>
    ''' This is the inverse of strToInt. 4660 becomes "1234" and returns "3412". Masking to 16 bits
    ''' turns -1 into "FFFF".
    ''' </summary>
    Public Shared Function intToStr4(ByVal ival As Integer) As String
        Dim tmpStr As String
        tmpStr = Hex$(ival And &HFFFFL).PadLeft(4, "0")
        Return Mid(tmpStr, 3, 2) & Mid(tmpStr, 1, 2)
    End Function

#End Region


#Region "numToHexString "
    ''' <summary>
    ''' Pads the hex form to 16 digits and takes bytes starting from the least significant. For num
    ''' = &amp;H1234 and bytLength = 2, the padded text is "0000000000001234". Step i=0 reads
    ''' position 15 and gives "34", then i=1 reads position 13 and gives "12", so the result is
    ''' "3412". When bytLength exceeds 8, Mid receives a start below 1 and throws. The catch then
    ''' returns the 16 characters already collected.
    ''' </summary>
    Public Shared Function numToHexString(ByVal num As Long, Optional ByVal bytLength As Integer = 1) As String
        Dim returnStr As String = ""
        Dim tmpStr As String = ""

        Dim i As Integer
        Try
            returnStr = Hex(num).ToString.PadLeft(16, "0")

            For i = 0 To bytLength - 1
                tmpStr += Mid(returnStr, 16 - (i * 2 + 1), 2)
            Next
        Catch ex As Exception

        End Try

        Return tmpStr
    End Function

#End Region

#Region "lngToStr8 "
    ''' <summary>
    ''' Takes an Object so database fields can be passed directly. DBNull or a value that is not
    ''' numeric yields "00000000". Otherwise the eight-digit hex is reversed byte by byte, so
    ''' 305419896 (&amp;H12345678) returns "78563412".
    ''' </summary>
    Public Shared Function lngToStr8(ByVal ival As Object) As String
        Dim tmpStr As String
        If Not IsDBNull(ival) AndAlso IsNumeric(ival) Then
            tmpStr = Hex$(ival And &HFFFFFFFF).PadLeft(8, "0")
        Else
            tmpStr = Hex$(0).PadLeft(8, "0")
        End If

        Return Mid(tmpStr, 7, 2) & Mid(tmpStr, 5, 2) & Mid(tmpStr, 3, 2) & Mid(tmpStr, 1, 2)

    End Function

#End Region

#Region "msToTicks "
    ''' <summary>
    ''' One millisecond is 10,000 ticks, so 5 returns 50000.
    ''' </summary>
    Public Shared Function msToTicks(ByVal ms As Long) As Long
        Dim tickVal As Long = ms * TimeSpan.TicksPerMillisecond
        Return tickVal
    End Function
#End Region

#Region "convDecToBin "
    ''' <summary>
    ''' Tests each bit from position size down to 0 by dividing by a power of two and subtracting
    ''' when the quotient is 1. Zeros are appended only after the first "1", so there are no leading
    ''' zeros. For 5, bit 2 gives "1" and leaves 1, bit 1 gives "10", and bit 0 gives "101". An
    ''' input of 0 returns "".
    ''' </summary>
    Public Shared Function convDecToBin(ByVal curNumber As Long, Optional ByVal size As Integer = 64) As String
        Dim returnVal As String = ""
        Dim num As Long
        Try
            For num = size To 0 Step -1
                If Int(curNumber / (2 ^ (num))) = 1 Then
                    returnVal = returnVal + "1"
                    curNumber = curNumber - (2 ^ (num))
                Else
                    If returnVal <> "" Then
                        returnVal = returnVal + "0"
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
        Return returnVal
    End Function
#End Region

#Region "GetKeyVal(String)"
    ''' <summary>
    ''' Scans every add element under configuration/appSettings and does not stop at the first
    ''' match, so the last entry with a matching key wins. A missing file, a missing section or any
    ''' parse error leaves "". The Finally block assigns the result on every path.
    ''' </summary>
    Public Shared Function GetKeyVal(ByVal key As String) As String
        Dim xmlDoc As New Xml.XmlDocument
        Dim fileName, returnStr As String
        Dim SubNode As Xml.XmlNode
        fileName = customConfigureFileName
        returnStr = ""
        Try
            fileName = CurDir() & "\" & fileName
            If Len(Dir(fileName)) > 0 Then
                ' With no resolver, Load does not fetch external resources that the document
                ' references.
                xmlDoc.XmlResolver = Nothing
                xmlDoc.Load(fileName)
                For Each SubNode In xmlDoc.Item("configuration").Item("appSettings")
                    If SubNode.Name = "add" _
                          AndAlso SubNode.Attributes.GetNamedItem("key").Value = key Then
                        returnStr = SubNode.Attributes.GetNamedItem("value").Value
                    End If
                Next
            End If
            Exit Try
        Catch ex As Exception
        Finally
            GetKeyVal = returnStr
        End Try
    End Function
#End Region

#Region "GetDoorNumberByNSN"
    ''' <summary>
    ''' The result comes from numeric ranges of the serial. For example, 23456 gives 2 and 55000
    ''' gives 1. Text that is not numeric, or a value outside all listed ranges (such as 70000),
    ''' keeps the default of 4.
    ''' </summary>
    Public Shared Function GetDoorNumberBySN(ByVal productSN As String) As Integer
        Dim returnNum As Integer = 4

        If IsNumeric(productSN) Then
            Dim curval As Long = CLng(productSN)
            If (curval >= 10000 AndAlso curval <= 19999) OrElse (curval >= 50000 AndAlso curval <= 59999) Then
                returnNum = 1
            End If
            If (curval >= 20000 AndAlso curval <= 29999) OrElse (curval >= 30000 AndAlso curval <= 39999) Then
                returnNum = 2
            End If
            If (curval >= 40000 AndAlso curval <= 49999) OrElse (curval >= 60000 AndAlso curval <= 64999) Then
                returnNum = 4
            End If
        End If
        GetDoorNumberBySN = returnNum
    End Function
#End Region


#Region "返回通讯波特率"
    ''' <summary>
    ''' A serial of up to four characters is treated as little-endian hex, so "1027" is reordered to
    ''' "2710" and gives 10000. Longer serials are parsed as decimal. Only the first 1000 numbers of
    ''' the 10000, 20000, 30000 and 40000 blocks return 38400. For example, "20500" gives 38400,
    ''' while "21000" or any failure gives 9600.
    ''' </summary>
    Public Shared Function GetBaudrateBySn(ByVal productSN As String) As Long
        Dim returnVal As Long = 9600
        Try
            If IsNumeric("&H" & productSN) Then
                Dim curVal As Long

                If productSN.Length <= 4 Then
                    curVal = CLng("&H" & Mid(productSN, 3, 2) & Mid(productSN, 1, 2))
                Else
                    curVal = CLng(productSN)
                End If

                If curVal >= 10000 AndAlso curVal < 11000 Then
                    returnVal = 38400
                End If

                If curVal >= 20000 AndAlso curVal < 21000 Then
                    returnVal = 38400
                End If

                If curVal >= 30000 AndAlso curVal < 31000 Then
                    returnVal = 38400
                End If

                If curVal >= 40000 AndAlso curVal < 41000 Then
                    returnVal = 38400
                End If

            End If
        Catch ex As Exception

        End Try

        Return returnVal
    End Function
#End Region


#Region "通用函数"
    ''' <summary>
    ''' Turns DBNull into "" and trims every other value after converting it to a string.
    ''' </summary>
    Public Shared Function SetObjToStr(ByVal valA As Object) As String
        If IsDBNull(valA) Then
            Return ""
        Else
            Return Trim(valA)
        End If
    End Function
#End Region

#Region "生成数据库对象"
    ''' <summary>
    ''' Builds the text of a SQL literal. DBNull, Nothing and blank values become the unquoted word
    ''' NULL. Single quotes are doubled, so O'Neil becomes 'O''Neil'. When dateFormat is given, obj
    ''' is formatted as a Date in both branches. With isSqlServer set, this happens even if bDate is
    ''' False.
    ''' </summary>
    Public Shared Function PrepareStr(ByVal obj As Object, Optional ByVal bDate As Boolean = False, Optional ByVal dateFormat As String = "") As String
        Dim str As Object
        If IsDBNull(obj) Then
            Return "NULL"
        End If

        If IsNothing(obj) Then
            Return "NULL"
        End If

        str = CType(obj, String)

        If str.Trim = "" Then
            Return "NULL"
        End If


        If Not bDate Then
            If isSqlServer Then
                If dateFormat = "" Then
                    str = CType(str, String).Replace("'", "''")
                    Return "'" & str.Trim & "'"
                Else
                    Return "'" & Format(CType(obj, Date), dateFormat) & "'"
                End If
            End If
            str = CType(str, String).Replace("'", "''")
            Return "'" & str.Trim & "'"
        Else
            If isSqlServer Then
                If dateFormat = "" Then
                    str = CType(str, String).Replace("'", "''")
                    Return "CONVERT( datetime, '" & str.Trim & "')"
                Else
                    Return "CONVERT( datetime, '" & Format(CType(obj, Date), dateFormat) & "')"
                End If
            Else
                If dateFormat = "" Then
                    ' For the #...# form with no format, the trimmed text must parse as a date, or
                    ' ArgumentException is thrown.
                    If Not IsDate(str.Trim) Then Throw New ArgumentException("obj")
                    Return "#" & str.Trim & "#"
                Else
                    Return "#" & Format(CType(obj, Date), dateFormat) & "#"
                End If
            End If
        End If
    End Function
#End Region

#Region "ReadTextFile()"
    ''' <summary>
    ''' Returns the whole file as one string, or "" if it cannot be opened or read. The Finally
    ''' block closes the reader on both paths.
    ''' </summary>
    Public Shared Function ReadTextFile(ByVal path As String) As String
        Dim retStr As String = ""
        Dim sr As StreamReader = Nothing
        Try
            sr = New StreamReader(path)
            retStr = sr.ReadToEnd()
            sr.Close()
            Exit Try
        Catch ex As Exception
        Finally
            If Not sr Is Nothing Then sr.Close()
        End Try
        Return retStr
    End Function
#End Region

#Region "WriteTextFile()"
    ''' <summary>
    ''' The True argument makes the StreamWriter append, creating the file if needed, and WriteLine
    ''' adds a line terminator. Failures are swallowed, so callers get no signal.
    ''' </summary>
    Public Shared Sub WriteTextFile(ByVal path As String, ByVal value As String)
        Dim sw As StreamWriter
        Try
            sw = New StreamWriter(path, True)
            sw.WriteLine(value)
            sw.Close()
            Exit Try
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "msDateToWgDate 将真实的时间转为门禁时间控制格式"
    ''' <summary>
    ''' Packs a date into four bytes returned through ByRef. YMDH holds the two-digit year shifted
    ''' left one bit plus the top bit of the month. YMDL holds the low three month bits times 32
    ''' plus the day. HMSH holds the hour times 8 plus the minute divided by 8. HMSL holds the low
    ''' three minute bits times 32 plus half the seconds. For a year ending 23, month 11, day 25 and
    ''' 14:37:46, this gives 47, 121, 116 and 183. Odd seconds lose their last second.
    ''' </summary>
    Public Shared Function msDateToWgDate(ByVal msDate As Date, ByRef YMDH As Byte, ByRef YMDL As Byte, Optional ByRef HMSH As Byte = Nothing, Optional ByRef HMSL As Byte = Nothing) As Long
        Try
            YMDH = (Year(msDate) Mod 100) * 2 + Int(Month(msDate) / 8)
            YMDL = (Month(msDate) Mod 8) * 32 + DateAndTime.Day(msDate)
            HMSH = Hour(msDate) * 8 + Int(Minute(msDate) / 8)
            HMSL = (Minute(msDate) Mod 8) * 32 + Int(Second(msDate) / 2)
            Exit Try
        Catch ex As Exception

        End Try
    End Function

#End Region


#Region "wgDateToMsDate 将门禁时间控制格式转为真实的时间"
    ''' <summary>
    ''' Reverses msDateToWgDate field by field. For 47, 121, 116 and 183, the year part is 23, month
    ''' is 1*8+3 = 11, day is 121 mod 32 = 25, hour is 14, minute is 4*8+5 = 37 and second is 23*2 =
    ''' 46. The century comes from the current year, with 2000 as the lowest value.
    ''' </summary>
    Public Shared Function wgDateToMsDate(ByVal YMDH, ByVal YMDL, Optional ByVal HMSH = 0, Optional ByVal HMSL = 0) As Date
        Dim intYear, intMonth, intDay, intHour, intMinute, intSecond As Long
        Dim valTime As Object
        Dim tmpStr As String
        Try
            valTime = Year(Now())
            intYear = Int((YMDH And &H7F) / 2)

            If valTime Mod 100 > 60 Then
                If intYear < 60 Then
                    intYear = intYear + 60
                End If
            End If

            If valTime < 2000 Then
                valTime = 2000
            End If

            ' Rounds the base year down to a whole century before the two-digit year is added.
            valTime = Int(valTime / 100) * 100
            tmpStr = Trim(Str$(intYear + valTime)) & "-"
            intMonth = ((YMDH Mod 2) * 8) + Int(YMDL / 32)
            tmpStr = tmpStr & Trim(Str$(intMonth)) & "-"
            intDay = YMDL Mod 32
            tmpStr = tmpStr & Trim(Str$(intDay)) & " "
            intHour = Int(HMSH / 8)
            tmpStr = tmpStr & Trim(Str$(intHour)) & ":"
            intMinute = ((HMSH Mod 8) * 8) + (Int(HMSL / 32))
            tmpStr = tmpStr & Trim(Str$(intMinute)) & ":"
            intSecond = (HMSL Mod 32) * 2
            ' A set high bit in YMDH adds back one second, giving odd second values.
            If YMDH > 128 Then
                intSecond = intSecond + 1
            End If
            tmpStr += Trim(Str$(intSecond))
            ' Text that does not form a valid date, or any exception, falls back to the start of
            ' 2000 instead of throwing.
            If Not IsDate(tmpStr) Then
                tmpStr = "2000-1-1 0:0:0"
            End If

        Catch ex As Exception
            tmpStr = "2000-1-1 0:0:0"
        End Try
        wgDateToMsDate = CDate(tmpStr)
    End Function
#End Region


#Region "ConvertStringToByteArray()"
    '将字符转成byte数组
    Public Shared Function ConvertStringToByteArray(ByVal s As String) As Byte()
        ' Uses UTF-16 little-endian, so each character becomes two bytes.
        Return System.Text.UnicodeEncoding.Unicode.GetBytes(s)
    End Function

#End Region

#Region "ConvertStringToByteArrayHex"
    '将16进制字符串转成byte数组
    Public Shared Function ConvertStringToByteArrayHex(ByVal s As String) As Byte()
        ' Converts pairs of hex digits, so "0AFF" gives {10, 255}. The array has (length-1)\2+1
        ' elements, so an odd-length string ends with one byte parsed from a single digit. An
        ' empty string throws ApplicationException.
        Dim tmpB() As Byte
        Dim a As Integer
        If s.Length > 0 Then
            ReDim tmpB((s.Length - 1) \ 2)
            Try
                For a = 0 To s.Length - 1 Step 2
                    tmpB(a \ 2) = Val("&H" & Mid(s, a + 1, 2))
                Next

                Return tmpB
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Throw New ApplicationException("Error in s")
        End If
    End Function
#End Region

#Region "streamDecrypt"
    Public Shared Function streamDecrypt(ByVal strEncryptedText As String) As String
        Dim stm As FileStream = Nothing
        Dim strFilename As String = "EncryptedFile.txt"
        Dim fstrm As FileStream = Nothing
        ' A VB upper bound of Len\2 allocates one extra element. Only the first Len/2 bytes are
        ' written to the file.
        Dim EncryptedText(Len(strEncryptedText) \ 2) As Byte
        Dim returnStr As String = ""
        Dim originalByte As Byte() = ConvertStringToByteArray(strEncryptedText)

        Dim a As Integer
        Try
            For a = 0 To Len(strEncryptedText) - 1 Step 2
                ' Each two-character pair becomes one ciphertext byte. A pair that is not hex
                ' throws, and the exception is passed to the caller.
                EncryptedText(a \ 2) = CByte("&h" & strEncryptedText.Substring(a, 2))
            Next

            ' The ciphertext goes through a file named EncryptedFile.txt in the current directory.
            ' That file is reopened below, decrypted and then deleted.
            stm = New FileStream(strFilename, FileMode.Create)
            stm.Write(EncryptedText, 0, Len(strEncryptedText) / 2)
            stm.Close()

            Dim objASCIIEncoder As New ASCIIEncoding
            fstrm = New FileStream(strFilename, FileMode.Open, FileAccess.Read)
            Dim des As New DESCryptoServiceProvider
            ' Each ASCII string is eight characters, giving the 8-byte key and IV that DES
            ' requires.
            Dim desdecrypt As ICryptoTransform = des.CreateDecryptor(objASCIIEncoder.GetBytes("PLCHKEY1"), objASCIIEncoder.GetBytes("PLCHIV01"))
            Dim cstream As New CryptoStream(fstrm, desdecrypt, CryptoStreamMode.Read)
            ' The decrypted bytes are decoded as UTF-16 text.
            Dim sr As New StreamReader(cstream, New UnicodeEncoding)
            Dim str As String = sr.ReadToEnd()
            ' Closing the CryptoStream also closes fstrm, which must happen before Kill can delete
            ' the file.
            cstream.Close()
            Kill(strFilename)
            streamDecrypt = str
            Exit Try
        Catch ex As Exception
            Throw ex
        Finally
            If Not stm Is Nothing Then
                stm.Close()
                stm = Nothing
            End If
            If Not fstrm Is Nothing Then fstrm.Close()
        End Try
    End Function
#End Region

#Region "ByteToLong functon"
    ''' <summary>
    ''' Combines two bytes big-endian, so 18 and 52 (&amp;H12, &amp;H34) give 4660.
    ''' </summary>
    Public Shared Function ByteToLong(ByVal HiByte, ByVal LowByte) As Integer
        Try
            Return HiByte * 256L + LowByte
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "checkValidCardnum "
    ''' <summary>
    ''' Treats the card number as decimal facility*100000 plus a 16-bit ID. For example, 12345678
    ''' has ID 45678 ≤ 65535 and facility 123 &lt; 256, so it returns True. 12370000 has ID 70000,
    ''' so it returns False.
    ''' </summary>
    Public Shared Function checkValidCardnum(ByVal cardno As Long) As Boolean
        Return cardno Mod 100000 <= 65535 And Int(cardno / 100000) < 256
    End Function
#End Region

#Region "EncryptByAES "
    ''' <summary>
    ''' Any existing output file is deleted first. The whole source is then read, each byte is
    ''' expanded into two uppercase ASCII hex characters through bytToStr, and that text is
    ''' encrypted. The ciphertext therefore covers twice as many bytes as the source, before
    ''' padding.
    ''' </summary>
    Public Shared Function EncryptByAES(ByVal strFileNameSource As String, ByVal strEncryptedFileName As String) As Boolean
        Dim res As Boolean = False
        Dim fsIn As FileStream = Nothing
        Dim fsOut As FileStream = Nothing
        Try
            Dim fs As New FileInfo(strEncryptedFileName)
            Try
                If fs.Exists Then
                    fs.Delete()
                End If
            Catch ex As Exception
                Throw ex
            End Try

            Dim desEncrypt As ICryptoTransform = RMCrypto.CreateEncryptor(Key, IV)
            fsIn = New FileStream(strFileNameSource, FileMode.Open, FileAccess.Read)
            fsOut = New FileStream(strEncryptedFileName, FileMode.OpenOrCreate, FileAccess.Write)
            Dim encStream As New CryptoStream(fsOut, desEncrypt, CryptoStreamMode.Write)

            Dim inBytes() As Byte
            ReDim inBytes(fsIn.Length - 1)
            Dim outBytes() As Byte
            ReDim outBytes(fsIn.Length * 2 - 1)
            fsIn.Read(inBytes, 0, inBytes.Length)
            Dim i As Integer
            For i = 0 To inBytes.Length - 1
                outBytes(i * 2) = System.Text.Encoding.ASCII.GetBytes(bytToStr(inBytes(i)))(0)
                outBytes(i * 2 + 1) = System.Text.Encoding.ASCII.GetBytes(bytToStr(inBytes(i)))(1)
            Next

            encStream.Write(outBytes, 0, outBytes.Length)
            ' Closing the CryptoStream writes the final padded block. Without it, the output would
            ' lack its last block.
            encStream.Close()
            fsIn.Close()
            fsOut.Close()

            res = True
            Exit Try
        Catch ex As Exception
            Throw ex
        Finally
            If Not fsIn Is Nothing Then fsIn.Close()
            If Not fsOut Is Nothing Then fsOut.Close()
        End Try
        EncryptByAES = res
    End Function
#End Region

#Region "DecryptByAES"
    ''' <summary>
    ''' Decrypts with the shared Key and IV and writes the decrypted text unchanged. For a file made
    ''' by EncryptByAES, the result is the hex-digit text, two characters per original byte, not the
    ''' original bytes.
    ''' </summary>
    Public Shared Function DecryptByAES(ByVal strProcessFileName As String, ByVal strResultFileName As String) As Boolean
        Dim res As Boolean = False
        Dim fsin As FileStream = Nothing
        Dim fsw As System.IO.StreamWriter = Nothing
        Try
            Dim fs As New FileInfo(strResultFileName)
            Try
                If fs.Exists Then
                    fs.Delete()
                End If
                fs = Nothing
            Catch ex As Exception
                Throw ex
            End Try

            fsin = New FileStream(strProcessFileName, FileMode.Open, FileAccess.Read)
            Dim desDecrypt As ICryptoTransform = RMCrypto.CreateDecryptor(Key, IV)
            Dim cs As New CryptoStream(fsin, desDecrypt, CryptoStreamMode.Read)
            Dim csr As New System.IO.StreamReader(cs)
            fsw = New System.IO.StreamWriter(strResultFileName)
            Dim str As String = csr.ReadToEnd()

            fsw.Write(str)

            cs.Close()
            csr.Close()
            fsw.Close()
            res = True
            Exit Try
        Catch ex As Exception
            Throw ex
        Finally
            If Not fsin Is Nothing Then fsin.Close()
            If Not fsw Is Nothing Then fsw.Close()
        End Try
        DecryptByAES = res
    End Function
#End Region

#Region "IP Address validator"
    ' Declare what this function will test for (a valid IP address)

    Public Shared Function isIPAddress(ByVal ipstr As String) As Boolean
        Dim octets As String()     ' To hold each number of the IP address
        Dim value As Integer       ' To hold each number once it's validated
        Dim returnVal As Boolean = False

        Try
            If ipstr <> "" Then
                octets = ipstr.Split(CType(".", Char))

                If octets.Length = 4 Then
                    For a As Integer = 0 To 3
                        If Not IsNumeric(octets(a)) Then Exit Try
                        value = CLng(octets(a))
                        If (value < 0 OrElse value > 255) Then Exit Try
                    Next

                    If CLng(octets(0)) = 0 Then Exit Try
                    If CLng(octets(3)) = 255 Then Exit Try

                    returnVal = True
                End If
            End If
            Exit Try
        Catch ex As Exception

        Finally
            isIPAddress = returnVal
        End Try
    End Function
#End Region


#Region "check is a valid Wg26 Card"
    Public Shared Function isValidWg26Card(ByVal cardNo As Long) As Boolean
        ' Applies the same facility/ID rule as checkValidCardnum, expressed as cardNo <
        ' 25,600,000.
        If cardNo Mod 100000 <= 65535 AndAlso cardNo < 256 * 100000 Then
            Return True
        End If
        Return False
    End Function
#End Region


#Region "check is a valid Wg10 Card"
    Public Shared Function isValidWg10Card(ByVal cardNo As Long) As Boolean
        ' The comparison is strict, so 4294967295 itself is rejected.
        If cardNo < 4294967295 Then
            Return True
        End If
        Return False
    End Function
#End Region

#Region "获取有效的门禁IP Port"
    ''' <summary>
    ''' An empty string, or text that cannot convert to Integer, yields the default port of 60000.
    ''' </summary>
    Public Shared Function getValidIPPort(ByVal valA As String) As Integer
        Dim intValA As Integer
        Try
            If valA <> "" Then
                intValA = CType(valA, Integer)
            Else
                intValA = 60000
            End If
        Catch ex As Exception
            intValA = 60000
        End Try

        Return intValA

    End Function

#End Region

#Region "fullProductVersion"
    ' 整顿版本号 
    Public Shared Function fullProductVersion(ByVal productVersion As String) As String
        ' Left-pads each dot-separated part to four digits, so "1.2.30" becomes "0001.0002.0030".
        ' Parts longer than four digits stay as they are. An empty string splits into one empty
        ' part and returns "0000".
        Dim copProV As String
        Dim a As Integer
        Dim tStr() As String

        copProV = productVersion
        Try
            tStr = Split(copProV, ".")

            copProV = ""
            For a = 0 To UBound(tStr)
                If copProV <> "" Then copProV += "."
                copProV += tStr(a).PadLeft(4, "0")

            Next
        Catch ex As Exception

        End Try

        Return copProV
    End Function

#End Region

#Region "cmpProductVersion"
    ' newVersion = productVersion         return 0
    ' newVersion > productVersion         return 1
    ' newVersion < productVersion         return -1
    Public Shared Function cmpProductVersion(ByVal newVersion As String, ByVal productVersion As String) As Integer
        Dim nstr() As String
        Dim nstr2() As String
        Dim a As Integer
        Dim returnVal As Integer = -2
        Try
            ' Trimmed equality, including both values being blank or DBNull, counts as equal.
            ' After that, a blank side is treated as the older version.
            If SetObjToStr(newVersion) = SetObjToStr(productVersion) Then
                Return 0
            End If

            If SetObjToStr(newVersion) = "" Then
                Return -1
            End If

            If SetObjToStr(productVersion) = "" Then
                Return 1
            End If

            If newVersion = productVersion Then
                Return 0
            End If

            nstr = Split(newVersion, ".")
            nstr2 = Split(productVersion, ".")

            ' Compares the parts both versions share, as integers. So "1.10" against "1.9" returns
            ' 1, where a text comparison would say otherwise.
            For a = 0 To Math.Min(nstr.Length, nstr2.Length) - 1
                If Int32.Parse(nstr(a)) > Int32.Parse(nstr2(a)) Then Return 1
                If Int32.Parse(nstr(a)) < Int32.Parse(nstr2(a)) Then Return -1
            Next

            ' With an equal common prefix, the version with more parts is newer, so "1.2.1"
            ' against "1.2" returns 1.
            If nstr.Length = nstr2.Length Then Return 0
            If nstr.Length > nstr2.Length Then Return 1

            Return -1

        Catch ex As Exception

        End Try

        ' Reached only when Int32.Parse fails on a part that is not numeric. That returns -2,
        ' which is outside the three documented results.
        Return returnVal
    End Function

#End Region

End Class
