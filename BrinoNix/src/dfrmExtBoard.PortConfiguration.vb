' Loads and saves the port settings of extension board 1 for one controller through an OleDb
' database. On load, the controller's door names fill four door checklists, and each stored port
' row is decoded. The low byte of f_TriggerSource is either a door bitmask or 16, which marks the
' port as used for arming. Its second byte, and the second byte of f_TriggerEvents, are kept in
' arrControlOption and arrTriggerEvent2 so a save can write them back unchanged.
' updatePortConfigure reverses this: it rebuilds the masks from the checked items, inserts or
' updates the row depending on the shared bCreatedPort flag, then raises matching warning flags on
' the controller row.
Option Strict Off
Option Explicit On
Imports System.Text
Imports System.Data.OleDb
Partial Public Class dfrmExtBoard
    Inherits System.Windows.Forms.Form

#Region "--Private Subroutine---"


    ''' <summary>
    ''' Numbers the list 1 to doorNo; a doorNo of zero or less leaves it empty. Any exception is
    ''' discarded, leaving the list as far as it got.
    ''' </summary>
    Private Sub fillTriggerSource(ByRef clbdoor As CheckedListBox, ByVal doorNo As Integer)
        Try
            clbdoor.Items.Clear()
            For i As Integer = 1 To doorNo
                clbdoor.Items.Add(i)
            Next
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Item order defines the event bit positions: item 0 is bit value 1, item 4 is 16 and so on.
    ''' Both the load decoding and updatePortConfigure's Select Case depend on this order, so a new
    ''' event must be appended at the end or both places changed with it.
    ''' </summary>
    Private Sub fillTriggerEvents(ByRef clbEvents As CheckedListBox)
        Try
            clbEvents.Items.Clear()

            clbEvents.Items.Add(resStr.GetString("strForceWarn")) '门强制开
            clbEvents.Items.Add(resStr.GetString("strDoorOpenTooLong")) '门开时间过长
            clbEvents.Items.Add(resStr.GetString("strDoorInvalidOpen")) '有效次数内非法开门
            clbEvents.Items.Add(resStr.GetString("strInterLink")) '互锁控制
            clbEvents.Items.Add(resStr.GetString("strInvalidCardWarn")) '无效卡开门警告
            clbEvents.Items.Add(resStr.GetString("strFire")) '火警
            clbEvents.Items.Add(resStr.GetString("strCloseByForce")) '胁迫码

            ' Column width is the widest measured item plus 40 pixels, but never below 160. A
            ' widest item of 150 gives 190, and one of 100 gives 160.
            Dim tmpWidth As Integer = 0
            Dim itmpWidth As Integer = 0
            For i As Integer = 0 To clbEvents.Items.Count - 1
                ' A Graphics object is created and disposed for each item, so text is measured
                ' with the list's current font.
                Using g As System.Drawing.Graphics = clbEvents.CreateGraphics()
                    itmpWidth = CInt(g.MeasureString(clbEvents.Items(i).ToString(), clbEvents.Font).Width)
                End Using
                If itmpWidth > tmpWidth Then
                    tmpWidth = itmpWidth
                End If
            Next
            clbEvents.ColumnWidth = Math.Max(tmpWidth + 40, 160)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' All four port groups start visible, and the event lists start hidden. The saved rows then
    ''' hide arm ports and reveal event lists for ports that have doors selected.
    ''' </summary>
    Private Sub dfrmExtBoard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        Dim sSql As String
        Dim recordAffected As Integer

        cn = New OleDbConnection(g_cnStrAcc)
        grpPort1.Visible = True
        grpPort2.Visible = True
        grpPort3.Visible = True
        grpPort4.Visible = True

        clbEvent1.Visible = False
        clbEvent2.Visible = False
        clbEvent3.Visible = False
        clbEvent4.Visible = False
        nudTimeout1.Visible = True
        nudTimeout2.Visible = True
        nudTimeout3.Visible = True
        nudTimeout4.Visible = True

        nudTimeout1.DecimalPlaces = 0
        nudTimeout2.DecimalPlaces = 0
        nudTimeout3.DecimalPlaces = 0
        nudTimeout4.DecimalPlaces = 0

        txtf_ControllerSN.Text = ControllerSN
        txtf_ControllerNO.Text = ControllerNO

        ' Event lists must be filled before the saved rows are read, because SetItemChecked on the
        ' event lists needs the items to exist already.
        Try
            Call fillTriggerEvents(clbEvent1)
            Call fillTriggerEvents(clbEvent2)
            Call fillTriggerEvents(clbEvent3)
            Call fillTriggerEvents(clbEvent4)

            clbDoor1.Items.Clear()
            clbDoor2.Items.Clear()
            clbDoor3.Items.Clear()
            clbDoor4.Items.Clear()

            ' Door rows come back ordered by f_DoorNO, so checklist index i matches door mask bit
            ' 2^i. The same order has to hold when the mask is rebuilt on save.
            sSql = "SELECT * from [v_b_Door] "
            sSql = sSql & "WHERE  [f_ControllerNO] = " & wgTools.PrepareStr(ControllerNO, False, "") & " ORDER BY f_DoorNO "
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            cmd = New OleDbCommand(sSql, cn)
            rd = cmd.ExecuteReader()
            While rd.Read()
                ' Every row carries the same controller, so controllerID keeps the last row's
                ' value. It is used later in every save statement.
                controllerID = rd("f_ControllerID")
                clbDoor1.Items.Add(rd("f_DoorName"))
                clbDoor2.Items.Add(rd("f_DoorName"))
                clbDoor3.Items.Add(rd("f_DoorName"))
                clbDoor4.Items.Add(rd("f_DoorName"))
            End While
            rd.Close()

            ' Port rows are read only when the controller has at least one door. With no doors,
            ' bCreatedPort is left as it was.
            If clbDoor1.Items.Count > 0 Then
                sSql = " SELECT [t_b_ControllerExtensionBoard].*,t_b_Controller.[f_ControllerNO] "
                sSql = sSql & " FROM t_b_ControllerExtensionBoard INNER JOIN t_b_Controller ON t_b_ControllerExtensionBoard.f_ControllerID = t_b_Controller.f_ControllerID "
                sSql = sSql & " WHERE f_ExtensionBoardNo=1 AND [f_ControllerNO] = " & wgTools.PrepareStr(ControllerNO, False, "") & " ORDER BY t_b_ControllerExtensionBoard.f_Port "
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                cmd = New OleDbCommand(sSql, cn)
                rd = cmd.ExecuteReader()
                While rd.Read()
                    ' Any stored row for board 1 marks the whole board as created, not just this
                    ' port. This makes updatePortConfigure use UPDATE for every port.
                    bCreatedPort = True

                    ' Only the low byte holds the door mask or the arm marker. For f_TriggerSource
                    ' = 773, 773 Mod 256 = 5, so doors at indexes 0 and 2 are checked.
                    Dim nTemp As Integer = CInt(rd("f_TriggerSource") Mod 256)
                    Dim tmp As Integer = 0
                    ' A low byte of exactly 16 means the port is used for arming, not as a door
                    ' mask. Its group is hidden and the matching CheckBox is ticked, and
                    ' arrControlOption is not captured for that port.
                    If nTemp = 16 Then
                        chkArm.Checked = True
                        GroupBox1.Visible = True
                        Select Case (rd("f_Port"))
                            Case 1
                                grpPort1.Visible = False
                                CheckBox1.Checked = True
                            Case 2
                                grpPort2.Visible = False
                                CheckBox2.Checked = True
                            Case 3
                                grpPort3.Visible = False
                                CheckBox3.Checked = True
                            Case 4
                                grpPort4.Visible = False
                                CheckBox4.Checked = True
                        End Select
                    Else
                        Select Case (rd("f_Port"))
                            Case 1
                                grpPort1.Visible = True
                                ' Event checks and the option button are shown only when some door
                                ' bit is set. A zero mask leaves the event list hidden.
                                If nTemp > 0 Then
                                    tmp = 1
                                    For i As Integer = 0 To clbDoor1.Items.Count - 1
                                        ' With Option Strict Off, the bitwise And result is
                                        ' treated as a Boolean. Any nonzero result counts as set.
                                        If nTemp And tmp Then
                                            clbDoor1.SetItemChecked(i, True)
                                        End If
                                        tmp *= 2
                                    Next

                                    clbEvent1.Visible = True
                                    btnOption1.Visible = True

                                    ' Event bits follow fillTriggerEvents order; only the low bits
                                    ' matched by existing items are applied.
                                    If rd("f_TriggerEvents") > 0 Then
                                        tmp = 1
                                        For j As Integer = 0 To clbEvent1.Items.Count - 1
                                            If (rd("f_TriggerEvents") And tmp) Then
                                                clbEvent1.SetItemChecked(j, True)
                                            End If
                                            tmp *= 2
                                        Next
                                    End If
                                End If
                                ' A stored value outside the control's Minimum/Maximum raises an
                                ' exception. It is logged in the Catch, and the remaining rows are
                                ' not loaded.
                                nudTimeout1.Value = rd("f_Timeout")

                                ' Keeps the second byte so a save can restore it. For 773, Int(773
                                ' / 256) = 3 and 3 Mod 256 = 3.
                                arrControlOption(0) = Int(rd("f_TriggerSource") / 256) Mod 256
                                ' Keeps the second byte of the event word, which
                                ' updatePortConfigure shifts back into place with << 8.
                                arrTriggerEvent2(0) = Int(rd("f_TriggerEvents") / 256) Mod 256
                            ' Ports 2 to 4 repeat the port 1 decoding on their own controls and
                            ' array slots (index port - 1).
                            Case 2
                                grpPort2.Visible = True
                                If nTemp > 0 Then
                                    If nTemp > 0 Then
                                        tmp = 1
                                        For i As Integer = 0 To clbDoor2.Items.Count - 1
                                            If (nTemp And tmp) Then
                                                clbDoor2.SetItemChecked(i, True)
                                            End If
                                            tmp *= 2
                                        Next
                                    End If
                                    clbEvent2.Visible = True
                                    btnOption2.Visible = True

                                    If rd("f_TriggerEvents") > 0 Then
                                        tmp = 1
                                        For j As Integer = 0 To clbEvent2.Items.Count - 1
                                            If (rd("f_TriggerEvents") And tmp) Then
                                                clbEvent2.SetItemChecked(j, True)
                                            End If
                                            tmp *= 2
                                        Next
                                    End If
                                End If
                                nudTimeout2.Value = rd("f_Timeout")

                                arrControlOption(1) = Int(rd("f_TriggerSource") / 256) Mod 256
                                arrTriggerEvent2(1) = Int(rd("f_TriggerEvents") / 256) Mod 256
                            Case 3
                                grpPort3.Visible = True
                                If nTemp > 0 Then
                                    If nTemp > 0 Then
                                        tmp = 1
                                        For i As Integer = 0 To clbDoor3.Items.Count - 1
                                            If (nTemp And tmp) Then
                                                clbDoor3.SetItemChecked(i, True)
                                            End If
                                            tmp *= 2
                                        Next
                                    End If
                                    clbEvent3.Visible = True
                                    btnOption3.Visible = True
                                    If (rd("f_TriggerEvents")) > 0 Then
                                        tmp = 1
                                        For j As Integer = 0 To clbEvent3.Items.Count - 1
                                            If (rd("f_TriggerEvents") And tmp) Then
                                                clbEvent3.SetItemChecked(j, True)
                                            End If
                                            tmp *= 2
                                        Next
                                    End If
                                End If
                                nudTimeout3.Value = rd("f_Timeout")

                                arrControlOption(2) = Int(rd("f_TriggerSource") / 256) Mod 256
                                arrTriggerEvent2(2) = Int(rd("f_TriggerEvents") / 256) Mod 256
                            Case 4
                                grpPort4.Visible = True
                                If nTemp > 0 Then
                                    If nTemp > 0 Then
                                        tmp = 1
                                        For i As Integer = 0 To clbDoor4.Items.Count - 1
                                            If (nTemp And tmp) Then
                                                clbDoor4.SetItemChecked(i, True)
                                            End If
                                            tmp *= 2
                                        Next
                                    End If
                                    clbEvent4.Visible = True
                                    btnOption4.Visible = True

                                    If rd("f_TriggerEvents") > 0 Then
                                        tmp = 1
                                        For j As Integer = 0 To clbEvent4.Items.Count - 1
                                            If (rd("f_TriggerEvents") And tmp) Then
                                                clbEvent4.SetItemChecked(j, True)
                                            End If
                                            tmp *= 2
                                        Next
                                    End If
                                End If
                                nudTimeout4.Value = rd("f_Timeout")

                                arrControlOption(3) = Int(rd("f_TriggerSource") / 256) Mod 256
                                arrTriggerEvent2(3) = Int(rd("f_TriggerEvents") / 256) Mod 256
                        End Select
                    End If
                End While
            End If

            ' Closed here and again in Finally, with each close guarded by a state check, so a
            ' second close does nothing.
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
            If recordAffected > 0 Then
            End If

        Catch ex As Exception
            ' Errors are only logged; the form stays open with whatever was loaded before the
            ' failure.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' In single-door mode, every item whose value differs from the selected item is unchecked.
    ''' Items with the same door name as the selection stay checked.
    ''' </summary>
    Private Sub updateCheckedDoor(ByRef clbDoor As CheckedListBox)
        If bSelectOneDoor Then
            For i As Integer = 0 To clbDoor.Items.Count - 1
                If clbDoor.Items(i) <> clbDoor.SelectedItem Then
                    clbDoor.SetItemChecked(i, False)
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' In single-door mode, only the event list follows whether the selected door is checked, and
    ''' the timeout visibility is left alone. Otherwise both follow whether any door is checked.
    ''' </summary>
    Private Sub updateClbEvents(ByRef clbEvents As CheckedListBox, ByVal clbDoor As CheckedListBox, ByVal nudTimeout As NumericUpDown)
        If bSelectOneDoor Then
            clbEvents.Visible = clbDoor.GetItemChecked(clbDoor.SelectedIndex)
        Else
            If clbDoor.CheckedItems.Count > 0 Then
                nudTimeout.Visible = True
                clbEvents.Visible = True
            Else
                nudTimeout.Visible = False
                clbEvents.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unchecking runs before the visibility update, so the visibility reflects the pruned check
    ''' state.
    ''' </summary>
    Private Sub clbDoor1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbDoor1.SelectedIndexChanged
        Call updateCheckedDoor(clbDoor1)
        Call updateClbEvents(clbEvent1, clbDoor1, nudTimeout1)
    End Sub

    Private Sub clbDoor2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbDoor2.SelectedIndexChanged
        Call updateCheckedDoor(clbDoor2)
        Call updateClbEvents(clbEvent2, clbDoor2, nudTimeout2)
    End Sub

    Private Sub clbDoor3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbDoor3.SelectedIndexChanged
        Call updateCheckedDoor(clbDoor3)
        Call updateClbEvents(clbEvent3, clbDoor3, nudTimeout3)
    End Sub

    Private Sub clbDoor4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbDoor4.SelectedIndexChanged
        Call updateCheckedDoor(clbDoor4)
        Call updateClbEvents(clbEvent4, clbDoor4, nudTimeout4)
    End Sub

    ''' <summary>
    ''' Callers pass the port number (1 to 4) with that port's own checklists. port - 1 indexes
    ''' arrControlOption and arrTriggerEvent2, so other values go outside the port slots.
    ''' </summary>
    Public Sub updatePortConfigure(ByVal port As Integer, ByVal clbdoor As CheckedListBox, _
                                   ByVal clbEvent As CheckedListBox, ByVal timeout As Double)
        Dim cn As OleDbConnection
        cn = New OleDbConnection(g_cnStrAcc)

        Dim lDoorMask As Integer = 0
        Dim lEvents As Integer = 0
        Dim flagNonUser As Integer = 0 '无效卡报警事件标志

        Dim iBitMask As Integer
        Dim recordAffected As Integer
        Dim bFoundEvent As Integer
        Dim bFoundInvalidCmd As Integer
        Dim bFoundDoorOpen As Integer
        Dim I As Integer
        Dim Idx As Integer
        Dim alarmTimeout As Long

        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        Dim sSql As String

        Try
            iBitMask = 1
            ' The door mask is rebuilt in list order with the same bit weights the load uses.
            ' Checking doors at indexes 0 and 2 gives 1 + 4 = 5.
            For Idx = 0 To clbdoor.Items.Count - 1
                If clbdoor.GetItemChecked(Idx) = True Then
                    lDoorMask += iBitMask
                End If
                iBitMask *= 2
            Next

            ' Events are collected only when at least one door is checked. With no door, lEvents
            ' and every warning flag stay zero.
            If lDoorMask > 0 Then
                iBitMask = 1
                For Idx = 0 To clbEvent.Items.Count - 1
                    If clbEvent.GetItemChecked(Idx) = True Then
                        lEvents += iBitMask
                        ' Only events 0, 1, 2 and 4 raise a controller flag. Interlock (3), fire
                        ' (5) and duress (6) are stored only in the event bits. Checking items 0
                        ' and 4 gives lEvents = 1 + 16 = 17 and sets bFoundEvent and flagNonUser.
                        Select Case Idx
                            Case 0 '门强制开
                                bFoundEvent = 1
                            Case 1 ' 门开时间过长
                                bFoundDoorOpen = 1
                            Case 2 '有效次数内非法开门
                                bFoundInvalidCmd = 1
                            Case 4 '无效卡开门警告
                                flagNonUser = 1
                        End Select
                    End If
                    iBitMask *= 2
                Next
            End If

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' A hidden door list means the port group was hidden for arming. A control inside a
            ' hidden group reports Visible as False, so this picks the arm path.
            If chkArm.Checked = True AndAlso clbdoor.Visible = False Then
                sSql = "SELECT * FROM t_b_Arm " & _
                         "  WHERE [f_ControllerID] = " & controllerID
                cmd = New OleDbCommand(sSql, cn)
                rd = cmd.ExecuteReader()
                ' Defaults to 300 when no arm row exists. The inserted default row uses the same
                ' 300 as its alarm timeout.
                alarmTimeout = 300
                If rd.Read() Then
                    alarmTimeout = rd("f_AlarmTimeout")
                    rd.Close()
                Else
                    rd.Close()
                    sSql = "INSERT INTO t_b_Arm " & _
                                "  ([f_ControllerID], [f_AlarmTimeout], [f_ArmTimeout], [f_DisarmTimeout], [f_ArmMode])"
                    sSql = sSql & "VALUES(" & controllerID
                    sSql = sSql & ", 300, 30, 30, 126 )"
                    cmd = New OleDbCommand(sSql, cn)
                    cmd.ExecuteNonQuery()
                End If
                ' In the arm path, the caller's timeout is replaced by the arm row's alarm
                ' timeout.
                timeout = alarmTimeout

                If bCreatedPort = False Then
                    sSql = " INSERT INTO [t_b_ControllerExtensionBoard] (f_ControllerID, f_ExtensionBoardNo, f_Port, f_TriggerSource, f_TriggerEvents, f_Timeout)"
                    sSql = sSql & " VALUES( " & controllerID
                    sSql = sSql & ",1"
                    sSql = sSql & "," & port
                    ' Arm ports always store 16 as the trigger source and 14336 (low byte 0) as
                    ' the trigger events, whatever is checked in the lists.
                    sSql = sSql & "," & 16
                    sSql = sSql & "," & 14336
                    sSql = sSql & "," & timeout
                    sSql = sSql & ")"
                Else
                    sSql = " UPDATE [t_b_ControllerExtensionBoard] "
                    sSql = sSql & " SET "
                    sSql = sSql & "   f_TriggerSource = " & 16
                    sSql = sSql & ",  f_TriggerEvents = " & 14336
                    sSql = sSql & ",  f_Timeout = " & timeout
                    sSql = sSql & "   WHERE  f_ExtensionBoardNo = 1 AND f_ControllerID= " & controllerID
                    sSql = sSql & " AND [f_Port] = " & port
                End If
            Else
                If bCreatedPort = False Then
                    sSql = " INSERT INTO [t_b_ControllerExtensionBoard] (f_ControllerID, f_ExtensionBoardNo, f_Port, f_TriggerSource, f_TriggerEvents, f_Timeout)"
                    sSql = sSql & " VALUES( " & controllerID
                    sSql = sSql & ",1"
                    sSql = sSql & "," & port
                    ' Restores the preserved second byte above the new door mask. For port 2,
                    ' doors mask 5 and arrControlOption(1) = 3 give 5 + 768 = 773, the value read
                    ' on load.
                    sSql = sSql & "," & (lDoorMask + arrControlOption(port - 1) * 256)
                    ' Only the low 8 event bits are kept before the preserved high byte is added
                    ' back. With seven items, lEvents is at most 127.
                    sSql = sSql & "," & ((lEvents And 255) + (arrTriggerEvent2(port - 1) << 8))
                    sSql = sSql & "," & timeout
                    sSql = sSql & ")"
                Else
                    sSql = " UPDATE [t_b_ControllerExtensionBoard] "
                    sSql = sSql & " SET "
                    sSql = sSql & "   f_TriggerSource = " & (lDoorMask + arrControlOption(port - 1) * 256)
                    sSql = sSql & ",  f_TriggerEvents = " & ((lEvents And 255) + (arrTriggerEvent2(port - 1) << 8))
                    sSql = sSql & ",  f_Timeout = " & timeout
                    sSql = sSql & "   WHERE  f_ExtensionBoardNo = 1 AND f_ControllerID= " & controllerID
                    sSql = sSql & " AND [f_Port] = " & port
                End If
            End If

            cmd = New OleDbCommand(sSql, cn)
            ' The port row is written before the controller flags, and both statements share the
            ' same open connection.
            recordAffected = cmd.ExecuteNonQuery()

            ' sSql is reused to collect SET clauses. A comma goes in only once something is
            ' already there, giving e.g. " f_ForceWarn=1 , f_InvalidCardWarn=1 ".
            sSql = ""

            If bFoundInvalidCmd = 1 Then
                If sSql <> "" Then
                    sSql = sSql & ","
                End If
                sSql = sSql & " f_DoorInvalidOpen=1 "
            End If

            If bFoundDoorOpen = 1 Then
                If sSql <> "" Then
                    sSql = sSql & ","
                End If
                sSql = sSql & " f_DoorOpenTooLong=1 "
            End If

            If bFoundEvent = 1 Then
                If sSql <> "" Then
                    sSql = sSql & ","
                End If
                sSql = sSql & " f_ForceWarn=1 "
            End If

            If flagNonUser = 1 Then
                If sSql <> "" Then
                    sSql = sSql & ","
                End If
                sSql = sSql & " f_InvalidCardWarn=1 "
            End If

            ' The controller row is updated only when at least one flag was found. Flags are only
            ' ever set to 1 here; unchecking an event does not reset them.
            If sSql <> "" Then
                sSql = " UPDATE [t_b_Controller] SET " & sSql
                sSql = sSql & "   WHERE  f_ControllerID= " & controllerID
                cmd = New OleDbCommand(sSql, cn)
                recordAffected = cmd.ExecuteNonQuery()
            End If

        Catch ex As Exception
            ' A failure in either statement is logged and not passed to the caller. A port row
            ' written before the failure stays written.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn = Nothing
        End Try
    End Sub

#End Region


End Class
