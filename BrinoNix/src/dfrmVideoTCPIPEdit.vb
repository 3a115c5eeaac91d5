' Lets an operator change the network address, subnet mask and gateway of a video device through
' the HIK network SDK, then reboot it. btnOK_Click checks the typed addresses with isIPAddress and
' resolves the current address with validAddr. It then logs in, reads the device's network
' structure, overwrites its address fields with ipTo16Char output and writes it back. After that
' it sets the device clock, reboots the device and closes with DialogResult.OK on success. The SDK
' is initialized before login, and the login handle and SDK cleanup are released in that method's
' Finally block on every exit path.
Imports System.Net
Imports System.Runtime.InteropServices

Public Class dfrmVideoTCPIPEdit
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Public result fields; btnOK_Click fills the MAC, IP, mask, gateway, port and password ones
    ''' from the text boxes after all address checks pass, so they can be read once the dialog
    ''' closes.
    ''' </summary>
    Public strSN As String = ""
    Public strOldIP As String = ""
    Public strMac As String = ""
    Public strIP As String = ""
    Public strMask As String = ""
    Public strGateway As String = ""
    Public strTCPPort As String = ""
    Public strPassword As String = ""
    Public strDataserverIP As String = ""
    Public strDataserverPort As String = ""
    Public strDataserverRemotePort As String = ""
    Public strDataserverCycle As String = ""
    ''' <summary>
    ''' Looks up this form's localized message strings, such as strIPInvalid and
    ''' strDVR_CONNECT_ERROR.
    ''' </summary>
    Dim resStr As System.Resources.ResourceManager


#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

        resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

#End Region

    Private Function isIPAddress(ByVal ipstr As String) As Boolean
        isIPAddress = False
        Try
            If ipstr <> "" Then
                Dim as1() As String
                as1 = ipstr.Split(".")
                If as1.Length = 4 Then
                    Dim i As Integer
                    For i = 0 To 3
                        If Not (IsNumeric(as1(i))) Then
                            Exit Function
                        Else
                            Dim istr As Integer = CLng(as1(i))
                            If istr < 0 Or istr > 255 Then
                                Exit Function
                            End If
                        End If
                    Next
                    If CLng(as1(0)) = 0 Then
                        Exit Function
                    End If
                    If CLng(as1(3)) = 255 Then
                        Exit Function
                    End If
                    isIPAddress = True
                End If
            End If
        Catch err_ As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the text unchanged when every character is a digit or a dot, without checking
    ''' ranges, because isIPAddress already did that. Any other text is treated as a host name and
    ''' resolved through DNS to its first address. An empty string is returned when resolution finds
    ''' no address or throws.
    ''' </summary>
    Public Function validAddr(ByVal parIpAddr As String) As String
        Try
            Dim isip As Boolean
            isip = True
            Dim i As Integer
            Dim t2 As String
            ' One non-digit, non-dot character is enough to send the value to DNS resolution.
            For i = 0 To parIpAddr.Length - 1
                t2 = parIpAddr.Substring(i, 1)
                If Not (IsNumeric(t2) Or t2 = ".") Then
                    isip = False
                    Exit For
                End If
            Next
            If isip = True Then
                validAddr = parIpAddr
                Exit Function
            End If
            Dim hostEntry As IPHostEntry = Dns.GetHostByName(parIpAddr)
            Dim ipAddrList() As IPAddress = hostEntry.AddressList
            Dim aliases() As String = hostEntry.Aliases

            If ipAddrList.Length > 0 Then
                validAddr = ipAddrList.GetValue(0).ToString()
            Else
                validAddr = ""
            End If
        Catch exp_ As Exception
            Return ""
        End Try
    End Function
    Public Function ipTo16Char(ByVal ip As String) As Char()

        Dim t As Char() = New Char(15) {}
        Try
            Dim charIp() As Char
            charIp = ip.ToCharArray
            Dim i As Integer
            For i = 0 To charIp.Length - 1
                If i > 15 Then Exit For
                t(i) = charIp(i)
            Next

        Catch exp_ As Exception
        End Try

        Return (t)

    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try
            Dim r As Boolean
            Dim as1() As String
            ' This check runs on the raw text before spaces are removed, so a last part of exactly
            ' "255" is rejected at once.
            as1 = txtf_IP.Text.Trim.Split(".")
            If as1.Length = 4 Then
                If as1(3) = "255" Then
                    MsgBox(txtf_IP.Text & " " & resStr.GetString("strIPInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If
            End If
            ' Spaces are stripped from each field and written back to its box before validation,
            ' so the cleaned text is what gets compared, sent and logged.
            txtf_OldIP.Text = txtf_OldIP.Text.Replace(" ", "")
            If Not isIPAddress(txtf_OldIP.Text) Then
                MsgBox(txtf_OldIP.Text & " " & resStr.GetString("strIPInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            txtf_IP.Text = txtf_IP.Text.Replace(" ", "")
            If Not isIPAddress(txtf_IP.Text) Then
                MsgBox(txtf_IP.Text & " " & resStr.GetString("strIPInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If
            txtf_ConfirmedIP.Text = txtf_ConfirmedIP.Text.Replace(" ", "")
            If Not isIPAddress(txtf_ConfirmedIP.Text) Then
                MsgBox(txtf_ConfirmedIP.Text & " " & resStr.GetString("strIPInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If
            ' The new address must be typed twice identically; both copies have already passed
            ' isIPAddress at this point.
            If txtf_IP.Text <> txtf_ConfirmedIP.Text Then
                MsgBox(resStr.GetString("strNewIPNotSame"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            txtf_mask.Text = txtf_mask.Text.Replace(" ", "")
            If Not isIPAddress(txtf_mask.Text) Then
                MsgBox(txtf_mask.Text & " " & resStr.GetString("strIPInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            txtf_gateway.Text = txtf_gateway.Text.Replace(" ", "")
            ' The gateway is optional and is only validated when something was entered.
            If txtf_gateway.Text <> "" Then
                If Not isIPAddress(txtf_gateway.Text) Then
                    MsgBox(txtf_gateway.Text & " " & resStr.GetString("strIPInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If
            End If
            ' When the access-password group has been revealed, the password comes from the
            ' new-password box; otherwise it comes from the ordinary password box.
            If grpAccessPassword.Visible = True Then
                strMac = txtf_MAC.Text
                strIP = txtf_IP.Text
                strMask = txtf_mask.Text
                strGateway = txtf_gateway.Text
                strTCPPort = txtf_tcpport.Text
                strPassword = txtNewPassword.Text
            Else
                strMac = txtf_MAC.Text
                strIP = txtf_IP.Text
                strMask = txtf_mask.Text
                strGateway = txtf_gateway.Text
                strTCPPort = txtf_tcpport.Text
                strPassword = txtf_password.Text
            End If

            Dim HIKdefaultVideo As New HIK.Hik_HCNetSDK

            ' The SDK must be initialized before any login; a failure here stops before the inner
            ' Try, so no cleanup is attempted.
            r = mdlHKVideo.NET_DVR_Init
            If Not r Then
                wgDebugWrite(txtf_OldIP.Text + "  Initial Failed", EventLogEntryType.Error)
                MsgBox(resStr.GetString("strDVR_CONNECT_ERROR"), MsgBoxStyle.Exclamation, MSGTITLE)

                Exit Sub
            End If
            Dim deviceinfo As HIK.NET_DVR_DEVICEINFO
            ' hasLogin and cleanedUp drive the Finally block: logout runs only while a handle is
            ' still held, and cleanup runs only if the normal path did not already do it.
            Dim hasLogin As Integer = -1
            Dim cleanedUp As Boolean = False

            Cursor.Current = Cursors.WaitCursor
            Try
                ' The device is contacted at its current address, not the new one; an unresolvable
                ' name ends silently, and the Finally block still cleans up.
                Dim sIP As String = validAddr(txtf_OldIP.Text)
                If sIP = "" Then
                    Exit Sub
                End If
                With HIKdefaultVideo
                    ' Logs in on port 8000 with the fixed user name and password; a negative
                    ' return means no handle.
                    hasLogin = .NET_DVR_Login(sIP, UInt16.Parse(8000), "<dvr-user>", "<dvr-password>", deviceinfo)

                    If hasLogin < 0 Then
                        wgDebugWrite(txtf_OldIP.Text + "  Communicate Failed", EventLogEntryType.Error)
                        MsgBox(resStr.GetString("strDVR_CONNECT_ERROR"), MsgBoxStyle.Exclamation, MSGTITLE)
                        Exit Sub
                    End If
                    Dim struDVRConfig As HIK.NET_DVR_DEVICECFG
                    Dim dw As Integer
                    ' The result of this first read is only checked for success; the structure
                    ' itself is not used afterwards.
                    r = .NET_DVR_GetDVRConfig(hasLogin, 100, 0, struDVRConfig, System.Runtime.InteropServices.Marshal.SizeOf(struDVRConfig), dw)
                    If Not (r) Then
                        wgDebugWrite(txtf_OldIP.Text + "  __Get Video Device Config  Failed", EventLogEntryType.Error)
                        MsgBox(resStr.GetString("strDVR_CONNECT_ERROR"), MsgBoxStyle.Exclamation, MSGTITLE)
                        Exit Sub
                    End If

                    Dim netcfg As HIK.NET_DVR_NETCFG
                    ' This network structure is modified in place and written back, so every field
                    ' not touched below keeps the value the device reported.
                    r = .NET_DVR_GetDVRConfig(hasLogin, 102, 0, netcfg, System.Runtime.InteropServices.Marshal.SizeOf(netcfg), dw)
                    If Not (r) Then
                        wgDebugWrite(txtf_OldIP.Text + "  __Get Video Net Config  Failed", EventLogEntryType.Error)
                        MsgBox(resStr.GetString("strDVR_CONNECT_ERROR"), MsgBoxStyle.Exclamation, MSGTITLE)
                        Exit Sub
                    End If

                    If r = True Then
                        ' The device's MAC bytes are each formatted with bytToStr and joined by
                        ' hyphens, so the log lines below can name the device.
                        txtf_MAC.Text = bytToStr(netcfg.struEtherNet.byMACAddr(0)) & "-" & bytToStr(netcfg.struEtherNet.byMACAddr(1)) & "-" & bytToStr(netcfg.struEtherNet.byMACAddr(2)) & "-" & bytToStr(netcfg.struEtherNet.byMACAddr(3)) & "-" & bytToStr(netcfg.struEtherNet.byMACAddr(4)) & "-" & bytToStr(netcfg.struEtherNet.byMACAddr(5))
                        netcfg.struEtherNet.sDVRIP = ipTo16Char(txtf_IP.Text)
                        netcfg.sGatewayIP = ipTo16Char(txtf_gateway.Text)
                        netcfg.struEtherNet.sDVRIPMask = ipTo16Char(txtf_mask.Text)

                    End If
                    ' Writes the modified structure back with command 103; the outcome is logged
                    ' either way.
                    r = .NET_DVR_SetDVRConfig(hasLogin, 103, 0, netcfg, System.Runtime.InteropServices.Marshal.SizeOf(netcfg))
                    If r = True Then
                        '如果修改IP成功，写写日志
                        wgLog(resStr.GetString("strUpdateIPSuccess") & " MAC: " & txtf_MAC.Text & "; IP:  " & txtf_OldIP.Text & "==>" & txtf_IP.Text, EventLogEntryType.Information, Nothing)
                    Else
                        wgLog(resStr.GetString("strUpdateIPFailed") & " MAC: " & txtf_MAC.Text & "; IP: " & txtf_OldIP.Text & "==>" & txtf_IP.Text, EventLogEntryType.Information, Nothing)
                    End If

                    If r = True Then
                        '每次设置成功都同时更新一下视频设备的时间
                        Dim struDate As HIK.NET_DVR_TIME
                        Dim ndate As DateTime
                        ndate = Now()

                        ' The device clock is set from the local machine's current date and time,
                        ' and only after the address change succeeded.
                        struDate.dwYear = UInt32.Parse(ndate.Year)
                        struDate.dwMonth = UInt32.Parse(ndate.Month)
                        struDate.dwDay = UInt32.Parse(ndate.Day)
                        struDate.dwHour = UInt32.Parse(ndate.Hour)
                        struDate.dwMinute = UInt32.Parse(ndate.Minute)
                        struDate.dwSecond = UInt32.Parse(ndate.Second)
                        r = .NET_DVR_SetDVRConfig(hasLogin, 119, 0, struDate, System.Runtime.InteropServices.Marshal.SizeOf(struDate))
                    End If
                    If r = True Then
                        ' The reboot is attempted only if both writes succeeded; its result
                        ' decides whether the dialog closes with OK.
                        r = .NET_DVR_RebootDVR(hasLogin)
                    End If
                    If Not (r) Then
                        wgDebugWrite("Fail dvr RebootDVR", EventLogEntryType.Error)
                    Else
                        MsgBox(resStr.GetString("strUpdateIPSuccess"), MsgBoxStyle.Information, MSGTITLE)
                    End If
                    .NET_DVR_Logout(hasLogin)
                    ' Clearing the handle and setting cleanedUp stop the Finally block from
                    ' logging out or cleaning up a second time.
                    hasLogin = -1
                    NET_DVR_Cleanup()
                    cleanedUp = True
                    If r Then
                        Me.DialogResult = DialogResult.OK
                        Me.Close()
                    Else
                        MsgBox(resStr.GetString("strUpdateIPFailed"), MsgBoxStyle.Exclamation, MSGTITLE)
                    End If
                End With
            Catch err_ As Exception
                wgDebugWrite(err_.ToString, EventLogEntryType.Error)
            Finally
                ' Reached on every exit from the inner Try, including the early Exit Sub paths and
                ' exceptions, so the SDK is not left logged in or initialized.
                If hasLogin >= 0 Then
                    HIKdefaultVideo.NET_DVR_Logout(hasLogin)
                End If
                If Not cleanedUp Then
                    NET_DVR_Cleanup()
                End If
            End Try
        Catch err_ As Exception
            wgDebugWrite(err_.ToString, EventLogEntryType.Error)
        Finally
            ' Restores the cursor however the handler ended, including after validation failures.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dfrmTCPIPEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Only super managers can open the hidden options. Each key combination first asks for the
    ''' extended-function password and then reveals controls. Ctrl+Shift+Q shows the option group
    ''' with the mask and gateway fields. Ctrl+Shift+W also shows the access-password group and
    ''' widens the form to 700.
    ''' </summary>
    Private Sub dfrmTCPIPEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If Not isSuperManager(currentOperatorPriority) Then Exit Sub
        Dim frm As dfrmInputPassword
        If e.Shift And e.Control And e.KeyCode = Keys.Q Then
            Try

                frm = New dfrmInputPassword
                frm.ShowDialog(Me)

                If Trim(frm.txtInput.Text) <> gExtendFunctionPassword Then
                    MsgBox("密码不正确", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Catch err_ As Exception
                wgDebugWrite(err_.ToString, EventLogEntryType.Error)
            End Try
            ' The current width is kept and the form is grown to 472 high to fit the revealed
            ' option group.
            Me.Size = New Size(Me.Size.Width, 472)
            Me.grpOption.Visible = True
            Me.Label4.Visible = True
            Me.Label5.Visible = True
            Me.txtf_mask.Visible = True
            Me.txtf_gateway.Visible = True
            Exit Sub
        End If
        If e.Shift And e.Control And e.KeyCode = Keys.W Then
            Try

                frm = New dfrmInputPassword
                frm.ShowDialog(Me)

                If Trim(frm.txtInput.Text) <> gExtendFunctionPassword Then
                    MsgBox("密码不正确", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Catch err_ As Exception
                wgDebugWrite(err_.ToString, EventLogEntryType.Error)
            End Try
            ' The width is set to 700 so the access-password group fits beside the other controls.
            Me.Size = New Size(700, 472)
            Me.grpAccessPassword.Visible = True
            Me.grpOption.Visible = True
            Me.Label4.Visible = True
            Me.Label5.Visible = True
            Me.txtf_mask.Visible = True
            Me.txtf_gateway.Visible = True
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Toggles the option group. Showing it grows the form to 320 high and also shows the mask and
    ''' gateway fields; hiding it shrinks the form to 240 high and hides only the group.
    ''' </summary>
    Private Sub btnOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            If Not Me.grpOption.Visible Then
                Me.Size = New Size(Me.Size.Width, 320)
                Me.grpOption.Visible = True
                Me.Label4.Visible = True
                Me.Label5.Visible = True
                Me.txtf_mask.Visible = True
                Me.txtf_gateway.Visible = True
            Else
                Me.Size = New Size(Me.Size.Width, 240)
                Me.grpOption.Visible = False
            End If
        Catch exp As Exception

        End Try
    End Sub

End Class
