''' <summary>
''' A dialog that writes one connection setting to every row of t_b_Controller: a serial port, or,
''' when the global TCP/IP mode is on, an IP address and port. The constructor fills the port list
''' with COM1 to COM255. Load shows the network controls only in TCP/IP mode. The two option
''' handlers switch which inputs are enabled and seed a default address. OK builds the UPDATE, runs
''' it through DataBaseOpr, and closes the dialog with OK only if the update succeeds.
''' </summary>
Public Class dfrmSetSamePort

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        MaximizeBox = False
        MinimizeBox = False
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent

        Dim i As Integer
        With cbof_ComPort
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Items.Clear()
            ' DropDownList allows only listed entries, so setting the text to "COM1" selects the
            ' first item.
            For i = 1 To 255
                .Items.Add("COM" & i.ToString)
            Next
            .Text = "COM1"
        End With
    End Sub

    ''' <summary>
    ''' Each call opens a new connection from the global connection string and runs the statement
    ''' once. Any exception shows a message box and returns False, and Finally closes the connection
    ''' in both cases.
    ''' </summary>
    Private Function DataBaseOpr(ByVal strSql As String) As Boolean
        Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Dim olecmd As New OleDb.OleDbCommand(strSql, cn)
        Try
            cn.Open()
            olecmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.DefaultButton1 + MsgBoxStyle.Critical, "General Error")
        Finally
            cn.Close()
        End Try
        Return False
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strSql As String

        If iCCardGlobal.gbTCPIP Then
            strSql = "UPDATE t_b_Controller  "
            If optTCPIP.Checked Then
                strSql = strSql & " SET  [f_ComPort]=" & _
                        wgTools.PrepareStr(txtIPAddr.Text & ":" & nudPort.Value, False, "")
            Else
                strSql = strSql & " SET  [f_ComPort]=" & _
                        wgTools.PrepareStr(cbof_ComPort.Text, False, "")
            End If
            strSql = strSql & "  ,[f_IP]=" & _
                    wgTools.PrepareStr(txtIPAddr.Text, False, "")
            strSql = strSql & "  ,[f_PORT]=" & _
                    wgTools.PrepareStr(nudPort.Value, False, "")
        Else
            ' Outside TCP/IP mode, the IP and port columns are blanked.
            strSql = "UPDATE t_b_Controller  "
            strSql = strSql & " SET   f_ComPort=" & wgTools.PrepareStr(cbof_ComPort.Text, False, "")
            strSql = strSql & "  ,[f_IP]=" & wgTools.PrepareStr("", False, "")
            strSql = strSql & "  ,[f_PORT]=" & wgTools.PrepareStr("", False, "")
        End If
        ' If the update fails, the dialog stays open so the user can retry.
        If DataBaseOpr(strSql) Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub dfrmSetSamePort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If iCCardGlobal.gbTCPIP Then
            lblIP.Visible = iCCardGlobal.gbTCPIP
            lblPORT.Visible = iCCardGlobal.gbTCPIP

            optSerial.Visible = iCCardGlobal.gbTCPIP
            optTCPIP.Visible = iCCardGlobal.gbTCPIP
            txtIPAddr.Visible = iCCardGlobal.gbTCPIP
            nudPort.Visible = iCCardGlobal.gbTCPIP
        End If
        iCCardGlobal.replaceStr4Control(CObj(Me), True)
    End Sub

    Private Sub optSerial_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSerial.CheckedChanged
        cbof_ComPort.Enabled = optSerial.Checked

        ' Leaving the TCP option clears the address, so optTCPIP_CheckedChanged refills it with
        ' the default when TCP is chosen again.
        txtIPAddr.Enabled = optTCPIP.Checked
        nudPort.Enabled = optTCPIP.Checked
        If Not optTCPIP.Checked Then
            txtIPAddr.Text = ""
        End If
    End Sub

    Private Sub optTCPIP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTCPIP.CheckedChanged
        If optTCPIP.Checked Then
            ' A typed address is kept, and the controllerDefaultIP setting is used only when it is
            ' not empty.
            If txtIPAddr.Text = "" Then
                txtIPAddr.Text = IIf(wgTools.GetKeyVal("controllerDefaultIP") = "", "192.168.168.1", wgTools.GetKeyVal("controllerDefaultIP"))
            End If
        End If
    End Sub

End Class
