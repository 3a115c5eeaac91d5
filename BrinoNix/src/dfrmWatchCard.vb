' Polls one access controller for new card-swipe records on a background thread, lists each new
' card number once, and can then register the listed cards, or a typed range of numbers, as new
' consumers with card rows in the database. Load copies the timing settings into wgCommOp and
' clicks Watch, which starts watchThreadProc. Each cycle goes through _Watch, _Watch4SingleClient,
' wgCommServerSend and sendCommand4Mj4SingleClient, which opens, queries and closes the link. The
' parsed card number is left in newInfo and marshalled to the UI thread by _UpdateRunInfo. Digits
' typed in read mode are collected into the same list through Timer1. Auto-register first stops
' watching, then writes rows, then closes the form.
Option Strict Off
Option Explicit On

Imports System
Imports System.Threading

Imports WgiCComm
Imports System.Data.OleDb

Public Class dfrmWatchCard
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Controller serial number. _Watch skips the exchange when it is empty, and
    ''' _Watch4SingleClient converts it with CLng, so a non-numeric value throws outside that
    ''' method's Try and ends the watch thread.
    ''' </summary>
    Public gcurIDDeviceSN As String
    ''' <summary>
    ''' Shown in the status bar. wgCommServerSend rewrites it on every send as "COM" plus the port
    ''' text, and the next cycle reads the rewritten value.
    ''' </summary>
    Public gcurComPort As String
    ''' <summary>
    ''' Passed as the IP address to comm_open and comm_get, and added to the open-failure message
    ''' for ports whose text contains SMALL or IP.
    ''' </summary>
    Public gcurIPAddr As String = ""
    Public gcurPort As String

    ''' <summary>
    ''' Kept parallel to cbof_Group.Items: the constructor adds to both in step, so combo index i
    ''' maps to arrGroupID(i), and index 0 is the blank entry.
    ''' </summary>
    Dim arrGroupID As New ArrayList
    Dim readTimeThread As Thread
    ''' <summary>
    ''' True while no watch thread is running. btnWatch_Click starts a thread only when this is
    ''' true, and watchThreadProc sets it back in its Finally.
    ''' </summary>
    Dim bCommOperateComplete As Boolean = True

    Dim wgCommOp As New wgCommOperate
    Dim newInfo As String
    ''' <summary>
    ''' Set to -1003 before each exchange and to 0 after the send returns. It is only read when
    ''' building the first newInfo text at thread start.
    ''' </summary>
    Dim runerror As Long

    Dim da As OleDbDataAdapter
    Dim ds As DataSet
    Dim CM As CurrencyManager
    Dim bLoaded As Boolean = False
    Dim bWatching As Boolean = False
    Private bStop As Boolean = True
    ''' <summary>
    ''' Index of the record requested from the controller. Zero means not yet synchronised; the
    ''' first valid reply sets it to the reported record number plus one, and each later record adds
    ''' one.
    ''' </summary>
    Private newCardRecordIndex As Long = 0
    Private DefaultComPort As String = "-1"
    Private bDataServer As Boolean = False

    ''' <summary>
    ''' Exit flag of the watch loop. cmdStop_Click sets it, and watchThreadProc resets it to False
    ''' at start, so a stop raised before the thread begins is lost.
    ''' </summary>
    Dim bWatchStop As Boolean = False
    Private Const ITEMSEPARATOR As String = ";"
    ''' <summary>
    ''' Timeout in ms used for both comm_open and comm_get in sendCommand4Mj4SingleClient.
    ''' </summary>
    Private commTimeOut As Integer = 1000
    Private triesMax As Integer = 3
    ''' <summary>
    ''' These retry and interval values are copied into wgCommOp in Load, before the first watch
    ''' starts.
    ''' </summary>
    Private tryInterval As Integer = 300
    Private watchTimeout As Integer = 300
    Private watchTries As Integer = 2
    Private watchTryInterval As Integer = 100

    ''' <summary>
    ''' Written by the worker after every exchange. While true, the loop rotates the status glyph.
    ''' </summary>
    Private connected As Boolean = False

    ''' <summary>
    ''' Progress window shown by _manualInput. recnum is its progress-bar maximum.
    ''' </summary>
    Private dfrmProc As dfrmProcess
    Private recnum As Integer

#Region " Windows 窗体设计器生成的代码 "

    ''' <summary>
    ''' True only while btnAutoNewUser_Click runs the registration. Both registration loops exit as
    ''' soon as cmdStop_Click or btnClose_Click clears it.
    ''' </summary>
    Private bAutoNewStart As Boolean = False

    Private strDirectCommand As String

    Private resStr As System.Resources.ResourceManager
    ''' <summary>
    ''' One find window is reused across key presses. KeyDown recreates it only if the field is
    ''' Nothing.
    ''' </summary>
    Private dfrmFind1 As New dfrmFind
    Private WithEvents dv As System.Data.DataView
    ''' <summary>
    ''' Loads the resource strings, then fills the group combo with a leading blank entry followed
    ''' by each group row, ordered by name.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Strings come from the resource "BrinoNix.dfrmWatchCardStr".
        resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
        Try
            Dim cn As OleDbConnection
            Dim cmd As OleDbCommand
            Dim dad As OleDbDataAdapter
            Dim data As System.Data.OleDb.OleDbDataReader
            Dim groupName As String
            Dim pk As String
            ' Column 0 of each t_b_Group row is stored as the key and column 1 as the shown name,
            ' so the query relies on that column order.
            cn = New OleDbConnection(g_cnStrAcc)
            cmd = New OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cn)
            dad = New OleDbDataAdapter(cmd)
            Try
                cn.Open()
                data = cmd.ExecuteReader()
                ' Adding the blank entry first makes combo index 0 mean no particular group, with
                ' an empty key at arrGroupID(0).
                cbof_Group.Items.Add("")
                arrGroupID.Add("")
                Do While data.Read
                    groupName = SetObjToStr(data.Item(1))
                    pk = SetObjToStr(data.Item(0))
                    cbof_Group.Items.Add(groupName)
                    arrGroupID.Add(pk)
                Loop
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                ' The connection is closed even when reading fails part way, leaving whichever
                ' groups were read before the error in the combo.
                cn.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        If getGroups(Me.cbof_Group, arrGroupID) Then
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Raises the communication stop flags on wgCommOp and the global before closing. bWatchStop is
    ''' not set here; the watch thread is a background thread, so it does not keep the process
    ''' alive.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        wgCommOp.bStopComm = True
        gbStopComm = True
        bAutoNewStart = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Configures the status bar, list columns and wgCommOp, then starts watching at once. bLoaded
    ''' is set only afterwards, so optReadCard_CheckedChanged ignores changes made during load.
    ''' </summary>
    Private Sub dfrmWatchCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        Dim i As Integer
        ' Every panel sizes to its text except the connection panel, which is fixed at 24 pixels
        ' so the rotating glyph does not make the bar jump.
        For i = 0 To Me.stbRunInfo.Panels.Count - 1
            Me.stbRunInfo.Panels.Item(i).AutoSize = StatusBarPanelAutoSize.Contents
        Next
        sbpConnectStatus.AutoSize = StatusBarPanelAutoSize.None
        sbpConnectStatus.Width = 24
        sbpIDDeviceSN.Text = "SNo: " & gcurIDDeviceSN
        sbpComPort.Text = gcurComPort
        sbpConnectStatus.Text = "--"

        Me.lstCardRecords.View = View.Details
        Me.lstCardRecords.Columns.Clear()

        ' Two columns: a sequence number and the card ID. _UpdateRunInfo and Timer1_Tick detect
        ' duplicates by reading SubItems(1).
        Me.lstCardRecords.Columns.Add(Me.resStr.GetString("strSN"), 50, HorizontalAlignment.Right)
        Me.lstCardRecords.Columns.Add(Me.resStr.GetString("strCardID"), 75, HorizontalAlignment.Right)

        ' These must be set before the PerformClick below, because the first exchange of the watch
        ' thread already uses them.
        wgCommOp.bTCPIP = gbTCPIP
        wgCommOp.tryInterval = tryInterval
        wgCommOp.watchTimeout = watchTimeout
        wgCommOp.watchTries = watchTries
        wgCommOp.triesMax = triesMax
        wgCommOp.watchTryInterval = watchTryInterval
        btnWatch.PerformClick()
        bLoaded = True
        replaceStr4Control(Me, True)
    End Sub


    ''' <summary>
    ''' While watching, it locks Clear, Close and auto-register. Otherwise it unlocks them but keeps
    ''' auto-register disabled while the list is empty.
    ''' </summary>
    Private Sub EnableButton()
        If bWatching Then
            btnClear.Enabled = False
            btnClose.Enabled = False
            btnAutoNewUser.Enabled = False
            btnWatch.Text = Me.resStr.GetString("StopWatch")
            btnWatch.FlatStyle = FlatStyle.Flat
        Else
            btnClear.Enabled = True
            btnClose.Enabled = True
            btnAutoNewUser.Enabled = True
            sbpConnectStatus.Text = "---"
            btnWatch.Text = Me.resStr.GetString("StartWatch")
            btnWatch.FlatStyle = FlatStyle.Standard
            If lstCardRecords.Items.Count <= 0 Then
                btnAutoNewUser.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Interrupt only takes effect when the thread blocks in a wait, sleep or join; watchThreadProc
    ''' then catches ThreadInterruptedException and returns. The reference is dropped without Join,
    ''' so the old thread can still be finishing when a new one starts.
    ''' </summary>
    Private Sub StopReadTimeThread()
        If Not readTimeThread Is Nothing Then
            readTimeThread.Interrupt()
            readTimeThread = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Lets the worker post the status glyph asynchronously with BeginInvoke, so it does not wait
    ''' on the UI thread.
    ''' </summary>
    Private Delegate Sub SetConnectStatusInvoker(ByVal text As String)
    Private Sub _SetConnectStatus(ByVal text As String)
        Me.sbpConnectStatus.Text = text
    End Sub
    ''' <summary>
    ''' Runs on the UI thread through Invoke and reads newInfo as it is when it runs.
    ''' </summary>
    Private Sub _UpdateRunInfo()
        ' Filters the worker's result before listing it: empty text, non-numeric text and numbers
        ' below 100 are ignored, as are duplicates. When _Watch skips because no serial is set,
        ' newInfo keeps the start-up text of date and error code, which is non-numeric and so
        ' ignored.
        Dim parameter_Value As String
        parameter_Value = newInfo
        '对空或非数字直接返回
        If parameter_Value = "" Then
            Return
        End If
        If Not IsNumeric(parameter_Value) Then
            Return
        End If
        ' Example: "42" is numeric but below 100, so it is dropped; "12345678" passes on to the
        ' duplicate check.
        If CDbl(parameter_Value) < 100 Then Exit Sub
        Dim i As Integer
        For i = 0 To lstCardRecords.Items.Count - 1
            ' The comparison is on exact text. The worker supplies CStr of the card number without
            ' padding, so repeated swipes of one card produce the same string.
            If lstCardRecords.Items.Item(i).SubItems.Item(1).Text = parameter_Value Then
                Exit Sub
            End If
        Next
        Dim lvItem(1) As String
        ' The sequence is the current count plus one, so after btnClear empties the list numbering
        ' restarts at 1.
        lvItem(0) = lstCardRecords.Items.Count + 1
        lvItem(1) = newInfo
        Dim ListViewItem As New ListViewItem(lvItem)
        lstCardRecords.Items.Add(ListViewItem)
    End Sub
    ''' <summary>
    ''' Reads the poll cycle from the system-parameter row selected by f_NO and returns 300 if the
    ''' row is missing or any step fails.
    ''' </summary>
    Private Function _getWatchCycle() As Integer
        Dim cmd As OleDbCommand
        Dim strSql As String
        Dim data As System.Data.OleDb.OleDbDataReader
        Dim cn As OleDbConnection
        Dim watchCycle As Integer = 300
        cn = New OleDbConnection(g_cnStrAcc)
        Try
            strSql = " SELECT * FROM t_a_SystemParam " & _
                    " WHERE [f_NO]=16 "
            cmd = New OleDbCommand(strSql, cn)
            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If

            data = cmd.ExecuteReader(CommandBehavior.SingleRow)

            If data.Read Then
                ' Under Option Strict Off f_Value is converted implicitly. A value that cannot
                ' convert throws, is logged, and leaves the default of 300.
                watchCycle = data.Item("f_Value")
            End If
            data.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
        End Try
        Return watchCycle
    End Function

    ''' <summary>
    ''' Polls the controller until bWatchStop is set: each pass does one exchange, hands the result
    ''' to the UI thread, updates the status glyph, then waits out the rest of the cycle.
    ''' </summary>
    Private Sub watchThreadProc()
        Try
            Dim updateShow2ControlInvokerDelegate As MethodInvoker
            Dim watchCnt As Integer
            Dim c As Integer
            Dim endTime As Long
            Dim cycleTick, thisTime As Long
            Dim watchCycle As Long
            Try
                updateShow2ControlInvokerDelegate = New MethodInvoker(AddressOf _UpdateRunInfo)
                watchCnt = 0
                c = 0
                ' Start-up text of current time and error code. It is non-numeric, so
                ' _UpdateRunInfo never lists it.
                Me.newInfo = Date.Now & "-" & runerror
                bWatchStop = False
                watchCycle = _getWatchCycle()
                cycleTick = msToTicks(watchCycle)
                Do While Not bWatchStop
                    watchCnt += 1
                    ' Keeps the counter bounded; the reset to 0 only restarts the glyph rotation
                    ' at "-".
                    If watchCnt > 10000000 Then watchCnt = 0
                    thisTime = System.DateTime.Now.Ticks
                    ' The deadline is taken before the exchange, so exchange time counts toward
                    ' the cycle, and a slow exchange makes the next one start sooner.
                    endTime = thisTime + cycleTick
                    Me._Watch()
                    ' Invoke is synchronous: the worker waits until _UpdateRunInfo has read
                    ' newInfo, so the next _Watch cannot overwrite it first.
                    Me.Invoke(updateShow2ControlInvokerDelegate)
                    System.Windows.Forms.Application.DoEvents()
                    If connected Then
                        ' Rotates the connection glyph: watchCnt 1 gives "\", 2 gives "|", 3 gives
                        ' "/", and 4 gives "-".
                        Select Case watchCnt Mod 4
                            Case 0
                                Me.BeginInvoke(New SetConnectStatusInvoker(AddressOf _SetConnectStatus), " - ")
                            Case 1
                                Me.BeginInvoke(New SetConnectStatusInvoker(AddressOf _SetConnectStatus), " \ ")
                            Case 2
                                Me.BeginInvoke(New SetConnectStatusInvoker(AddressOf _SetConnectStatus), " | ")
                            Case 3
                                Me.BeginInvoke(New SetConnectStatusInvoker(AddressOf _SetConnectStatus), " / ")
                            Case Else
                                Me.BeginInvoke(New SetConnectStatusInvoker(AddressOf _SetConnectStatus), " - ")
                        End Select
                    End If

                    ' Waits until the deadline and pumps messages meanwhile. It leaves as soon as
                    ' the deadline passes, or when more than 3000 ms remain. Example: a cycle of
                    ' 300 ms waits out what the exchange left, while a cycle of 5000 ms exits at
                    ' the first check and polls back to back.
                    Do While System.DateTime.Now.Ticks <> endTime
                        If endTime > System.DateTime.Now.Ticks Then
                            If Math.Abs(endTime - System.DateTime.Now.Ticks) < msToTicks(3000) Then
                                System.Windows.Forms.Application.DoEvents()
                            Else
                                Exit Do
                            End If

                        Else
                            Exit Do
                        End If

                    Loop
                Loop
                gRunInfo = resStr.GetString("strStopWatch")
                bCommOperateComplete = True
            Catch ex As Threading.ThreadInterruptedException
                Return
            Catch ex As Exception
                Return
            End Try
        Finally
            bCommOperateComplete = True
        End Try
    End Sub
    '将WATCH写入CONTROLLER
    Private Sub _Watch()
        ' Without a serial number there is nothing to address, so the exchange is skipped and
        ' newInfo keeps its previous value.
        If gcurIDDeviceSN = "" Then Exit Sub
        _Watch4SingleClient()
    End Sub

    ''' <summary>
    ''' Sets the out values to "-1" and "-13" first, so a caller whose send throws part way still
    ''' sees a non-zero status. It also appends progress marks to gRunInfo3.
    ''' </summary>
    Private Function wgCommServerSend(ByVal parSn As String, ByVal parCommandString As String, ByVal parComPort As String, Optional ByRef dataString As String = "", Optional ByRef receiveStatus As String = "") As String
        Dim retDataString As String
        Dim sn As String = parSn
        Dim commandString As String = parCommandString
        Dim comport As String = parComPort
        receiveStatus = "-1"
        dataString = "-13"
        ' Clears the global stop request before each send, so an earlier stop does not block later
        ' polls.
        GlobalVar.gbStopComm = False
        Try
            ' Each stage appends one mark, and a string already longer than six characters
            ' restarts at a single mark. Example: ".#*.#*" has six characters, so the next "."
            ' makes seven, and the "#" that follows resets it to "#".
            If gRunInfo3.Length > 6 Then
                gRunInfo3 = "."
            Else
                gRunInfo3 &= "."
            End If
            If gRunInfo3.Length > 6 Then
                gRunInfo3 = "#"
            Else
                gRunInfo3 &= "#"
            End If
            ' Normalises the port text. "com3" and "3" both become "COM3", since the upper-cased
            ' text has "COM" removed before the prefix is added.
            gcurComPort = "COM" & UCase(comport).Replace("COM", "")
            sendCommand4Mj4SingleClient(sn, commandString, comport, retDataString, receiveStatus, gcurIPAddr, gcurPort)
            dataString = retDataString
            If gRunInfo3.Length > 6 Then
                gRunInfo3 = "*"
            Else
                gRunInfo3 &= "*"
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Opens the link, sends the frame and reads the reply, then always closes the link in Finally.
    ''' On success receiveStatus holds the comm_get result; otherwise it holds the open status.
    ''' </summary>
    Private Sub sendCommand4Mj4SingleClient(ByVal sn As String, ByVal commandString As String, ByVal comport As String, Optional ByRef dataString As String = "", Optional ByRef receiveStatus As String = "", Optional ByVal ipaddr As String = "", Optional ByVal port As String = "")
        '用于通信的部分
        Dim data(33) As Byte
        Dim outStr As String = ""
        Dim commOpenStatus As Long
        Dim timeout As Long = 1000
        Dim saveFlag As Integer = 0
        Dim connID As Integer = 0

        timeout = Me.commTimeOut
        ' After the form's Closed handler clears wgCommOp, calls return here without changing
        ' receiveStatus, so the caller keeps its "-1".
        If wgCommOp Is Nothing Then
            commOpenStatus = -53
            Exit Sub
        End If
        Try
            commOpenStatus = wgCommOp.comm_open(comport, ipaddr, port, CInt(timeout), connID)
            If commOpenStatus = 0 Then
                commOpenStatus = wgCommOp.comm_get(comport, ipaddr, commandString, CInt(timeout), connID, dataString, getValidIPPort(port))
                receiveStatus = CStr(commOpenStatus)
            Else
                ' Ports whose text contains SMALL or IP also show the address in the log and
                ' status message; other ports show only the port name.
                If UCase(comport).IndexOf("SMALL") >= 0 OrElse UCase(comport).IndexOf("IP") >= 0 Then
                    wgDebugWrite(comport & "." & ipaddr & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(commOpenStatus) & "]", EventLogEntryType.Error)
                    gRunInfo = comport & "." & ipaddr & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(commOpenStatus) & "]"
                Else
                    wgDebugWrite(SetObjToStr(comport) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(commOpenStatus) & "]", EventLogEntryType.Error)
                    gRunInfo = SetObjToStr(comport) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(commOpenStatus) & "]"
                End If
            End If
            ' On the success path commOpenStatus already holds the comm_get result, so this
            ' repeats the value set inside the If.
            receiveStatus = CStr(commOpenStatus)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Try
                ' Close is attempted even after a failed open or read, and any error it raises is
                ' ignored so the exchange result stands.
                wgCommOp.comm_close()
            Catch ex As Exception

            End Try

        End Try
    End Sub

    ''' <summary>
    ''' Builds one request frame for the next record index, sends it, and parses the reply into
    ''' newInfo and the record index. newInfo ends up empty unless a valid new record arrives.
    ''' </summary>
    Private Sub _Watch4SingleClient()
        Dim enforceTCPIP As Boolean = False
        Dim dataString As String
        Dim watchCmd As String
        Dim serverTime As String
        Dim commTimeOut As Long = 1000
        Dim newRegisterCardNum As Integer
        Dim i As Integer

        '定义变量，置初值
        Dim tmpIDDeviceSN As String
        Dim strHexSn As String
        Dim workComPort As String
        Dim retStatus As String
        Dim tmpStr As String
        Dim readRecord As String
        Dim newRecNo As Integer
        Dim newCardID As Long
        Dim newdoorno, newOpenAccessDirect As Integer
        Dim newDateTime As DateTime

        enforceTCPIP = False
        readRecord = ""

        runerror = -1003
        tmpIDDeviceSN = Me.gcurIDDeviceSN
        ' CLng runs before the Try, so a non-numeric serial throws into watchThreadProc and stops
        ' watching.
        strHexSn = Hex(CLng(Me.gcurIDDeviceSN))
        workComPort = Me.gcurComPort
        watchCmd = ""
        ' The first four hex digits of the serial are sent as two pairs, later pair first.
        ' Example: serial 4660 is Hex "1234", which becomes "3412".
        watchCmd = watchCmd & Mid(strHexSn, 3, 2) & Mid(strHexSn, 1, 2)
        watchCmd = watchCmd & "8110"
        watchCmd = watchCmd & lngToStr8(Me.newCardRecordIndex)
        ' The frame body is zero-padded to 60 characters before the checksum is added, then
        ' wrapped in the start and end markers.
        watchCmd = watchCmd.PadRight(60, "0"c)
        watchCmd = watchCmd & _checkSum(watchCmd)
        watchCmd = "7E" & watchCmd & "0D"
        ' Cleared before sending, so a failed exchange or an empty record lists nothing.
        newInfo = ""
        gRunInfo = resStr.GetString("strNowWatching") & "[" & tmpIDDeviceSN & "]"
        '进行通信
        Try
            wgCommServerSend(tmpIDDeviceSN, watchCmd, workComPort, dataString, retStatus)

            runerror = 0
            ' Only status "0" counts as a reply; any other value marks the link as down and leaves
            ' the record index unchanged.
            If retStatus = "0" Then
                connected = True
                readRecord = 1
                runerror = 0
                ' Reads the controller clock from reply characters 11 onward as two-digit pairs:
                ' year, month, day, weekday, then hour, minute and second, with "20" put before
                ' the year.
                i = 11
                tmpStr = ""
                tmpStr = tmpStr & "20"
                tmpStr = tmpStr & Mid(dataString, i, 2) & "-"
                tmpStr = tmpStr & Mid(dataString, i + 2, 2) & "-"
                tmpStr = tmpStr & Mid(dataString, i + 4, 2) & " "
                tmpStr = tmpStr & Mid(dataString, i + 8, 2) & ":"
                tmpStr = tmpStr & Mid(dataString, i + 10, 2) & ":"
                tmpStr = tmpStr & Mid(dataString, i + 12, 2)
                serverTime = tmpStr & "[" & weekdayToChsName(Mid(dataString, i + 6, 2)) & "]"
                tmpStr = tmpStr & "  " & resStr.GetString("strWeekDay") & weekdayToChsName(Mid(dataString, i + 6, 2))

                i = 25
                ' Six characters from position 25 give the controller's current record number,
                ' which is used below to skip old records on the first poll.
                newRecNo = CInt(strToLng(Mid(dataString, 25, 6)))

                newRegisterCardNum = CInt(strToLng(Mid(dataString, 31, 4)))

                ' A record area of all zeros or all F's means no record at this index, so nothing
                ' is listed and the index does not advance.
                If Not (UCase(Mid(dataString, 35, 16)) = "0000000000000000" Or UCase(Mid(dataString, 35, 16)) = "FFFFFFFFFFFFFFFF") Then
                    '刷卡记录有效
                    i = 35
                    ' Bit 4 of the flag pair at character 61 selects the card layout. When it is
                    ' set, four bytes are stored low byte first, so "78563412" reads as &H12345678
                    ' = 305419896.
                    If CLng("&H" & Mid(dataString, 61, 2)) And 4 Then
                        newCardID = CLng("&H" & Mid(dataString, i + 6, 2) & Mid(dataString, i + 4, 2) & Mid(dataString, i + 2, 2) & Mid(dataString, i, 2))
                        newOpenAccessDirect = CInt(CLng("&H" & Mid(dataString, i + 16, 2)))
                        newdoorno = _getCardRecordReaderNo(tmpIDDeviceSN, newCardID, newOpenAccessDirect)
                        ' The raw direction byte is passed to _getCardRecordReaderNo first; only
                        ' then is it folded to 0 for values of 128 or more and to 1 otherwise.
                        newOpenAccessDirect = IIf(newOpenAccessDirect >= 128, 0, 1)
                        newDateTime = wgDateToMsDate(strToByt(Mid(dataString, i + 10, 2)), strToByt(Mid(dataString, i + 8, 2)), strToByt(Mid(dataString, i + 14, 2)), strToByt(Mid(dataString, i + 12, 2)))
                        If CLng("&H" & Mid(dataString, i + 26, 2)) And 1 Then
                            newInfo = newCardID.ToString.PadLeft(10, "0"c) & "--" & CStr(newdoorno) & "R--" & CStr(newOpenAccessDirect) & "--" & CStr(newDateTime)
                        Else
                            newInfo = newCardID.ToString.PadLeft(8, "0"c) & "--" & CStr(newdoorno) & "R--" & CStr(newOpenAccessDirect) & "--" & CStr(newDateTime)
                        End If

                    Else
                        ' Two-byte value, low byte first, plus the third byte times 100000.
                        ' Example: "393005" gives &H3039 = 12345 plus 5 × 100000 = 512345.
                        newCardID = CLng("&H" & Mid(dataString, i + 2, 2) & Mid(dataString, i, 2))
                        newCardID = CLng("&H" & Mid(dataString, i + 4, 2)) * 100000 + newCardID
                        newOpenAccessDirect = CInt("&H" & Mid(dataString, i + 6, 2))
                        newdoorno = _getCardRecordReaderNo(tmpIDDeviceSN, newCardID, newOpenAccessDirect)
                        newOpenAccessDirect = IIf(newOpenAccessDirect >= 128, 0, 1)
                        newDateTime = wgDateToMsDate(strToByt(Mid(dataString, i + 10, 2)), strToByt(Mid(dataString, i + 8, 2)), strToByt(Mid(dataString, i + 14, 2)), strToByt(Mid(dataString, i + 12, 2)))
                        newInfo = newCardID.ToString.PadLeft(8, "0"c) & "--" & CStr(newdoorno) & "--" & CStr(newOpenAccessDirect) & "--" & CStr(newDateTime)

                    End If


                    ' The formatted text built above is replaced here by the bare card number,
                    ' which is what _UpdateRunInfo checks. On the first sync, a record number
                    ' above 1 marks the record as old, so nothing is listed.
                    If Me.newCardRecordIndex = 0 And newRecNo > 1 Then
                        newInfo = ""
                    Else
                        newInfo = CStr(newCardID)
                    End If

                    ' Example: with index 0 and a reported record 57, nothing is shown and the
                    ' index becomes 58; the next valid record is listed and the index becomes 59.
                    If Me.newCardRecordIndex = 0 Then
                        Me.newCardRecordIndex = newRecNo + 1
                    Else
                        Me.newCardRecordIndex = Me.newCardRecordIndex + 1
                    End If

                    If gbWatchingNewRecordBeeper Then
                        Beep()
                    End If
                Else
                    '无效数据
                    newInfo = ""
                End If

            Else
                ' The spinner stops changing and keeps its last glyph; the record index is left as
                ' it was for the next attempt.
                connected = False
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            ' The message box opens on the worker thread and holds the watch loop until it is
            ' dismissed.
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' A click while a thread is still running does nothing. Otherwise it starts a background
    ''' thread whose UI culture comes from g_CultureInfoStr, so resource lookups on that thread use
    ''' that culture.
    ''' </summary>
    Private Sub btnWatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWatch.Click
        If bCommOperateComplete Then
            bCommOperateComplete = False
            StopReadTimeThread()
            readTimeThread = New Thread(AddressOf watchThreadProc)
            readTimeThread.IsBackground = True
            readTimeThread.CurrentUICulture = New Globalization.CultureInfo(g_CultureInfoStr, False)
            readTimeThread.Start()
            gRunInfo = resStr.GetString("strWatching")
        End If

    End Sub

    ''' <summary>
    ''' With the list empty there is nothing to register, so auto-register is disabled until a new
    ''' card is listed.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        lstCardRecords.Items.Clear()
        Me.btnAutoNewUser.Enabled = False
    End Sub
    ''' <summary>
    ''' Registers each listed card. A card with no row of status '0' that is above the minimum gets
    ''' any old card row deleted, then a consumer named "N" plus the card number, and then a card
    ''' row linked to that consumer. Other cards are reported as invalid or already used.
    ''' </summary>
    Private Sub _readCardInput()
        Dim cardString As String
        Dim strTemp As String
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Dim cmd As New OleDbCommand
        With cmd
            .CommandText = "SELECT  max([f_ConsumerNO]) FROM [t_b_Consumer]"
            .Connection = cn
        End With

        Dim rowsAffected As Integer
        Dim newConsumerID As Integer
        Dim rowsAdded As Integer = 0
        Dim i As Integer

        Dim errCardNOString As String = ""
        Dim consumerNO As Integer
        Dim minCardNO As Integer
        Dim msgText As String
        Dim newCardNoString As String
        minCardNO = wgTools.GetKeyVal("registerCardMinNo")
        cardString = ""
        Dim usedCardCnt As Integer = 0
        Try
            cn.Open()
            ' The "0" prefix turns an empty max into 0. Example: no consumers gives "0", so
            ' numbering starts at 1; a max of 120 gives "0120", so numbering starts at 121.
            consumerNO = CInt("0" & SetObjToStr(cmd.ExecuteScalar())) + 1

            For i = 0 To lstCardRecords.Items.Count - 1
                If bAutoNewStart = False Then
                    Exit For
                End If
                ' The card text is numeric, because _UpdateRunInfo and Timer1_Tick only list
                ' numeric values, so the CDbl checks below can convert it.
                strTemp = lstCardRecords.Items(i).SubItems(1).Text
                cmd.CommandText = "SELECT count([f_CardNO]) FROM t_b_IDCard WHERE f_CardStatusDesc='0' AND f_CardNO=" & PrepareStr(strTemp, False, "")
                rowsAffected = "0" & SetObjToStr(cmd.ExecuteScalar())
                If rowsAffected <= 0 And CDbl(strTemp) > minCardNO Then
                    newCardNoString = "Delete from [t_b_IDCard] "
                    newCardNoString = newCardNoString & " WHERE  [f_CardNo]=" & PrepareStr(strTemp, False, "")
                    ' A new command object is made on the same connection, and later steps and
                    ' cards reuse it by changing CommandText.
                    cmd = New OleDbCommand(newCardNoString, cn)
                    rowsAffected = cmd.ExecuteNonQuery
                    newCardNoString = " INSERT INTO [t_b_Consumer]([f_ConsumerNO], [f_ConsumerName], [f_GroupID])"
                    newCardNoString = newCardNoString & "VALUES(" & consumerNO
                    newCardNoString = newCardNoString & "  ," & PrepareStr("N" & strTemp, False, "")
                    ' With no selection the group is NULL; selecting the blank first entry passes
                    ' the empty key from arrGroupID(0).
                    If Me.cbof_Group.SelectedIndex = -1 Then
                        newCardNoString = newCardNoString & "  , NULL"
                    Else
                        newCardNoString = newCardNoString & "  , " & PrepareStr(arrGroupID(Me.cbof_Group.SelectedIndex), False, "")
                    End If
                    newCardNoString = newCardNoString & ")"
                    cmd.CommandText = newCardNoString
                    rowsAffected = cmd.ExecuteNonQuery
                    ' The consumer number advances only after a consumer row was inserted, so a
                    ' failed insert lets the next card retry the same number.
                    If rowsAffected = 1 Then
                        newCardNoString = "SELECT [f_consumerID] from [t_b_Consumer] where f_ConsumerNo =" & consumerNO
                        cmd.CommandText = newCardNoString
                        ' The new consumer's ID is looked up by the number just inserted, and the
                        ' card row is written only if that lookup returns an ID above zero.
                        newConsumerID = "0" & SetObjToStr(cmd.ExecuteScalar())
                        If newConsumerID > 0 Then

                            newCardNoString = "Insert Into [t_b_IDCard] ([f_Cardno], [f_ConsumerID], [f_CardStatusDesc]) "
                            newCardNoString = newCardNoString & " values (" & PrepareStr(strTemp, False, "")
                            newCardNoString = newCardNoString & "  , " & PrepareStr(newConsumerID, False, "")
                            newCardNoString = newCardNoString & "  , '0'"
                            newCardNoString = newCardNoString & ")"
                            cmd.CommandText = newCardNoString
                            rowsAffected = cmd.ExecuteNonQuery
                            If rowsAffected = 1 Then
                                rowsAdded = rowsAdded + 1
                            End If
                        End If
                        consumerNO = consumerNO + 1
                    End If

                Else
                    If CDbl(strTemp) <= minCardNO Then
                        errCardNOString = errCardNOString & strTemp & ","
                    Else
                        cardString = cardString & strTemp & ","
                        usedCardCnt = usedCardCnt + 1
                    End If
                End If
            Next
            ' Numbers at or below the minimum are reported together once the loop ends, followed
            ' by a count of added cards and a list of cards already in use.
            If errCardNOString <> "" Then
                msgText = resStr.GetString("strCardLargeThanMinNo") & minCardNO & vbCrLf & resStr.GetString("strCardNoInvalid") & ":" & errCardNOString
                MsgBox(msgText, MsgBoxStyle.Exclamation, MSGTITLE)
            End If
            If usedCardCnt = 0 Then
                MsgBox(Me.resStr.GetString("strAdd") & ":  " & rowsAdded & "  " & resStr.GetString("strUnit") & ".", MsgBoxStyle.Information, MSGTITLE)
            Else
                msgText = Me.resStr.GetString("strAdd") & ":  " & rowsAdded & "  " & resStr.GetString("strUnit") & "."
                msgText = msgText & vbCrLf & resStr.GetString("strAlreadyUsed") & CStr(usedCardCnt) & ":" & vbCrLf & cardString

                MsgBox(msgText, MsgBoxStyle.Exclamation, MSGTITLE)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Creates the progress window only once, with recnum as its maximum; later calls do nothing
    ''' while one exists.
    ''' </summary>
    Private Sub _displayProc()
        If dfrmProc Is Nothing Then
            Dim dfrm As New dfrmProcess
            dfrm.ProgressBar1.Maximum = Me.recnum
            dfrm.StartPosition = FormStartPosition.CenterScreen
            dfrm.SizeGripStyle = SizeGripStyle.Hide
            dfrm.ControlBox = False
            dfrm.FormBorderStyle = FormBorderStyle.FixedToolWindow
            dfrm.TopLevel = True
            dfrm.Show()
            dfrmProc = dfrm
        End If
    End Sub
    ''' <summary>
    ''' Called on the normal path and again in Finally; the Nothing check makes the second call do
    ''' nothing.
    ''' </summary>
    Private Sub _HideProc()
        If Not dfrmProc Is Nothing Then
            dfrmProc.Hide()
            dfrmProc.Close()
            dfrmProc = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same registration rules as _readCardInput, applied to every number from the begin field to
    ''' the end field after both fields are checked as present and numeric.
    ''' </summary>
    Private Sub _manualInput()
        Dim cn As OleDbConnection = Nothing
        Try
            Dim startCardNO As Long
            Dim endCardNO As Long
            Dim i As Long
            Dim cmd As OleDbCommand
            Dim objRetVal As Object
            Dim consumerNO As Integer
            Dim newConsumerID As Integer
            Dim newCardNoString As String
            Dim rowsAdded As Integer
            Dim msgText As String
            Dim maxRecNum As Long
            Dim errCardNOString As String
            Dim minCardNO As Integer
            Dim usedCardCnt As Integer
            Dim cardString As String

            txtBeginNO.Text = Trim(txtBeginNO.Text)
            txtEndNo.Text = Trim(txtEndNo.Text)
            If txtBeginNO.Text = "" Or txtEndNo.Text = "" Then
                MsgBox(resStr.GetString("strCheckCard"), MsgBoxStyle.OkOnly, MSGTITLE)
                Exit Sub
            End If
            If Not IsNumeric(txtBeginNO.Text) Then
                MsgBox(resStr.GetString("strCheckCard"), MsgBoxStyle.OkOnly, MSGTITLE)
                Exit Sub
            End If
            If Not IsNumeric(txtEndNo.Text) Then
                MsgBox(resStr.GetString("strCheckCard"), MsgBoxStyle.OkOnly, MSGTITLE)
                Exit Sub
            End If

            startCardNO = CLng(txtBeginNO.Text)
            endCardNO = CLng(txtEndNo.Text)
            maxRecNum = 0
            i = startCardNO
            cn = New OleDbConnection(g_cnStrAcc)
            cmd = New OleDbCommand
            rowsAdded = 0
            errCardNOString = ""
            minCardNO = wgTools.GetKeyVal("registerCardMinNo")
            cardString = ""
            usedCardCnt = 0
            With cmd
                .CommandText = "SELECT  max([f_ConsumerNO]) FROM [t_b_Consumer]"
                .Connection = cn
            End With
            cn.Open()
            consumerNO = CInt("0" & SetObjToStr(cmd.ExecuteScalar())) + 1

            cmd.CommandText = "SELECT  count([f_CardNO]) FROM [v_b_ConsumerIDCard]"
            ' Counts existing cards, and each new card adds one; the loop ends once this total
            ' passes 100000. Example: 99,999 existing cards allow two more additions before it
            ' stops.
            maxRecNum = CInt("0" & SetObjToStr(cmd.ExecuteScalar()))

            ' A start of zero or below begins at 1, but recnum below is still computed from the
            ' number as typed.
            If i <= 0 Then
                i = 1
            End If
            ' Example: 1000 to 1009 gives 10. If the end is below the start, recnum is zero or
            ' negative, so no progress window opens, yet the Do loop still processes the start
            ' number once.
            recnum = CInt(endCardNO - startCardNO + 1)
            If recnum > 0 Then
                _displayProc()
            End If

            Do
                cmd.CommandText = "SELECT count([f_CardNO]) FROM t_b_IDCard WHERE f_CardStatusDesc='0' AND f_CardNO=" & PrepareStr(i, False, "")
                objRetVal = CInt("0" & SetObjToStr(cmd.ExecuteScalar()))
                If (objRetVal <= 0) And (i > minCardNO) Then
                    newCardNoString = "Delete from [t_b_IDCard] "
                    newCardNoString = newCardNoString & " WHERE  [f_CardNo]=" & PrepareStr(i, False, "")
                    cmd = New OleDbCommand(newCardNoString, cn)
                    objRetVal = cmd.ExecuteNonQuery
                    newCardNoString = " INSERT INTO [t_b_Consumer]([f_ConsumerNO], [f_ConsumerName], [f_GroupID])"
                    newCardNoString = newCardNoString & "VALUES(" & consumerNO
                    newCardNoString = newCardNoString & "  ," & PrepareStr("N" & i, False, "")
                    If Me.cbof_Group.SelectedIndex = -1 Then
                        newCardNoString = newCardNoString & "  , NULL"
                    Else
                        newCardNoString = newCardNoString & "  , " & PrepareStr(arrGroupID(Me.cbof_Group.SelectedIndex), False, "")
                    End If
                    newCardNoString = newCardNoString & ")"
                    cmd.CommandText = newCardNoString
                    objRetVal = cmd.ExecuteNonQuery
                    If objRetVal = 1 Then
                        newCardNoString = "SELECT [f_consumerID] from [t_b_Consumer] where f_ConsumerNo =" & consumerNO
                        cmd.CommandText = newCardNoString
                        newConsumerID = "0" & SetObjToStr(cmd.ExecuteScalar())
                        If newConsumerID > 0 Then

                            newCardNoString = "Insert Into [t_b_IDCard] ([f_Cardno], [f_ConsumerID], [f_CardStatusDesc]) "
                            newCardNoString = newCardNoString & " values (" & PrepareStr(i, False, "")
                            newCardNoString = newCardNoString & "  , " & PrepareStr(newConsumerID, False, "")
                            newCardNoString = newCardNoString & "  , '0'"
                            newCardNoString = newCardNoString & ")"
                            cmd.CommandText = newCardNoString
                            objRetVal = cmd.ExecuteNonQuery
                            If objRetVal = 1 Then
                                rowsAdded = rowsAdded + 1
                            End If
                        End If
                        consumerNO = consumerNO + 1
                    End If

                    maxRecNum = maxRecNum + 1

                Else
                    If i <= minCardNO Then
                        errCardNOString = errCardNOString & i & ","
                    Else
                        cardString = cardString & i & ","
                        usedCardCnt = usedCardCnt + 1
                    End If
                End If
                i += 1
                ' gProcVal holds the count of numbers done so far. Every tenth number pumps
                ' messages, so a Stop click can clear bAutoNewStart and end the loop.
                gProcVal = i - startCardNO
                If gProcVal Mod 10 = 0 Then
                    Application.DoEvents()
                End If
            Loop While (bAutoNewStart = True) And (i <= endCardNO) And (maxRecNum <= 100000)
            _HideProc()
            If errCardNOString <> "" Then
                msgText = resStr.GetString("strCardLargeThanMinNo") & minCardNO & vbCrLf & resStr.GetString("strCardNoInvalid") & ":" & errCardNOString
                MsgBox(msgText, MsgBoxStyle.Exclamation, MSGTITLE)
            End If
            If usedCardCnt = 0 Then
                MsgBox(Me.resStr.GetString("strAdd") & ":  " & rowsAdded & "  " & resStr.GetString("strUnit") & "," & Me.resStr.GetString("strTotal") & ":" & maxRecNum & Me.resStr.GetString("strUnit"), MsgBoxStyle.OkOnly, MSGTITLE)
            Else
                msgText = Me.resStr.GetString("strAdd") & ":  " & rowsAdded & "  " & resStr.GetString("strUnit") & "."
                msgText = msgText & vbCrLf & resStr.GetString("strAlreadyUsed") & CStr(usedCardCnt) & ":" & vbCrLf & cardString

                MsgBox(msgText, MsgBoxStyle.Exclamation, MSGTITLE)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            _HideProc()
            If Not cn Is Nothing AndAlso cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' cmdStop_Click stops watching but also clears bAutoNewStart, so the flag must be set after
    ''' that call, or the registration loops would exit at once. The form closes whatever the
    ''' result.
    ''' </summary>
    Private Sub btnAutoNewUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoNewUser.Click
        cmdStop_Click(sender:=Nothing, e:=Nothing)
        bAutoNewStart = True
        If optReadCard.Checked Then
            _readCardInput()
        Else
            _manualInput()
        End If
        bAutoNewStart = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the watch loop's exit flag and the global stop flag, and ends any registration in
    ''' progress by clearing bAutoNewStart.
    ''' </summary>
    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        bWatchStop = True
        gbStopComm = True
        bAutoNewStart = False
    End Sub

    ''' <summary>
    ''' The number range can be edited only in manual mode.
    ''' </summary>
    Private Sub optManualInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optManualInput.CheckedChanged
        grpCardNO.Enabled = optManualInput.Checked
    End Sub

    ''' <summary>
    ''' Dropping wgCommOp makes any later sendCommand4Mj4SingleClient call return early without
    ''' sending.
    ''' </summary>
    Private Sub dfrmWatchCard_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        _HideProc()
        wgCommOp = Nothing
    End Sub
    ''' <summary>
    ''' Ignored until Load has finished. Selecting read mode restarts watching, and leaving it stops
    ''' watching.
    ''' </summary>
    Private Sub optReadCard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optReadCard.CheckedChanged
        If Not bLoaded Then
        ElseIf optReadCard.Checked Then
            btnWatch.PerformClick()
        Else
            cmdStop.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Raises the stop flag before the form closes.
    ''' </summary>
    Private Sub dfrmWatchCard_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        wgCommOp.bStopComm = True
    End Sub

    ''' <summary>
    ''' Ctrl+F or F3 opens the find window on the active list or combo, or else on the card list. In
    ''' read mode, unmodified digit keys are also collected into a typed card number.
    ''' </summary>
    Private Sub dfrmWatchCard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cbof_Group.KeyDown
        Try
            ' With KeyPreview on, the form already handles keys typed in the combo.
            If sender Is cbof_Group AndAlso Me.KeyPreview Then Exit Sub
            If (e.Control And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3 Then
                ' If the find window is already visible the handler returns here, which also skips
                ' the digit capture below.
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                ElseIf dfrmFind1.Visible Then
                    Exit Sub
                End If
                If TypeOf Me.ActiveControl Is ListBox OrElse TypeOf Me.ActiveControl Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(Me.lstCardRecords)
                    dfrmFind1.Show()
                End If
            End If

            ' In read mode the input method is turned off on every top-level control, so digit
            ' keys arrive as plain key codes; controls that reject the setting are skipped.
            If Me.optReadCard.Checked Then
                Dim ctrl As Object
                For Each ctrl In Me.Controls
                    Try
                        CType(ctrl, Control).ImeMode = System.Windows.Forms.ImeMode.Off
                    Catch ex As Exception
                    End Try

                Next

                ' Only unmodified top-row digit keys count; numeric-keypad digits have other key
                ' codes and are not captured. The first digit arms a 500 ms timer, and e.KeyValue
                ' minus Keys.D0 turns D7 into 7.
                If Not e.Control And Not e.Alt And Not e.Shift Then
                    If e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Then
                        If Me.inputCard.Length = 0 Then
                            Me.Timer1.Interval = 500
                            Me.Timer1.Enabled = True
                        End If
                        Me.inputCard &= (e.KeyValue - Keys.D0).ToString
                    End If
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Digits typed since the timer was armed. Timer1_Tick always clears it.
    ''' </summary>
    Private inputCard As String = ""
    ''' <summary>
    ''' Fires once, 500 ms after the first digit. Only 8 to 10 digits are accepted: "12345678" is
    ''' listed, while "1234" is discarded.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        If Me.inputCard.Length < 8 OrElse inputCard.Length > 10 Then
            Me.inputCard = ""
            Exit Sub
        End If
        Dim cardID As Long
        cardID = CLng(Me.inputCard)

        ' With 8 or more digits this applies only to leading zeros. Example: "00000042" converts
        ' to 42 and is dropped.
        If cardID < 100 Then
            Me.inputCard = ""
            Exit Sub
        End If
        Dim i As Integer
        For i = 0 To lstCardRecords.Items.Count - 1
            ' Duplicates are compared as numbers, so typing "0012345678" matches an existing
            ' "12345678" entry and nothing is added.
            If CDbl(lstCardRecords.Items.Item(i).SubItems.Item(1).Text) = cardID Then
                Me.inputCard = ""
                Exit Sub
            End If
        Next
        Dim lvItem(1) As String
        lvItem(0) = lstCardRecords.Items.Count + 1
        lvItem(1) = cardID
        Dim ListViewItem As New ListViewItem(lvItem)
        Me.lstCardRecords.Items.Add(ListViewItem)
        Me.inputCard = ""
    End Sub

End Class
