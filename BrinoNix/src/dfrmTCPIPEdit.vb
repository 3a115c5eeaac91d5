Public Class dfrmTCPIPEdit
    ''' <summary>
    ''' Caller sets these strings before showing the form; Load copies them into the text boxes, and
    ''' only a successful OK writes the edited values back. After Cancel they keep whatever the
    ''' caller put in.
    ''' </summary>
    Public strSN As String = ""
    Public strMac As String = ""
    Public strIP As String = ""
    Public strMask As String = ""
    Public strGateway As String = ""
    Public strTCPPort As String = ""
    Public strPassword As String = ""

    ''' <summary>
    ''' An empty strDataserverIP means no data-server settings were supplied. Load then keeps the
    ''' data-server group hidden, and OK fills in defaults.
    ''' </summary>
    Public strDataserverIP As String = ""
    Public strDataserverPort As String = ""
    Public strDataserverRemotePort As String = ""
    Public strDataserverCycle As String = ""

    ''' <summary>
    ''' The resource set's name is the form's Name plus "Str". Because IgnoreCase is set below,
    ''' lookups such as "strIPInvalid" match regardless of letter case.
    ''' </summary>
    Private resStr As System.Resources.ResourceManager

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True

    End Sub

    Private Function isIPAddress(ipstr As String) As Boolean
        isIPAddress = False
        Try
            If ipstr <> "" Then
                Dim arrIP() As String = ipstr.Split(".")
                If arrIP.Length = 4 Then
                    For i As Integer = 0 To 3
                        If IsNumeric(arrIP(i)) = False Then
                            Exit Function
                        End If

                        ' A part too large for Integer throws on this assignment, and the Catch
                        ' turns that into False.
                        Dim ii As Integer = CLng(arrIP(i))
                        If ii < 0 OrElse ii > 255 Then Exit Function
                    Next

                    If CLng(arrIP(0)) = 0 Then
                        Exit Function
                    End If

                    If CLng(arrIP(3)) = 255 Then
                        Exit Function
                    End If

                    isIPAddress = True
                End If
            End If
        Catch ex As Exception
            Exit Function
        End Try
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The serial number is validated and the MAC rebuilt only while the SN box is
            ' editable. Otherwise both pass through unchanged.
            If txtf_ControllerSN.ReadOnly = False Then
                txtf_ControllerSN.Text = Trim(txtf_ControllerSN.Text)
                If IsNumeric(txtf_ControllerSN.Text) = False Then
                    MsgBox(resStr.GetString("strSNWrong"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If

                ' The accepted range is 10000..65535, so the number always fits in two bytes for
                ' the MAC below.
                If CLng(txtf_ControllerSN.Text) < 10000 OrElse CLng(txtf_ControllerSN.Text) >= 65536 Then
                    MsgBox(resStr.GetString("strSNWrong"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If

                ' The last two MAC octets are the SN's high and low bytes, padded to two hex
                ' digits. For example, SN 12345 = 0x3039 gives "...-30-39", and SN 10240 = 0x2800
                ' gives "...-28-00".
                txtf_MAC.Text = "00-57-47-01-" & Hex(Int(txtf_ControllerSN.Text) >> 8).ToString.PadLeft(2, "0") & _
                    "-" & Hex(Int(txtf_ControllerSN.Text) Mod 256).ToString.PadLeft(2, "0")
            End If
            ' This is a quick reject of a ".255" address before the port is checked. It works on
            ' the trimmed text, before spaces are stripped below.
            Dim ip() As String = txtf_IP.Text.Trim().Split(".")
            If ip.Length = 4 AndAlso ip(3) = "255" Then
                MsgBox(txtf_IP.Text & " " & resStr.GetString("strIPInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            txtf_tcpport.Text = txtf_tcpport.Text.Trim
            If Not IsNumeric(txtf_tcpport.Text) Then
                MsgBox(txtf_tcpport.Text & "?", MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If
            ' Ports must be strictly between 0 and 65535, so 1..65534 pass. CDbl is used so that a
            ' non-integer numeric string converts without throwing.
            If Not (CDbl(txtf_tcpport.Text) > 0 AndAlso CDbl(txtf_tcpport.Text) < 65535) Then
                MsgBox(txtf_tcpport.Text & "?", MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            ' Spaces are removed and written back into the box, so the values copied out are the
            ' cleaned forms. The mask and gateway go through the same address rule as the IP.
            txtf_IP.Text = txtf_IP.Text.Replace(" ", "")
            If Not isIPAddress(txtf_IP.Text) Then
                MsgBox(txtf_IP.Text & " " & resStr.GetString("strIPInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If
            txtf_mask.Text = txtf_mask.Text.Replace(" ", "")
            If Not isIPAddress(txtf_mask.Text) Then
                MsgBox(txtf_mask.Text & " " & resStr.GetString("strIPInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If
            txtf_gateway.Text = txtf_gateway.Text.Replace(" ", "")
            If Not isIPAddress(txtf_gateway.Text) Then
                MsgBox(txtf_gateway.Text & " " & resStr.GetString("strIPInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            ' Both branches copy the same network fields. The only difference is the password
            ' source: when the access-password group has been revealed, the new-password box
            ' replaces the existing password field.
            If grpAccessPassword.Visible Then
                strSN = txtf_ControllerSN.Text
                strMac = txtf_MAC.Text
                strIP = txtf_IP.Text
                strMask = txtf_mask.Text
                strGateway = txtf_gateway.Text
                strTCPPort = txtf_tcpport.Text
                strPassword = txtNewPassword.Text
            Else
                strSN = txtf_ControllerSN.Text
                strMac = txtf_MAC.Text
                strIP = txtf_IP.Text
                strMask = txtf_mask.Text
                strGateway = txtf_gateway.Text
                strTCPPort = txtf_tcpport.Text
                strPassword = txtf_password.Text
            End If

            If grpDataserver.Visible Then
                txtDataserverIP.Text = txtDataserverIP.Text.Replace(" ", "")
                If txtDataserverIP.Text <> "255.255.255.255" AndAlso txtDataserverIP.Text <> "192.0.0.0" AndAlso Not isIPAddress(txtDataserverIP.Text) Then
                    MsgBox(txtDataserverIP.Text & " " & resStr.GetString("strIPInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If

                txtDataserverPort.Text = txtDataserverPort.Text.Trim
                If Not IsNumeric(txtDataserverPort.Text) Then
                    MsgBox(txtDataserverPort.Text & "?", MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If

                If Not (CDbl(txtDataserverPort.Text) > 0 AndAlso CDbl(txtDataserverPort.Text) < 65535) Then
                    MsgBox(txtDataserverPort.Text & "?", MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If

                txtControllerPort.Text = txtControllerPort.Text.Trim
                If Not IsNumeric(txtControllerPort.Text) Then
                    MsgBox(txtControllerPort.Text & "?", MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If

                If Not (CDbl(txtControllerPort.Text) > 0 AndAlso CDbl(txtControllerPort.Text) < 65535) Then
                    MsgBox(txtControllerPort.Text & "?", MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If

                txtSendDataCycle.Text = txtSendDataCycle.Text.Trim
                If Not IsNumeric(txtSendDataCycle.Text) Then
                    MsgBox(txtSendDataCycle.Text & "?", MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If

                ' The send cycle is the only numeric field that allows both 0 and 65535.
                If Not (CDbl(txtSendDataCycle.Text) >= 0 AndAlso CDbl(txtSendDataCycle.Text) <= 65535) Then
                    MsgBox(txtSendDataCycle.Text & "?", MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If

                strDataserverIP = txtDataserverIP.Text
                strDataserverPort = txtDataserverPort.Text
                strDataserverRemotePort = txtControllerPort.Text
                strDataserverCycle = txtSendDataCycle.Text
            ElseIf strDataserverIP = "" Then
                strDataserverIP = "192.0.0.0"
                strDataserverPort = "61001"
                strDataserverRemotePort = "61002"
                strDataserverCycle = "0"
            End If
            ' Setting DialogResult before Close lets the caller distinguish OK from a cancelled or
            ' failed edit. Any exception above is logged, and the dialog stays open without a
            ' result.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult on a modally shown form closes it, so no explicit Close is needed.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub dfrmTCPIPEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtf_ControllerSN.Text = strSN
        txtf_MAC.Text = strMac
        txtf_IP.Text = strIP
        txtf_mask.Text = strMask
        txtf_gateway.Text = strGateway
        txtf_tcpport.Text = strTCPPort
        txtf_password.Text = strPassword

        ' The form starts at the compact 240-pixel height, showing only the basic fields.
        Me.Size = New Size(Me.Size.Width, 240)
        If strDataserverIP <> "" Then
            txtDataserverIP.Text = strDataserverIP
            txtDataserverPort.Text = strDataserverPort
            txtControllerPort.Text = strDataserverRemotePort
            txtSendDataCycle.Text = strDataserverCycle
            Select Case strDataserverIP
                Case "0.0.0.0", "192.0.0.0", "255.255.255.255"

                Case Else
                    Me.Size = New Size(Me.Size.Width, 472)
                    grpOption.Visible = True
                    Label4.Visible = True   '子网掩码
                    Label5.Visible = True   '默认网关
                    txtf_mask.Visible = True
                    txtf_gateway.Visible = True
                    grpDataserver.Visible = True
            End Select
        End If
    End Sub

    Private Sub dfrmTCPIPEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The hidden shortcuts below work only for super-manager operators. Each one also requires
        ' the extended-function password.
        If Not isSuperManager(currentOperatorPriority) Then
            Exit Sub
        End If

        'Shift+Ctrl+Q:
        If e.Shift And e.Control And e.KeyCode = Keys.Q Then
            Try
                Dim f As New dfrmInputPassword
                f.ShowDialog(Me)
                ' The entered text is trimmed before it is compared with the password.
                If Trim(f.txtInput.Text) <> gExtendFunctionPassword Then
                    MsgBox("密码不正确", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try

            Me.Size = New Size(Me.Size.Width, 472)
            grpOption.Visible = True
            Label4.Visible = True   '子网掩码
            Label5.Visible = True   '默认网关
            txtf_mask.Visible = True
            txtf_gateway.Visible = True
            grpDataserver.Visible = True
            Exit Sub
        End If

        'Shift+Ctrl+W:
        If e.Shift And e.Control And e.KeyCode = Keys.W Then
            Try
                Dim f As New dfrmInputPassword
                f.ShowDialog(Me)
                If Trim(f.txtInput.Text) <> gExtendFunctionPassword Then
                    MsgBox("密码不正确", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try

            Me.Size = New Size(700, 472)
            grpAccessPassword.Visible = True
            grpOption.Visible = True
            Label4.Visible = True '子网掩码
            Label5.Visible = True   '默认网关
            txtf_mask.Visible = True
            txtf_gateway.Visible = True
            grpDataserver.Visible = True
            Exit Sub
        End If
    End Sub

    Private Sub btnOption_Click(sender As Object, e As EventArgs) Handles btnOption.Click
        Try
            ' This toggles the options panel between heights 240 and 320 and swaps the ">>"/"<<"
            ' marker in the button caption. Collapsing hides only the group box itself; the mask
            ' and gateway controls keep their visibility.
            If Me.grpOption.Visible Then
                Me.Size = New Size(Me.Size.Width, 240)
                Me.btnOption.Text = Me.btnOption.Text.Replace("<<", ">>")
                grpOption.Visible = False
            Else
                Me.Size = New Size(Me.Size.Width, 320)
                Me.btnOption.Text = Me.btnOption.Text.Replace(">>", "<<")
                grpOption.Visible = True
                Label4.Visible = True   '子网掩码
                Label5.Visible = True   '默认网关
                txtf_mask.Visible = True
                txtf_gateway.Visible = True
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
