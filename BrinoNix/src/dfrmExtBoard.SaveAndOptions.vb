' Handles the OK, Cancel and option buttons of an extension-board settings dialog for one
' controller, and the arm checkbox that controls which port groups are visible. Each of the four
' ports has its own door list, event list, timeout, control-option bits and trigger-event bits.
' The option bits are kept in the arrays arrControlOption and arrTriggerEvent2, indexed 0 to 3,
' and are edited through a sub-dialog. OK writes the four ports using port numbers 1 to 4. When
' arm mode is off, OK also clears the controller's arm rows before closing.
Partial Public Class dfrmExtBoard
    Inherits System.Windows.Forms.Form

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The ports are written in order from 1 to 4. An exception in any step skips the rest,
            ' so the dialog stays open and OK is not returned.
            updatePortConfigure(1, clbDoor1, clbEvent1, nudTimeout1.Value)
            updatePortConfigure(2, clbDoor2, clbEvent2, nudTimeout2.Value)
            updatePortConfigure(3, clbDoor3, clbEvent3, nudTimeout3.Value)
            updatePortConfigure(4, clbDoor4, clbEvent4, nudTimeout4.Value)
            ' Arm rows are deleted only when the arm checkbox is cleared. When it is checked, the
            ' rows in t_b_Arm are left as they are.
            If Not chkArm.Checked Then
                Dim sSql As String
                sSql = "DELETE FROM t_b_Arm  WHERE [f_ControllerID] = " & controllerID
                runSql(sSql)
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' Any error is logged and shown to the user. The form stays open so the settings can
            ' be retried.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dfrmExtBoard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The Ctrl+Shift+Q shortcut works only for a super-manager operator. It lets the timeouts
        ' take one decimal place, clears bSelectOneDoor and shows the arm option button.
        If isSuperManager(currentOperatorPriority) = False Then Exit Sub
        If e.Shift = True And e.Control = True And e.KeyCode = Keys.Q Then
            nudTimeout1.DecimalPlaces = 1
            nudTimeout2.DecimalPlaces = 1
            nudTimeout3.DecimalPlaces = 1
            nudTimeout4.DecimalPlaces = 1
            bSelectOneDoor = False
            btnArmOption.Visible = True
        End If
    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' When the form is shown modally, setting DialogResult alone closes it.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOption1.Click, btnOption2.Click, btnOption3.Click, btnOption4.Click
        Try
            Dim ctlOption As Long
            Dim iPort As Long
            ' The clicked button picks a zero-based index from 0 to 3. Any other sender does
            ' nothing.
            If sender Is btnOption1 Then
                iPort = 0
            ElseIf sender Is btnOption2 Then
                iPort = 1
            ElseIf sender Is btnOption3 Then
                iPort = 2
            ElseIf sender Is btnOption4 Then
                iPort = 3
            Else
                Exit Sub
            End If
            ctlOption = arrControlOption(iPort)
            Dim triggerEvent2 As Long
            triggerEvent2 = arrTriggerEvent2(iPort)

            Dim dfrmOption As New dfrmOption4ExtensionBoard
            ' The values 1, 2 and 4 map to three checkboxes. For example, a stored value of 5
            ' checks chk1 and chk3.
            dfrmOption.chk1.Checked = (ctlOption And 1) > 0
            dfrmOption.chk2.Checked = (ctlOption And 2) > 0
            dfrmOption.chk3.Checked = (ctlOption And 4) > 0

            dfrmOption.chkInterLink1.Checked = (triggerEvent2 And 1) > 0
            dfrmOption.chkInterLink2.Checked = (triggerEvent2 And 2) > 0
            dfrmOption.chkInterLink3.Checked = (triggerEvent2 And 4) > 0

            If dfrmOption.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The value is rebuilt from zero, so only the three known bits can survive. For
                ' example, 13 with no boxes changed is saved as 5.
                ctlOption = 0
                If dfrmOption.chk1.Checked Then ctlOption = ctlOption + 1
                If dfrmOption.chk2.Checked Then ctlOption = ctlOption + 2
                If dfrmOption.chk3.Checked Then ctlOption = ctlOption + 4
                ' The edits go only into the array. Nothing is sent to the database here.
                arrControlOption(iPort) = ctlOption

                triggerEvent2 = 0
                If dfrmOption.chkInterLink1.Checked Then triggerEvent2 = triggerEvent2 + 1
                If dfrmOption.chkInterLink2.Checked Then triggerEvent2 = triggerEvent2 + 2
                If dfrmOption.chkInterLink3.Checked Then triggerEvent2 = triggerEvent2 + 4
                arrTriggerEvent2(iPort) = triggerEvent2
            End If
            dfrmOption = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnArmOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArmOption.Click
        Try
            Dim dlg As New dfrmArmMode
            dlg.Text = dlg.Text & "    [" & txtf_ControllerSN.Text & "]"
            dlg.ControllerNO = txtf_ControllerNO.Text
            ' The arm dialog's result is not used. This form changes no state after the dialog
            ' closes.
            If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            End If
            dlg = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub chkArm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkArm.CheckedChanged
        Try
            ' A port group is hidden when its own CheckBox is checked. GroupBox1 is shown only
            ' while arm mode is on.
            grpPort1.Visible = Not CheckBox1.Checked
            grpPort2.Visible = Not CheckBox2.Checked
            grpPort3.Visible = Not CheckBox3.Checked
            grpPort4.Visible = Not CheckBox4.Checked
            GroupBox1.Visible = chkArm.Checked
            If chkArm.Checked Then Exit Sub
            ' Turning arm mode off shows all four port groups again, whatever the per-port
            ' checkboxes say.
            grpPort1.Visible = True
            grpPort2.Visible = True
            grpPort3.Visible = True
            grpPort4.Visible = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged, _
        CheckBox2.CheckedChanged, CheckBox3.CheckedChanged, CheckBox4.CheckedChanged

        Try
            ' This applies the same per-port hiding as the arm handler, but it does not check
            ' whether arm mode is on.
            grpPort1.Visible = Not CheckBox1.Checked
            grpPort2.Visible = Not CheckBox2.Checked
            grpPort3.Visible = Not CheckBox3.Checked
            grpPort4.Visible = Not CheckBox4.Checked
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

End Class
