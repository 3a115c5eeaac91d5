' Shows a door-open request for a group and waits for a card number to confirm it. When the form
' becomes visible with a group name set, it fills the display, plays that group's sound and starts
' a background serial reader; hiding or closing the form stops that reader. Card digits come
' either from top-row digit keystrokes or from 8-byte ASCII frames on the serial port, which are
' marshalled to the UI thread. Both paths fill inputCard and arm Timer1. Its tick looks the number
' up in a view loaded at form load and, on a match, asks the parent watch form to open strDoorId.
Imports BrinoNix.wgTools
Imports BrinoNix.iCCardGlobal
Imports System.Threading
Imports System.Globalization

Partial Public Class dfrmPCCheckAccess
    Inherits System.Windows.Forms.Form

#Region "变量"
    ''' <summary>
    ''' Set back to False every time this dialog hides itself, whichever path hides it.
    ''' </summary>
    Public bDealing As Boolean = False
    ''' <summary>
    ''' Only the all-cancel button sets this, and nothing here resets it to False.
    ''' </summary>
    Public bCancelAll As Boolean = False
    Public strGroupname As String
    Public strConsumername As String
    Public strDoorId As String
    Public strDoorFullName As String
    Public strNow As String
    Public parentFrm As Object
    Private wavfile As String
    Private inputCardDate As DateTime = Now
    ''' <summary>
    ''' Digits collected for the card being entered. It is cleared after every Timer1 tick, so a new
    ''' card can start.
    ''' </summary>
    Private inputCard As String = ""
    Private ds As New DataSet
    Private dv As DataView
    Private SoundInst As New SoundClass
    ''' <summary>
    ''' Shared, so every instance of this form uses the same serial port object.
    ''' </summary>
    Private Shared wgSerialPort As New wgSerialComm
    ''' <summary>
    ''' The reader loop runs only while this is False. It starts True, so nothing is read before
    ''' serial_start clears it.
    ''' </summary>
    Private bStopSerial As Boolean = True
    Private readTimeThread As Thread

#End Region

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        SoundInst.PlaySoundFile(Nothing)
        Me.Hide()
        bDealing = False
    End Sub

    Private Sub btnAllCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAllCancel.Click
        SoundInst.PlaySoundFile(Nothing)
        Me.Hide()
        bDealing = False
        bCancelAll = True
    End Sub

    Private Sub dfrmPCCheckAccess_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Dim cmd As OleDb.OleDbCommand
        Dim cn As OleDb.OleDbConnection = Nothing
        Dim dr As OleDb.OleDbDataReader = Nothing
        Dim strSql As String
        Try
            If Me.Visible Then
                If strGroupname <> "" Then
                    txtInfo.Text = strDoorFullName + vbCrLf + strGroupname + vbCrLf + strConsumername + vbCrLf + " 权限合法, 请求开门! " + vbCrLf + strNow
                    txtA0.Text = strGroupname
                    ' strNow must parse as a date; if CDate throws, the Catch below logs the error
                    ' and the sound is not played.
                    txtB0.Text = Format(CDate(strNow), "HH:mm:ss")
                    txtC0.Text = strDoorFullName
                    txtConsumers.Text = strConsumername
                    cn = New OleDb.OleDbConnection(g_cnStrAcc)
                    strSql = " SELECT a.f_GroupID,a.f_GroupName,b.f_GroupType,b.f_CheckAccessActive,b.f_MoreCards, b.f_SoundFileName" & _
                                " from t_b_Group a ,t_b_group4PCCheckAccess b where a.f_GroupID = b.f_GroupID and a.f_GroupName = ?"
                    cmd = New OleDb.OleDbCommand(strSql, cn)
                    ' OleDb binds parameters by position, so this value fills the single ?
                    ' placeholder.
                    cmd.Parameters.AddWithValue("f_GroupName", strGroupname)
                    cn.Open()
                    dr = cmd.ExecuteReader
                    wavfile = ""
                    If dr.Read Then
                        wavfile = SetObjToStr(dr("f_SoundFileName"))
                    End If
                    dr.Close()
                    cn.Close()
                    ' Used when the group has no row in t_b_group4PCCheckAccess or its sound file
                    ' name is empty.
                    If wavfile = "" Then
                        wavfile = "DoorBell.wav"
                    End If
                    SoundInst.PlaySoundFile(gPath4Sound + wavfile)
                    ' Cleared so that a later show without a new group name neither rebuilds the
                    ' text nor replays the sound.
                    strGroupname = ""
                End If
                ' The serial reader is started on every show, even when no group name was set.
                Call serial_start()
            Else
                StopReadTimeThread()
            End If
        Catch Exp As Exception
            wgDebugWrite(Exp.ToString, EventLogEntryType.Error)
        Finally
            If Not dr Is Nothing Then dr.Close()
            If Not cn Is Nothing Then cn.Close()
        End Try
    End Sub

    Public Sub dfrmPCCheckAccess_OutActive(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        dfrmPCCheckAccess_KeyDown(sender, e)
    End Sub
    Private Sub dfrmPCCheckAccess_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim con As Object
        For Each con In Me.Controls
            Try
                ' Late-bound. Controls without an imemode property throw, and the empty Catch
                ' skips them.
                con.imemode = ImeMode.Off
            Catch exp As Exception
            End Try
        Next
        If Not e.Control And Not e.Alt And Not e.Shift Then
            ' Only the top-row keys D0 to D9 count. Each digit is KeyValue minus Keys.D0, so D7
            ' adds "7" and numpad keys are ignored.
            If (e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9) Then
                ' The first digit arms a 500 ms window. Every digit typed before the tick is
                ' joined into one card number.
                If inputCard.Length = 0 Then
                    inputCardDate = Now
                    Timer1.Interval = 500
                    Timer1.Enabled = True
                End If
                inputCard += (e.KeyValue - Keys.D0).ToString
            End If
        End If
    End Sub

    Private Sub dfrmPCCheckAccess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.ImeMode = ImeMode.Disable
            Me.txtInfo.ImeMode = ImeMode.Disable
            Me.btnCancel.ImeMode = ImeMode.Disable
            For Each con As Object In Me.Controls
                Try
                    con.imemode = ImeMode.Off
                Catch exp As Exception

                End Try
            Next

            ' 打开数据集
            Dim cn As New OleDb.OleDbConnection(g_cnStrAcc)
            Dim comm As New OleDb.OleDbCommand
            Dim strSql As String
            Try
                cn.Open()
                ' Loaded once per form load, so cards added later are not seen until the form is
                ' created again. Only groups of type 1 are included.
                strSql = " SELECT a.f_ConsumerName, a.f_ConsumerID, a.f_CardNO" & _
                                " from v_b_ConsumerIDCard a ,t_b_group4PCCheckAccess b where a.f_GroupID = b.f_GroupID" + _
                                    " and b.f_GroupType=1 "

                comm = New OleDb.OleDbCommand(strSql, cn)
                Dim dad As New OleDb.OleDbDataAdapter(comm)
                dad.Fill(ds, "groups")
                ' Timer1_Tick filters this view to match card numbers.
                dv = New DataView(ds.Tables("groups"))
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            Finally
                cn.Close()
            End Try
        Catch Exp As Exception
            wgDebugWrite(Exp.ToString, EventLogEntryType.Error)
        End Try
        Timer2.Interval = 2000
        Timer2.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Try
            ' Input shorter than 8 digits is dropped without a beep and without a lookup.
            If inputCard.Length >= 8 Then
                Beep()
                ' Matching goes through the numeric value, so "00123456" and "123456" both filter
                ' on 123456.
                dv.RowFilter = " f_CardNO = " & PrepareStr(CLng(inputCard), False, "")
                If (dv.Count > 0) Then
                    If Not parentFrm Is Nothing Then
                        Try
                            ' Errors from the parent's open request are swallowed, and the dialog
                            ' still hides.
                            CType(parentFrm, frmWatch4SingleClient).pcCheckAccess_OpenDoor_Invoke(CLng(strDoorId), "(" & dv(0)("f_ConsumerName") & "--" & CLng(inputCard) & ")")
                        Catch Exp As Exception
                        End Try
                    End If
                    strGroupname = ""
                    SoundInst.PlaySoundFile(Nothing)
                    Me.Hide()
                    bDealing = False
                Else
                    Beep()
                End If
            End If
        Catch Exp As Exception
        End Try
        inputCard = ""
    End Sub
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Fires once after 2000 ms and then stays disabled.
        Timer2.Enabled = False
    End Sub

    Private Sub StopReadTimeThread()
        Try
            If Not readTimeThread Is Nothing Then
                bStopSerial = True
                ' The short pause lets the reader loop see the stop flag before the port is closed
                ' under it.
                Thread.Sleep(10)
                If Not wgSerialPort Is Nothing Then
                    wgSerialPort.ClosePort()
                End If
                ' Interrupt wakes the thread if it is blocked in a sleep or wait. Clearing the
                ' reference makes the next call a no-op.
                readTimeThread.Interrupt()
                readTimeThread = Nothing
            End If
        Catch Exp As Exception
        End Try
    End Sub


    Private Sub serial_start()
        Try
            If GetKeyVal("pccheck_com232") = "" Then
                Return
            End If
            ' StopReadTimeThread does nothing when no thread exists, so the flag is also set here
            ' directly.
            bStopSerial = True
            StopReadTimeThread()

            readTimeThread = New Thread(AddressOf serial_deal)
            readTimeThread.IsBackground = True
            ' The reader thread takes the configured UI culture, so anything it formats or looks
            ' up follows that setting.
            readTimeThread.CurrentUICulture = New CultureInfo(g_CultureInfoStr, False)
            bStopSerial = False
            readTimeThread.Start()
        Catch Exp As Exception
        End Try
    End Sub

    Private Function comm_open(ByVal commMode As String) As Long
        ' -53 is returned if an exception happens before OpenPort. serial_deal reads only 0 as a
        ' successful open.
        comm_open = -53
        Try
            If wgSerialPort Is Nothing Then
                wgSerialPort = New wgSerialComm()
            End If
            If IsDBNull(commMode) Then
                wgSerialPort.ClosePort()
                wgSerialPort.CommPort = 1
                wgSerialPort.ClosePort()
                comm_open = wgSerialPort.OpenPort
            ElseIf commMode = "" Then
                wgSerialPort.ClosePort()
                wgSerialPort.CommPort = 1
                wgSerialPort.ClosePort()
                comm_open = wgSerialPort.OpenPort
            Else
                wgSerialPort.ClosePort()
                ' "com3" becomes "3" and opens port 3. A value that is not numeric after COM is
                ' removed falls back to port 1.
                If IsNumeric(UCase(commMode).Replace("COM", "")) Then
                    wgSerialPort.CommPort = CByte(UCase(commMode).Replace("COM", ""))
                Else
                    wgSerialPort.CommPort = 1
                End If
                wgSerialPort.ClosePort()
                comm_open = wgSerialPort.OpenPort
            End If
        Catch Exp As Exception
        End Try
    End Function

    Private Sub serial_deal()
        Try
            Dim nStart, nComm As Integer
            ' Nine bytes are allocated, but only indexes 0 to 7 hold frame bytes.
            Dim byteCmd(8) As Byte
            Dim lastTime As Long
            Dim ibLen As Long
            Dim strBuf As String
            ' The stop flag is cleared by serial_start before this thread starts.
            If GetKeyVal("pccheck_com232") = "" Then
                Return
            End If
            If wgSerialPort Is Nothing Then
                ibLen = -53
            Else
                ibLen = comm_open(GetKeyVal("pccheck_com232"))
            End If
            If (ibLen = 0) Then
                While Not bStopSerial
                    ibLen = wgSerialPort.wgRs232.Read(1)
                    If ibLen = 1 Then
                        lastTime = Now.Ticks
                        byteCmd(nStart) = wgSerialPort.wgRs232.InputStream(0)
                        nStart += 1
                        If nStart >= 8 Then
                            strBuf = ""
                            For nComm = 0 To 7
                                ' One non-digit byte drops the whole 8-byte frame. For example,
                                ' "1234A678" resets the frame and nothing is sent.
                                If byteCmd(nComm) > Asc("9") OrElse byteCmd(nComm) < Asc("0") Then
                                    nStart = 0
                                    strBuf = ""
                                    Exit For
                                Else
                                    strBuf &= (byteCmd(nComm) - Asc("0")).ToString
                                End If
                            Next
                            If strBuf.Length = 8 Then
                                nStart = 0
                                ' The form's controls and Timer1 belong to the UI thread, so the
                                ' card number is handed over asynchronously.
                                Me.BeginInvoke(New Action(Of String)(AddressOf AcceptSerialCard), strBuf)
                            End If
                        End If
                    Else
                        ' make read non blocking, give up time-slice if no data read
                        Application.DoEvents()
                    End If
                    If nStart > 0 Then
                        ' Ticks are 100 ns, so dividing by 10000 gives milliseconds. A partial frame
                        ' is dropped once no byte has come for 500 ms; at 9600 baud a byte takes about 1 ms.
                        If (Now.Ticks - lastTime) / 10000 > 500 Then
                            nStart = 0
                            lastTime = Now.Ticks
                        End If
                    End If
                End While
            End If
        Catch Exp As Exception
        End Try
    End Sub
    Private Sub AcceptSerialCard(ByVal cardNo As String)
        ' A serial card is ignored while keyboard digits are still being collected. The first
        ' source to arrive wins the 500 ms window.
        If inputCard.Length = 0 Then
            inputCardDate = Now
            Timer1.Interval = 500
            Timer1.Enabled = True
            inputCard = cardNo
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Closes the shared port first and then stops the reader thread, which closes the port again.
    ''' </summary>
    Private Sub dfrmPCCheckAccess_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            If Not wgSerialPort Is Nothing Then
                wgSerialPort.ClosePort()
            End If
            StopReadTimeThread()
        Catch Exp As Exception
        End Try
    End Sub
End Class
