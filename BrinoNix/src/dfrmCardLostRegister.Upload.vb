' Re-uploads the card privileges of the one consumer chosen in the lost-card list to the enabled
' door controllers where that consumer holds privileges. The click handler loads the consumer's
' doors and record, probes each controller, estimates the run time and asks before long runs. It
' then runs a delete pass followed by an add pass, choosing per-controller V50 routines or
' per-door routines by firmware version. uploadAdded builds one fixed-length hex frame per
' privilege row and sends each over the link opened through wgCommOp. Form-level fields carry
' state between the two methods: dtSelectedDoors, dvSelectedUsers4upload, totalUploaded,
' time4upload and retVal, which each upload routine sets for the caller to read.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Resources
Imports BrinoNix.wgTools
Imports BrinoNix.wgConst
Imports BrinoNix.iCCardGlobal
Imports BrinoNix.wgDatabase
Imports BrinoNix.WGComm

Partial Public Class dfrmCardLostRegister
    Inherits System.Windows.Forms.Form

    '定义本地通讯指针

    '通讯设置变量

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click

        ' Every early exit jumps to finally_line, so the outer Catch only logs unexpected errors;
        ' the form fields filled here (ds, dtSelectedDoors, dtSelectedUsers,
        ' dvSelectedUsers4upload) are later read by the upload routines.
        Try
            Dim i As Integer
            Dim j As Long
            Dim matchCtrl(), upKfCtrl() As Boolean

            Dim matchFlag As Boolean

            Dim s4User As String
            ' The shared stop flag is cleared before any communication so that a stop request left
            ' over from a previous run does not cut this one short; uploadAdded checks the flag
            ' once per privilege row.
            GlobalVar.gbStopComm = False
            Dim cnAccess As New OleDbConnection(g_cnStrAcc)


            '取有权限的控制器

            Dim static_SQL As String
            Dim tAdapter As OleDbDataAdapter
            Dim tCmd As OleDbCommand
            Dim controllerAdapter As OleDbDataAdapter

            ds = New DataSet("Users-Doors")

            ' The first query only tests whether the consumer has any privilege at all; all three
            ' queries bind the same consumer ID, taken from dvOptionalUsers at the list's selected
            ' index.
            static_SQL = " SELECT DISTINCT f_ControllerID from v_d_Privilege where  f_ConsumerID=?"
            tCmd = New OleDbCommand(static_SQL, cnAccess)
            tCmd.Parameters.AddWithValue("@f_ConsumerID", dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_ConsumerID"))
            tAdapter = New OleDbDataAdapter(tCmd)
            Try
                tAdapter.Fill(ds, "Controller4Privilege")
            Catch exp As Exception
                iCCardGlobal.wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            End Try
            ' With no privileged controller there is nothing to send, so the form is reset through
            ' btnOK and the handler ends.
            If ds.Tables("Controller4Privilege").Rows.Count <= 0 Then
                btnOK.PerformClick()
                GoTo finally_line
            End If

            '允许使用的控制器
            static_SQL = "Select * from v_b_door where f_doorEnabled=1 and f_ControllerEnabled=1 and f_ControllerID IN ("
            static_SQL = static_SQL & " SELECT DISTINCT f_ControllerID from v_d_Privilege where  f_ConsumerID=?"
            static_SQL = static_SQL & " )"
            tCmd = New OleDbCommand(static_SQL, cnAccess)
            tCmd.Parameters.AddWithValue("@f_ConsumerID", dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_ConsumerID"))
            controllerAdapter = New OleDbDataAdapter(tCmd)




            dsSelectedUser = New DataSet("SelectedUsers")
            ' The display name is built with each database's own conversion syntax, CONVERT for
            ' SQL Server and CStr otherwise; consumer number 15 gives "15- " followed by the name.
            If wgTools.isSqlServer = True Then


                static_SQL = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName]   FROM [v_b_ConsumerIDCard]  WHERE f_ConsumerID=?"

            Else

                static_SQL = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName]   FROM [v_b_ConsumerIDCard]  WHERE f_ConsumerID=?"
            End If


            tCmd = New OleDbCommand(static_SQL, cnAccess)
            tCmd.Parameters.AddWithValue("@f_ConsumerID", dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_ConsumerID"))
            Dim tAdapter1 As OleDbDataAdapter = New OleDbDataAdapter(tCmd)
            Try
                dsSelectedUser.Clear()

                ' The doors are copied into a separate table so later work on dtSelectedDoors
                ' leaves ds untouched; a failure in any of these fills is only logged, and the
                ' handler goes on.
                controllerAdapter.Fill(ds, "SelectedDoors")
                dtSelectedDoors = New DataTable

                dtSelectedDoors = ds.Tables("SelectedDoors").Copy

                dtSelectedDoors.AcceptChanges()


                tAdapter1.Fill(ds, "SelectedUsers")


                dtSelectedUsers = ds.Tables("SelectedUsers")
                dvSelectedUsers = New DataView(dtSelectedUsers)
                ' A second view on the same table lets uploadAdded change its RowFilter for each
                ' card without disturbing the sorted dvSelectedUsers.
                dvSelectedUsers4upload = New DataView(dtSelectedUsers)
                dvSelectedUsers.RowFilter = ""
                dvSelectedUsers.Sort = "f_ConsumerNO ASC"

                dtSelectedUsers.AcceptChanges()

            Catch exp As Exception
                iCCardGlobal.wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            Finally

            End Try

            Dim cnAcc As New OleDbConnection(g_cnStrAcc)
            Dim inRecFlag As Boolean = False
            matchFlag = False


            Try
                ' Both ID lists are comma-separated and end with "0", so doors 3 and 7 give
                ' "3,7,0".
                Dim s4Controller As String = ""
                '获取控制器目录
                For i = 0 To dtSelectedDoors.Rows.Count - 1
                    s4Controller = s4Controller & dtSelectedDoors.Rows(i)("f_DoorID") & ","

                Next
                s4Controller = s4Controller & "0"


                s4User = ""
                ' s4User stays empty when the selection is empty or equals usersNum; otherwise it
                ' lists consumer IDs, e.g. "12,0". It is passed to the V50 delete and add
                ' routines.
                If dtSelectedUsers.Rows.Count = usersNum Or dtSelectedUsers.Rows.Count = 0 Then
                    '所有用户存取权限全部上传

                Else


                    For i = 0 To dtSelectedUsers.Rows.Count - 1
                        s4User = s4User & dtSelectedUsers.Rows(i)("f_ConsumerID") & ","
                    Next

                    s4User = s4User & "0"
                End If

            Catch exp2 As Exception
                iCCardGlobal.wgDebugWrite(exp2.ToString, EventLogEntryType.Error)
                MsgBox(exp2.Message, MsgBoxStyle.Critical, MSGTITLE)

            Finally

                If cnAcc.State <> ConnectionState.Closed Then
                    cnAcc.Close()
                End If
            End Try

            ' If no door passed the filters, nothing further happens.
            If dtSelectedDoors.Rows.Count <= 0 Then
                GoTo finally_line
            End If

            Dim sHave As String

            Dim maxRecNumForDeleted As Long
            Dim addNeededTime As Long


            getIntervalComport4SingleClient()

            sHave = ""
            _displayProc()

            time4upload = 0
            recNum = 0
            ' Every door is probed before anything is changed, and a door that does not answer 0
            ' aborts the whole run: the form is reset through btnOK_Click and closed, so no
            ' controller gets a partial update.
            For j = 0 To dtSelectedDoors.Rows.Count - 1
                sHave = _GetRunInfo4SingleClient(j)
                If CDbl(sHave) <> 0 Then
                    MsgBox(dtSelectedDoors.Rows(j)("f_DoorFullName") & resStr.GetString("strCommFailed"), MsgBoxStyle.Critical, MSGTITLE)
                    matchFlag = False

                    '重新刷新窗体参数，恢复默认


                    btnOK_Click(Nothing, Nothing)

                    _HideProc()


                    MsgBox(resStr.GetString("strUploadFail"), MsgBoxStyle.Critical, MSGTITLE)
                    Me.Close()

                    GoTo finally_line

                Else

                    ' The estimate grows per door by the per-record timeout for registerCardNum
                    ' times the number of selected user rows; two doors, a per-record value of 2
                    ' and one user give 4, below the prompt threshold.
                    maxRecNumForDeleted = getTimeout4UploadUpdateOneRegister(registerCardNum)
                    addNeededTime = maxRecNumForDeleted * dtSelectedUsers.Rows.Count
                    time4upload = time4upload + addNeededTime
                    recNum = recNum + dtSelectedUsers.Rows.Count

                End If

            Next



            ' Above 5 the estimate is shown and the user may cancel before anything is written.
            If time4upload > 5 Then
                If MsgBox(resStr.GetString("strProbablyTime") & CStr(time4upload) & resStr.GetString("strContinueUpload"), MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then

                    GoTo finally_line

                End If

            End If

            _displayProc()
            totalUploaded = 0

            ' upKfCtrl marks doors served by the per-controller V50 routines and matchCtrl those
            ' served by the per-door routines; the add loop reads both, so each door's add uses
            ' the same family as its delete.
            ReDim matchCtrl(dtSelectedDoors.Rows.Count - 1)
            ReDim upKfCtrl(dtSelectedDoors.Rows.Count - 1)

            Dim oldSN As String = ""


            For j = 0 To dtSelectedDoors.Rows.Count - 1

                matchCtrl(j) = False
                upKfCtrl(j) = False
                ' This call sets iFirmwareVersion, which the branches below test.
                _GetProductInfo4SingleClient(j)

                If iFirmwareVersion >= 80 Then
                    upKfCtrl(j) = True
                    '上传删除卡片信息
                    Dim sn As Long = CLng(getControllerSn(dtSelectedDoors.Rows(j)("f_ControllerNO")))


                    ' Firmware 80 and above is handled per controller, so doors sharing one serial
                    ' get a single delete; wrapping the serial in dashes stops serial 12 from
                    ' matching inside "-123-".
                    If oldSN.IndexOf("-" & sn & "-") < 0 Then
                        oldSN = oldSN & "-" & sn & "-"
                        uploadDeleted_V50(j, s4User)
                        matchFlag = True
                    End If


                ElseIf iFirmwareVersion >= 17 Then


                    ' The per-door path reads run info again just before deleting, as the add pass
                    ' does before uploadAdded.
                    _GetRunInfo4SingleClient(j)


                    uploadDeleted(j)
                    matchFlag = True
                    matchCtrl(j) = True


                ElseIf iFirmwareVersion = 0 Then

                    ' A version of 0 is reported as a communication failure, and versions 1 to 16
                    ' as unsupported; either one ends the loop with matchFlag false.
                    MsgBox(dtSelectedDoors.Rows(j)("f_DoorFullName") & resStr.GetString("strCommFailed"), MsgBoxStyle.Critical, MSGTITLE)
                    matchFlag = False
                    Exit For

                Else


                    MsgBox(dtSelectedDoors.Rows(j)("f_DoorFullName") & resStr.GetString("strDontSupport"), MsgBoxStyle.Critical, MSGTITLE)
                    matchFlag = False
                    Exit For
                End If


            Next
            ' The form is reset after the delete pass whatever its outcome; if no door reached an
            ' upload routine, matchFlag is still false and the run ends before any add.
            btnOK_Click(Nothing, Nothing)

            If Not matchFlag Then

                _HideProc()


                MsgBox(resStr.GetString("strUploadFail"), MsgBoxStyle.Critical, MSGTITLE)
                Me.Close()

                GoTo finally_line
            End If


            ' The progress count restarts for the add pass, and oldSN is cleared so each V50
            ' controller gets exactly one add call.
            totalUploaded = 0

            oldSN = ""
            For j = 0 To dtSelectedDoors.Rows.Count - 1

                If upKfCtrl(j) Then

                    Dim sn As Long = CLng(getControllerSn(dtSelectedDoors.Rows(j)("f_ControllerNO")))
                    If oldSN.IndexOf("-" & sn & "-") < 0 Then
                        oldSN = oldSN & "-" & sn & "-"

                        uploadAdded_V50(j, s4User)

                        ' retVal is the result left by the upload routine just called; any
                        ' non-zero value stops the add pass and the run is logged as failed.
                        If retVal <> 0 Then
                            matchFlag = False
                            Exit For
                        End If

                    End If


                ElseIf matchCtrl(j) Then

                    _GetRunInfo4SingleClient(j)
                    uploadAdded(j)


                    If retVal <> 0 Then

                        matchFlag = False
                        Exit For
                    End If

                End If


            Next

            ' Both outcomes are written to the log with the consumer name, the form title and the
            ' button text.
            _HideProc()
            If matchFlag Then
                iCCardGlobal.wgLog(dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_ConsumerName") & " " & Me.Text & " " & btnUpload.Text & "  " & resStr.GetString("strOperateSuccess") & ".", EventLogEntryType.Information, Nothing)

                MsgBox(resStr.GetString("strOperateSuccess"), MsgBoxStyle.Information, MSGTITLE)

                Me.Close()


            Else
                iCCardGlobal.wgLog(dvOptionalUsers(lstOptionalUsers.SelectedIndex)("f_ConsumerName") & " " & Me.Text & " " & btnUpload.Text & "  " & resStr.GetString("strUploadFail") & ".", EventLogEntryType.Information, Nothing)

                MsgBox(resStr.GetString("strUploadFail"), MsgBoxStyle.Critical, MSGTITLE)
                Me.Close()

            End If

finally_line:

        Catch exp As Exception
            iCCardGlobal.wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try


    End Sub
    ''' <summary>
    ''' Sends the selected users' privileges for one door to its controller, one frame per card.
    ''' retVal ends as 0 on success, the link code when an open or send fails, -53 for a bad card or
    ''' no comm object, -54 on stop and -1 on an exception.
    ''' </summary>
    Private Sub uploadAdded(ByVal doorIndex As Long)
        '上传增加卡数据
        Dim data_buf(33) As Byte
        Dim receb As String = ""

        Dim iDoorNo As Integer
        Dim iPos As Integer


        Dim uploadIn As New OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Dim controllerComport, controllerID As String
        Dim controllerIP, controllerIP_port As String
        Dim controllerComLongCount As Integer
        Dim sRetInfo As String = ""


        ' lTimes is replaced by commTimeOut before it is handed to comm_open.
        Dim lTimes As Long = 1000
        Dim tryNum As Integer = 0
        Dim iTryUploadTotoal As Long = 0

        Dim maxTotalSends As Long
        Dim sendTotals As Long

        Dim oldCtrlSn, currentCtrlSn As Long
        oldCtrlSn = -1
        currentCtrlSn = -1
        lTimes = commTimeOut

        Try
            iDoorNo = doorIndex
            ' The door's controller number is the key for the serial, port, IP and IP-port
            ' lookups; the serial is also turned into hex for the frame header.
            iPos = dtSelectedDoors.Rows(iDoorNo)("f_ControllerNO")
            controllerID = getControllerSn(CStr(iPos))

            controllerComport = getComPort(CStr(iPos))
            Dim strSN As String
            strSN = Hex(CLng(controllerID))
            controllerIP = getIP(CStr(iPos))
            controllerIP_port = getIPport(CStr(iPos))

            If wgCommOp Is Nothing Then
                currentCtrlSn = -53
            Else
                currentCtrlSn = wgCommOp.comm_open(controllerComport, controllerIP, controllerIP_port, lTimes, controllerComLongCount)

            End If
            ' Only a result of 0 from comm_open leads to sending; any other code goes to the
            ' failure report below.
            If currentCtrlSn = 0 Then

                maxTotalSends = 0
                sendTotals = 1




                Dim sTemp1 As String
                Dim strTemp As String


                Dim adoCmdDoorPri As OleDbCommand

                Dim dr As OleDbDataReader

                ' Card numbers are stored as text, so each is left-padded with spaces to 20
                ' characters before sorting; this puts "99" before "100" as numbers would, and
                ' record numbers follow card order.
                sTemp1 = " SELECT * from v_d_Privilege where  [f_DoorID]= ?  ORDER BY   Right('                    ' + [f_CardNO],20) ASC"
                adoCmdDoorPri = New OleDbCommand(sTemp1, uploadIn)
                adoCmdDoorPri.Parameters.AddWithValue("@f_DoorID", dtSelectedDoors.Rows(iDoorNo)("f_DoorID"))
                If uploadIn.State = ConnectionState.Closed Then
                    uploadIn.Open()
                End If

                Dim firstCardDataSet As New DataSet("doorCardControl")
                Dim tAdapter As OleDbDataAdapter

                Dim firstCardDataTable As DataTable
                Dim moreCardDataTable As DataTable

                Dim firstCardDataView As DataView
                Dim moreCardDataView As DataView
                Dim openFirstcard, openMorecard As Long


                ' Both feature tables are loaded whole once and then filtered per card through
                ' views; an empty table skips its filter altogether.
                sTemp1 = " SELECT * from t_d_doorFirstCardUsers  "
                tAdapter = New OleDbDataAdapter(sTemp1, uploadIn)
                tAdapter.Fill(firstCardDataSet, "t_d_doorFirstCardUsers")
                firstCardDataTable = firstCardDataSet.Tables("t_d_doorFirstCardUsers")
                firstCardDataView = New DataView(firstCardDataTable)
                openFirstcard = firstCardDataView.Count

                sTemp1 = " SELECT * from t_d_doorMoreCardsUsers  "
                tAdapter = New OleDbDataAdapter(sTemp1, uploadIn)
                tAdapter.Fill(firstCardDataSet, "t_d_doorMoreCardsUsers")
                moreCardDataTable = firstCardDataSet.Tables("t_d_doorMoreCardsUsers")

                moreCardDataView = New DataView(moreCardDataTable)
                openMorecard = moreCardDataView.Count

                dr = adoCmdDoorPri.ExecuteReader(CommandBehavior.Default)


                sendTotals = 0

                While (dr.Read())

                    ' A stop request ends the loop with -54, which then reaches retVal.
                    If GlobalVar.gbStopComm Then
                        currentCtrlSn = -54
                        Exit While
                    End If


                    ' A failed send or a bad card leaves currentCtrlSn non-zero, so the loop stops
                    ' at the next row and no further frames go out.
                    If currentCtrlSn <> 0 Then
                        Exit While
                    End If


                    ' Only rows of selected users are sent; rows whose card number is not numeric
                    ' are skipped and not counted.
                    dvSelectedUsers4upload.RowFilter = "f_ConsumerID = " & dr("f_ConsumerID")

                    If dvSelectedUsers4upload.Count > 0 Then

                        If IsNumeric(SetObjToStr(dr("f_CardNo"))) Then

                            ' sendTotals counts the frames built for this door and doubles as the
                            ' record number written into each frame, starting at 1.
                            sendTotals = sendTotals + 1

                            tryNum = 0
                            ' An invalid card is reported and marks the run -53, which ends the
                            ' loop at the next row.
                            If Not isValidWg26Card(CLng(dr("f_CardNo"))) Then
                                wgDebugWrite(dr("f_CardNo") & "--" & resStr.GetString("strCardNOisWrong"), EventLogEntryType.Error)
                                MsgBox(vbCrLf & vbCrLf & vbCrLf & vbCrLf & dr("f_CardNo") & "--" & resStr.GetString("strCardNOisWrong"), MsgBoxStyle.Critical, MSGTITLE)
                                currentCtrlSn = -53

                            Else

                                sTemp1 = ""

                                ' The header takes the first four hex digits of the serial with
                                ' their pairs swapped, so "ABCD" gives "CDAB", followed by the
                                ' fixed text "0711".
                                sTemp1 = sTemp1 & Mid(strSN, 3, 2) & Mid(strSN, 1, 2)
                                sTemp1 = sTemp1 & "0711"

                                sTemp1 = sTemp1 & intToStr4(sendTotals)  '序列号作为记录号


                                ' The card number is split at 100000: 12345678 gives 45678 through
                                ' intToStr4 and 123 through bytToStr, since Int floors the
                                ' floating division.
                                sTemp1 = sTemp1 & intToStr4(CLng(dr("f_CardNo")) Mod 100000)

                                sTemp1 = sTemp1 & bytToStr(Int(CLng(dr("f_CardNo")) / 100000))

                                sTemp1 = sTemp1 & bytToStr(CLng(dr("f_DoorNO")))


                                Dim m_dbegin As Byte
                                Dim m_dend As Byte

                                ' msDateToWgDate yields two bytes per date, appended second byte
                                ' first, for the start date and then the end date.
                                msDateToWgDate(dr("f_BeginYMD"), m_dbegin, m_dend, 0, 0)
                                sTemp1 = sTemp1 & bytToStr(CInt(m_dend))
                                sTemp1 = sTemp1 & bytToStr(CInt(m_dbegin))


                                msDateToWgDate(dr("f_EndYMD"), m_dbegin, m_dend, 0, 0)

                                sTemp1 = sTemp1 & bytToStr(CInt(m_dend))
                                sTemp1 = sTemp1 & bytToStr(CInt(m_dbegin))

                                sTemp1 = sTemp1 & bytToStr(CLng(dr("f_ControlSegID")))
                                ' Only the first six hex characters of the eight produced for the
                                ' password are kept.
                                sTemp1 = sTemp1 & Mid(lngToStr8(dr("f_Password")), 1, 6)



                                strTemp = "00"

                                ' The first-card flag is "01" when this door and consumer appear
                                ' in t_d_doorFirstCardUsers, otherwise "00".
                                If openFirstcard > 0 Then
                                    firstCardDataView.RowFilter = "f_DoorID=" & dr("f_DoorID") & " AND f_ConsumerID= " & dr("f_ConsumerID")

                                    If firstCardDataView.Count > 0 Then
                                        strTemp = "01"

                                    End If

                                End If


                                sTemp1 = sTemp1 & strTemp

                                strTemp = "00"

                                ' The more-cards field is the group ID byte from the first
                                ' matching row, or "00" when none matches.
                                If openMorecard > 0 Then
                                    moreCardDataView.RowFilter = "f_DoorID=" & dr("f_DoorID") & " AND f_ConsumerID= " & dr("f_ConsumerID")

                                    If moreCardDataView.Count > 0 Then
                                        strTemp = bytToStr(CLng(moreCardDataView(0)("f_MoreCards_GrpID")))

                                    End If

                                End If

                                sTemp1 = sTemp1 & strTemp
                                ' 补零

                                sTemp1 = sTemp1.PadRight(60, CChar("0"))

                                ' The body is padded to 60 characters with '0' before the checksum
                                ' is taken over all of it, and the frame is then wrapped in 7E and
                                ' 0D.
                                sTemp1 = sTemp1 & _checkSum(sTemp1)

                                sTemp1 = "7E" & sTemp1 & "0D"
                                receb = sTemp1



                                ' The time estimate is shown only when it exceeds 1; the count
                                ' runs across doors as totalUploaded plus this door's frames.
                                If time4upload > 1 Then

                                    iCCardGlobal.gRunInfo = resStr.GetString("strDownloading") & ":" & totalUploaded + sendTotals & "......" & resStr.GetString("strTime4Upload") & time4upload

                                Else

                                    iCCardGlobal.gRunInfo = resStr.GetString("strDownloading") & ":" & totalUploaded + sendTotals
                                End If


                                iCCardGlobal.gProcVal = totalUploaded + sendTotals

                                ' DoEvents lets pending window events, such as a stop request, be
                                ' handled between cards.
                                System.Windows.Forms.Application.DoEvents()


                                If wgCommOp Is Nothing Then
                                    currentCtrlSn = -53
                                Else
                                    Dim s As DateTime
                                    s = Now()
                                    ' The reply wait for each frame is the per-record value times
                                    ' 1000 plus 400; the reply text lands in sRetInfo.
                                    currentCtrlSn = wgCommOp.comm_get(controllerComport, controllerIP, receb, getTimeout4UploadUpdateOneRegister(registerCardNum) * 1000 + 400, controllerComLongCount, sRetInfo, getValidIPPort(controllerIP_port))
                                End If

                            End If
                        End If
                    End If

                End While


                sRetInfo = currentCtrlSn.ToString
                oldCtrlSn = currentCtrlSn
                ' On either outcome totalUploaded grows by the frames built for this door, so the
                ' count includes the one whose send failed.
                If currentCtrlSn <> 0 Then

                    iCCardGlobal.gRunInfo = Now() & resStr.GetString("strDownloadFailed") & "[" & currentCtrlSn & "]......" & resStr.GetString("strDownloaded") & ":" & totalUploaded + sendTotals

                    totalUploaded = totalUploaded + sendTotals

                    iCCardGlobal.gProcVal = totalUploaded
                Else
                    iCCardGlobal.gRunInfo = Now() & resStr.GetString("strDownloadSuccessfullyTotal") & totalUploaded + sendTotals

                    totalUploaded = totalUploaded + sendTotals

                    iCCardGlobal.gProcVal = totalUploaded

                End If

                iCCardGlobal.wgDebugWrite(controllerID & "--ADD-" & resStr.GetString("strDownloadTries") & " = " & iTryUploadTotoal, EventLogEntryType.Error)


            Else
                sRetInfo = currentCtrlSn.ToString
                oldCtrlSn = currentCtrlSn

                ' The open-failure text includes the IP only when the port name contains SMALL or
                ' IP.
                If UCase(controllerComport).IndexOf("SMALL") >= 0 OrElse UCase(controllerComport).IndexOf("IP") >= 0 Then


                    iCCardGlobal.wgDebugWrite(controllerComport & "." & controllerIP & resStr.GetString("strOpenFailed") & "[" & iCCardGlobal.getCommStatusDesc(currentCtrlSn) & "]", EventLogEntryType.Error)

                    iCCardGlobal.gRunInfo = controllerComport & "." & controllerIP & resStr.GetString("strOpenFailed") & "[" & iCCardGlobal.getCommStatusDesc(currentCtrlSn) & "]"
                Else
                    iCCardGlobal.wgDebugWrite(SetObjToStr(controllerComport) & resStr.GetString("strOpenFailed") & "[" & iCCardGlobal.getCommStatusDesc(currentCtrlSn) & "]", EventLogEntryType.Error)

                    iCCardGlobal.gRunInfo = SetObjToStr(controllerComport) & resStr.GetString("strOpenFailed") & "[" & iCCardGlobal.getCommStatusDesc(currentCtrlSn) & "]"

                End If
            End If


            ' Return still runs the Finally block, which closes the database, closes the link and
            ' copies the result into retVal.
            Return

        Catch exp As Exception
            iCCardGlobal.wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            ' An error after the link opened is a failure too, so retVal is not left at 0.
            currentCtrlSn = -1

        Finally
            If uploadIn.State = ConnectionState.Open Then
                uploadIn.Close()

            End If

            ' Without a comm object the result is forced to -53, overriding any earlier code.
            If wgCommOp Is Nothing Then
                currentCtrlSn = -53

            Else

                Try
                    wgCommOp.comm_close()

                Catch exp As Exception

                End Try

            End If
            ' btnUpload_Click reads retVal after each call to decide whether the add pass goes on.
            retVal = currentCtrlSn

        End Try

    End Sub


End Class
