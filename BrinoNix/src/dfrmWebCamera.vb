' Shows a network camera feed in a form and records short AVI clips from it, saving a JPEG still
' as each clip starts. On load the form sizes itself from a configured ratio, turns the camera
' address into a signed 32-bit number and passes it, with the port and camera number, to the
' viewer control. startRecord saves a snapshot through the GDI helpers, opens an AVI file and
' starts Timer1, whose tick closes the file after the configured length. The snapshot helpers
' share device-context and bitmap handles held in fields, so capturePhoto_Begin must run before
' the copy and capturePhoto_End after it.
Option Strict Off
Option Explicit On 

Public Class dfrmWebCamera
    Inherits System.Windows.Forms.Form
    Public username As String = "abcd"
    Public password As String = "<camera-password>"
    Public ipAddr As String = IIf(wgTools.GetKeyVal("cameraDefaultIP") = "", "192.168.0.1", wgTools.GetKeyVal("cameraDefaultIP"))
    Public port As Integer = 9001
    Public cameraNo As Integer = 1
    Public fileToSave As String = ""
    ''' <summary>
    ''' Set from the CameraRatio key in Load; 100 keeps the 320×240 base view size.
    ''' </summary>
    Public ratio As Integer = 100 'measured by percent
    ''' <summary>
    ''' True while an AVI file is open; startRecord checks it to close a running clip before opening
    ''' the next one, and Timer1_Tick clears it.
    ''' </summary>
    Private bSaving As Boolean = False
    ''' <summary>
    ''' Clip length in milliseconds, used as Timer1's interval; system parameter 44 replaces it when
    ''' that parameter is not blank.
    ''' </summary>
    Private aviTimelength As Integer = 3000
    Private Declare Function CreateCompatibleDC Lib "GDI32" (ByVal hDC As Integer) As Integer
    Private Declare Function CreateCompatibleBitmap Lib "GDI32" (ByVal hDC As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer) As Integer
    Private Declare Function SelectObject Lib "GDI32" (ByVal hDC As Integer, ByVal hObject As Integer) As Integer
    Private Declare Function BitBlt Lib "GDI32" (ByVal srchDC As Integer, ByVal srcX As Integer, ByVal srcY As Integer, ByVal srcW As Integer, ByVal srcH As Integer, ByVal desthDC As Integer, ByVal destX As Integer, ByVal destY As Integer, ByVal op As Integer) As Integer
    Private Declare Function DeleteDC Lib "GDI32" (ByVal hDC As Integer) As Integer
    Private Declare Function DeleteObject Lib "GDI32" (ByVal hObj As Integer) As Integer
    ''' <summary>
    ''' Raster operation that makes BitBlt copy the source pixels unchanged.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020


    Public Declare Function GetDC Lib "user32" (ByVal hwnd As Integer) As Integer
    Private Declare Function ReleaseDC Lib "user32" (ByVal hwnd As Integer, ByVal hDC As Integer) As Integer

    ''' <summary>
    ''' These handles are shared by capturePhoto_Begin, capturePhoto and capturePhoto_End; sw and sh
    ''' keep the control size the bitmap was made with.
    ''' </summary>
    Private hDC As Integer
    Private hMDC As Integer
    Private hBMP As Integer
    Private hBMPOld As Integer
    Private sw As Integer
    Private sh As Integer

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    Private Sub dfrmWebCamera_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me.AxJpgView2
            ' The timer stays off until startRecord opens a file.
            Me.Timer1.Enabled = False

            Try
                If iCCardGlobal.getSystemParam(44, "") <> "" Then
                    aviTimelength = CInt(iCCardGlobal.getSystemParam(44, ""))
                End If

                ' If the key is missing or not a number, ratio keeps its value of 100.
                Try
                    Me.ratio = CDbl(wgTools.GetKeyVal("CameraRatio")) * 100
                Catch ex As Exception
                End Try

                Dim Cratio As Double = Me.ratio / 100
                ' A ratio of 150 gives Cratio 1.5, a 480×360 view and a 486×392 form, because the
                ' form is kept 6 pixels wider and 32 taller than the view.
                .Size = New System.Drawing.Size(New System.Drawing.Point(320 * Cratio, 240 * Cratio))
                Me.Size = New System.Drawing.Size(New System.Drawing.Point(.Size.Width + 6, .Size.Height + 32))

                '录像部分
                .strUserName = Me.username
                .strPassword = Me.password
                Dim mIpAddr As String
                ' An empty result, from a blank or unresolvable address, skips all camera setup,
                ' so the view gets no address.
                mIpAddr = validAddr(Me.ipAddr)
                If mIpAddr <> "" Then
                    Dim ipa As System.Net.IPAddress = System.Net.IPAddress.Parse(mIpAddr)
                    Dim bytes() As Byte = ipa.GetAddressBytes()
                    Dim iAddr As Integer
                    ' The four bytes are joined after &H and parsed as one hex number. When the
                    ' top byte is 128 or more, that number is too large for Integer, so 2^32 is
                    ' subtracted. For example, &HC8000001 (3355443201) becomes −939524095, which
                    ' is the same bit pattern read as a signed value.
                    If bytes(0) >= 128 Then '负数问题
                        iAddr = &H0L - (&H100000000L - CLng("&H" & wgTools.bytToStr(bytes(0)) & wgTools.bytToStr(bytes(1)) & wgTools.bytToStr(bytes(2)) & wgTools.bytToStr(bytes(3))))
                    Else
                        iAddr = CInt("&H" & wgTools.bytToStr(bytes(0)) & wgTools.bytToStr(bytes(1)) & wgTools.bytToStr(bytes(2)) & wgTools.bytToStr(bytes(3)))
                    End If
                    .SetIPAddr(iAddr, Me.port, Me.cameraNo)
                    .SetDelayTime(&H3E8)
                    .SetRadio(Me.ratio)
                End If
            Catch ex As Exception
                iCCardGlobal.wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
            End Try
        End With
    End Sub

    Public Function startRecord(ByVal fileName As String) As Boolean
        Try
            ' The JPEG is written before the AVI opens, so it holds the frame shown at that
            ' moment.
            capturePhoto(fileName) ' 拍照
            With AxJpgView2
                If bSaving Then         '正在录像,先关闭上一次的
                    Timer1.Enabled = False
                    bSaving = False
                    Dim bClosed As Boolean = .CloseAVI
                    .filename = ""
                End If
                .filename = fileName
                Dim mDriverNum, iID As Integer
                mDriverNum = .GetDriverNum
                iID = 0
                ' Uses the first driver whose name contains Microsoft Video 1, or driver 0 when
                ' none does or the list is empty.
                For iCount As Integer = 0 To mDriverNum - 1
                    If .GetDriverStr(iCount).IndexOf("Microsoft Video 1") >= 0 Then
                        iID = iCount
                        Exit For
                    End If
                Next iCount

                ' On success the timer ends the clip after aviTimelength. On failure the file is
                ' closed at once and False is returned.
                Dim bb As Boolean = .SetAviSerial(iID)
                If bb Then
                    Timer1.Interval = aviTimelength
                    Timer1.Enabled = True
                    bSaving = True
                    Return True
                Else
                    bb = .CloseAVI
                    Return False
                End If
            End With
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        End Try
        Return False
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Clears the flag and stops the timer first, so a later startRecord does not try to
            ' close this file again.
            bSaving = False
            Timer1.Enabled = False
            With AxJpgView2
                Dim bok As Boolean = .CloseAVI
                .filename = ""
            End With
        Catch ex As Exception
        End Try
    End Sub

    Public Sub capturePhoto_Begin()
        Try
            ' Takes the control's on-screen DC and creates a memory DC with a bitmap of the same
            ' size selected into it, ready for the BitBlt in capturePhoto.
            hDC = GetDC(AxJpgView2.Handle.ToInt64)
            hMDC = CreateCompatibleDC(hDC)
            sw = AxJpgView2.Size.Width
            sh = AxJpgView2.Size.Height

            hBMP = CreateCompatibleBitmap(hDC, sw, sh)
            hBMPOld = SelectObject(hMDC, hBMP)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub capturePhoto(ByVal filename As String)
        Try
            Me.capturePhoto_Begin()
            ' Every "avi" in the file name is replaced; the folder part is kept as it is.
            Dim filenamejpg As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(filename), System.IO.Path.GetFileName(filename).Replace("avi", "jpg"))

            ' Copies the control's visible pixels into the memory bitmap. Selecting the old bitmap
            ' back then frees the captured one so Image.FromHbitmap can wrap it; SelectObject
            ' hands that bitmap back into hBMP.
            BitBlt(hMDC, 0, 0, sw, sh, hDC, 0, 0, SRCCOPY)
            hBMP = SelectObject(hMDC, hBMPOld)
            Dim bmpIntPtr As System.IntPtr = New System.IntPtr(hBMP)
            Using bmp As Image = Image.FromHbitmap(bmpIntPtr)
                bmp.Save(filenamejpg, System.Drawing.Imaging.ImageFormat.Jpeg)
            End Using
        Catch ex As Exception

        Finally
            ' Runs even when the copy or the save throws, so the DCs and the bitmap are released
            ' on every call.
            capturePhoto_End()
        End Try
    End Sub
    '结束拍照
    Public Sub capturePhoto_End()

        Try
            ReleaseDC(AxJpgView2.Handle.ToInt64, hDC)
            DeleteDC(hMDC)
            DeleteObject(hBMP)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dfrmWebCamera_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Releases the snapshot handles when the form closes.
        capturePhoto_End()
    End Sub

    ''' <summary>
    ''' Returns the text unchanged when every character is one IsNumeric accepts or a dot, which
    ''' includes an empty string. Otherwise it resolves the name by DNS and returns the first
    ''' address, or an empty string when there is none or the lookup throws.
    ''' </summary>
    Public Function validAddr(ByVal parIpAddr As String) As String
        Dim bIsNum As Boolean
        Try
            bIsNum = True
            Dim ss As String
            For iCount2 As Integer = 0 To parIpAddr.Length - 1
                ss = parIpAddr.Substring(iCount2, 1)
                If IsNumeric(ss) = False And ss <> "." Then
                    bIsNum = False
                    Exit For
                End If
            Next iCount2
            If bIsNum = True Then
                Return parIpAddr
            Else
                Dim hosts() As System.Net.IPAddress
                Dim aliases() As String

                Dim ih As System.Net.IPHostEntry = System.Net.Dns.GetHostByName(parIpAddr)
                hosts = ih.AddressList
                aliases = ih.Aliases
                If hosts.Length > 0 Then
                    Return hosts(0).ToString
                Else
                    Return ""
                End If
            End If
        Catch ex As Exception
        End Try
        Return ""
    End Function

End Class
