' A modal options dialog: on load it fills its check boxes and text fields from registry-style
' keys (wgTools.GetKeyVal), from global flags and from the t_a_SystemParam and t_s_FunctionOption
' tables, and btnOK writes the same settings back through iCCardGlobal's setters. The three
' auto-login boxes and the three language boxes use CheckedChanged handlers so that at most one
' box in each group stays checked. Those handlers also enable or disable chkMinimized and
' chkShift, so the order in which Load and the handlers set Checked decides the final state. A
' hidden special-setup button appears only after Ctrl+Shift+Q.
Partial Public Class dfrmOptionalNew
    Inherits System.Windows.Forms.Form

    '以下代码为自定义的代码，并不是自动生成的代码
    Private Sub dfrmOptionalNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '载入窗口时触发的事件代码
        Me.KeyPreview = True

        Me.dateBeginHMS1.ShowDropDownButton = False
        Me.dateEndHMS1.ShowDropDownButton = False
        Me.dateBeginHMS1.EmptyAsNull = True
        Me.dateEndHMS1.EmptyAsNull = True
        Me.dateBeginHMS1.AllowDbNull = True
        Me.dateEndHMS1.AllowDbNull = True
        Me.dateBeginHMS1.Value = "00:00"
        Me.dateEndHMS1.Value = "00:00"
        Try
            ' Clearing boxes that are already unchecked raises no CheckedChanged, so these lines
            ' only make sure the stored function below decides which one ends checked.
            Me.chkAutoLogin.Checked = False
            Me.chkAutoLoginAndGet.Checked = False
            Me.chkAutoLoginOnly.Checked = False
            ' With a stored name, autologinFunction "0", "1" or "2" picks Only, Login or
            ' LoginAndGet. Any other value leaves all three unchecked. Each assignment fires that
            ' box's handler, which unchecks the other two.
            If CStr(wgTools.GetKeyVal("autologinName")) <> "" Then
                If CStr(wgTools.GetKeyVal("autologinFunction")) = "0" Then
                    Me.chkAutoLoginOnly.Checked = True
                End If
                If CStr(wgTools.GetKeyVal("autologinFunction")) = "1" Then
                    Me.chkAutoLogin.Checked = True
                End If
                If CStr(wgTools.GetKeyVal("autologinFunction")) = "2" Then
                    Me.chkAutoLoginAndGet.Checked = True
                End If
            Else
                Me.chkAutoLogin.Checked = False
            End If

            ' Setting one language box fires its handler, which unchecks the others. Any stored
            ' value other than zh-CHS or zh-CHT, including a missing key, selects English.
            Me.chkLngEnglish.Checked = False
            Me.chkLngCHS.Checked = False
            Me.chkLngCHT.Checked = False
            Select Case wgTools.GetKeyVal("Language")
                Case "zh-CHS"
                    Me.chkLngCHS.Checked = True
                Case "zh-CHT"
                    Me.chkLngCHT.Checked = True
                Case Else
                    Me.chkLngEnglish.Checked = True
            End Select
            ' This is read after the auto-login boxes on purpose: their handlers clear
            ' chkMinimized, so setting it earlier would lose the stored value.
            If wgTools.GetKeyVal("autologinMinimized") = "1" Then
                Me.chkMinimized.Checked = True
            Else
                Me.chkMinimized.Checked = False
            End If
            If wgTools.GetKeyVal("watchingNewRecordBeeper") = "1" Then
                Me.chkWatchingNewRecordBeeper.Checked = True
            Else
                Me.chkWatchingNewRecordBeeper.Checked = False
            End If
            If iCCardGlobal.gbZipBeforeExit = False Then
                Me.chkCompact.Checked = False
            Else
                Me.chkCompact.Checked = True
            End If
            Me.chkCompact.Checked = True '16:30 2007年3月29日    现阶段先让它压缩，因为有一些无用的数据表，或是表有拷贝记录
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' The time-window labels and pickers are shown only when the global special-time flag is
        ' set.
        Me.Label2.Visible = iCCardGlobal.gbNotNeedPasswordForSpecialTime
        Me.dateBeginHMS1.Visible = iCCardGlobal.gbNotNeedPasswordForSpecialTime
        Me.dateEndHMS1.Visible = iCCardGlobal.gbNotNeedPasswordForSpecialTime
        Me.Label5.Visible = iCCardGlobal.gbNotNeedPasswordForSpecialTime
        '画面上只能关闭
        Me.ControlBox = False
        ' One connection serves both queries. The first reader is closed before the second command
        ' runs, and Finally closes the connection even if a read throws.
        Dim cnDBcard As New OleDb.OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Dim cmdDBcard As OleDb.OleDbCommand
        Dim readerCard As OleDb.OleDbDataReader
        Dim SqlCommand As String

        Try

            SqlCommand = " Select * from t_a_SystemParam "
            If cnDBcard.State = ConnectionState.Closed Then
                cnDBcard.Open()
            End If
            cmdDBcard = New OleDb.OleDbCommand(SqlCommand, cnDBcard)
            readerCard = cmdDBcard.ExecuteReader
            Do While readerCard.Read
                ' Row 31 defaults the site type to Office and switches it to House only when
                ' f_Value is exactly "4Building". btnOK writes back "4Building" or "4Office".
                If readerCard("f_No") = 31 Then
                    Me.optOffice.Checked = True
                    If wgTools.SetObjToStr(readerCard("f_Value")) = "4Building" Then
                        Me.optHouse.Checked = True
                    End If
                End If
                ' The backup folder for row 35 comes from f_Notes, not f_Value, to match
                ' setSystemParamNotes in btnOK.
                If readerCard("f_No") = 35 Then
                    Me.txtBackUpDir.Text = wgTools.SetObjToStr(readerCard("f_Notes"))
                End If
            Loop
            readerCard.Close()

            '----特殊功能设置----
            SqlCommand = " Select * from t_s_FunctionOption "
            If cnDBcard.State = ConnectionState.Closed Then
                cnDBcard.Open()
            End If
            cmdDBcard = New OleDb.OleDbCommand(SqlCommand, cnDBcard)
            readerCard = cmdDBcard.ExecuteReader
            Do While readerCard.Read
                ' Each option row turns its box on only for f_Value "1". Rows 22 and 23 start
                ' checked and are cleared for anything else, which ends the same way.
                If readerCard("f_No") = 19 Then
                    Me.chkPatrol.Checked = False
                    If wgTools.SetObjToStr(readerCard("f_Value")) = "1" Then
                        Me.chkPatrol.Checked = True
                    End If
                End If
                If readerCard("f_No") = 22 Then
                    Me.chkAccessControl.Checked = True
                    If wgTools.SetObjToStr(readerCard("f_Value")) <> "1" Then
                        Me.chkAccessControl.Checked = False
                    End If
                End If
                If readerCard("f_No") = 23 Then
                    ' Checking chkAttendance makes its handler show and enable chkShift.
                    ' Unchecking it makes the handler clear and disable chkShift, and the next
                    ' lines also hide it.
                    Me.chkAttendance.Checked = True
                    If wgTools.SetObjToStr(readerCard("f_Value")) <> "1" Then
                        Me.chkAttendance.Checked = False
                        Me.chkShift.Visible = False
                    End If
                End If
                If readerCard("f_No") = 27 Then
                    Me.chkShift.Checked = False
                    If wgTools.SetObjToStr(readerCard("f_Value")) = "1" Then
                        Me.chkShift.Checked = True
                    End If
                End If
                If readerCard("f_No") = 41 Then
                    Me.chkConstMeal.Checked = False
                    If wgTools.SetObjToStr(readerCard("f_Value")) = "1" Then
                        Me.chkConstMeal.Checked = True
                    End If
                End If
            Loop
            readerCard.Close()

        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cnDBcard.State = ConnectionState.Open Then cnDBcard.Close()
        End Try
        Try
            ' This runs after every handler has fired during load, so chkMinimized ends enabled
            ' whenever Login or LoginAndGet is checked, even if a cascade disabled it.
            If CBool(Me.chkAutoLogin.Checked Or Me.chkAutoLoginAndGet.Checked) = True Then Me.chkMinimized.Enabled = True
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' Runs last so the text replacement sees every control in its loaded state.
        iCCardGlobal.replaceStr4Control(Me, True)
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            '---设置特殊功能---
            iCCardGlobal.setFunctionOption(19L, CInt(IIf(Me.chkPatrol.Checked, 1, 0)), "")
            iCCardGlobal.setFunctionOption(21L, CInt(IIf(Me.chkCompact.Checked, 1, 0)), "")
            iCCardGlobal.gbZipBeforeExit = Me.chkCompact.Checked
            iCCardGlobal.setFunctionOption(22L, CInt(IIf(Me.chkAccessControl.Checked, 1, 0)), "")
            iCCardGlobal.setFunctionOption(23L, CInt(IIf(Me.chkAttendance.Checked, 1, 0)), "")
            iCCardGlobal.setFunctionOption(27L, CInt(IIf(Me.chkShift.Checked, 1, 0)), "")
            iCCardGlobal.setFunctionOption(41L, CInt(IIf(Me.chkConstMeal.Checked, 1, 0)), "")
            If Me.optHouse.Checked = True Then
                iCCardGlobal.setSystemParam(31, "4Building", "")
            End If
            If Me.optOffice.Checked = True Then
                iCCardGlobal.setSystemParam(31, "4Office", "")
            End If
            If Me.chkMinimized.Checked = False Then
                iCCardGlobal.UpdateKeyVal("autologinMinimized", "0")
            Else
                iCCardGlobal.UpdateKeyVal("autologinMinimized", "1")
            End If
            If Me.chkWatchingNewRecordBeeper.Checked = False Then
                iCCardGlobal.UpdateKeyVal("watchingNewRecordBeeper", "0")
            Else
                iCCardGlobal.UpdateKeyVal("watchingNewRecordBeeper", "1")
            End If
            ' The beeper key just written is read back, so the global flag follows what the store
            ' actually holds, not just the check box.
            If wgTools.GetKeyVal("watchingNewRecordBeeper") = "1" Then
                iCCardGlobal.gbWatchingNewRecordBeeper = True
            Else
                iCCardGlobal.gbWatchingNewRecordBeeper = False
            End If
            iCCardGlobal.setSystemParamNotes(35, Me.txtBackUpDir.Text, "")

            ' With no auto-login mode chosen, the name and password are cleared and the function
            ' is reset to "0". Each nested write runs only if the one before it returned True.
            If Me.chkAutoLogin.Checked = False And Me.chkAutoLoginOnly.Checked = False And Me.chkAutoLoginAndGet.Checked = False Then
                If iCCardGlobal.UpdateKeyVal("autologinName", "") = True Then
                    If iCCardGlobal.UpdateKeyVal("autologinPassword", "") = True Then
                        If iCCardGlobal.UpdateKeyVal("autologinFunction", "0") = True Then
                        End If
                    End If
                End If
            Else
                ' Operator ID 0 stores the current name with password "123". Other operators have
                ' their name and password copied from t_s_Operator.
                If iCCardGlobal.currentOperatorID = 0 Then  '如果是管理员的话，只能以123作为密码
                    If iCCardGlobal.UpdateKeyVal("autologinName", iCCardGlobal.currentOperatorName) = True Then
                        If iCCardGlobal.UpdateKeyVal("autologinPassword", "123") = True Then
                            If Me.chkAutoLoginOnly.Checked = True Then
                                If iCCardGlobal.UpdateKeyVal("autologinFunction", "0") = True Then
                                End If
                            End If
                            If Me.chkAutoLogin.Checked = True Then
                                If iCCardGlobal.UpdateKeyVal("autologinFunction", "1") = True Then
                                End If
                            End If
                            If Me.chkAutoLoginAndGet.Checked = True Then
                                If iCCardGlobal.UpdateKeyVal("autologinFunction", "2") = True Then
                                End If
                            End If
                        End If
                    End If
                Else

                    Dim cnDBcard As New OleDb.OleDbConnection(iCCardGlobal.g_cnStrAcc)
                    Dim cmdDBcard As OleDb.OleDbCommand
                    Dim readerCard As OleDb.OleDbDataReader
                    Try

                    ' OleDb binds "?" markers by position, so the parameter name given below is
                    ' ignored. Only the order of the parameters counts.
                    cmdDBcard = New OleDb.OleDbCommand("SELECT * FROM t_s_Operator WHERE f_OperatorID= ?", cnDBcard)
                    cmdDBcard.Parameters.AddWithValue("@OperatorID", iCCardGlobal.currentOperatorID)
                    If cnDBcard.State = ConnectionState.Closed Then cnDBcard.Open()
                    readerCard = cmdDBcard.ExecuteReader
                    ' If no operator row matches, no auto-login key changes at all, and the older
                    ' values stay stored.
                    If readerCard.Read = True Then

                        ' CStr raises on a DBNull name. The outer Catch then skips the language
                        ' save.
                        If iCCardGlobal.UpdateKeyVal("autologinName", CStr(readerCard("f_OperatorName"))) = True Then

                            If iCCardGlobal.UpdateKeyVal("autologinPassword", wgTools.SetObjToStr(readerCard("f_Password"))) = True Then
                                If Me.chkAutoLoginOnly.Checked = True Then
                                    If iCCardGlobal.UpdateKeyVal("autologinFunction", "0") = True Then
                                    End If
                                End If
                                If Me.chkAutoLogin.Checked = True Then
                                    If iCCardGlobal.UpdateKeyVal("autologinFunction", "1") = True Then
                                    End If
                                End If
                                If Me.chkAutoLoginAndGet.Checked = True Then
                                    If iCCardGlobal.UpdateKeyVal("autologinFunction", "2") = True Then
                                    End If
                                End If
                            End If
                        End If
                    End If
                    readerCard.Close()
                    Finally
                        ' Dispose also closes the connection, covering both the normal path and an
                        ' exception thrown while reading.
                        cnDBcard.Dispose()
                    End Try
                End If
            End If
            ' Any state other than CHS or CHT, including all three unchecked, is saved as "en".
            If chkLngCHS.Checked Then
                iCCardGlobal.UpdateKeyVal("Language", "zh-CHS")
            ElseIf chkLngCHT.Checked Then
                iCCardGlobal.UpdateKeyVal("Language", "zh-CHT")
            Else
                iCCardGlobal.UpdateKeyVal("Language", "en")
            End If
            ' Called after every write so that it sees the new option values.
            iCCardGlobal.getFunctionOption()
            ' Yes closes with OK and No closes with Ignore, which lets the caller tell the two
            ' apart. If an exception happens before this line, the dialog stays open with whatever
            ' writes already succeeded.
            If MsgBox(resStr.GetString("strUpdateSuccessfully"), MsgBoxStyle.YesNo, iCCardGlobal.MSGTITLE) = MsgBoxResult.Yes Then
                Me.DialogResult = DialogResult.OK
            Else
                Me.DialogResult = DialogResult.Ignore
            End If
            Me.Close()

        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub dfrmOptionalNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '当按下 CTRL+SHIFT +Q的时候显示特殊设置按钮
        If e.Shift And e.Control And e.KeyCode = 81 Then
            ' This depends on KeyPreview being set in Load, so the form sees the keys while a
            ' child control has focus. KeyCode 81 is Q.
            Me.btnSpecialSetup.Visible = True
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try

            ' The folder is preselected only when the helper reports the path as existing. The
            ' inner Try ignores an invalid path so the dialog still opens.
            If iCCardGlobal.FileIsExisted(Me.txtBackUpDir.Text) = True Then
                Try
                    Me.FolderBrowserDialog1.SelectedPath = Me.txtBackUpDir.Text
                Catch ex As Exception
                End Try
            End If
            Me.FolderBrowserDialog1.ShowNewFolderButton = False
            ' The text box changes only on OK. Cancel keeps the previous folder.
            If Me.FolderBrowserDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Me.txtBackUpDir.Text = Me.FolderBrowserDialog1.SelectedPath
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Any change to this box, even unchecking it, clears and disables chkMinimized, because
    ''' login-only has no minimized option.
    ''' </summary>
    Private Sub chkAutoLoginOnly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoLoginOnly.CheckedChanged
        If Me.chkAutoLoginOnly.Checked = True Then
            Me.chkAutoLogin.Checked = False
            Me.chkAutoLoginAndGet.Checked = False
        End If
        Me.chkMinimized.Checked = False
        Me.chkMinimized.Enabled = False
    End Sub

    Private Sub chkAutoLogin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoLogin.CheckedChanged
        ' Unchecking the other boxes fires their handlers, which can clear and disable
        ' chkMinimized. For example, switching from Only to Login runs Only's handler (disable),
        ' and then the next lines clear it and enable it again. Enabled must come last.
        If Me.chkAutoLogin.Checked = True Then
            Me.chkAutoLoginOnly.Checked = False
            Me.chkAutoLoginAndGet.Checked = False
            Me.chkMinimized.Checked = False
            Me.chkMinimized.Enabled = True
        Else
            Me.chkMinimized.Checked = False
            Me.chkMinimized.Enabled = False
        End If
    End Sub

    Private Sub chkAutoLoginAndGet_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoLoginAndGet.CheckedChanged
        ' Same pattern as chkAutoLogin, but Checked is not cleared here. Switching from Login with
        ' Minimized on still ends unchecked, because Login's handler clears it during the cascade.
        If Me.chkAutoLoginAndGet.Checked = True Then
            Me.chkAutoLoginOnly.Checked = False
            Me.chkAutoLogin.Checked = False
            Me.chkMinimized.Enabled = True
        Else
            Me.chkMinimized.Checked = False
            Me.chkMinimized.Enabled = False
        End If
    End Sub

    Private Sub chkLngEnglish_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLngEnglish.CheckedChanged
        ' The three language handlers keep at most one box checked. Clicking the checked box
        ' leaves none checked, which btnOK saves as English.
        If chkLngEnglish.Checked Then
            chkLngCHS.Checked = False
            chkLngCHT.Checked = False
        End If
    End Sub

    Private Sub chkLngCHS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLngCHS.CheckedChanged
        If chkLngCHS.Checked Then
            chkLngEnglish.Checked = False
            chkLngCHT.Checked = False
        End If
    End Sub

    Private Sub chkLngCHT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLngCHT.CheckedChanged
        If chkLngCHT.Checked Then
            chkLngEnglish.Checked = False
            chkLngCHS.Checked = False
        End If
    End Sub

    Private Sub chkAttendance_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAttendance.CheckedChanged
        Try
            ' Re-checking attendance makes chkShift visible again after Load hid it. chkShift is
            ' left unchecked and the user has to choose it again.
            If chkAttendance.Checked Then
                chkShift.Visible = True
                chkShift.Enabled = True
            Else
                chkShift.Checked = False
                chkShift.Enabled = False
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnSpecialSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecialSetup.Click
        ' The special configuration dialog is modal. Its result is not read, and this form's
        ' values are not reloaded afterwards.
        Dim frmSpecial As New dfrmSpecialConfig
        frmSpecial.ShowDialog()
    End Sub
End Class
