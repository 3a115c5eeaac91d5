' Menu and status-bar event handlers of the main form open child windows by name through
' displayChildWindow, or modal dialogs through dispDfrm, which puts the tree selection back once
' the dialog closes. Most handlers wrap their work in Try and send any exception text to
' wgDebugWrite at Error level, so a failed action is only logged and the form stays open. Two
' checkboxes mirror each other and both write the notdisplayBeginner key through UpdateKeyVal. The
' form also places a progress bar inside the status strip on resize, asks before closing and logs
' the exit, and defines a TreeNode subclass that carries a form name.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Threading
Imports C1.C1Excel
Imports System.Windows.Forms


Partial Public Class frmMainMj
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the total-control window through its menu item and then drives it, pressing select-all
    ''' and then get-record. The casts assume childForm now holds a frmWatch4SingleClient; if it
    ''' does not, CType throws and the catch only logs it.
    ''' </summary>
    Private Sub cmdBegin7_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdBegin7.Click
        Try
            mnuTotalControl.PerformClick()
            Thread.Sleep(500)
            ' Polls the child's bStarting flag while pumping messages, so the window can finish
            ' starting before its buttons are pressed. If the flag never clears, this loop never
            ' ends.
            While CType(childForm, frmWatch4SingleClient).bStarting
                Application.DoEvents()
            End While
            CType(childForm, frmWatch4SingleClient).cmdSelectAll.PerformClick()
            CType(childForm, frmWatch4SingleClient).cmdGetRecord.PerformClick()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the card-records window through its menu item. The pause afterwards adds nothing else
    ''' here.
    ''' </summary>
    Private Sub cmdBegin8_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdBegin8.Click
        Try
            mnuCardRecords.PerformClick()
            Thread.Sleep(500)

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Setting chkNextTime2 raises its CheckedChanged, which writes back the same value. A CheckBox
    ''' raises the event only when the value really changes, so the echo stops after one bounce.
    ''' UpdateKeyVal therefore runs once per box with the same value.
    ''' </summary>
    Private Sub chkNextTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNextTime.CheckedChanged
        Try
            chkNextTime2.Checked = chkNextTime.Checked
            If chkNextTime.Checked Then
                ' Stores "1" when checked and "0" when cleared.
                UpdateKeyVal("notdisplayBeginner", "1")
            Else
                UpdateKeyVal("notdisplayBeginner", "0")

            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of chkNextTime_CheckedChanged with the two boxes swapped. Either box can start the
    ''' change, and both end up with the same state and stored key.
    ''' </summary>
    Private Sub chkNextTime2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNextTime2.CheckedChanged
        Try
            chkNextTime.Checked = chkNextTime2.Checked
            If chkNextTime2.Checked Then
                UpdateKeyVal("notdisplayBeginner", "1")
            Else
                UpdateKeyVal("notdisplayBeginner", "0")

            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the system information text, saves it in the f_Notes column of the t_a_SystemParam row
    ''' whose f_no is 38, and copies it to the clipboard.
    ''' </summary>
    Private Sub mnuSystemCharacteristic_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuSystemCharacteristic.Click
        Try
            Dim sInfo As String = sysInfo(False)
            MsgBox(sysInfo(False), MsgBoxStyle.Information, MSGTITLE)
            Me.Refresh()
            Dim sql As String

            sql = " update  t_a_SystemParam "
            ' The text goes through wgTools.PrepareStr before it is joined into the SQL statement.
            sql &= " set f_Notes=" & wgTools.PrepareStr(sInfo, False, "")
            sql &= " WHERE f_no= 38 "

            runSql(sql)

            ' The clipboard copy has its own empty catch, so a busy clipboard neither stops the
            ' handler nor writes to the log. The database update has already run by this point.
            Try
                ' Passing True keeps the copied text on the clipboard after the application exits.
                Clipboard.SetDataObject(sInfo, True)
            Catch ex As Exception

            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Child windows are chosen by passing a form-name string to displayChildWindow; the report and
    ''' meal menus below work the same way.
    ''' </summary>
    Private Sub mnuShiftSet_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuShiftSet.Click
        Try
            displayChildWindow("frmShiftSet")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally


        End Try
    End Sub

    Private Sub mnuShiftArrange_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuShiftArrange.Click
        Try
            displayChildWindow("frmShiftData")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    Private Sub mnuShiftAttReport_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuShiftAttReport.Click
        Try
            displayChildWindow("frmShiftAttReport")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally


        End Try
    End Sub

    Private Sub mnuShiftAttStatistic_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuShiftAttStatistic.Click
        Try
            displayChildWindow("frmShiftAttStatistic")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Modal dialogs are created fresh on each click and handed to dispDfrm, so no dialog state
    ''' carries over between openings.
    ''' </summary>
    Private Sub mnuShiftRule_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuShiftRule.Click
        Try
            dispDfrm(New dfrmShiftRule)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try
    End Sub

    Private Sub mnuManual_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuManual.Click
        Try
            Dim myProcess As Process
            Dim myProcessStartInfo As New ProcessStartInfo()
            ' The path is built from the executable's folder, not the process working directory.
            myProcessStartInfo.FileName = Application.StartupPath + "\" + "Readme.doc"

            ' Shell execute lets Windows open the document with its associated program. If the
            ' file or the association is missing, Process.Start throws and the error is logged.
            myProcessStartInfo.UseShellExecute = True
            myProcess = System.Diagnostics.Process.Start(myProcessStartInfo)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub mnuWarn_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuWarn.Click

        Try
            Dim tForm As dfrmWarnSet
            tForm = New dfrmWarnSet
            ' The caption comes from the resource strings, so the title follows the current
            ' language resources.
            tForm.Text = resStr.GetString("strWarn")

            dispDfrm(tForm)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub mnuControllerPassword_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuControllerPassword.Click
        Try
            Dim tForm As dfrmControllerPassword
            tForm = New dfrmControllerPassword
            tForm.Text = resStr.GetString("strControllerPassword")
            dispDfrm(tForm)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Anti-passback, interlock, more-cards and first-card all use the same dfrmControllerOtherSet
    ''' dialog. Each picks its tab page before the dialog is shown, so it opens on the matching
    ''' section under a matching caption.
    ''' </summary>
    Private Sub mnuAntiBack_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuAntiBack.Click
        Try
            Dim tForm As dfrmControllerOtherSet
            tForm = New dfrmControllerOtherSet
            tForm.Text = resStr.GetString("strAntiBack")
            ' C1DockingTabPage1 is the anti-passback page in this mapping.
            tForm.C1DockingTab1.SelectedTab = tForm.C1DockingTabPage1
            dispDfrm(tForm)

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub mnuInterLock_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuInterLock.Click
        Try
            Dim tForm As dfrmControllerOtherSet
            tForm = New dfrmControllerOtherSet
            tForm.Text = resStr.GetString("strInterLock")
            ' Page 2 belongs to the interlock menu.
            tForm.C1DockingTab1.SelectedTab = tForm.C1DockingTabPage2

            dispDfrm(tForm)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub mnuMoreCards_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuMoreCards.Click
        Try
            Dim tForm As dfrmControllerOtherSet
            tForm = New dfrmControllerOtherSet
            tForm.Text = resStr.GetString("strMoreCards")
            ' Page 3 belongs to the more-cards menu.
            tForm.C1DockingTab1.SelectedTab = tForm.C1DockingTabPage3

            dispDfrm(tForm)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opened with ShowDialog directly instead of dispDfrm, so the tree selection is not restored
    ''' after this dialog.
    ''' </summary>
    Private Sub mnuAutoUploadPrivilege_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuAutoUploadPrivilege.Click
        Try
            Dim tForm As New dfrmUploadPrivilegeTaskList
            tForm.ShowDialog(Me)
            tForm = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub mnuFirstCard_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuFirstCard.Click
        Try
            Dim tForm As dfrmControllerOtherSet
            tForm = New dfrmControllerOtherSet
            tForm.Text = resStr.GetString("strFirstCard")
            ' Page 4 belongs to the first-card menu.
            tForm.C1DockingTab1.SelectedTab = tForm.C1DockingTabPage4

            dispDfrm(tForm)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only when attached to an event in some other
    ''' way.
    ''' </summary>
    Private Sub mnuDoorAsSwitch_Click(sender As System.Object, e As C1.Win.C1Command.ClickEventArgs)
        Try
            Dim tForm As dfrmSwitchDoorsConfiguration
            tForm = New dfrmSwitchDoorsConfiguration
            dispDfrm(tForm)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Places progGlobal over the last third of status panel 3, leaving a 10-pixel gap. It does
    ''' this only when the strip has exactly eight panels.
    ''' </summary>
    Private Sub frmMainMj_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try
            If stbRunInfo.Panels.Count = 8 Then
                ' Only panel 3's width is scaled by two thirds. For panel widths 100, 120, 80 and
                ' 150, X = 300 + 100 = 400.
                progGlobal.Location = New System.Drawing.Point(CInt(stbRunInfo.Panels(0).Width + stbRunInfo.Panels(1).Width + stbRunInfo.Panels(2).Width + stbRunInfo.Panels(3).Width * 2 / 3), progGlobal.Location.Y)
                ' With panel 3 at 150 wide the bar is 150/3 - 10 = 40 wide. At 24 wide the result
                ' would be -2, so Math.Max clamps it to 0. CInt rounds half values to even.
                progGlobal.Width = CInt(Math.Max(0, stbRunInfo.Panels(3).Width / 3 - 10))


            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The parameter is typed Object, so ShowDialog is bound at run time; passing something without
    ''' that method throws, and the error is logged. displayChildWindow is called with an empty name
    ''' before the modal dialog opens.
    ''' </summary>
    Public Sub dispDfrm(ByRef dfrm As Object)
        Try
            Dim oldSelectedNode As TreeNode
            oldSelectedNode = TreeView1.SelectedNode
            displayChildWindow("")

            dfrm.ShowDialog(Me)

            ' Once the dialog closes, the tree selection is restored. No earlier selection gives
            ' the first root node, and a selected root node stays selected. A deeper node gives
            ' way to its direct parent, one level up only. With an empty tree, Nodes(0) throws and
            ' the error is logged.
            If oldSelectedNode Is Nothing Then
                TreeView1.SelectedNode = TreeView1.Nodes(0)
            ElseIf oldSelectedNode.Parent Is Nothing Then
                TreeView1.SelectedNode = oldSelectedNode
            Else
                TreeView1.SelectedNode = oldSelectedNode.Parent
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub mnuControllerCommPasswordSet_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuControllerCommPasswordSet.Click
        Try
            dispDfrm(New dfrmSetCommPassword)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub mnuCameraManage_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuCameraManage.Click
        Try
            dispDfrm(New dfrmCameraManage)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub mnuMealReport_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuMealReport.Click
        Try
            displayChildWindow("frmMealReport")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally


        End Try
    End Sub

    Private Sub mnuMealSetup_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuMealSetup.Click
        Try
            dispDfrm(New dfrmMealSetup)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub mnuPCCheckAccess_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuPCCheckAccess.Click
        Try
            dispDfrm(New dfrmCheckAccessConfigure)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub mnuMeetingSign_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuMeetingSign.Click
        Try
            dispDfrm(New frmMeetings)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub


    ''' <summary>
    ''' When bConfirmClose is set, the form closes without asking. Otherwise a No answer cancels the
    ''' close.
    ''' </summary>
    Private Sub frmMainMj_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        If bConfirmClose Then Exit Sub
        If MsgBox(resStr.GetString("strExit") & "?", MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.Yes Then
            Try
                ' The exit log line gets a suffix: "." when bAllowCheckCon4E is set, ".." when
                ' tickAllowCheckCon4E is above 10, and none otherwise. For example, flag False
                ' with tick 11 logs the text plus "..".
                If bEnabledCheckFalseBoard Then
                    If bAllowCheckCon4E Then
                        wgLog(C1cmdExit.Text & ".", EventLogEntryType.Information, Nothing)
                    ElseIf tickAllowCheckCon4E > 10 Then
                        wgLog(C1cmdExit.Text & "..", EventLogEntryType.Information, Nothing)
                    Else
                        wgLog(C1cmdExit.Text, EventLogEntryType.Information, Nothing)
                    End If
                Else
                    wgLog(C1cmdExit.Text, EventLogEntryType.Information, Nothing)
                End If
            Catch ex As Exception
            End Try
            displayChildWindow("")

        Else
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Windows Forms resets Cursor.Current once the message loop resumes, so each tick sets the
    ''' wait cursor again to keep it showing.
    ''' </summary>
    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

    End Sub
    ' this class holds the name of the form
    Public Class wgTreeNodeWithName
        Inherits TreeNode
        ''' <summary>
        ''' The form name linked to this node; it is empty unless the two-argument constructor
        ''' supplies one.
        ''' </summary>
        Private m_formName As String
        ''' <summary>
        ''' Both constructors without a form name leave it as an empty string rather than Nothing.
        ''' </summary>
        Public Sub New()
            m_formName = ""
        End Sub

        Public Sub New(ByVal name As String)
            MyBase.New(name)
            m_formName = ""
        End Sub

        Public Sub New(ByVal name As String, ByVal sformName As String)
            MyBase.New(name)
            m_formName = sformName
        End Sub
        ''' <summary>
        ''' Declared As Object even though it always returns the String field. Callers get a
        ''' late-bound value unless they convert it.
        ''' </summary>
        Public ReadOnly Property formName() As Object
            Get
                ' Assigning to the property name sets the Get's return value, in the Visual Basic
                ' style.
                formName = m_formName
            End Get
        End Property
    End Class

    Private Sub mnuUpdateOnline_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles mnuUpdateOnline.Click
        Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub


End Class
