' Turns raw swipe-record rows into readable text and fills the form's record set from the database
' in background chunks. getDetailedRecord reads the hex code in f_WarnType and the number in
' f_CardNO. It rewrites f_WarnType, and for special numbers also f_ConsumerName and f_ReaderName,
' with localized text, using dvDoorTable2 to find door names. loadData walks record IDs downward
' from cardRecIDMax, fills one DataSet per ID range into dsAll and posts updateGrid_Invoker to the
' UI thread after each range. Both methods change shared state: the RowFilter of dvDoorTable2, and
' the dsAll, bDsAllLoaded and bAllDataLoaded fields.
Imports BrinoNix.iCCardGlobal
Imports BrinoNix.wgAppConfig
Imports BrinoNix.wgTools
Imports BrinoNix.wgUser
Imports BrinoNix.wgDatabase

Partial Public Class frmCardRecords
    Inherits System.Windows.Forms.Form

#Region "字段属性"


#End Region

#Region "页面刷新"

    '将一个卡刷记录设置为完整的格式
    Public Sub getDetailedRecord(ByRef drv As Object)
        ' Rewrites the row in place. f_CardNO is read as a numeric code: values up to
        ' SPECIAL_CARD_MAXIMIUM are events such as buttons, remote opens, fire and door sensors,
        ' not real cards. k collects the door number (1 to 4) whose name is looked up at the end;
        ' -1 means no lookup.
        Dim alrType As Long
        Dim lPrivilege As Integer

        Try

            Dim lRes As Integer
            Dim sExTemp As String
            lRes = 0
            sExTemp = ""
            Dim i As Long
            Dim sTemp As String
            Dim k As Integer
            Dim sAlarm As String
            Dim bDone As Boolean
            ' A row whose f_WarnType is not a hex number is left unchanged.
            If Not IsNumeric("&H" & drv.Item("f_WarnType")) Then
                Exit Sub
            End If

            k = -1
            alrType = drv.Item("f_CardNO")
            lPrivilege = 0
            Try
                ' The "&H" string is converted late-bound as a hexadecimal literal, e.g. "A0"
                ' gives 160; if conversion fails, lPrivilege stays 0.
                lPrivilege = ("&H" & drv.Item("f_WarnType"))
            Catch ex As Exception
                wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
            End Try
            ' Picks the generic text. If the high nibble is 3 to 7, the code counts as allowed;
            ' otherwise the whole code divided by 4 picks the case. Examples: &H10 gives 4 (swipe
            ' open), &H20 gives 8 (swipe close), &H90 gives &H24 (no privilege), &HC4 gives &H31
            ' (anti-passback), and 0 gives 0 (allowed).
            lRes = Int(lPrivilege / &H10)
            If lRes < 8 AndAlso lRes > 2 Then
                lRes = 0
            Else
                lRes = Int(lPrivilege / 4)
            End If
            Select Case lRes
                Case 0 '允许进入
                    sExTemp = resStr.GetString("strAllowableAccess") '"允许进入"
                Case 4 '门正常进入
                    sExTemp = resStr.GetString("strSwipeOpen") '"刷卡开门"
                Case 8 '正常出去
                    sExTemp = resStr.GetString("strSwipeClose")
                Case &H20 '禁止进入
                    sExTemp = resStr.GetString("strDeniedAccess") '"禁止进入"
                Case &H24 ' 禁止进入,卡无次权限
                    sExTemp = resStr.GetString("strDeniedAccessNOPRIVILEGE") '"禁止进入"
                Case &H28 ' 禁止进入,密码错误
                    sExTemp = resStr.GetString("strDeniedAccessERRPASSWORD") '"禁止进入"
                Case &H2C '禁止进入,系统错误代码
                    sExTemp = resStr.GetString("strDeniedAccessSYSERR") '"禁止进入"
                Case &H30
                    sExTemp = resStr.GetString("strDeniedAccessSPECIAL") '"禁止进入@"
                Case &H31
                    sExTemp = resStr.GetString("strDeniedAccessSPECIAL_ANTIBACK") '"禁止进入@"
                Case &H32
                    sExTemp = resStr.GetString("strDeniedAccessSPECIAL_MORECARD") '"禁止进入@"
                Case &H33
                    sExTemp = resStr.GetString("strDeniedAccessSPECIAL_FIRSTCARD") '"禁止进入@"
                Case &H35
                    sExTemp = resStr.GetString("strDeniedAccessSPECIAL_INTERLOCK") '"禁止进入@"
                Case &H34
                    sExTemp = resStr.GetString("strDeniedAccessDOORNC") '"禁止进入@"
                Case &H38
                    sExTemp = resStr.GetString("strDeniedAccessINVALIDTIMEZONE") '"禁止进入@"
                Case Else
                    sExTemp = resStr.GetString("strDeniedAccess") '"禁止进入#"
            End Select

            If sExTemp <> "" Then
                drv.Item("f_WarnType") = sExTemp
            End If


            ' Ordinary cards keep only the generic text set above. The remaining branches refine
            ' it and copy the text they put in f_ConsumerName into f_WarnType.
            If alrType > SPECIAL_CARD_MAXIMIUM Then
                Exit Sub
            ElseIf alrType = 5 AndAlso lPrivilege Mod &H10 <= 4 Then
                Select Case lPrivilege \ &H10
                    Case 1
                        drv.Item("f_ConsumerName") = resStr.GetString("strSuperPasswordOpen") '"密码开门"
                    Case 2
                        drv.Item("f_ConsumerName") = resStr.GetString("strSuperPasswordClose")
                    Case Else
                        drv.Item("f_ConsumerName") = resStr.GetString("strSuperPasswordDoorOpen") '"密码开门"
                End Select
                drv.Item("f_WarnType") = "" & drv.Item("f_ConsumerName")
                Exit Sub
            End If

            ' Numbers 0 to 3 are doors 1 to 4 of the controller. Codes 0 to 5 are push-button and
            ' remote events, and k = number + 1 marks the door for the name lookup below; other
            ' codes go on to the checks that follow.
            If alrType < 4 Then
                bDone = True

                Select Case lPrivilege
                    Case 0
                        drv.Item("f_ConsumerName") = resStr.GetString("strPushButton")
                    Case 1
                        drv.Item("f_ConsumerName") = resStr.GetString("strPushButtonOpen")
                    Case 2
                        drv.Item("f_ConsumerName") = resStr.GetString("strPushButtonClose")
                    Case 3
                        drv.Item("f_ConsumerName") = resStr.GetString("strRemoteOpenDoor")
                    Case 4
                        drv.Item("f_ConsumerName") = resStr.GetString("strRemoteOpen")
                    Case 5
                        drv.Item("f_ConsumerName") = resStr.GetString("strRemoteClose")
                    Case Else
                        bDone = False
                End Select
                If bDone Then
                    k = alrType + 1
                    drv.Item("f_WarnType") = "" & drv.Item("f_ConsumerName")
                End If
            End If

            ' A fire event on number 4 with code &HA0 lists every door of the controller,
            ' comma-separated. f_ReaderName is only overwritten while the main view dv has no
            ' filter.
            If alrType = 4 AndAlso lPrivilege = &HA0 Then
                '火警
                sTemp = ""
                ' The filter on the shared door view stays in place after the method returns.
                dvDoorTable2.RowFilter = "  [f_ControllerID]= " & wgTools.PrepareStr(drv.Item("f_ControllerID"), False, "")
                If dvDoorTable2.Count > 0 Then
                    sTemp = dvDoorTable2.Item(0).Item("f_DoorName")
                    For i = 1 To dvDoorTable2.Count - 1
                        sTemp = sTemp & "," & dvDoorTable2.Item(i).Item("f_DoorName")
                    Next 'i
                End If
                If dv.RowFilter = "" Then
                    drv.Item("f_ReaderName") = sTemp
                End If
                drv.Item("f_ConsumerName") = resStr.GetString("strFire") '"火警"
                drv.Item("f_WarnType") = "" & drv.Item("f_ConsumerName")
            ElseIf alrType = 6 AndAlso lPrivilege = &HA0 Then
                '强制关门
                sTemp = ""
                ' A forced close on number 6 with code &HA0 lists the controller's doors the same
                ' way as the fire event.
                dvDoorTable2.RowFilter = "  [f_ControllerID]= " & wgTools.PrepareStr(drv.Item("f_ControllerID"), False, "")
                If dvDoorTable2.Count > 0 Then
                    sTemp = dvDoorTable2.Item(0).Item("f_DoorName")
                    For i = 1 To dvDoorTable2.Count - 1
                        sTemp = sTemp & "," & dvDoorTable2.Item(i).Item("f_DoorName")
                    Next 'i
                End If
                If dv.RowFilter = "" Then
                    drv.Item("f_ReaderName") = sTemp
                End If
                drv.Item("f_ConsumerName") = resStr.GetString("strCloseByForce") '"强制关门"
                drv.Item("f_WarnType") = "" & drv.Item("f_ConsumerName")
            ElseIf alrType = 7 Then
                '警号
                sTemp = ""
                ' Number 7 is an alarm input, and only the controller's first door is shown. Any
                ' code other than &HA1 or &HA2 is reported as the theft alarm.
                dvDoorTable2.RowFilter = "  [f_ControllerID]= " & wgTools.PrepareStr(drv.Item("f_ControllerID"), False, "")
                If dvDoorTable2.Count > 0 Then
                    sTemp = dvDoorTable2.Item(0).Item("f_DoorName")
                End If
                If dv.RowFilter = "" Then
                    drv.Item("f_ReaderName") = sTemp
                End If
                Select Case lPrivilege
                    Case &HA1
                        sAlarm = "A2 " & resStr.GetString("str24Hour") '"24小时防劫"
                    Case &HA2
                        sAlarm = "A3 " & resStr.GetString("strEmergencyCall") '"紧急呼唤"
                    Case Else
                        sAlarm = "A1 " & resStr.GetString("strGuardAgainstTheft") '"防盗报警"
                End Select
                drv.Item("f_ConsumerName") = sAlarm
                drv.Item("f_WarnType") = "" & drv.Item("f_ConsumerName")
            ElseIf alrType >= 8 AndAlso alrType <= 15 AndAlso lPrivilege = &H0 Then
                ' With code 0, numbers 8 to 11 report doors 1 to 4 opened and 12 to 15 report
                ' doors 1 to 4 closed; e.g. 13 gives "closed" on door 2.
                Dim bIsTrue As Boolean
                bIsTrue = True
                Select Case alrType
                    Case 8
                        drv.Item("f_ConsumerName") = resStr.GetString("strDoorOpen") '"门开"
                        k = 1
                    Case 9
                        drv.Item("f_ConsumerName") = resStr.GetString("strDoorOpen") '"门开"
                        k = 2
                    Case 10
                        drv.Item("f_ConsumerName") = resStr.GetString("strDoorOpen") '"门开"
                        k = 3
                    Case 11
                        drv.Item("f_ConsumerName") = resStr.GetString("strDoorOpen") '"门开"
                        k = 4

                    Case 12
                        drv.Item("f_ConsumerName") = resStr.GetString("strDoorClosed") '"门关"
                        k = 1
                    Case 13
                        drv.Item("f_ConsumerName") = resStr.GetString("strDoorClosed") '"门关"
                        k = 2
                    Case 14
                        drv.Item("f_ConsumerName") = resStr.GetString("strDoorClosed") '"门关"
                        k = 3
                    Case 15
                        drv.Item("f_ConsumerName") = resStr.GetString("strDoorClosed") '"门关"
                        k = 4
                    Case Else
                        bIsTrue = False
                End Select
                If bIsTrue Then
                    drv.Item("f_WarnType") = "" & drv.Item("f_ConsumerName")
                End If
            ElseIf alrType < 4 AndAlso lPrivilege = &H81 Then
                ' For numbers 0 to 3, code &H81 is duress, &H82 is door left open and &H84 is
                ' forced open, and each sets k. Example: number 2 with &H84 first gets the generic
                ' denied text, since &H84 / 4 = &H21 falls to Case Else; this chain then replaces
                ' it with the forced-open text and sets k = 3.
                drv.Item("f_ConsumerName") = resStr.GetString("strThreat")
                drv.Item("f_WarnType") = "" & drv.Item("f_ConsumerName")
                k = alrType + 1
            ElseIf alrType < 4 AndAlso lPrivilege = &H82 Then
                '门开
                drv.Item("f_ConsumerName") = resStr.GetString("strLeftOpen")
                drv.Item("f_WarnType") = "" & drv.Item("f_ConsumerName")
                k = alrType + 1
            ElseIf alrType < 4 AndAlso lPrivilege = &H84 Then
                '强开
                drv.Item("f_ConsumerName") = resStr.GetString("strOpenByForce") '"强制开门"
                drv.Item("f_WarnType") = "" & drv.Item("f_ConsumerName")
                k = alrType + 1
            End If

            ' The door name is found by controller ID plus door number k. The lookup is skipped
            ' while dv is filtered, which leaves f_ReaderName as loaded.
            If k <> -1 Then
                '获取门号
                If dv.RowFilter <> "" Then Exit Sub
                Try
                    dvDoorTable2.RowFilter = "  [f_ControllerID]= " & _
                        wgTools.PrepareStr(drv.Item("f_ControllerID"), False, "") & _
                        " AND [f_DoorNO]=" & wgTools.PrepareStr(k, False, "")
                    If dvDoorTable2.Count > 0 Then
                        drv.Item("f_ReaderName") = dvDoorTable2.Item(0).Item("f_DoorName")
                    End If
                Catch ex As Exception
                    ' A failed filter is replaced by one that matches no rows, so the view is left
                    ' empty rather than holding the previous filter.
                    dvDoorTable2.RowFilter = " 1<0 "
                End Try

                Exit Sub
            End If


        Catch ex As Exception
            ' Any error is only logged and may leave the row partly rewritten.
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        End Try
    End Sub

    '数据加载线程开始


    Private Sub loadData()
        ' Loads record IDs from cardRecIDMax down to cardRecIDMin in chunks, newest first, posting
        ' a grid update after each chunk. Window access goes through BeginInvoke, and a
        ' ThreadAbortException is handled, so this runs off the UI thread.
        bAllDataLoaded = False
        Dim updateGrid As New MethodInvoker(AddressOf updateGrid_Invoker)
        ' The shared command sqlcmdGetRec is given a new connection, and the data adapter opens
        ' and closes it around each Fill.
        Dim cnWk As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDb.OleDbCommand
        Dim RecIDMin As Long
        Dim RecIDMax As Long
        Dim RecCount As Long
        Dim LoadStep As Long = 10000
        cmd = sqlcmdGetRec
        cmd.Connection = cnWk

        RecIDMin = Me.cardRecIDMin
        RecIDMax = Me.cardRecIDMax
        RecCount = Me.cardRecCount


        Try
            Dim RecTmpIDBegin As Long
            Dim RecTmpIDEnd As Long
            Dim Index As Long
            Dim dsTmp As DataSet
            Dim dvTmp As DataView
            Dim Loop1 As Long

            dsTmp = New DataSet()
            Index = 0
            Loop1 = 0
            RecTmpIDBegin = 100
            RecTmpIDEnd = 0
            ' Parameters 1 and 2 are the lower and upper record-ID bounds. The first chunk covers
            ' only the newest 100 IDs.
            cmd.Parameters.Item(1).Value = RecIDMax - 100 + 1
            cmd.Parameters.Item(2).Value = RecIDMax
            ' One slot per 10000 IDs plus spares; the Double quotient is rounded by CType.
            ' Example: IDs 1 to 30000 give 29999/10000 + 2 = 4.9999, rounded to 5, so slots 0 to 5
            ' exist. Both arrays get the same size.
            ReDim dsAll(CType(Math.Max(0, RecIDMax - RecIDMin) / LoadStep + 2, Integer))
            ReDim bDsAllLoaded(CType(Math.Max(0, RecIDMax - RecIDMin) / LoadStep + 2, Integer))
            Dim l1 As Long
            For l1 = 0 To bDsAllLoaded.Length - 1
                bDsAllLoaded(l1) = False
            Next

            da = New OleDb.OleDbDataAdapter(cmd)
            Do
                dsAll(CType(Index, Integer)) = New DataSet()
                If Index >= dsAll.Length Then Exit Do

                da.SelectCommand = cmd
                ' Each chunk query may run for up to 180 seconds.
                cmd.CommandTimeout = 180
                da.Fill(dsAll(CType(Index, Integer)), "v_d_CardRecord_ALL")
                dvTmp = New DataView(dsAll(CType(Index, Integer)).Tables("v_d_CardRecord_ALL"))
                bDsAllLoaded(CType(Index, Integer)) = True

                ' Loading stops once the lower bound reaches cardRecIDMin or below, or the last
                ' slot is used, and bAllDataLoaded is set before that final post. Trace for 1 to
                ' 30000: chunks [29901,30000], [19901,29900], [9901,19900] and [-99,9900], with
                ' the last one ending the loop.
                If cmd.Parameters.Item(1).Value < 0 OrElse cmd.Parameters.Item(1).Value <= RecIDMin OrElse _
                    Index >= dsAll.Length - 1 Then
                    Me.bAllDataLoaded = True
                    Me.BeginInvoke(updateGrid)

                    Exit Do
                Else
                    Me.BeginInvoke(updateGrid)
                End If

                ' The next chunk ends just below the current lower bound and reaches LoadStep IDs
                ' further down.
                If Index = 0 Then
                    cmd.Parameters.Item(2).Value = cmd.Parameters.Item(1).Value - 1
                    cmd.Parameters.Item(1).Value = cmd.Parameters.Item(1).Value - LoadStep
                Else
                    cmd.Parameters.Item(2).Value = cmd.Parameters.Item(1).Value - 1
                    cmd.Parameters.Item(1).Value = cmd.Parameters.Item(1).Value - LoadStep
                End If

                Index += 1
                ' The step grows to 100000 after ten chunks and to 400000 after twenty, so old
                ' records need fewer queries. The slots were sized for 10000-ID steps, so the ID
                ' range then runs out before the slots do.
                If Index = 10 Then
                    LoadStep = 100000
                ElseIf Index = 20 Then
                    LoadStep = 400000
                End If
                ' Progress text: the distance from cardRecIDMax down to the next chunk's lower
                ' bound. It is cleared when loading ends.
                iCCardGlobal.gRunInfoQueryRecordIndex = CType(Me.cardRecIDMax - cmd.Parameters.Item(1).Value, String)
            Loop
            gDebugTime("_GetRecordc")
            iCCardGlobal.gRunInfoQueryRecordIndex = ""

        Catch ex As Exception
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
            ' An abort by a new query is no end of loading: the new load has begun.
            If Not TypeOf ex Is Threading.ThreadAbortException Then
                iCCardGlobal.gRunInfoQueryRecordIndex = ""
                ' On any other error, loading is marked finished with whatever chunks were filled,
                ' and one more update is posted. BeginInvoke is only called once the form has a
                ' window handle, because it throws without one.
                Me.bAllDataLoaded = True
                If Me.IsHandleCreated Then Me.BeginInvoke(updateGrid)
            End If
        Finally
        End Try
    End Sub

#End Region

End Class
