' Runs a two-page controller dialog whose layout depends on operateMode. With "" or "Property"
' every field is shown read-only; with "Edit" or "New" only the main-info group and a Next button
' appear. btnNext_Click validates the number, serial number and IP entry, and checks
' t_b_Controller for a duplicate serial number. It then swaps the main group for the configuration
' group and enables OK. ControllerID and oldSn carry the record identity and the loaded serial
' from Load into btnNext_Click.
Imports System.Data.OleDb
Partial Public Class dfrmController
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Record key: Load passes it to _loadData in Property and Edit modes, and the Edit duplicate
    ''' check excludes it so a controller does not clash with itself.
    ''' </summary>
    Public ControllerID As Long
    ''' <summary>
    ''' Serial number captured right after _loadData in Edit mode; btnNext_Click compares it with
    ''' the edited serial to rename doors and decide whether to rebuild the grids.
    ''' </summary>
    Private oldSn As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Strings come from a resource set named after the form. IgnoreCase lets keys such as
        ' "strEdit" match regardless of letter case.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gpbMainInfo As System.Windows.Forms.GroupBox
    Friend WithEvents gpbConfigure As System.Windows.Forms.GroupBox
    Friend WithEvents grbWarn As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optSerial As System.Windows.Forms.RadioButton
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents lblPORT As System.Windows.Forms.Label

    Private Sub dfrmController_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optSerial.Visible = True
        optTCPIP.Visible = True
        lblPORT.Visible = False
        nudPort.Visible = False
        GroupBox1.Visible = False

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.CancelButton = btnExit

        '************************************
        '处理特殊配置
        '************************************
        If Not gbAntiBack Then
            ' Each feature flag that is off clears the options that depend on it, so a disabled
            ' feature is never left checked.
            chkAntiBack.Checked = False
        End If
        If Not gbInterLock Then
            chkInterLock12.Checked = False
            chkInterLock34.Checked = False

            ' Failures here are logged through wgDebugWrite and do not stop the form from loading.
            Try
                chkMoreDoorInterLock1.Checked = False
                chkMoreDoorInterLock2.Checked = False
                chkMoreDoorInterLock3.Checked = False
                chkMoreDoorInterLock4.Checked = False
                chkInterLock123.Checked = False
                chkInterLock1234.Checked = False
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            End Try
        End If
        If Not gbWarn Then
            chkDoorInvalidOpen.Checked = False
            chkDoorOpenTooLong.Checked = False
            chkForceWarn.Checked = False

            Try
                chkInvalidCardWarn.Checked = False
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            End Try
        End If
        If Not gbMoreCards Then
            nudCards.Value = 0
        End If
        ' Either flag being off is enough to hide chkDayNoPassword.
        If Not gbPasswordKeypad Then
            chkDayNoPassword.Visible = False
        End If

        If Not gbNotNeedPasswordForSpecialTime Then
            chkDayNoPassword.Visible = False
        End If


        ' An empty or "Property" mode is view-only: OK stays disabled, Next is hidden and every
        ' input is locked before the data is loaded.
        If operateMode = "" Or operateMode = "Property" Then
            btnNext.Visible = False
            btnOK.Enabled = False
            btnExit.Enabled = True

            C1TDBReader.AllowUpdate = False
            C1TDBDoor.AllowUpdate = False
            txtf_ControllerName.ReadOnly = True
            txtf_ControllerNO.ReadOnly = True
            txtf_ControllerSN.ReadOnly = True
            cbof_ComPort.Enabled = False
            chkProductEnable.Enabled = False
            grbWarn.Enabled = False
            nudPort.Enabled = False
            nudPort.ReadOnly = True
            txtIPAddr.Enabled = False
            txtIPAddr.ReadOnly = True
            optTCPIP.Enabled = False
            optSerial.Enabled = False
            optUDP.Enabled = False

            Dim ctl As Control
            For Each ctl In GroupBox1.Controls
                ctl.Enabled = False
            Next ctl

            ' Both grids are filled and styled before _loadData runs, and _specialFunctionDisplay
            ' runs last, after the record's values are in place.
            _fillReaderGrid()
            _tdbReaderStyle()
            _fillDoorGrid()
            _tdbDoorStyle()
            _loadData(ControllerID)
            _specialFunctionDisplay()

            chkInterLock123.Enabled = False
            chkInterLock1234.Enabled = False
            chkInterLock12.Enabled = False
            chkInterLock34.Enabled = False

            ' When all four feature flags are off, the configuration group, the two buttons and
            ' the form shrink by the same 128 pixels. Ctrl+Shift+Q in dfrmController_KeyDown adds
            ' the same amount back.
            If (Not gbAntiBack) AndAlso (Not gbInterLock) AndAlso (Not gbWarn) AndAlso (Not gbMoreCards) Then
                Dim nHeight As Integer
                nHeight = 128
                gpbConfigure.Height = gpbConfigure.Height - nHeight
                btnExit.Location = New System.Drawing.Point(btnExit.Location.X, btnExit.Location.Y - nHeight)
                btnOK.Location = New System.Drawing.Point(btnOK.Location.X, btnOK.Location.Y - nHeight)
                Me.Height = Me.Height - nHeight
            End If
        End If

        ' Both Edit and New lay the buttons out below the main group, using its position as the
        ' reference point.
        Dim nTop As New Point
        nTop = gpbMainInfo.Location
        If operateMode = "Edit" Then
            Me.Text = resStr.GetString("strEdit") & Me.Text
            gpbConfigure.Visible = False
            btnExit.Enabled = True
            btnOK.Enabled = False
            btnNext.Enabled = True

            ' Buttons sit 10 pixels under the main group, and the form is 80 pixels taller than
            ' the group's bottom edge. For example, group top 8 and height 200 put the buttons at
            ' y 218 and make the form 288 high.
            btnNext.Location = New System.Drawing.Point(btnNext.Location.X, gpbMainInfo.Height + nTop.Y + 10)
            btnExit.Location = New System.Drawing.Point(btnExit.Location.X, gpbMainInfo.Height + nTop.Y + 10)
            btnOK.Location = New System.Drawing.Point(btnOK.Location.X, gpbMainInfo.Height + nTop.Y + 10)
            Me.Height = gpbMainInfo.Height + nTop.Y + 80

            _fillReaderGrid()
            _tdbReaderStyle()
            _fillDoorGrid()
            _tdbDoorStyle()
            _loadData(ControllerID)
            _specialFunctionDisplay()

            ' Taken after _loadData so it holds the stored serial, not an empty box.
            oldSn = txtf_ControllerSN.Text

            Me.AcceptButton = btnNext
        End If

        If operateMode = "New" Then
            Me.Text = resStr.GetString("strAdd") & Me.Text
            gpbConfigure.Visible = False
            btnExit.Enabled = True
            btnOK.Enabled = False
            btnNext.Enabled = True

            btnNext.Location = New System.Drawing.Point(btnNext.Location.X, gpbMainInfo.Height + nTop.Y + 10)
            btnExit.Location = New System.Drawing.Point(btnExit.Location.X, gpbMainInfo.Height + nTop.Y + 10)
            btnOK.Location = New System.Drawing.Point(btnOK.Location.X, gpbMainInfo.Height + nTop.Y + 10)
            Me.Height = gpbMainInfo.Height + nTop.Y + 80

            ' A new controller is proposed the number one above the value returned by
            ' _getMaxControllerNO(0).
            txtf_ControllerNO.Text = (_getMaxControllerNO(0) + 1).ToString

            Dim gv_PortDefName As String
            ' A non-empty system parameter preselects the COM port; an empty result leaves the
            ' combo box unchanged.
            gv_PortDefName = getSystemParam(18, "")
            If gv_PortDefName <> "" Then
                cbof_ComPort.Text = gv_PortDefName
            End If

            ' Stays disabled until chkMoreCardRead is checked, as its handler enforces.
            nudCards.Enabled = False
            Me.AcceptButton = btnNext
        End If

        replaceStr4Control(Me, True)
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Try
            ' Inputs are trimmed first so surrounding spaces neither fail IsNumeric nor reach the
            ' SQL.
            txtf_ControllerNO.Text = Trim(txtf_ControllerNO.Text)
            txtf_ControllerSN.Text = Trim(txtf_ControllerSN.Text)

            If Not IsNumeric(txtf_ControllerNO.Text) Then
                MsgBox(resStr.GetString("strIDWrong"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            Else
                ' Rewrites the number in canonical form, so "007" becomes "7". The check below
                ' accepts 0 through 100000 inclusive.
                txtf_ControllerNO.Text = CLng(txtf_ControllerNO.Text).ToString
                If CDbl(txtf_ControllerNO.Text) > 100000 OrElse CDbl(txtf_ControllerNO.Text) < 0 Then
                    MsgBox(resStr.GetString("strIDWrong") & ", <100000 , >0 ", MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If
            End If

            If Not IsNumeric(txtf_ControllerSN.Text) Then
                MsgBox(resStr.GetString("strSNWrong"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            Else
                ' The serial number must lie between 10000 and 65535 inclusive, so "9999" and
                ' "65536" are both rejected.
                If CLng(txtf_ControllerSN.Text) < 10000 OrElse CLng(txtf_ControllerSN.Text) >= 65536 Then
                    MsgBox(resStr.GetString("strSNWrong"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If
            End If

            Try
                ' For TCP/IP only emptiness is checked; any non-blank text passes.
                If optTCPIP.Checked Then
                    Try
                        If txtIPAddr.Text.Trim() = "" Then
                            MsgBox(resStr.GetString("strIPAddrWrong"), MsgBoxStyle.Exclamation, MSGTITLE)
                            Exit Sub
                        End If

                    Catch exp As Exception
                        MsgBox(resStr.GetString("strIPAddrWrong"), MsgBoxStyle.Exclamation, MSGTITLE)
                        Exit Sub
                    End Try
                End If
            Catch ex As Exception

            End Try


            ' A serial number that isIPDeviceBySN reports as a network device cannot stay on
            ' serial. Checking UDP fires optUDP_CheckedChanged, which updates the connection
            ' controls.
            If isIPDeviceBySN(txtf_ControllerSN.Text) AndAlso optSerial.Checked Then
                optUDP.Checked = True
            End If

            Dim sSQL As String
            Dim myConnection As OleDbConnection
            myConnection = New OleDbConnection(g_cnStrAcc)

            ' In New mode any existing row with this serial number blocks the move to the
            ' configuration page. The connection is opened just for the count and closed again.
            If operateMode = "New" Then
                sSQL = "SELECT count(*) from [t_b_Controller] WHERE  [f_ControllerSN] = " & wgTools.PrepareStr(txtf_ControllerSN.Text, False, "")
                Dim myCommand As New OleDbCommand(sSQL, myConnection)
                If myConnection.State = ConnectionState.Closed Then
                    myConnection.Open()
                End If
                Dim count As Integer = CType(myCommand.ExecuteScalar(), Integer)
                If myConnection.State <> ConnectionState.Closed Then
                    myConnection.Close()
                End If
                If count > 0 Then
                    MsgBox(resStr.GetString("strSNAlreadyUsed"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If
            End If

            ' Edit mode runs the same check but excludes its own ControllerID, so keeping the
            ' current serial number is allowed.
            If operateMode = "Edit" Then
                sSQL = "SELECT count(*) from [t_b_Controller] WHERE  [f_ControllerSN] = " & wgTools.PrepareStr(txtf_ControllerSN.Text, False, "")
                sSQL &= " AND [f_ControllerID]<> " & ControllerID
                Dim myCommand As New OleDbCommand(sSQL, myConnection)
                If myConnection.State = ConnectionState.Closed Then
                    myConnection.Open()
                End If
                Dim count As Integer = CType(myCommand.ExecuteScalar(), Integer)
                If myConnection.State <> ConnectionState.Closed Then
                    myConnection.Close()
                End If
                If count > 0 Then
                    MsgBox(resStr.GetString("strSNAlreadyUsed"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If

                ' Door names containing the old serial followed by "-" get the new one. For
                ' example, "12345-1" becomes "23456-1" when the serial changes from 12345 to
                ' 23456.
                If oldSn <> txtf_ControllerSN.Text Then '控制器序列号已经改变，需要修改门名中的控制器SN
                    For i As Integer = 0 To dtDoor.Rows.Count - 1
                        Dim drv As DataRow = dtDoor.Rows(i)
                        drv("DoorName") = drv("DoorName").ToString.Replace(oldSn & "-", txtf_ControllerSN.Text & "-")
                    Next
                    ' AcceptChanges resets every door row to Unchanged after the renaming.
                    dtDoor.AcceptChanges()
                End If

            End If

            btnOK.Enabled = True
            btnNext.Enabled = False
            btnNext.Visible = False

            Dim oldTop As Point
            oldTop = gpbConfigure.Location
            ' The configuration group moves to the top-left corner, taking the place of the main
            ' group, which is hidden below.
            gpbConfigure.Location = New Point(8, 8)
            Dim nTop As Point
            nTop = gpbConfigure.Location

            ' Door and reader counts are derived from the new serial number so the grids can be
            ' compared with and rebuilt for it.
            doorNo = wgTools.GetDoorNumberBySN(txtf_ControllerSN.Text)
            readerNo = GetReaderNumberBySN(txtf_ControllerSN.Text)
            '修改控制器序列号，每个门对应的读卡器号也不同了
            If Not (operateMode <> "New" AndAlso doorNo = wgTools.GetDoorNumberBySN(oldSn)) Or readerNo <> GetReaderNumberBySN(oldSn) Then
                _fillReaderGrid()
                _tdbReaderStyle()
                _fillDoorGrid()
                _tdbDoorStyle()
            End If


            ' Uses the same 10-pixel and 80-pixel spacing as Load, now measured from the
            ' configuration group.
            btnExit.Location = New System.Drawing.Point(btnExit.Location.X, gpbConfigure.Height + nTop.Y + 10)
            btnOK.Location = New System.Drawing.Point(btnOK.Location.X, gpbConfigure.Height + nTop.Y + 10)
            Me.Height = gpbConfigure.Height + nTop.Y + 80


            GroupBox1.Visible = False
            gpbConfigure.Visible = True

            gpbMainInfo.Visible = False
            ' Enter now triggers OK, since Next is hidden and disabled.
            Me.AcceptButton = btnOK
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Unchecking both disables the card count and resets it to 0, so a stale count is not kept.
    ''' </summary>
    Private Sub chkMoreCardRead_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMoreCardRead.CheckedChanged
        If chkMoreCardRead.Checked Then
            nudCards.Enabled = True
        Else
            nudCards.Enabled = False
            nudCards.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Shared by all three radio buttons. TCP/IP shows and enables the IP and port fields; serial
    ''' enables only the COM port; UDP hides the IP and port fields and disables the COM port.
    ''' </summary>
    Private Sub commModeSelectControlUpdate()
        lblIP.Visible = optTCPIP.Checked
        txtIPAddr.Visible = optTCPIP.Checked
        lblPORT.Visible = optTCPIP.Checked
        nudPort.Visible = optTCPIP.Checked

        cbof_ComPort.Enabled = optSerial.Checked

        txtIPAddr.Enabled = optTCPIP.Checked
        nudPort.Enabled = optTCPIP.Checked
    End Sub
    Private Sub optSerial_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSerial.CheckedChanged
        commModeSelectControlUpdate()
    End Sub
    Private Sub optUDP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUDP.CheckedChanged
        commModeSelectControlUpdate()
    End Sub
    Private Sub optTCPIP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTCPIP.CheckedChanged
        ' An empty IP box is filled from the "controllerDefaultIP" key, or from the built-in
        ' literal when that key is empty.
        If optTCPIP.Checked Then
            If txtIPAddr.Text = "" Then
                txtIPAddr.Text = IIf(wgTools.GetKeyVal("controllerDefaultIP") = "", "192.168.168.1", wgTools.GetKeyVal("controllerDefaultIP"))
            End If
        End If

        commModeSelectControlUpdate()
    End Sub

    ''' <summary>
    ''' Enforces the interlock rules. Checking chkInterLock123 or chkInterLock1234 clears and
    ''' disables the two-door options, and those two cannot both be checked. Clearing one of them
    ''' here raises its own CheckedChanged, which runs this method again until the states settle.
    ''' </summary>
    Private Sub ReenableTwoDoorInterLock()
        If chkInterLock123.Checked Or chkInterLock1234.Checked Then
            chkInterLock12.Checked = False
            chkInterLock12.Enabled = False
            chkInterLock34.Checked = False
            chkInterLock34.Enabled = False
        Else
            chkInterLock12.Enabled = True
            chkInterLock34.Enabled = True
        End If

        If chkInterLock123.Checked Then
            chkInterLock1234.Checked = False
            chkInterLock1234.Enabled = False
        Else
            chkInterLock1234.Enabled = True
        End If

        If chkInterLock1234.Checked Then
            chkInterLock123.Checked = False
            chkInterLock123.Enabled = False
        Else
            chkInterLock123.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' The four per-door boxes also re-run the rule, though it reads only chkInterLock123 and
    ''' chkInterLock1234.
    ''' </summary>
    Private Sub chkMoreDoorInterLock1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMoreDoorInterLock1.CheckedChanged
        ReenableTwoDoorInterLock()
    End Sub
    Private Sub chkMoreDoorInterLock2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMoreDoorInterLock2.CheckedChanged
        ReenableTwoDoorInterLock()
    End Sub
    Private Sub chkMoreDoorInterLock3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMoreDoorInterLock3.CheckedChanged
        ReenableTwoDoorInterLock()
    End Sub
    Private Sub chkMoreDoorInterLock4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMoreDoorInterLock4.CheckedChanged
        ReenableTwoDoorInterLock()
    End Sub
    Private Sub chkInterLock123_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInterLock123.CheckedChanged
        ReenableTwoDoorInterLock()
    End Sub
    Private Sub chkInterLock1234_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInterLock1234.CheckedChanged
        ReenableTwoDoorInterLock()
    End Sub


    Private Sub dfrmController_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The hidden shortcut below works only for an operator whose priority passes
        ' isSuperManager.
        If Not isSuperManager(currentOperatorPriority) Then
            Exit Sub
        End If


        ' Ctrl+Shift+Q reveals GroupBox1 and grows the layout by 128 pixels. Nothing stops
        ' repeated presses from growing it again each time.
        If e.Shift And e.Control And e.KeyCode = Keys.Q Then
            Dim nHeight As Integer
            nHeight = 128
            gpbConfigure.Height = gpbConfigure.Height + nHeight
            btnExit.Location = New System.Drawing.Point(btnExit.Location.X, btnExit.Location.Y + nHeight)
            btnOK.Location = New System.Drawing.Point(btnOK.Location.X, btnOK.Location.Y + nHeight)
            Me.Height = Me.Height + nHeight
            GroupBox1.Visible = True
        End If

    End Sub
End Class
