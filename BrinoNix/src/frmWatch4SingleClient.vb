Imports System.Data.OleDb
Imports System.Threading
Imports System.Resources

''' <summary>
''' The console: the enabled controllers and their doors, and the commands sent to the selected
''' ones (door info, adjust time, get records, upload, real-time watch, remote open). The main
''' window opens it for each of these commands and shows only that command through the bDisp
''' flags, which it sets after Show; they are applied when the start timer fires.
''' </summary>
Public Class frmWatch4SingleClient
    ''' <summary>
    ''' String table "BrinoNix." plus form name plus "Str", case-insensitive; also used by
    ''' watchThreadProc's work on the UI thread.
    ''' </summary>
    Dim resStr As ResourceManager

    ''' <summary>
    ''' Each flag shows one group of commands, and all start True so a plain Show gives every
    ''' command; the main window clears the others after Show, before the start timer's first tick
    ''' reads them.
    ''' </summary>
    Public bDispControllerInfo As Boolean = True
    Public bDispAdjustTime As Boolean = True
    Public bDispGetRecord As Boolean = True
    Public bDispUpload As Boolean = True
    Public bDispWatch As Boolean = True
    Public bDispDirectControlCommand As Boolean = True
    ''' <summary>
    ''' Also shows the Controller Info button, which serves both this flag and bDispControllerInfo.
    ''' </summary>
    Public bDispGetProductInfo As Boolean = True
    ''' <summary>
    ''' Can be turned off at start-up by the operator's rights even when the main window leaves it
    ''' True.
    ''' </summary>
    Public bDispOpenDoor As Boolean = True
    ''' <summary>True until the doors are loaded and the flags applied; callers wait on it.</summary>
    Public bStarting As Boolean = True

    ''' <summary>
    ''' Function codes passed to _command for the frame's function field; 8110 and 8210 are written
    ''' as literals where used.
    ''' </summary>
    Private Const FUNC_SET_CLOCK As String = "0211"
    Private Const FUNC_OPEN_DOOR As String = "0311"
    Private Const FUNC_SET_CONFIG As String = "0511"
    Private Const FUNC_CLEAR_RECORDS As String = "0911"

    ''' <summary>
    ''' Used by every command run on the UI thread; the watch thread sends through its own instance.
    ''' </summary>
    Private wgCommOp As New wgCommOperate
    ''' <summary>
    ''' Enabled doors of enabled controllers, plus the local f_Selected tick box and f_Info last
    ''' message columns.
    ''' </summary>
    Private dtDoors As DataTable
    Private dv As DataView
    ''' <summary>
    ''' Passed to comm_open and comm_get; 1000 unless system parameter 13 holds a number.
    ''' </summary>
    Private commTimeOut As Integer = 1000
    ''' <summary>
    ''' Length of one watch round in milliseconds; 300 unless system parameter 16 holds a number.
    ''' </summary>
    Private watchCycle As Integer = 300

    Private watchThread As Thread
    ''' <summary>
    ''' True while no watch runs; the watch thread loops until it turns True, and cmdWatch refuses
    ''' to start another while it is False.
    ''' </summary>
    Private bWatchStop As Boolean = True
    ''' <summary>
    ''' One second-card window, created on first need and reused while it is open.
    ''' </summary>
    Private dfrmPCCheck As dfrmPCCheckAccess
    ''' <summary>
    ''' Created on first send and disposed when the form closes, so its controller lists are loaded
    ''' only once.
    ''' </summary>
    Private accessCheck As dfrmCardLostRegister
    ''' <summary>
    ''' Camera windows keyed by f_CameraId, so a camera already open is reused for each capture.
    ''' </summary>
    Private arrCamera As New Hashtable

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    Private Sub frmWatch4SingleClient_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        updateColorOfC1ToolBar(C1ToolMain)
        Try
            lvwRunInfo.View = View.Details
            lvwRunInfo.Columns.Add(resStr.GetString("strTime"), 130, HorizontalAlignment.Left)
            lvwRunInfo.Columns.Add(resStr.GetString("strDoor"), 160, HorizontalAlignment.Left)
            lvwRunInfo.Columns.Add(resStr.GetString("strInfo"), 600, HorizontalAlignment.Left)
            replaceStr4Control(Me, True)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' A 100 ms timer lets Load return first, so the caller's flag assignments after Show are
        ' in place when the Tick reads them.
        TimerStartSlow.Interval = 100
        TimerStartSlow.Enabled = True
    End Sub

    ' The flags are set by the main window after Show, so they are read here, on the first tick.
    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        ' Disabled first so the start-up work runs only once.
        TimerStartSlow.Enabled = False
        Try
            ' A non-numeric value throws into the Catch, which leaves this and the following
            ' setting at their defaults.
            If getSystemParam(13, "") <> "" Then commTimeOut = CInt(getSystemParam(13, ""))
            If getSystemParam(16, "") <> "" Then watchCycle = CInt(getSystemParam(16, ""))
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' The transport mode is copied from the program setting before anything is sent.
        wgCommOp.bTCPIP = gbTCPIP
        ' Doors are loaded before the buttons are shown, since every command works on the grid's
        ' rows.
        _loadDoors()
        cmdControllerInfo.Visible = bDispControllerInfo OrElse bDispGetProductInfo
        cmdAdjustTime.Visible = bDispAdjustTime
        cmdGetRecord.Visible = bDispGetRecord
        ' Clear Records follows the Get Record flag, because clearing collects the records first.
        cmdClearRecords.Visible = bDispGetRecord
        cmdUpload.Visible = bDispUpload
        cmdWatch.Visible = bDispWatch
        cmdStop.Visible = bDispWatch
        ' Persons Inside and Locate are grouped with the watch commands.
        cmdPersonsInside.Visible = bDispWatch
        cmdLocate.Visible = bDispWatch
        ' Remote open needs full control of its right, as the main window's Adjust Time and Upload do.
        Dim fullControl, query, modify As Integer
        ' Full control of 0 hides remote open; when the rights cannot be read, the flag stays as
        ' the main window set it.
        If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "frmRemoteOpenDoor", "") AndAlso fullControl = 0 Then bDispOpenDoor = False
        cmdOpenDoor.Visible = bDispOpenDoor
        cmdDoorControlSet.Visible = bDispDirectControlCommand
        ' Cleared only after the doors are loaded and the buttons set, so callers waiting on it
        ' see a ready form.
        bStarting = False
        ' The scheduled collection and upload of frmMainMj's Timer1 open this screen and run here.
        If gbNowAutoGetRecord Then
            ' The global flag is cleared before the work, so the scheduled run happens once.
            gbNowAutoGetRecord = False
            ' The doors were just loaded unticked, so this one Select All ticks every door.
            cmdSelectAll.PerformClick()
            cmdGetRecord.PerformClick()
        End If
        If gbNowAutoUploadPrivilege Then
            gbNowAutoUploadPrivilege = False
            cmdSelectAll.PerformClick()
            ' Uploads configuration and privileges; time profiles only when
            ' gbControlTimeSegEnabled is set.
            _upload(True, True, gbControlTimeSegEnabled)
        End If
    End Sub

    Private Sub _loadDoors()
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            ' Doors of one controller are adjacent and ordered by door number, so the first row of
            ' each controller, the one _selectedDoors(True) keeps, is its lowest door.
            Dim strSql As String = "SELECT t_b_Door.f_DoorID, t_b_Door.f_DoorNO, t_b_Door.f_DoorName, t_b_Controller.f_ControllerID, t_b_Controller.f_ControllerNO, t_b_Controller.f_ControllerSN, t_b_Controller.f_ComPort, t_b_Controller.f_IP, t_b_Controller.f_PORT " & _
                " FROM t_b_Door INNER JOIN t_b_Controller ON t_b_Door.f_ControllerID = t_b_Controller.f_ControllerID " & _
                " WHERE t_b_Controller.f_Enabled = 1 AND t_b_Door.f_DoorEnabled = 1 ORDER BY t_b_Controller.f_ControllerID, t_b_Door.f_DoorNO"
            Dim da As New OleDbDataAdapter(New OleDbCommand(strSql, cn))
            Dim ds As New DataSet("doors")
            da.Fill(ds, "doors")
            dtDoors = ds.Tables("doors")
            ' The tick box is moved to ordinal 0 so it is the first grid column, the one left
            ' unlocked below.
            dtDoors.Columns.Add("f_Selected", GetType(Boolean)).SetOrdinal(0)
            dtDoors.Columns.Add("f_Info", GetType(String))
            For Each dr As DataRow In dtDoors.Rows
                ' The new column starts as DBNull, which CBool cannot convert, so every row is set
                ' to False.
                dr("f_Selected") = False
            Next
            dv = New DataView(dtDoors)
            C1TDBmain.DataSource = dv
            C1TDBmain.Columns("f_Selected").Caption = resStr.GetString("strSelected")
            C1TDBmain.Columns("f_Selected").ValueItems.Presentation = C1.Win.C1TrueDBGrid.PresentationEnum.CheckBox
            C1TDBmain.Columns("f_DoorName").Caption = resStr.GetString("strDoor")
            C1TDBmain.Columns("f_ControllerNO").Caption = resStr.GetString("strController")
            C1TDBmain.Columns("f_ControllerSN").Caption = resStr.GetString("strSN")
            C1TDBmain.Columns("f_IP").Caption = resStr.GetString("strIP")
            C1TDBmain.Columns("f_Info").Caption = resStr.GetString("strInfo")
            ' Hidden from view but kept in the rows, because _send needs the port fields and the
            ' other commands the IDs.
            For Each f As String In New String() {"f_DoorID", "f_DoorNO", "f_ControllerID", "f_ComPort", "f_PORT"}
                C1TDBmain.Splits(0).DisplayColumns(f).Visible = False
            Next
            ' Starts at 1 so the tick box stays editable while every other column is locked.
            For i As Integer = 1 To C1TDBmain.Splits(0).DisplayColumns.Count - 1
                C1TDBmain.Splits(0).DisplayColumns(i).Locked = True
            Next
            C1TDBmain.Splits(0).DisplayColumns("f_DoorName").Width = 160
            C1TDBmain.Splits(0).DisplayColumns("f_Info").Width = 400
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Parameters are named p0, p1 and so on, but OleDb binds them by position, so values must come
    ''' in the order of the ? markers.
    ''' </summary>
    Private Function _paramCommand(ByVal strSql As String, ByVal cn As OleDbConnection, ByVal ParamArray values() As Object) As OleDbCommand
        Dim cmd As New OleDbCommand(strSql, cn)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("p" & i, values(i))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Fill opens a closed connection and closes it again; one already open, as in
    ''' _uploadConfigure, stays open.
    ''' </summary>
    Private Function _fillTable(ByVal cmd As OleDbCommand) As DataTable
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter(cmd)
        da.Fill(ds, "t")
        Return ds.Tables("t")
    End Function

    ''' <summary>
    ''' The ticked doors (the current door when none is ticked); with oneRowPerController, only the
    ''' first door of each controller.
    ''' </summary>
    Private Function _selectedDoors(ByVal oneRowPerController As Boolean) As ArrayList
        Dim arr As New ArrayList
        Dim sns As New ArrayList
        If dtDoors Is Nothing Then Return arr
        ' Pending edits are committed first, so a tick box clicked just before the command counts.
        C1TDBmain.EndEdit()
        If dv IsNot Nothing Then CType(BindingContext(dv), CurrencyManager).EndCurrentEdit()
        For Each dr As DataRow In dtDoors.Rows
            If CBool(dr("f_Selected")) Then arr.Add(dr)
        Next
        ' With nothing ticked the grid's current row is used, provided it points at a row.
        If arr.Count = 0 AndAlso C1TDBmain.Row >= 0 AndAlso C1TDBmain.Row < dv.Count Then arr.Add(dv(C1TDBmain.Row).Row)
        If oneRowPerController Then
            Dim arrController As New ArrayList
            For Each dr As DataRow In arr
                ' IndexOf compares the boxed IDs by value, so the first door met in table order
                ' represents its controller.
                If sns.IndexOf(dr("f_ControllerID")) < 0 Then
                    sns.Add(dr("f_ControllerID"))
                    arrController.Add(dr)
                End If
            Next
            Return arrController
        End If
        Return arr
    End Function

    ' A frame as the program builds them: 7E, the serial number's two bytes swapped, the function
    ' code, the data padded to 60 characters, the checksum, 0D.
    Private Function _command(ByVal sn As String, ByVal funcCode As String, Optional ByVal data As String = "") As String
        ' The serial number is read as decimal and written in hex, and its first two byte pairs
        ' are swapped: 4660 is hex 1234, giving "3412".
        Dim strHexSn As String = Hex(CLng(sn))
        Dim strCommand As String = Mid(strHexSn, 3, 2) & Mid(strHexSn, 1, 2) & funcCode & data
        ' Padding with "0" to 60 characters gives every frame the same length whatever the data.
        strCommand = strCommand.PadRight(60, "0"c)
        ' The checksum from _checkSum is taken over the padded 60 characters, so it covers the
        ' serial number, function code, data and padding.
        strCommand = strCommand & _checkSum(strCommand)
        Return "7E" & strCommand & "0D"
    End Function

    ''' <summary>Sends a frame to the door's controller; 0 when it answered.</summary>
    Private Function _send(ByVal dr As DataRow, ByVal strCommand As String, ByRef dataString As String, Optional ByVal commOp As wgCommOperate = Nothing) As Long
        Dim comport As String = SetObjToStr(dr("f_ComPort"))
        Dim ip As String = SetObjToStr(dr("f_IP"))
        Dim port As String = SetObjToStr(dr("f_PORT"))
        Dim handle As Integer = 0
        ' -53 is returned when no channel could be used or an exception struck before comm_open
        ' answered.
        Dim status As Long = -53
        ' Cleared first, so a caller never reads an earlier reply after a failure.
        dataString = ""
        Try
            ' The watch, which sends through its own, checks its controllers before it starts.
            If commOp Is Nothing Then
                If wgCommOp Is Nothing Then Return -53
                ' On this path the check runs before every frame, including each record read in
                ' cmdGetRecord.
                If Not _allowAccess(dr, status) Then Return status
                commOp = wgCommOp
            End If
            ' The reply is requested only when the channel opened; the port goes to comm_get
            ' through getValidIPPort.
            status = commOp.comm_open(comport, ip, port, commTimeOut, handle)
            If status = 0 Then
                status = commOp.comm_get(comport, ip, strCommand, commTimeOut, handle, dataString, getValidIPPort(port))
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Try
                ' Closed after every attempt; an error while closing is swallowed so the status
                ' stays as it was.
                If commOp IsNot Nothing Then commOp.comm_close()
            Catch ex As Exception
            End Try
        End Try
        Return status
    End Function

    ''' <summary>
    ''' The program's communication-password check (dfrmCardLostRegister's, with its controller
    ''' lists) before anything is sent to the door's controller: False, with the status, when the
    ''' controller refuses this PC's password (the check shows it) or could not be checked.
    ''' </summary>
    Private Function _allowAccess(ByVal dr As DataRow, ByRef status As Long) As Boolean
        ' The checking form is created once and kept in accessCheck.
        If accessCheck Is Nothing Then accessCheck = dfrmCardLostRegister.newAccessCheck()
        Dim receiveStatus As String = ""
        If accessCheck.controllerAllowAccess(SetObjToStr(dr("f_ControllerSN")), SetObjToStr(dr("f_ComPort")), receiveStatus, SetObjToStr(dr("f_IP")), SetObjToStr(dr("f_PORT"))) Then Return True
        ' A numeric, non-zero receive status becomes the status, so "5" gives 5; an empty or "0"
        ' answer gives -13.
        status = IIf(IsNumeric(receiveStatus) AndAlso receiveStatus <> "0", CLng(Val(receiveStatus)), -13)
        Return False
    End Function

    Private Function _controllerName(ByVal dr As DataRow) As String
        ' Controller number, the unit word and the serial number in brackets, used in the run list
        ' and the log.
        Return SetObjToStr(dr("f_ControllerNO")) & resStr.GetString("strUnitController") & "[" & SetObjToStr(dr("f_ControllerSN")) & "]"
    End Function

    ''' <summary>A line of the run list (red for a failure), also kept in the door's row.</summary>
    Private Sub _addInfo(ByVal dr As DataRow, ByVal info As String, Optional ByVal bFailed As Boolean = False)
        ' Newest line on top, with the time, the controller and door, and the message.
        Dim item As New ListViewItem(New String() {Format(Now, "yyyy-MM-dd HH:mm:ss"), If(dr Is Nothing, "", _controllerName(dr) & " " & SetObjToStr(dr("f_DoorName"))), info})
        If bFailed Then item.ForeColor = Color.Red
        lvwRunInfo.Items.Insert(0, item)
        ' The message is also kept in the door's f_Info column, so the grid shows each door's last
        ' result.
        If dr IsNot Nothing Then dr("f_Info") = info
        gRunInfo = info
        ' Lets the list repaint and clicks such as Stop be handled during long loops.
        Application.DoEvents()
    End Sub

    Private Sub _commFailed(ByVal dr As DataRow, ByVal status As Long)
        _addInfo(dr, resStr.GetString("strCommFailed") & "[" & getCommStatusDesc(status) & "]", True)
    End Sub

    Private Sub cmdSelectAll_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdSelectAll.Click
        Try
            If dtDoors Is Nothing Then Return
            ' If every door is ticked, all are cleared; otherwise all are ticked. An empty table
            ' changes nothing.
            Dim bAll As Boolean = True
            For Each dr As DataRow In dtDoors.Rows
                If Not CBool(dr("f_Selected")) Then bAll = False
            Next
            ' A second click clears the selection again.
            For Each dr As DataRow In dtDoors.Rows
                dr("f_Selected") = Not bAll
            Next
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ' 8210 product info and 8110 run info of each selected controller.
    Private Sub cmdControllerInfo_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdControllerInfo.Click
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' One row per controller, since the information belongs to the controller and not to
            ' each door.
            For Each dr As DataRow In _selectedDoors(True)
                Dim sn As String = SetObjToStr(dr("f_ControllerSN"))
                Dim dataString As String = ""
                Dim status As Long = _send(dr, _command(sn, "8210"), dataString)
                If status <> 0 Then
                    _commFailed(dr, status)
                    Continue For
                End If
                ' The firmware byte at characters 17 to 18 of the 8210 reply, as a number for
                ' checkValidiFirmwareVersion.
                Dim fw As Long = CLng("&H" & Mid(dataString, 17, 2))
                ' Characters 11 to 16 of the reply are shown as a date with "20" in front of the
                ' year.
                Dim info As String = "20" & Mid(dataString, 11, 2) & "-" & Mid(dataString, 13, 2) & "-" & Mid(dataString, 15, 2)
                info &= "  " & resStr.GetString("strFirmware") & ":" & Mid(dataString, 17, 2)
                info &= "  " & resStr.GetString("strProductType") & ":" & Mid(dataString, 19, 2)
                ' The count at characters 21 to 24 goes through strToInt.
                info &= "  " & resStr.GetString("strRestartTimes") & ":" & strToInt(Mid(dataString, 21, 4)).ToString
                ' The raw 8210 reply is handed to updateSystemParam18 with the serial number.
                updateSystemParam18(sn, dataString, "")
                status = _send(dr, _command(sn, "8110"), dataString)
                ' A failed 8110 keeps the product part of the line but marks it red.
                If status = 0 Then info &= "  " & _runInfo(dataString)
                _addInfo(dr, info, status <> 0)
                checkValidiFirmwareVersion(CLng(sn), fw)
            Next
            Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ' Clock, record count and registered cards of an 8110 reply.
    Private Function _runInfo(ByVal dataString As String) As String
        ' 8110 reply layout as read here: yy MM dd at 11 to 16, weekday at 17 to 18, HH mm ss at
        ' 19 to 24, record count at 25 to 30, registered cards at 31 to 34.
        Dim info As String = resStr.GetString("strClock") & ":20" & Mid(dataString, 11, 2) & "-" & Mid(dataString, 13, 2) & "-" & Mid(dataString, 15, 2) & " " & _
            Mid(dataString, 19, 2) & ":" & Mid(dataString, 21, 2) & ":" & Mid(dataString, 23, 2) & "[" & weekdayToChsName(Mid(dataString, 17, 2)) & "]"
        info &= "  " & resStr.GetString("strRecordNum") & ":" & strToLng(Mid(dataString, 25, 6))
        info &= "  " & resStr.GetString("strRegisterCardNum") & ":" & strToLng(Mid(dataString, 31, 4))
        Return info
    End Function

    ' Set the clock (inferred function 0211): the PC's time, BCD, in the layout of 8110's clock.
    Private Sub cmdAdjustTime_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdAdjustTime.Click
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            For Each dr As DataRow In _selectedDoors(True)
                Dim sn As String = SetObjToStr(dr("f_ControllerSN"))
                ' Now is read once, so date, weekday and time agree.
                Dim t As Date = Now
                Dim dataString As String = ""
                ' Weekday(t) - 1 makes Sunday 0 through Saturday 6, so a Monday gives "01" between
                ' the date and the time, where _runInfo reads the weekday.
                Dim status As Long = _send(dr, _command(sn, FUNC_SET_CLOCK, Format(t, "yyMMdd") & bytToStr(Weekday(t) - 1) & Format(t, "HHmmss")), dataString)
                ' The clock is read back so the line shows the controller's new time.
                If status = 0 Then status = _send(dr, _command(sn, "8110"), dataString)
                If status = 0 Then
                    _addInfo(dr, resStr.GetString("strAdjustTimeOK") & "  " & _runInfo(dataString))
                Else
                    _commFailed(dr, status)
                End If
            Next
            Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The swipe record in an 8110 reply (as dfrmWatchCard reads it); False for an empty slot.
    ''' </summary>
    Private Function _parseRecord(ByVal sn As String, ByVal dataString As String, ByRef cardNo As Long, ByRef status As Integer, ByRef readDate As Date, ByRef readerNo As Integer) As Boolean
        ' The 16 characters at 35 are the record; all zeros or all F is treated as an empty slot.
        If UCase(Mid(dataString, 35, 16)) = "0000000000000000" OrElse UCase(Mid(dataString, 35, 16)) = "FFFFFFFFFFFFFFFF" Then Return False
        Dim i As Integer = 35
        ' Bit 4 of the byte at characters 61 to 62 picks the card layout: four little-endian
        ' bytes, "78563412" giving hex 12345678, with the status 16 characters on; or the third
        ' byte times 100000 plus a two-byte little-endian number, "393005" giving 5 * 100000 +
        ' 12345 = 512345.
        If CLng("&H" & Mid(dataString, 61, 2)) And 4 Then
            cardNo = CLng("&H" & Mid(dataString, i + 6, 2) & Mid(dataString, i + 4, 2) & Mid(dataString, i + 2, 2) & Mid(dataString, i, 2))
            status = CInt("&H" & Mid(dataString, i + 16, 2))
        Else
            cardNo = CLng("&H" & Mid(dataString, i + 4, 2)) * 100000 + CLng("&H" & Mid(dataString, i + 2, 2) & Mid(dataString, i, 2))
            status = CInt("&H" & Mid(dataString, i + 6, 2))
        End If
        readerNo = _getCardRecordReaderNo(sn, cardNo, status)
        ' The date comes from the two words at offsets 8 and 12, each given to wgDateToMsDate high
        ' byte first.
        readDate = wgDateToMsDate(strToByt(Mid(dataString, i + 10, 2)), strToByt(Mid(dataString, i + 8, 2)), strToByt(Mid(dataString, i + 14, 2)), strToByt(Mid(dataString, i + 12, 2)))
        Return True
    End Function

    ' f_ReaderNO of reader n: R1-A, R1-B, R2-A, R2-B on one- and two-door controllers, Rn-A on four.
    Private Function _readerNoStr(ByVal sn As String, ByVal readerNo As Integer) As String
        ' Reader numbers map as follows: on a two-door controller reader 3 gives (3 + 1) \ 2 = 2
        ' and odd, so "R2-A", and reader 4 gives "R2-B"; on a four-door controller reader 3 gives
        ' "R3-A".
        If GetDoorNumberBySN(sn) = 4 Then Return "R" & readerNo & "-A"
        Return "R" & ((readerNo + 1) \ 2) & IIf(readerNo Mod 2 = 1, "-A", "-B")
    End Function

    ''' <summary>
    ''' Stores a swipe into t_d_CardRecord as the record queries read it: the card, date, reader
    ''' and consumer, f_Character 1 when allowed, the status byte in f_WarnType and the reply frame
    ''' in f_Note. Returns the new f_CardRecordID, 0 when already stored, -1 on an error.
    ''' </summary>
    Private Function _storeRecord(ByVal dr As DataRow, ByVal dataString As String, Optional ByVal bCheckOnly As Boolean = False) As Long
        Dim cardNo As Long, status As Integer, readDate As Date, readerNo As Integer
        Dim sn As String = SetObjToStr(dr("f_ControllerSN"))
        ' An empty slot returns 0, the same as a record already stored.
        If Not _parseRecord(sn, dataString, cardNo, status, readDate, readerNo) Then Return 0
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            Dim cmd As New OleDbCommand("SELECT f_ReaderID FROM t_b_Reader WHERE f_ControllerID = ? AND f_ReaderNO = ?", cn)
            cmd.Parameters.AddWithValue("f_ControllerID", dr("f_ControllerID"))
            cmd.Parameters.AddWithValue("f_ReaderNO", _readerNoStr(sn, readerNo))
            ' ExecuteScalar gives Nothing when the reader has no row, and the record is then
            ' matched and stored with a null reader.
            Dim readerID As Object = cmd.ExecuteScalar()
            ' The same card, second and status on another reader (another controller) is another record.
            cmd = New OleDbCommand("SELECT COUNT(*) FROM t_d_CardRecord WHERE f_CardNO = ? AND f_ReadDate = ? AND f_WarnType = ? AND " & IIf(readerID Is Nothing, "f_ReaderID IS NULL", "f_ReaderID = ?"), cn)
            cmd.Parameters.AddWithValue("f_CardNO", CStr(cardNo))
            cmd.Parameters.AddWithValue("f_ReadDate", readDate)
            cmd.Parameters.AddWithValue("f_WarnType", bytToStr(status))
            If readerID IsNot Nothing Then cmd.Parameters.AddWithValue("f_ReaderID", readerID)
            ' A record with the same card, second, status and reader returns 0 and is not stored
            ' again.
            If CLng(cmd.ExecuteScalar()) > 0 Then Return 0
            ' The check-only mode returns 1 for a new record without writing, which is how
            ' cmdGetRecord finds where its stored records end.
            If bCheckOnly Then Return 1
            ' The consumer comes only from a card whose f_CardStatusDesc is '0'; otherwise 0 is
            ' stored.
            cmd = New OleDbCommand("SELECT f_ConsumerID FROM t_b_IDCard WHERE f_CardNO = ? AND f_CardStatusDesc = '0'", cn)
            cmd.Parameters.AddWithValue("f_CardNO", CStr(cardNo))
            Dim consumerID As Object = cmd.ExecuteScalar()
            cmd = New OleDbCommand("INSERT INTO t_d_CardRecord (f_CardNO, f_ReadDate, f_Character, f_ReaderID, f_ConsumerID, f_Note, f_WarnType) VALUES (?, ?, ?, ?, ?, ?, ?)", cn)
            cmd.Parameters.AddWithValue("f_CardNO", CStr(cardNo))
            cmd.Parameters.AddWithValue("f_ReadDate", readDate)
            ' A status of hex 80 and above stores 0, denied: hex 81 gives 0, hex 01 gives 1.
            cmd.Parameters.AddWithValue("f_Character", IIf(status >= &H80, 0, 1))
            cmd.Parameters.AddWithValue("f_ReaderID", IIf(readerID Is Nothing, DBNull.Value, readerID))
            cmd.Parameters.AddWithValue("f_ConsumerID", IIf(consumerID Is Nothing, 0, consumerID))
            cmd.Parameters.AddWithValue("f_Note", dataString)
            cmd.Parameters.AddWithValue("f_WarnType", bytToStr(status))
            cmd.ExecuteNonQuery()
            cmd = New OleDbCommand("SELECT MAX(f_CardRecordID) FROM t_d_CardRecord", cn)
            ' The highest ID after the insert is returned; _showSwipe names the camera file after
            ' it.
            Return CLng(cmd.ExecuteScalar())
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        ' Reached only after an exception; the earlier returns still run the Finally.
        Return -1
    End Function

    ''' <summary>
    ''' Reads the records past the last one stored: from the newest (8110 by index) back to one
    ''' already in t_d_CardRecord, then stores them oldest first.
    ''' </summary>
    Private Sub cmdGetRecord_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdGetRecord.Click
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Cleared at the start; the loop below stops as soon as anything sets it.
            gbStopComm = False
            For Each dr As DataRow In _selectedDoors(True)
                Dim sn As String = SetObjToStr(dr("f_ControllerSN"))
                Dim dataString As String = ""
                Dim status As Long = _send(dr, _command(sn, "8110"), dataString)
                If status <> 0 Then
                    _commFailed(dr, status)
                    Continue For
                End If
                ' The reply without an index carries the number of records at characters 25 to 30.
                Dim recNum As Long = strToLng(Mid(dataString, 25, 6))
                Dim newRecords As New ArrayList
                Dim index As Long = recNum
                ' Reads from the newest record backwards and stops at the first empty or stored
                ' record or a failed send. With 10 records of which 8 to 10 are new, it stops at 7
                ' with 8, 9 and 10 collected.
                Do While index >= 1 AndAlso Not gbStopComm
                    status = _send(dr, _command(sn, "8110", lngToStr8(index)), dataString)
                    If status <> 0 Then Exit Do
                    If _storeRecord(dr, dataString, True) <= 0 Then Exit Do
                    ' Inserting at the front keeps the list oldest first, the order they are
                    ' stored in.
                    newRecords.Insert(0, dataString)
                    index -= 1
                    gRunInfo = resStr.GetString("strGetRecord") & ":" & newRecords.Count
                    Application.DoEvents()
                Loop
                Dim stored As Long = 0
                For Each rec As String In newRecords
                    ' Only records actually written are counted; a duplicate returns 0.
                    If _storeRecord(dr, rec) > 0 Then stored += 1
                Next
                ' A failure part-way still stores what was read before it, and the controller is
                ' then reported as failed.
                If status <> 0 Then
                    _commFailed(dr, status)
                Else
                    _addInfo(dr, resStr.GetString("strGetRecordOK") & ":" & stored & "  " & resStr.GetString("strRecordNum") & ":" & recNum)
                End If
                ' Logged for each controller, with the count stored even after a failure.
                wgLog(_controllerName(dr) & "--" & resStr.GetString("strGetRecordOK") & ":" & stored, EventLogEntryType.Information, Nothing)
            Next
            Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ' Clear the controller's records (inferred function 0911), after the new ones are collected.
    Private Sub cmdClearRecords_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdClearRecords.Click
        Try
            Dim arr As ArrayList = _selectedDoors(True)
            ' With no door selected, nothing is asked or sent.
            If arr.Count = 0 Then Return
            If MsgBox(resStr.GetString("strClearRecordsConfirm"), MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, MSGTITLE) <> MsgBoxResult.Ok Then Return
            ' Collection runs first over the same selection, so the new records are stored before
            ' the controller's are cleared.
            cmdGetRecord.PerformClick()
            For Each dr As DataRow In arr
                Dim dataString As String = ""
                Dim status As Long = _send(dr, _command(SetObjToStr(dr("f_ControllerSN")), FUNC_CLEAR_RECORDS), dataString)
                If status = 0 Then
                    _addInfo(dr, resStr.GetString("strClearRecordsOK"))
                Else
                    _commFailed(dr, status)
                End If
            Next
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ' Remote open (inferred function 0311): byte 5 is the door number.
    Private Function _openDoor(ByVal dr As DataRow) As Long
        Dim dataString As String = ""
        ' The door number is the only data byte.
        Dim status As Long = _send(dr, _command(SetObjToStr(dr("f_ControllerSN")), FUNC_OPEN_DOOR, bytToStr(CLng(dr("f_DoorNO")))), dataString)
        If status = 0 Then
            _addInfo(dr, resStr.GetString("strOpenDoorOK"))
            wgLog(_controllerName(dr) & " " & SetObjToStr(dr("f_DoorName")) & "--" & resStr.GetString("strOpenDoorOK"), EventLogEntryType.Information, Nothing)
        Else
            _commFailed(dr, status)
        End If
        Return status
    End Function

    Private Sub cmdOpenDoor_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdOpenDoor.Click
        Try
            ' Every selected door, not one per controller, since each door is opened separately.
            For Each dr As DataRow In _selectedDoors(False)
                _openDoor(dr)
            Next
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Called by dfrmPCCheckAccess when the second card is accepted: opens the door and lists who
    ''' checked it.
    ''' </summary>
    Public Sub pcCheckAccess_OpenDoor_Invoke(ByVal doorID As Long, ByVal info As String)
        If dtDoors Is Nothing Then Return
        For Each dr As DataRow In dtDoors.Rows
            ' The door is found by f_DoorID among the loaded doors; only the first match is
            ' opened.
            If CLng(dr("f_DoorID")) = doorID Then
                If _openDoor(dr) = 0 Then _addInfo(dr, resStr.GetString("strPCCheckAccess") & info)
                Exit For
            End If
        Next
    End Sub

    ' Door control mode and delay of the current door through dfrmDoorControlSet, stored and sent.
    Private Sub cmdDoorControlSet_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDoorControlSet.Click
        Try
            Dim arr As ArrayList = _selectedDoors(False)
            If arr.Count = 0 Then Return
            ' The first selected door supplies the dialog's starting values; the result is applied
            ' to every selected door.
            Dim dr As DataRow = arr(0)
            Dim dlg As New dfrmDoorControlSet(CLng(dr("f_DoorID")))
            dlg.Text = SetObjToStr(dr("f_DoorName"))
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            For Each dr In arr
                Dim cn As New OleDbConnection(g_cnStrAcc)
                Try
                    cn.Open()
                    ' The database is updated before sending, so a door keeps its new setting even
                    ' when the send fails.
                    _paramCommand("UPDATE t_b_Door SET f_DoorControl = ?, f_DoorDelay = ? WHERE f_DoorID = ?", cn, dlg.controlIndex, dlg.timeDelay, dr("f_DoorID")).ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                Finally
                    cn.Close()
                End Try
                Dim dataString As String = ""
                ' Item 01 in the same layout _uploadConfigure sends: door number, control mode and
                ' delay.
                Dim status As Long = _send(dr, _command(SetObjToStr(dr("f_ControllerSN")), FUNC_SET_CONFIG, "01" & bytToStr(CLng(dr("f_DoorNO"))) & bytToStr(dlg.controlIndex) & intToStr4(dlg.timeDelay)), dataString)
                If status = 0 Then
                    _addInfo(dr, dlg.Text & ": " & dlg.controlIndex & " / " & dlg.timeDelay)
                Else
                    _commFailed(dr, status)
                End If
            Next
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdPersonsInside_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPersonsInside.Click
        Try
            Dim dlg As New dfrmPersonsInside
            ' Shown modeless and owned by this form.
            dlg.Show(Me)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdLocate_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdLocate.Click
        Try
            Dim dlg As New dfrmLocate
            dlg.Show(Me)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdClearRunInfo_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdClearRunInfo.Click
        Try
            lvwRunInfo.Items.Clear()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

#Region "Upload"
    Private Sub cmdUpload_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdUpload.Click
        Try
            Dim dlg As New dfrmUploadOption
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            ' Time profiles count only when the option's box is visible and ticked.
            _upload(dlg.chkBasicConfigure.Checked, dlg.chkPrivilege.Checked, dlg.chkTimeSegment.Visible AndAlso dlg.chkTimeSegment.Checked)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Uploads the configuration items and the privileges of the selected controllers, the
    ''' privileges through the program's own upload routines (0711 per card, in the layout the
    ''' firmware takes); clears the "need upload" flag when every controller took them.
    ''' </summary>
    Private Sub _upload(ByVal bConfigure As Boolean, ByVal bPrivilege As Boolean, Optional ByVal bTimeSegment As Boolean = True)
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim bAllOK As Boolean = True
        gbStopComm = False
        For Each dr As DataRow In _selectedDoors(True)
            Dim sn As String = SetObjToStr(dr("f_ControllerSN"))
            Dim dataString As String = ""
            ' The 8210 reply gives the firmware byte and shows that the controller answers before
            ' anything is uploaded.
            Dim status As Long = _send(dr, _command(sn, "8210"), dataString)
            If status <> 0 Then
                _commFailed(dr, status)
                bAllOK = False
                Continue For
            End If
            Dim fw As Long = CLng("&H" & Mid(dataString, 17, 2))
            Dim info As String = ""
            If bConfigure OrElse bTimeSegment Then
                status = _uploadConfigure(dr, bConfigure, bTimeSegment)
                ' A failed configuration leaves the status non-zero, which skips the privileges
                ' below.
                info = resStr.GetString("strConfigure") & IIf(status = 0, " OK", "[" & getCommStatusDesc(status) & "]")
            End If
            If status = 0 AndAlso bPrivilege Then
                ' The firmware byte chooses the routine: hex 50 and above uses
                ' dfrmCardLostRegister, hex 11 up to 4F uses dfrmPrivilegeCopy, so hex 45 goes to
                ' the second; lower firmware is not supported.
                If fw >= &H50 Then
                    Dim f As New dfrmCardLostRegister
                    status = f.uploadControllerPrivileges(dtDoors, CLng(dr("f_ControllerID")))
                    f.Dispose()
                ElseIf fw >= &H11 Then
                    Dim f As New dfrmPrivilegeCopy
                    status = f.uploadControllerPrivileges(dtDoors, CLng(dr("f_ControllerID")))
                    f.Dispose()
                Else
                    _addInfo(dr, SetObjToStr(dr("f_DoorName")) & resStr.GetString("strDontSupport"), True)
                    bAllOK = False
                    Continue For
                End If
                ' On success the current gRunInfo is appended to the line.
                info &= "  " & resStr.GetString("strPrivilege") & IIf(status = 0, " OK  " & gRunInfo, "[" & getCommStatusDesc(status) & "]")
            End If
            ' The run info is read back only when every step succeeded.
            If status = 0 AndAlso _send(dr, _command(sn, "8110"), dataString) = 0 Then info &= "  " & _runInfo(dataString)
            _addInfo(dr, info, status <> 0)
            If status <> 0 Then bAllOK = False
        Next
        ' The need-upload flag is cleared only when both configuration and privileges were asked
        ' for and every controller took them.
        If bAllOK AndAlso bConfigure AndAlso bPrivilege Then disableNeedUpload()
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The configuration items the other screens save (inferred function 0511: byte 5 the item,
    ''' byte 6 its key, the door, profile or index, 0 for the controller's own options): 01 door
    ''' control and delay, 02 time profile, 03 control holiday, 04 anti-passback and interlock,
    ''' 05 first card, 06 multi-card, 07 password, 08 keypad password (its reader, 0 for every reader,
    ''' then the password), 09 alarms (the four flags, open-door timeout, duress password), 0A
    ''' extension-board port (trigger source, events, timeout in tenths of a second), 0B arming
    ''' (alarm-output timeout, arm and disarm delays, mode).
    ''' </summary>
    Private Function _uploadConfigure(ByVal drController As DataRow, ByVal bConfigure As Boolean, ByVal bTimeSegment As Boolean) As Long
        ' All items are built from the database first and the connection closed; only then are
        ' they sent.
        Dim items As New ArrayList
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Dim controllerID As Long = CLng(drController("f_ControllerID"))
        Try
            cn.Open()
            Dim dt As DataTable
            ' Filled by msDateToWgDate and sent low byte first.
            Dim ymdh, ymdl As Byte
            If bConfigure Then
                dt = _fillTable(_paramCommand("SELECT * FROM t_b_Door WHERE f_ControllerID = ?", cn, controllerID))
                For Each r As DataRow In dt.Rows
                    Dim door As String = bytToStr(CLng(r("f_DoorNO")))
                    ' The "0" prefix turns a DBNull or empty field into 0.
                    items.Add("01" & door & bytToStr(CLng("0" & SetObjToStr(r("f_DoorControl")))) & intToStr4(CLng("0" & SetObjToStr(r("f_DoorDelay")))))
                    ' Times are cut to "HH:mm" without the colon, so "08:30:00" gives "0830" and
                    ' an empty field gives "0000".
                    items.Add("05" & door & bytToStr(CLng("0" & SetObjToStr(r("f_FirstCard_Enabled")))) & bytToStr(CLng("0" & SetObjToStr(r("f_FirstCard_Weekday")))) & _
                        Replace(Mid(SetObjToStr(r("f_FirstCard_BeginHMS")) & "00:00", 1, 5), ":", "") & bytToStr(CLng("0" & SetObjToStr(r("f_FirstCard_BeginControl")))) & _
                        Replace(Mid(SetObjToStr(r("f_FirstCard_EndHMS")) & "00:00", 1, 5), ":", "") & bytToStr(CLng("0" & SetObjToStr(r("f_FirstCard_EndControl")))))
                    Dim s As String = "06" & door & bytToStr(CLng("0" & SetObjToStr(r("f_MoreCards_Total"))))
                    For g As Integer = 1 To 8
                        ' The counts of groups 1 to 8 follow the total.
                        s &= bytToStr(CLng("0" & SetObjToStr(r("f_MoreCards_Grp" & g))))
                    Next
                    items.Add(s & bytToStr(CLng("0" & SetObjToStr(r("f_MoreCards_Option")))))
                Next
                dt = _fillTable(_paramCommand("SELECT * FROM t_b_Controller WHERE f_ControllerID = ?", cn, controllerID))
                If dt.Rows.Count > 0 Then
                    Dim r As DataRow = dt.Rows(0)
                    Dim interlock As Long = 0
                    Dim bit As Integer = 0
                    For Each f As String In New String() {"f_InterLock12", "f_InterLock34", "f_InterLock123", "f_InterLock1234", "f_MoreDoorsInterlock"}
                        ' One bit per flag in the listed order, f_InterLock12 as bit 0 up to
                        ' f_MoreDoorsInterlock as bit 4, so f_InterLock34 and f_InterLock1234 give
                        ' 2 + 8 = 10. A missing column still uses up its bit.
                        If dt.Columns.Contains(f) AndAlso CLng("0" & SetObjToStr(r(f))) > 0 Then interlock = interlock Or (1 << bit)
                        bit += 1
                    Next
                    items.Add("0400" & bytToStr(CLng("0" & SetObjToStr(r("f_AntiBack")))) & bytToStr(interlock) & bytToStr(CLng("0" & SetObjToStr(r("f_AntiBackOption4Reader")))))
                    ' The open-door timeout and duress password come from the system parameters;
                    ' only the first 6 of lngToStr8's 8 characters are sent.
                    items.Add("0900" & bytToStr(CLng("0" & SetObjToStr(r("f_DoorInvalidOpen")))) & bytToStr(CLng("0" & SetObjToStr(r("f_DoorOpenTooLong")))) & bytToStr(CLng("0" & SetObjToStr(r("f_ForceWarn")))) & bytToStr(CLng("0" & SetObjToStr(r("f_InvalidCardWarn")))) & _
                        intToStr4(CLng("0" & getSystemParam(wgParamTypes.OpenDoorTimeout, ""))) & Mid(lngToStr8(CLng("0" & getSystemParam(wgParamTypes.ThreatPassword, ""))), 1, 6))
                End If
                For Each r As DataRow In _fillTable(_paramCommand("SELECT * FROM t_b_ControllerExtensionBoard WHERE f_ExtensionBoardNo = 1 AND f_ControllerID = ? ORDER BY f_Port", cn, controllerID)).Rows
                    ' f_Timeout is multiplied by 10, so 1.5 is sent as 15.
                    items.Add("0A" & bytToStr(CLng(r("f_Port"))) & intToStr4(CLng(r("f_TriggerSource"))) & intToStr4(CLng(r("f_TriggerEvents"))) & Mid(lngToStr8(CLng(r("f_Timeout") * 10)), 1, 6))
                Next
                For Each r As DataRow In _fillTable(_paramCommand("SELECT * FROM t_b_Arm WHERE f_ControllerID = ?", cn, controllerID)).Rows
                    items.Add("0B00" & Mid(lngToStr8(CLng(r("f_AlarmTimeout"))), 1, 6) & bytToStr(CLng(r("f_ArmTimeout"))) & bytToStr(CLng(r("f_DisarmTimeout"))) & bytToStr(CLng(r("f_ArmMode"))))
                Next
                ' Type '4' holidays are numbered 1, 2 and so on in f_NO order, and that number is
                ' the item's key.
                dt = _fillTable(New OleDbCommand("SELECT * FROM t_a_Holiday WHERE f_Type = '4' ORDER BY f_NO", cn))
                Dim n As Integer = 0
                For Each r As DataRow In dt.Rows
                    n += 1
                    Dim s As String = "03" & bytToStr(n)
                    msDateToWgDate(CDate(r("f_Value")), ymdh, ymdl)
                    s &= bytToStr(ymdl) & bytToStr(ymdh)
                    msDateToWgDate(CDate(r("f_Value2")), ymdh, ymdl)
                    items.Add(s & bytToStr(ymdl) & bytToStr(ymdh))
                Next
                ' Passwords for every controller or for this one, numbered from 1 in f_Id order.
                dt = _fillTable(_paramCommand("SELECT * FROM t_b_ControllerPassword WHERE f_BAll = 1 OR f_ControllerID = ? ORDER BY f_Id", cn, controllerID))
                n = 0
                For Each r As DataRow In dt.Rows
                    n += 1
                    items.Add("07" & bytToStr(n) & Mid(lngToStr8(CLng(r("f_Password"))), 1, 6))
                Next
                dt = _fillTable(_paramCommand("SELECT t_b_ReaderPassword.f_Password, t_b_ReaderPassword.f_BAll, t_b_Reader.f_ReaderNO FROM t_b_ReaderPassword LEFT JOIN t_b_Reader ON t_b_ReaderPassword.f_ReaderID = t_b_Reader.f_ReaderID WHERE t_b_ReaderPassword.f_BAll = 1 OR t_b_Reader.f_ControllerID = ? ORDER BY t_b_ReaderPassword.f_Id", cn, controllerID))
                n = 0
                For Each r As DataRow In dt.Rows
                    n += 1
                    Dim reader As Integer = 0
                    For k As Integer = 1 To 4
                        ' The reader number is found by trying 1 to 4 through _readerNoStr against
                        ' the stored f_ReaderNO; a password for every reader, or one with no
                        ' match, keeps 0.
                        If SetObjToStr(r("f_BAll")) <> "1" AndAlso _readerNoStr(SetObjToStr(drController("f_ControllerSN")), k) = UCase(SetObjToStr(r("f_ReaderNO"))) Then reader = k
                    Next
                    items.Add("08" & bytToStr(n) & bytToStr(reader) & Mid(lngToStr8(CLng(r("f_Password"))), 1, 6))
                Next
            End If
            If bTimeSegment Then
                ' Every time profile is sent, not only those used by this controller.
                dt = _fillTable(New OleDbCommand("SELECT * FROM t_b_ControlSeg ORDER BY f_ControlSegID", cn))
                For Each r As DataRow In dt.Rows
                    Dim s As String = "02" & bytToStr(CLng(r("f_ControlSegID")))
                    Dim week As Long = 0
                    Dim bit As Integer = 0
                    ' Monday is bit 0 up to Sunday as bit 6, so Monday to Friday gives 31.
                    For Each f As String In New String() {"f_Monday", "f_Tuesday", "f_Wednesday", "f_Thursday", "f_Friday", "f_Saturday", "f_Sunday"}
                        If CLng("0" & SetObjToStr(r(f))) > 0 Then week = week Or (1 << bit)
                        bit += 1
                    Next
                    s &= bytToStr(week)
                    For k As Integer = 1 To 3
                        For Each f As String In New String() {"f_BeginHMS", "f_EndHMS"}
                            ' Three periods each add a begin and an end as "HHmm"; an empty time
                            ' becomes "0000".
                            If IsDBNull(r(f & k)) Then
                                s &= "0000"
                            Else
                                s &= Format(CDate(r(f & k)), "HHmm")
                            End If
                        Next
                    Next
                    ' A missing begin or end date is replaced by the fixed default in the code.
                    msDateToWgDate(IIf(IsDBNull(r("f_BeginYMD")), #1/1/2004#, r("f_BeginYMD")), ymdh, ymdl)
                    s &= bytToStr(ymdl) & bytToStr(ymdh)
                    msDateToWgDate(IIf(IsDBNull(r("f_EndYMD")), #12/31/2099#, r("f_EndYMD")), ymdh, ymdl)
                    s &= bytToStr(ymdl) & bytToStr(ymdh) & bytToStr(CLng("0" & SetObjToStr(r("f_ControlSegIDLinked"))))
                    items.Add(s)
                Next
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            ' -53, the same status _send gives when it could not communicate, and nothing has been
            ' sent yet.
            Return -53
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        Dim sn As String = SetObjToStr(drController("f_ControllerSN"))
        For Each item As String In items
            Dim dataString As String = ""
            Dim status As Long = _send(drController, _command(sn, FUNC_SET_CONFIG, item), dataString)
            ' The first failed item stops the upload; later items are not sent.
            If status <> 0 Then Return status
        Next
        Return 0
    End Function
#End Region

#Region "Watch"
    Private Sub cmdWatch_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdWatch.Click
        Try
            ' Only one watch runs at a time.
            If Not bWatchStop Then Return
            Dim arr As ArrayList = _selectedDoors(True)
            ' Loops over a copy because refused controllers are removed from arr.
            For Each dr As DataRow In New ArrayList(arr)
                Dim status As Long
                If Not _allowAccess(dr, status) Then
                    _commFailed(dr, status)
                    arr.Remove(dr)
                End If
            Next
            ' Nothing starts when every controller was refused.
            If arr.Count = 0 Then Return
            bWatchStop = False
            gbStopComm = False
            cmdWatch.Enabled = False
            watchThread = New Thread(AddressOf watchThreadProc)
            watchThread.IsBackground = True
            ' The thread runs with the program's culture from g_CultureInfoStr.
            watchThread.CurrentUICulture = New Globalization.CultureInfo(g_CultureInfoStr, False)
            ' The list of watched controllers is handed to the thread and not touched on the UI
            ' thread afterwards.
            watchThread.Start(arr)
            _addInfo(Nothing, resStr.GetString("strWatching"))
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdStop.Click
        Try
            ' Only sets the flag; the thread sees it between controllers and during its wait.
            bWatchStop = True
            cmdWatch.Enabled = True
            gRunInfo = resStr.GetString("strStopWatch")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Polls 8110 on each watched controller with a rising index, as dfrmWatchCard does: the first
    ''' answer seeds the index past the latest record, then each valid record moves it on by one.
    ''' Each new swipe is stored and shown on the UI thread.
    ''' </summary>
    Private Sub watchThreadProc(ByVal state As Object)
        Dim arr As ArrayList = state
        ' One index per controller, starting at 0, which asks without an index first.
        Dim indexes(arr.Count - 1) As Long
        ' An instance of its own, so UI commands through wgCommOp can run during the watch; with
        ' it, _send skips the access check, which cmdWatch already made.
        Dim watchCommOp As New wgCommOperate
        watchCommOp.bTCPIP = gbTCPIP
        Try
            Do While Not bWatchStop
                ' The round's end is fixed at its start; a round lasting longer than watchCycle
                ' goes straight on to the next.
                Dim endTime As Date = Now.AddMilliseconds(watchCycle)
                For i As Integer = 0 To arr.Count - 1
                    If bWatchStop Then Exit For
                    Dim dr As DataRow = arr(i)
                    Dim dataString As String = ""
                    ' A failed send is skipped and tried again in the next round.
                    If _send(dr, _command(SetObjToStr(dr("f_ControllerSN")), "8110", lngToStr8(indexes(i))), dataString, watchCommOp) <> 0 Then Continue For
                    Dim newRecNo As Long = strToLng(Mid(dataString, 25, 6))
                    Dim cardNo As Long, status As Integer, readDate As Date, readerNo As Integer
                    If Not _parseRecord(SetObjToStr(dr("f_ControllerSN")), dataString, cardNo, status, readDate, readerNo) Then Continue For
                    ' First answer with index 0 and N records: the index becomes N + 1, and the
                    ' record shown then is already old when N > 1. Next the controller is asked
                    ' for N + 1; an empty slot fails parsing and leaves the index, and once a
                    ' swipe fills it, it is shown and the index moves to N + 2.
                    Dim bOld As Boolean = (indexes(i) = 0 AndAlso newRecNo > 1)
                    If indexes(i) = 0 Then
                        indexes(i) = newRecNo + 1
                    Else
                        indexes(i) += 1
                    End If
                    ' Invoke runs _showSwipe on the UI thread, since it writes the grid's rows and
                    ' the list, and waits until it is done.
                    If Not bOld Then Me.Invoke(New Action(Of DataRow, String)(AddressOf _showSwipe), dr, dataString)
                Next
                Do While Now < endTime AndAlso Not bWatchStop
                    Thread.Sleep(20)
                Loop
            Loop
        Catch ex As ThreadInterruptedException
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A new swipe while watching: stored, listed with the consumer and the door, with the beep,
    ''' the camera capture of its reader and the PC second-card check of its group.
    ''' </summary>
    Private Sub _showSwipe(ByVal dr As DataRow, ByVal dataString As String)
        Try
            Dim sn As String = SetObjToStr(dr("f_ControllerSN"))
            Dim cardNo As Long, status As Integer, readDate As Date, readerNo As Integer
            ' The reply is parsed again here, on the UI thread.
            _parseRecord(sn, dataString, cardNo, status, readDate, readerNo)
            ' Stored first, so its record ID can name the camera file.
            Dim recID As Long = _storeRecord(dr, dataString)
            Dim consumerName As String = ""
            Dim groupName As String = ""
            Dim doorName As String = ""
            Dim doorID As Long = 0
            Dim readerID As Long = 0
            Dim cn As New OleDbConnection(g_cnStrAcc)
            Try
                cn.Open()
                Dim cmd As New OleDbCommand("SELECT f_ConsumerName, f_GroupName FROM v_b_ConsumerIDCard WHERE f_CardNO = ?", cn)
                cmd.Parameters.AddWithValue("f_CardNO", CStr(cardNo))
                Dim rd As OleDbDataReader = cmd.ExecuteReader()
                If rd.Read() Then
                    consumerName = SetObjToStr(rd("f_ConsumerName"))
                    groupName = SetObjToStr(rd("f_GroupName"))
                End If
                rd.Close()
                cmd = New OleDbCommand("SELECT f_ReaderID FROM t_b_Reader WHERE f_ControllerID = ? AND f_ReaderNO = ?", cn)
                cmd.Parameters.AddWithValue("f_ControllerID", dr("f_ControllerID"))
                cmd.Parameters.AddWithValue("f_ReaderNO", _readerNoStr(sn, readerNo))
                ' The "0" prefix gives 0 when the reader has no row, which skips the camera below.
                readerID = CLng("0" & SetObjToStr(cmd.ExecuteScalar()))
            Finally
                cn.Close()
            End Try
            ' The door digit is read from the reader name: "R2-B" gives "2", compared as text with
            ' f_DoorNO.
            Dim doorNo As String = Mid(_readerNoStr(sn, readerNo), 2, 1)
            For Each d As DataRow In dtDoors.Rows
                If d("f_ControllerID") = dr("f_ControllerID") AndAlso SetObjToStr(d("f_DoorNO")) = doorNo Then
                    doorName = SetObjToStr(d("f_DoorName"))
                    doorID = CLng(d("f_DoorID"))
                    ' dr becomes the row of the door that was swiped, so the message lands there
                    ' and not on the controller's first door used for polling.
                    dr = d
                End If
            Next
            Dim info As String
            ' Numbers up to SPECIAL_CARD_MAXIMIUM are shown as events rather than as people.
            If cardNo <= SPECIAL_CARD_MAXIMIUM Then
                info = resStr.GetString("strEvent") & " " & cardNo & " [" & bytToStr(status) & "]"
            Else
                info = cardNo & "  " & consumerName & "  " & IIf(status >= &H80, resStr.GetString("strDenied"), resStr.GetString("strAllowed")) & " [" & bytToStr(status) & "]"
            End If
            info = Format(readDate, "yyyy-MM-dd HH:mm:ss") & "  " & doorName & "  " & info
            _addInfo(dr, info, status >= &H80)
            ' Beeps when either the program setting or the "watchingNewRecordBeeper" key asks for
            ' it.
            If gbWatchingNewRecordBeeper OrElse GetKeyVal("watchingNewRecordBeeper") = "1" Then Beep()
            ' A capture needs both a stored record and a known reader.
            If recID > 0 AndAlso readerID > 0 Then _capture(readerID, recID)
            ' The second-card check applies only to cards of people who belong to a group.
            If gbPCCheckAccess AndAlso groupName <> "" AndAlso cardNo > SPECIAL_CARD_MAXIMIUM Then _pcCheckAccess(groupName, consumerName, doorID, doorName, readDate)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ' A camera bound to the reader (t_b_CameraTriggerSource) records the swipe under its record ID.
    Private Sub _capture(ByVal readerID As Long, ByVal recID As Long)
        ' The capture window hosts the viewer's ActiveX control, which only Windows can show.
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return
        ' On a database error nothing is captured.
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Dim dt As New DataTable
        Try
            Dim cmd As New OleDbCommand("SELECT t_b_Camera.* FROM t_b_Camera INNER JOIN t_b_CameraTriggerSource ON t_b_Camera.f_CameraId = t_b_CameraTriggerSource.f_CameraId WHERE t_b_Camera.f_Enabled = 1 AND t_b_CameraTriggerSource.f_ReaderID = ?", cn)
            cmd.Parameters.AddWithValue("f_ReaderID", readerID)
            dt = _fillTable(cmd)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Return
        End Try
        For Each r As DataRow In dt.Rows
            Try
                ' The Hashtable returns Nothing for a camera not yet opened; a closed window is
                ' replaced by a new one.
                Dim cam As dfrmWebCamera = arrCamera(r("f_CameraId"))
                If cam Is Nothing OrElse cam.IsDisposed Then
                    cam = New dfrmWebCamera
                    cam.ipAddr = SetObjToStr(r("f_CameraIP"))
                    cam.port = CInt(r("f_CameraPort"))
                    cam.cameraNo = CInt(r("f_CameraNo"))
                    cam.Text = SetObjToStr(r("f_CameraName"))
                    cam.Show()
                    arrCamera(r("f_CameraId")) = cam
                End If
                ' The "OnlyCapturePhoto" key chooses a photo or a video, named after the record ID
                ' under gPath4PhotoAvi.
                If GetKeyVal("OnlyCapturePhoto") = "1" Then
                    cam.capturePhoto(gPath4PhotoAvi & recID & ".jpg")
                Else
                    cam.startRecord(gPath4PhotoAvi & recID & ".avi")
                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        Next
    End Sub

    ' A swipe by a consumer of a group with an active PC check (t_b_group4PCCheckAccess) asks for
    ' the second card through dfrmPCCheckAccess, which calls pcCheckAccess_OpenDoor_Invoke back.
    Private Sub _pcCheckAccess(ByVal groupName As String, ByVal consumerName As String, ByVal doorID As Long, ByVal doorName As String, ByVal readDate As Date)
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            Dim cmd As New OleDbCommand("SELECT COUNT(*) FROM t_b_Group a, t_b_group4PCCheckAccess b WHERE a.f_GroupID = b.f_GroupID AND b.f_CheckAccessActive = 1 AND b.f_GroupType = 0 AND a.f_GroupName = ?", cn)
            cmd.Parameters.AddWithValue("f_GroupName", groupName)
            ' Returns when the group has no active check; the Finally still closes the connection.
            If CLng(cmd.ExecuteScalar()) = 0 Then Return
        Finally
            cn.Close()
        End Try
        ' One window is reused; a new one is made only when none exists or it was closed.
        If dfrmPCCheck Is Nothing OrElse dfrmPCCheck.IsDisposed Then
            dfrmPCCheck = New dfrmPCCheckAccess
            dfrmPCCheck.parentFrm = Me
        End If
        ' While a check is under way, or all were cancelled, new swipes are not checked.
        If dfrmPCCheck.bDealing OrElse dfrmPCCheck.bCancelAll Then Return
        dfrmPCCheck.strGroupname = groupName
        dfrmPCCheck.strConsumername = consumerName
        dfrmPCCheck.strDoorId = doorID.ToString
        dfrmPCCheck.strDoorFullName = doorName
        dfrmPCCheck.strNow = readDate.ToString
        ' Marked as dealing before Show, so the next swipe is turned away.
        dfrmPCCheck.bDealing = True
        dfrmPCCheck.Show()
    End Sub
#End Region

    Private Sub frmWatch4SingleClient_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Both flags stop the watch loop and any collection or upload loop.
        bWatchStop = True
        gbStopComm = True
        ' Waits up to two seconds for the thread; as a background thread it cannot keep the
        ' program running.
        If watchThread IsNot Nothing Then watchThread.Join(2000)
        ' Camera windows opened by this console are closed with it.
        For Each cam As dfrmWebCamera In arrCamera.Values
            If Not cam.IsDisposed Then cam.Close()
        Next
        If dfrmPCCheck IsNot Nothing AndAlso Not dfrmPCCheck.IsDisposed Then dfrmPCCheck.Close()
        If accessCheck IsNot Nothing Then accessCheck.Dispose()
        ' Any later _send on the UI path then returns -53.
        wgCommOp = Nothing
    End Sub
End Class

' The console uploads the privileges through the routines of these two forms, which build the
' 0711 frames: dfrmCardLostRegister's per-controller layout (firmware 0x50 and above) and
' dfrmPrivilegeCopy's per-door layout.
Partial Public Class dfrmCardLostRegister
    ''' <summary>A form that is not shown, for its controllerAllowAccess, with the lists of _dataTableLoad.</summary>
    Friend Shared Function newAccessCheck() As dfrmCardLostRegister
        ' The form is never shown; _dataTableLoad fills the lists that controllerAllowAccess uses.
        Dim f As New dfrmCardLostRegister
        f._dataTableLoad()
        Return f
    End Function

    ''' <summary>Every privilege of one controller (uploadAdded_V50); the routine's status.</summary>
    Friend Function uploadControllerPrivileges(ByVal doors As DataTable, ByVal controllerID As Long) As Long
        ' Clone copies the columns only; only the rows of this controller are imported.
        dtSelectedDoors = doors.Clone()
        For Each dr As DataRow In doors.Rows
            If CLng(dr("f_ControllerID")) = controllerID Then dtSelectedDoors.ImportRow(dr)
        Next
        ' A controller without loaded doors returns -53 and nothing is sent.
        If dtSelectedDoors.Rows.Count = 0 Then Return -53
        totalUploaded = 0
        uploadAdded_V50(0, "")
        ' Returns retVal as uploadAdded_V50 leaves it.
        Return retVal
    End Function
End Class

Partial Public Class dfrmPrivilegeCopy
    ''' <summary>Every privilege of each door of one controller (uploadAdded, door by door).</summary>
    Friend Function uploadControllerPrivileges(ByVal doors As DataTable, ByVal controllerID As Long) As Long
        dtSelectedDoors = doors.Clone()
        For Each dr As DataRow In doors.Rows
            If CLng(dr("f_ControllerID")) = controllerID Then dtSelectedDoors.ImportRow(dr)
        Next
        ' The upload count is reset before the doors are uploaded in turn.
        totalUploaded = 0
        For i As Integer = 0 To dtSelectedDoors.Rows.Count - 1
            uploadAdded(i)
            ' gbStopComm is checked after each door; when set, the remaining doors are skipped and
            ' -54 is returned.
            If gbStopComm Then Return -54
        Next
        Return 0
    End Function
End Class
