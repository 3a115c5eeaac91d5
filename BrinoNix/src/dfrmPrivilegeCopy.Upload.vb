' Pushes door access privileges from the database to access controllers over a serial or IP link,
' one card per frame, and holds a few UI helpers for the form. uploadAdded and uploadDeleted each
' take an index into dtSelectedDoors, open the link through wgCommOp, and send hex frames with
' comm_get. They report progress through the shared gRunInfo, gProcVal and totalUploaded, so
' callers can run several doors in turn and see a running total. Each method closes its own
' database connection and link in Finally. The per-frame reply timeout comes from
' getTimeout4UploadUpdateOneRegister, and the remaining handlers manage the progress window, the
' find window, double-click delete and the wait cursor.
Imports System.Data.OleDb

Partial Public Class dfrmPrivilegeCopy
    Inherits System.Windows.Forms.Form


#Region "Upload"


    ''' <summary>
    ''' Sends every privilege row of the door at dtSelectedDoors row doorIndex to its controller,
    ''' one "0711" frame per numeric card, then updates totalUploaded and gRunInfo with the outcome.
    ''' Exceptions are only logged, so a caller learns of failure solely from the run message and
    ''' counts.
    ''' </summary>
    Private Sub uploadAdded(ByVal doorIndex As Long)
        Dim sCmd As OleDbCommand
        Dim sCmdStr As String
        Dim cnAccess As OleDbConnection
        Dim comm As String
        Dim readAddress As Integer
        Dim controllerSn As String
        Dim controllerSnHex As String
        Dim strSend As String
        Dim lngCardNO As Long
        Dim lngReadTimes As Long
        Dim lngValidUsers As Long
        Dim dataReceived(33) As Byte
        Dim strRet As String = ""
        Dim lngRetVal As Long
        Dim uploadSN As Long
        Dim outval As Long
        Dim strExeResult As String
        Dim tmpCardNum As Long
        Dim tmpDoorID As Long
        Dim password As Long
        Dim cardNumCount As Long
        Dim tmpBeginYMD As DateTime
        Dim tmpEndYMD As DateTime
        Dim tmpControlSegID As Long
        Dim controllerNo As Integer


        Dim regnum As Integer
        Dim ipaddress As String
        Dim ipport As String
        Dim para3 As Integer
        Dim commTimeOut As Long
        commTimeOut = 1000
        para3 = 0
        uploadSN = 0
        cnAccess = New OleDbConnection(g_cnStrAcc)
        ipaddress = ""
        ipport = ""
        regnum = 0
        lngRetVal = -1
        outval = -1
        commTimeOut = Me.commTimeOut
        Try
            controllerNo = dtSelectedDoors.Rows(doorIndex)("f_ControllerNO")

            controllerSn = getControllerSn(controllerNo)
            comm = getComPort(controllerNo)

            ' The decimal serial text becomes hex, and each frame starts with its first four hex
            ' digits with the pairs swapped: serial 6699 gives "1A2B", which is sent as "2B1A".
            ' Non-numeric serial text makes CLng throw before the link is opened, and the Catch
            ' only logs it.
            controllerSnHex = Hex(CLng(controllerSn))

            ipaddress = getIP(controllerNo)
            ipport = getIPport(controllerNo)
            ' A missing wgCommOp gives -53, which takes the open-failed branch below like any
            ' other non-zero open result.
            If wgCommOp Is Nothing Then
                outval = -53
            Else
                outval = wgCommOp.comm_open(comm, ipaddress, ipport, commTimeOut, regnum)
            End If


            If outval = 0 Then

                lngReadTimes = 0
                lngValidUsers = 0

                lngReadTimes = 1
                sCmdStr = " SELECT * from v_d_Privilege where  " & "[f_DoorID]= ?"

                ' Left-padding the card number with spaces to 20 characters makes text order match
                ' numeric order, so "99" sorts before "100" and sequence numbers rise with card
                ' number.
                sCmdStr = sCmdStr & "  ORDER BY   Right('" & Space(20) & "' + " & "[f_CardNO]" & ",20) ASC"
                sCmd = New System.Data.OleDb.OleDbCommand(sCmdStr, cnAccess)
                sCmd.Parameters.AddWithValue("@f_DoorID", dtSelectedDoors.Rows(doorIndex)("f_DoorID"))
                If cnAccess.State = 0 Then
                    cnAccess.Open()
                End If


                Dim dsDoorCardControl As DataSet
                Dim daDoorFirstCardUsers As OleDbDataAdapter
                Dim dtDoorFirstCard As DataTable
                Dim dvDoorFirstCard As DataView
                Dim firstRow As Long
                Dim totalRow As Long

                Dim daDoorMoreCardsUsers As OleDbDataAdapter
                Dim dtDoorMoreCards As DataTable
                Dim dvDoorMoreCards As DataView


                dsDoorCardControl = New DataSet("doorCardControl")

                ' The first-card and more-cards tables are each loaded whole, once, before the
                ' loop, and every privilege row filters them in memory instead of querying per
                ' card. firstRow and totalRow are just their row counts, so an empty table skips
                ' filtering entirely.
                sCmdStr = " SELECT * from t_d_doorFirstCardUsers  "
                daDoorFirstCardUsers = New OleDb.OleDbDataAdapter(sCmdStr, cnAccess)
                daDoorFirstCardUsers.Fill(dsDoorCardControl, "t_d_doorFirstCardUsers")
                dtDoorFirstCard = dsDoorCardControl.Tables("t_d_doorFirstCardUsers")
                dvDoorFirstCard = New DataView(dtDoorFirstCard)

                firstRow = dvDoorFirstCard.Count

                sCmdStr = " SELECT * from t_d_doorMoreCardsUsers  "
                daDoorMoreCardsUsers = New OleDb.OleDbDataAdapter(sCmdStr, cnAccess)
                daDoorMoreCardsUsers.Fill(dsDoorCardControl, "t_d_doorMoreCardsUsers")
                dtDoorMoreCards = dsDoorCardControl.Tables("t_d_doorMoreCardsUsers")
                dvDoorMoreCards = New DataView(dtDoorMoreCards)
                totalRow = dvDoorMoreCards.Count


                Dim sdr As OleDbDataReader = sCmd.ExecuteReader

                lngValidUsers = 0
                ' The loop ends on a stop request (outval -54) or when the previous send returned
                ' non-zero, by which time the failing card has already been counted in
                ' lngValidUsers.
                While sdr.Read
                    If gbStopComm = True Then
                        outval = -54
                        Exit While
                    End If
                    If outval <> 0 Then
                        Exit While
                    End If

                    ' Rows whose card number isn't numeric are skipped and take no sequence
                    ' number.
                    If IsNumeric(SetObjToStr(sdr("f_CardNo"))) Then
                        lngValidUsers = lngValidUsers + 1
                        readAddress = 0

                        sCmdStr = ""
                        sCmdStr = [String].Concat(sCmdStr, Mid(controllerSnHex, 3, 2), Mid(controllerSnHex, 1, 2))
                        sCmdStr = [String].Concat(sCmdStr, "0711")
                        ' The sequence number is the 1-based count of cards sent so far in this
                        ' call, not the row position.
                        sCmdStr = [String].Concat(sCmdStr, intToStr4(CInt(lngValidUsers)))
                        ' The card number is split into the remainder and the whole quotient of
                        ' division by 100000, for example 1234567 gives 34567 and 12.
                        sCmdStr = [String].Concat(sCmdStr, intToStr4(CInt(CLng(sdr("f_CardNo")) Mod 100000)))
                        sCmdStr = [String].Concat(sCmdStr, bytToStr(CLng(Int(CLng(sdr("f_CardNo")) / 100000))))

                        sCmdStr = [String].Concat(sCmdStr, bytToStr(CLng(sdr("f_DoorNO"))))
                        Dim yy, mm, dd As Byte
                        tmpBeginYMD = sdr("f_BeginYMD")
                        Dim h, m As Byte
                        h = 0
                        m = 0
                        ' Only month and year reach the frame, month first, for both the begin and
                        ' the end date.
                        msDateToWgDate(tmpBeginYMD, yy, mm, h, m)

                        sCmdStr = [String].Concat(sCmdStr, bytToStr(mm))
                        sCmdStr = [String].Concat(sCmdStr, bytToStr(yy))
                        tmpEndYMD = sdr("f_EndYMD")
                        m = 0
                        h = 0
                        msDateToWgDate(tmpEndYMD, yy, mm, m, h)
                        sCmdStr = [String].Concat(sCmdStr, bytToStr(mm))
                        sCmdStr = [String].Concat(sCmdStr, bytToStr(yy))
                        sCmdStr = [String].Concat(sCmdStr, bytToStr(CLng(sdr("f_ControlSegID"))))

                        ' Only the first six characters of the eight-character password text are
                        ' sent.
                        sCmdStr = [String].Concat(sCmdStr, Mid(lngToStr8(sdr("f_Password")), 1, 6))

                        Dim enableFirstCard As String
                        enableFirstCard = "00"
                        ' The first-card flag is "01" when this consumer of this door appears in
                        ' the first-card table, otherwise "00".
                        If firstRow > 0 Then
                            dvDoorFirstCard.RowFilter = "f_DoorID=" & sdr("f_DoorID") & " AND f_ConsumerID= " & sdr("f_ConsumerID")
                            If dvDoorFirstCard.Count > 0 Then
                                enableFirstCard = "01"  'for firstcard
                            End If
                        End If
                        sCmdStr = [String].Concat(sCmdStr, enableFirstCard)
                        ' The same variable is reused for the more-cards field: the group id of
                        ' the first matching row, or "00" when none matches.
                        enableFirstCard = "00"
                        If totalRow > 0 Then

                            dvDoorMoreCards.RowFilter = "f_DoorID=" & sdr("f_DoorID") & " AND f_ConsumerID= " & sdr("f_ConsumerID")
                            If dvDoorMoreCards.Count > 0 Then
                                enableFirstCard = bytToStr(dvDoorMoreCards(0)("f_MoreCards_GrpID"))
                            End If
                        End If
                        sCmdStr = [String].Concat(sCmdStr, enableFirstCard)


                        ' Padding the body with "0" to 60 characters gives every frame the same
                        ' length before the checksum is appended and the body is wrapped in 7E and
                        ' 0D.
                        sCmdStr = sCmdStr.PadRight(60, "0")

                        sCmdStr = sCmdStr & _checkSum(sCmdStr)
                        sCmdStr = "7E" & sCmdStr & "0D"
                        strSend = sCmdStr

                        ' The count shown adds totalUploaded, so progress runs across all doors of
                        ' one operation.
                        If time4upload > 1 Then
                            gRunInfo = resStr.GetString("strDownloading") & ":" & CStr(totalUploaded + lngValidUsers) & "......" & resStr.GetString("strTime4Upload") & time4upload
                        Else
                            gRunInfo = resStr.GetString("strDownloading") & ":" & CStr(totalUploaded + lngValidUsers)
                        End If
                        gProcVal = totalUploaded + lngValidUsers

                        ' DoEvents lets the form repaint and lets a stop action set gbStopComm,
                        ' which the next pass of the loop checks.
                        Application.DoEvents()
                        If wgCommOp Is Nothing Then
                            outval = -53
                        Else

                            Dim tNow1 As DateTime = Now
                            ' The reply timeout in milliseconds grows with registerCardNum: 10000
                            ' gives 6.537 seconds, so 6537 + 400 = 6937 ms.
                            outval = wgCommOp.comm_get(comm, ipaddress, strSend, getTimeout4UploadUpdateOneRegister(registerCardNum) * 1000 + 400, regnum, strRet, getValidIPPort(ipport))

                        End If
                    End If
                End While
                strExeResult = outval.ToString
                lngRetVal = outval
                ' Both branches add lngValidUsers to totalUploaded, so a failed run still counts
                ' the cards it sent, including the one that failed.
                If outval = 0 Then
                    gRunInfo = Now & resStr.GetString("strDownloadSuccessfullyTotal") & totalUploaded + lngValidUsers
                    totalUploaded = totalUploaded + lngValidUsers
                    gProcVal = totalUploaded
                Else

                    gRunInfo = Now & resStr.GetString("strDownloadFailed") & "[" & outval & "]......" & resStr.GetString("strDownloaded") & ":" & totalUploaded + lngValidUsers
                    totalUploaded = totalUploaded + lngValidUsers
                    gProcVal = totalUploaded
                End If

                wgDebugWrite(controllerSn & "--ADD-" & resStr.GetString("strDownloadTries") & " = " & uploadSN, EventLogEntryType.Error)
                ' Exit Sub inside Try still runs Finally, which closes the connection and the
                ' link.
                Exit Sub
            Else
                strExeResult = outval.ToString
                lngRetVal = outval

                ' For port names containing SMALL or IP, the message also carries the IP address.
                If UCase(comm).IndexOf("SMALL") >= 0 OrElse UCase(comm).IndexOf("IP") >= 0 Then
                    wgDebugWrite(comm & "." & ipaddress & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(outval) & "]", EventLogEntryType.Error)

                    gRunInfo = comm & "." & ipaddress & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(outval) & "]"
                Else
                    wgDebugWrite(SetObjToStr(comm) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(outval) & "]", EventLogEntryType.Error)

                    gRunInfo = SetObjToStr(comm) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(outval) & "]"
                End If

                Exit Sub
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' Cleanup runs on every path, and errors from comm_close are swallowed so a failed
            ' close never escapes the method.
            If cnAccess.State = ConnectionState.Open Then
                cnAccess.Close()
            End If
            If wgCommOp Is Nothing Then
                outval = -53
            Else
                Try
                    wgCommOp.comm_close()

                Catch exptClose As Exception
                End Try
            End If

        End Try
    End Sub


    ''' <summary>
    ''' Sends a "0811" frame carrying only card and door number to the controller of door doorIndex,
    ''' for every row of dvSelectedUsers that has a card number. Opening, closing and error
    ''' reporting follow the same steps as uploadAdded.
    ''' </summary>
    Private Sub uploadDeleted(ByVal doorIndex As Long)
        'open the com serial port
        'download one by one
        Dim sCmdStr As String
        Dim cnAccess As OleDbConnection
        Dim comm As String
        Dim readAddress As Integer
        Dim controllerSn As String
        Dim controllerSnHex As String
        Dim strSend As String
        Dim lngCardNO As Long
        Dim lngReadTimes As Long
        Dim lngValidUsers As Long
        Dim dataReceived(33) As Byte
        Dim strRet As String = ""
        Dim lngRetVal As Long
        Dim uploadSN As Long
        Dim outval As Long
        Dim strExeResult As String
        Dim tmpCardNum As Long
        Dim tmpDoorID As Long
        Dim password As Long
        Dim cardNumCount As Long

        Dim controllerNo As Integer


        Dim regnum As Integer
        Dim ipaddress As String
        Dim ipport As String
        Dim para3 As Integer
        Dim commTimeOut As Long
        commTimeOut = 1000
        para3 = 0
        uploadSN = 0
        cnAccess = New OleDbConnection(g_cnStrAcc)
        ipaddress = ""
        ipport = ""
        regnum = 0
        lngRetVal = -1
        outval = -1
        commTimeOut = Me.commTimeOut
        Try
            controllerNo = dtSelectedDoors.Rows(doorIndex)("f_ControllerNO")

            controllerSn = getControllerSn(controllerNo)
            comm = getComPort(controllerNo)

            controllerSnHex = Hex(CLng(controllerSn))

            ipaddress = getIP(controllerNo)
            ipport = getIPport(controllerNo)
            If wgCommOp Is Nothing Then
                outval = -53
            Else
                outval = wgCommOp.comm_open(comm, ipaddress, ipport, commTimeOut, regnum)
            End If


            If outval = 0 Then

                lngReadTimes = 0
                lngValidUsers = 0

                lngReadTimes = 1


                lngValidUsers = 0

                Dim startRec As Long
                ' Rows are sent with no stop check. A failed send ends the loop, so the message
                ' shown is that of the failing card.
                For startRec = 0 To dvSelectedUsers.Count - 1

                    ' Rows with an empty card number are skipped but still use up an index, so
                    ' sequence numbers can jump. Card text is not checked for being numeric, so
                    ' CLng on other text throws and the Catch only logs it.
                    If SetObjToStr(dvSelectedUsers(startRec)("f_CardNO")) <> "" Then
                        readAddress = 0

                        sCmdStr = ""
                        sCmdStr = [String].Concat(sCmdStr, Mid(controllerSnHex, 3, 2), Mid(controllerSnHex, 1, 2))
                        sCmdStr = [String].Concat(sCmdStr, "0811")
                        ' Here the sequence number is the zero-based row index, unlike the 1-based
                        ' count in uploadAdded.
                        sCmdStr = [String].Concat(sCmdStr, intToStr4(CInt((startRec))))
                        sCmdStr = [String].Concat(sCmdStr, intToStr4(CInt(CLng(dvSelectedUsers(startRec)("f_CardNO")) Mod 100000)))
                        sCmdStr = [String].Concat(sCmdStr, bytToStr(CLng(Int(CLng(dvSelectedUsers(startRec)("f_CardNO")) / 100000))))

                        ' The door number comes from the selected door row, so it is the same in
                        ' every frame of this call.
                        sCmdStr = [String].Concat(sCmdStr, bytToStr(CLng(dtSelectedDoors.Rows(doorIndex)("f_DoorNO"))))

                        sCmdStr = sCmdStr.PadRight(60, "0")

                        sCmdStr = sCmdStr & _checkSum(sCmdStr)
                        sCmdStr = "7E" & sCmdStr & "0D"
                        strSend = sCmdStr

                        If time4upload > 1 Then
                            gRunInfo = resStr.GetString("strDownloading") & ":" & CStr(totalUploaded + startRec) & "......" & resStr.GetString("strTime4Upload") & time4upload
                        Else
                            gRunInfo = resStr.GetString("strDownloading") & ":" & CStr(totalUploaded + startRec)
                        End If
                        gProcVal = totalUploaded + startRec

                        Application.DoEvents()
                        If wgCommOp Is Nothing Then
                            outval = -53
                        Else

                            Dim tNow1 As DateTime = Now
                            outval = wgCommOp.comm_get(comm, ipaddress, strSend, getTimeout4UploadUpdateOneRegister(registerCardNum) * 1000 + 400, regnum, strRet, getValidIPPort(ipport))

                        End If
                        If outval <> 0 Then
                            Exit For
                        End If
                    End If
                Next startRec
                ' After a full loop startRec equals Count, so 5 rows give 5, including rows
                ' skipped for an empty card. After Exit For it is the failing index, so a failure
                ' at row 2 counts 2. An empty view leaves outval at 0 from the open and reports
                ' success with 0.
                strExeResult = outval.ToString
                lngRetVal = outval
                If outval = 0 Then
                    gRunInfo = Now & resStr.GetString("strDownloadSuccessfullyTotal") & startRec
                    gProcVal = totalUploaded + startRec
                    totalUploaded = gProcVal
                Else
                    gRunInfo = Now & resStr.GetString("strDownloadFailed") & "[" & outval & "]......" & resStr.GetString("strDownloaded") & ":" & totalUploaded + startRec
                    gProcVal = totalUploaded + startRec
                    totalUploaded = gProcVal
                End If

                wgDebugWrite(controllerSn & "--DEL-" & resStr.GetString("strDownloadTries") & " = " & uploadSN, EventLogEntryType.Error)
                Exit Sub
            Else
                strExeResult = outval.ToString
                lngRetVal = outval

                If UCase(comm).IndexOf("SMALL") >= 0 OrElse UCase(comm).IndexOf("IP") >= 0 Then
                    wgDebugWrite(comm & "." & ipaddress & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(outval) & "]", EventLogEntryType.Error)

                    gRunInfo = comm & "." & ipaddress & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(outval) & "]"
                Else
                    wgDebugWrite(SetObjToStr(comm) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(outval) & "]", EventLogEntryType.Error)

                    gRunInfo = SetObjToStr(comm) & resStr.GetString("strOpenFailed") & "[" & getCommStatusDesc(outval) & "]"
                End If

                Exit Sub
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cnAccess.State = ConnectionState.Open Then
                cnAccess.Close()
            End If
            If wgCommOp Is Nothing Then
                outval = -53
            Else
                Try
                    wgCommOp.comm_close()

                Catch exptClose As Exception
                End Try
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Gives the reply wait in seconds as 6.537e-4 times regnum, so 0 gives 0 and callers still add
    ''' 400 ms. With no declared return type, it returns an Object holding a Double.
    ''' </summary>
    Public Function getTimeout4UploadUpdateOneRegister(ByVal regnum As Long)
        Return 6.537 * 0.0001 * regnum
    End Function



#End Region


    ''' <summary>
    ''' Creates and shows the progress window only when none exists, so repeated calls keep the
    ''' first window and the Maximum taken from recNum when it was created.
    ''' </summary>
    Private Sub _displayProc()
        If dfrmProc Is Nothing Then
            dfrmProc = New dfrmProcess
            dfrmProc.ProgressBar1.Maximum = recNum

            dfrmProc.StartPosition = FormStartPosition.CenterScreen
            dfrmProc.SizeGripStyle = SizeGripStyle.Hide
            dfrmProc.ControlBox = False
            dfrmProc.FormBorderStyle = FormBorderStyle.FixedToolWindow
            dfrmProc.TopLevel = True
            dfrmProc.Show()
        End If
    End Sub
    ''' <summary>
    ''' Hides, closes and drops the window so the next _displayProc builds a new one. It does
    ''' nothing when no window exists.
    ''' </summary>
    Private Sub _HideProc()
        If dfrmProc Is Nothing Then

        Else
            dfrmProc.Hide()
            dfrmProc.Close()
            dfrmProc = Nothing
        End If
    End Sub


#Region "Open & Close Port"


    Private Sub btnAddPassAndUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyPassAndUpload.Click

    End Sub


#End Region


    ''' <summary>
    ''' Ctrl+F or F3 opens one shared find window and ignores the key while that window is visible.
    ''' Because = binds before And, the first test is Control together with KeyCode being F.
    ''' </summary>
    Private Sub dfrmPrivilegeCopy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, cbof_Group.KeyDown, lstOptionalUsers.KeyDown
        Try
            If (e.Control And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    If dfrmFind1.Visible Then
                        Exit Sub
                    End If
                End If
                ' The search targets the focused list box or combo box, and otherwise
                ' lstOptionalUsers.
                If TypeOf Me.ActiveControl Is System.Windows.Forms.ListBox OrElse TypeOf Me.ActiveControl Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(lstOptionalUsers)
                    dfrmFind1.Show()
                End If


            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub lstSelectedUsers4Copy_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelectedUsers4Copy.DoubleClick
        ' Double-click goes through the delete button's Click so both use one code path.
        btnDeleteOneUser4Copy.PerformClick()
    End Sub

    Private Sub TimerStartSlow_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        ' The wait cursor is re-applied on every tick, because Cursor.Current lasts only until
        ' WinForms resets it.
        Cursor.Current = Cursors.WaitCursor

    End Sub
End Class
