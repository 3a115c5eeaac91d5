Imports System.Data.OleDb
Imports System.Threading

''' <summary>
''' Searches the network for controllers and lists those that answer; a controller found can
''' have its IP settings changed (dfrmTCPIPEdit) and be added to the system (dfrmController).
''' The frames go to the address the settings name (iCCardCust.config broadcastIP, else
''' 255.255.255.255) as in "SMALL" mode. Their function codes have no request in the code and
''' are inferred: 9010 asks every controller (SN FFFF, which udp_get matches with any reply) for
''' its network settings, 9011 writes them to the controller of bytes 1-2. Data of both, from
''' byte 5: IP (4 bytes), mask (4), gateway (4), port (LE16), data server IP (4), data server
''' port (LE16), the controller's port toward it (LE16), send cycle (LE16).
''' </summary>
Public Class dfrmNetControllerConfig
    Inherits System.Windows.Forms.Form

    Private resStr As System.Resources.ResourceManager
    Private wgudp As WGUDPComm
    Private dtFound As DataTable
    Private dvFound As DataView
    Private cmFound As CurrencyManager

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmNetControllerConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFound = New DataTable("Controllers")
        For Each col As String In New String() {"f_ControllerSN", "f_MAC", "f_IP", "f_Mask", "f_Gateway", "f_PORT", "f_Added", "f_DataserverIP", "f_DataserverPort", "f_DataserverRemotePort", "f_DataserverCycle"}
            dtFound.Columns.Add(col, GetType(String))
        Next
        dvFound = New DataView(dtFound)
        C1TDBMain.DataSource = dvFound
        cmFound = C1TDBMain.BindingContext(dvFound)
        C1TDBMain.AllowUpdate = False
        Dim captions() As String = {"strSN", "strMAC", "strIP", "strMask", "strGateway", "strPort", "strAdded"}
        For i As Integer = 0 To C1TDBMain.Splits(0).DisplayColumns.Count - 1
            If i < captions.Length Then
                C1TDBMain.Splits(0).DisplayColumns(i).DataColumn.Caption = resStr.GetString(captions(i))
                C1TDBMain.Splits(0).DisplayColumns(i).Width = IIf(i = 1, 120, 85)
            Else
                C1TDBMain.Splits(0).DisplayColumns(i).Visible = False
            End If
        Next
        replaceStr4Control(Me, True)
    End Sub

    Private Sub dfrmNetControllerConfig_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        btnSearch.PerformClick()
    End Sub

    ' "7E" + SN (LE16) + code + data, padded, with the checksum: the frame format of the code.
    Private Function _command(ByVal sn As Long, ByVal code As String, ByVal data As String) As String
        Dim strHexSn As String = Hex(sn).PadLeft(4, "0")
        Dim strCommand As String = Mid(strHexSn, 3, 2) + Mid(strHexSn, 1, 2) & code & data
        strCommand = strCommand.PadRight(60, "0")
        strCommand = strCommand + wgTools._checkSum(strCommand)
        Return "7E" + strCommand + "0D"
    End Function

    Private Shared Function _ipFromHex(ByVal s As String) As String
        Return CInt("&H" & Mid(s, 1, 2)) & "." & CInt("&H" & Mid(s, 3, 2)) & "." & CInt("&H" & Mid(s, 5, 2)) & "." & CInt("&H" & Mid(s, 7, 2))
    End Function

    Private Shared Function _ipToHex(ByVal ip As String) As String
        Dim s As String = ""
        For Each part As String In ip.Split("."c)
            s &= wgTools.bytToStr(CInt(part))
        Next
        Return s
    End Function

    ' One reply of 9010 or 9011 as a row (updating the row of the same SN in place).
    Private Sub _addFound(ByVal rec As String)
        If rec Is Nothing OrElse rec.Length <> 68 OrElse Mid(rec, 7, 3) <> "901" Then Exit Sub
        Dim sn As String = wgTools.strToInt(Mid(rec, 3, 4)).ToString
        ' The MAC is made from the SN, as dfrmTCPIPEdit makes it.
        Dim mac As String = "00-57-47-01-" & Hex(CLng(sn) >> 8).PadLeft(2, "0") & "-" & Hex(CLng(sn) Mod 256).PadLeft(2, "0")
        Dim values() As Object = {sn, mac, _ipFromHex(Mid(rec, 11, 8)), _ipFromHex(Mid(rec, 19, 8)), _ipFromHex(Mid(rec, 27, 8)), _
            wgTools.strToInt(Mid(rec, 35, 4)).ToString, "", _ipFromHex(Mid(rec, 39, 8)), wgTools.strToInt(Mid(rec, 47, 4)).ToString, _
            wgTools.strToInt(Mid(rec, 51, 4)).ToString, wgTools.strToInt(Mid(rec, 55, 4)).ToString}
        Dim same() As DataRow = dtFound.Select("f_ControllerSN = '" & sn & "'")
        If same.Length > 0 Then
            same(0).ItemArray = values
        Else
            dtFound.Rows.Add(values)
        End If
    End Sub

    ' Marks the controllers already in t_b_Controller.
    Private Sub _markAdded()
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            For Each dr As DataRow In dtFound.Rows
                Dim cmd As New OleDbCommand("SELECT COUNT(*) FROM t_b_Controller WHERE f_ControllerSN = ?", cn)
                cmd.Parameters.AddWithValue("f_ControllerSN", dr("f_ControllerSN"))
                dr("f_Added") = IIf(CInt(cmd.ExecuteScalar()) > 0, resStr.GetString("strAdded"), "")
            Next
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sends 9010 to every controller and lists the answers that arrive within the wait: udp_get
    ''' returns at the first, the others stay in its queue.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim CurTemp As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Try
            ' A new socket each time: a refused send (no one at the address) ends a listener.
            If wgudp IsNot Nothing Then wgudp.bUDPListenStop = True
            wgudp = New WGUDPComm
            dtFound.Rows.Clear()
            Dim rec As String = ""
            If wgudp.udp_get(_command(&HFFFF, "9010", ""), 500, 0, rec, "") = 0 Then
                _addFound(rec)
                Dim endTime As Date = Now.AddMilliseconds(500)
                Do While Now < endTime
                    If wgudp.UDPQueue.Count > 0 Then
                        SyncLock wgudp.UDPQueue.SyncRoot
                            rec = wgudp.UDPQueue.Dequeue()
                        End SyncLock
                        _addFound(rec)
                    Else
                        Thread.Sleep(30)
                    End If
                Loop
            End If
            _markAdded()
            dvFound.Sort = "f_ControllerSN"
            If dtFound.Rows.Count > 0 Then
                lblInfo.Text = resStr.GetString("strFound") & dtFound.Rows.Count
            Else
                lblInfo.Text = resStr.GetString("strNotFound")
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Cursor.Current = CurTemp
    End Sub

    Private Function _selectedRow() As DataRowView
        If cmFound Is Nothing OrElse cmFound.Position < 0 OrElse cmFound.Position >= dvFound.Count Then
            MsgBox(resStr.GetString("strSelectOne"), MsgBoxStyle.Exclamation, MSGTITLE)
            Return Nothing
        End If
        Return dvFound(cmFound.Position)
    End Function

    ''' <summary>
    ''' Edits the selected controller's settings in dfrmTCPIPEdit and writes them to it (9011, to
    ''' the controller's SN at the settings' address, as "SMALL" mode sends).
    ''' </summary>
    Private Sub btnIPConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIPConfigure.Click
        Try
            Dim drv As DataRowView = _selectedRow()
            If drv Is Nothing Then Exit Sub
            Dim dlg As New dfrmTCPIPEdit
            dlg.strSN = drv("f_ControllerSN")
            dlg.strMac = drv("f_MAC")
            dlg.strIP = drv("f_IP")
            dlg.strMask = drv("f_Mask")
            dlg.strGateway = drv("f_Gateway")
            dlg.strTCPPort = drv("f_PORT")
            dlg.strDataserverIP = drv("f_DataserverIP")
            dlg.strDataserverPort = drv("f_DataserverPort")
            dlg.strDataserverRemotePort = drv("f_DataserverRemotePort")
            dlg.strDataserverCycle = drv("f_DataserverCycle")
            If dlg.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

            Dim data As String = _ipToHex(dlg.strIP) & _ipToHex(dlg.strMask) & _ipToHex(dlg.strGateway) & wgTools.intToStr4(CInt(dlg.strTCPPort)) _
                & _ipToHex(dlg.strDataserverIP) & wgTools.intToStr4(CInt(dlg.strDataserverPort)) & wgTools.intToStr4(CInt(dlg.strDataserverRemotePort)) & wgTools.intToStr4(CInt(dlg.strDataserverCycle))
            Dim wgCommOp As New wgCommOperate
            Dim rec As String = ""
            If wgCommOp.comm_get("SMALL", "", _command(CLng(dlg.strSN), "9011", data), 1000, 0, rec) = 0 AndAlso Mid(rec, 7, 4) = "9011" Then
                _addFound(rec)
                _markAdded()
                MsgBox(resStr.GetString("strIPChanged"), MsgBoxStyle.Information, MSGTITLE)
            Else
                MsgBox(resStr.GetString("strNoReply"), MsgBoxStyle.Exclamation, MSGTITLE)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the selected controller through the program's own add dialog, opened with its SN,
    ''' network mode, IP and port filled in.
    ''' </summary>
    Private Sub btnAddToSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToSystem.Click
        Try
            Dim drv As DataRowView = _selectedRow()
            If drv Is Nothing Then Exit Sub
            Dim f As New dfrmController
            f.operateMode = "New"
            f.txtf_ControllerSN.Text = drv("f_ControllerSN")
            f.txtIPAddr.Text = drv("f_IP")
            f.nudPort.Value = CInt(drv("f_PORT"))
            f.optTCPIP.Checked = True
            f.ShowDialog(Me)
            _markAdded()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub C1TDBMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBMain.DoubleClick
        btnIPConfigure.PerformClick()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub dfrmNetControllerConfig_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If wgudp IsNot Nothing Then wgudp.bUDPListenStop = True
    End Sub
End Class
