' Enforces editing rules on the interlock and multi-card grids, opens the anti-passback,
' multi-card and first-card editor dialogs for the selected row, and opens a find window with
' Ctrl+F or F3. Each editor has a button handler, and double-clicking its grid calls that button's
' click handler, so both paths share the button's Enabled and row-position guards. The
' anti-passback and multi-card dialogs write their result straight into the bound row, while a
' first-card edit reloads the whole grid. One find form is created on demand and reused.
Partial Public Class dfrmControllerOtherSet
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "
    ' 仅供设计器使用。不要使用代码编辑器修改它。
#End Region

#Region "---------------Inner-Joint or Fast Event-------------------"

#End Region

    ''' <summary>
    ''' Runs before a cell commits, using the value GetDoorNumberBySN returns for the serial in
    ''' column 1 of the current row.
    ''' </summary>
    Private Sub C1TDBInterLock_BeforeColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles C1TDBInterLock.BeforeColUpdate
        Try
            Dim intRow, idx As Integer
            Dim intDoorNo As Integer

            intRow = C1TDBInterLock.Row
            idx = e.ColIndex
            intDoorNo = wgTools.GetDoorNumberBySN(dtInterLock.Rows(intRow).Item(1))
            ' When that value is 2, only column 2 is editable, and edits to any other column are
            ' cancelled.
            If intDoorNo = 2 AndAlso idx <> 2 Then e.Cancel = True
            ' When that value is 4, turning on a mode (old value 0) clears the conflicting modes,
            ' so the modes stay mutually exclusive. For example, setting column 4 zeroes
            ' f_InterLock12, f_InterLock34 and f_InterLock1234.
            If intDoorNo = 4 Then
                '1型挂 
                If idx = 2 OrElse idx = 3 Then
                    ' Columns 2 and 3 can both be on together, so only f_InterLock123 and
                    ' f_InterLock1234 are cleared.
                    If e.OldValue = 0 Then
                        dtInterLock.Rows(intRow).Item("f_InterLock123") = 0
                        dtInterLock.Rows(intRow).Item("f_InterLock1234") = 0
                    End If
                End If
                '2型挂
                If idx = 4 Then
                    If e.OldValue = 0 Then
                        dtInterLock.Rows(intRow).Item("f_InterLock12") = 0
                        dtInterLock.Rows(intRow).Item("f_InterLock34") = 0
                        dtInterLock.Rows(intRow).Item("f_InterLock1234") = 0
                    End If
                End If

                '3型挂
                If idx = 5 Then
                    If e.OldValue = 0 Then
                        dtInterLock.Rows(intRow).Item("f_InterLock12") = 0
                        dtInterLock.Rows(intRow).Item("f_InterLock34") = 0
                        dtInterLock.Rows(intRow).Item("f_InterLock123") = 0
                    End If
                End If
            End If


        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Caps any edited multi-card value at 10, so an entry of 15 is stored as 10. Exceptions, such
    ''' as from a non-numeric cell, are ignored and the value is left as entered.
    ''' </summary>
    Private Sub C1TDBMoreCard_AfterColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles C1TDBMoreCard.AfterColUpdate
        Try
            If dtMoreCard.Rows(C1TDBMoreCard.Row).Item(e.ColIndex) > 10 Then
                dtMoreCard.Rows(C1TDBMoreCard.Row).Item(e.ColIndex) = 10
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnEditAntiBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditAntiBack.Click
        Try
            ' The Enabled check blocks double-clicks on the grid while the button is disabled. A
            ' negative Position means there is no current row.
            If Not btnEditAntiBack.Enabled Then Exit Sub
            If cmAntiback.Position < 0 Then Exit Sub
            Dim obj2show As dfrmAntiBack
            Dim objRet As DialogResult

            obj2show = New dfrmAntiBack
            obj2show.ControllerSN = dvAntiback(cmAntiback.Position).Item("f_ControllerSN")
            obj2show.Text += "[" & dvAntiback(cmAntiback.Position).Item("f_ControllerSN") & "]"

            ' Yes sets f_AntiBack to 1 and No sets it to 0. Cancel exits without a refresh. Any
            ' other result leaves the flag unchanged but still refreshes the grid.
            objRet = obj2show.ShowDialog(Me)
            If objRet = DialogResult.Cancel Then Exit Sub
            If objRet = DialogResult.Yes Then
                dvAntiback(cmAntiback.Position).Item("f_AntiBack") = 1
            ElseIf objRet = DialogResult.No Then
                dvAntiback(cmAntiback.Position).Item("f_AntiBack") = 0
            End If
            C1TDBAntiBack.Refresh()
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub C1TDBAntiBack_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBAntiBack.DoubleClick
        ' Routes the double-click through the button so the same guards and dialog are used.
        btnEditAntiBack.PerformClick()
    End Sub

    Private Sub btnEditMoreCards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditMoreCards.Click
        Try
            If Not btnEditMoreCards.Enabled Then Exit Sub
            If cmMoreCard.Position < 0 Then Exit Sub
            Dim obj2show As dfrmMorecards
            Dim objRet As DialogResult

            obj2show = New dfrmMorecards
            ' The dialog is keyed by door ID, and the title shows both the ID and the door name.
            obj2show.DoorID = dvMoreCard(cmMoreCard.Position).Item("f_DoorID")
            obj2show.Text += "[" & dvMoreCard(cmMoreCard.Position).Item("f_DoorID") & "   " & dvMoreCard(cmMoreCard.Position).Item("f_DoorName") & "]"

            objRet = obj2show.ShowDialog(Me)
            If objRet = DialogResult.Cancel Then Exit Sub
            If objRet = DialogResult.Yes Then
                ' strRetValue must convert to Long. If it does not, CLng throws and the error is
                ' logged, leaving the total unchanged.
                dvMoreCard(cmMoreCard.Position).Item("f_MoreCards_Total") = CLng(obj2show.strRetValue)
            ElseIf objRet = DialogResult.No Then
                dvMoreCard(cmMoreCard.Position).Item("f_MoreCards_Total") = 0
            End If
            C1TDBMoreCard.Refresh()
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub C1TDBMoreCard_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBMoreCard.DoubleClick
        btnEditMoreCards.PerformClick()
    End Sub

    Private Sub btnEditFirstCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditFirstCard.Click
        Try
            If Not btnEditFirstCard.Enabled Then Exit Sub
            If cmFirstCard.Position < 0 Then Exit Sub
            Dim obj2show As dfrmFirstCard
            Dim objRet As DialogResult

            obj2show = New dfrmFirstCard
            obj2show.DoorID = dvFirstCard(cmFirstCard.Position).Item("f_DoorID")
            obj2show.Text += "[" & dvFirstCard(cmFirstCard.Position).Item("f_DoorID") & "   " & dvFirstCard(cmFirstCard.Position).Item("f_DoorName") & "]"

            objRet = obj2show.ShowDialog(Me)
            If objRet = DialogResult.Cancel Then Exit Sub
            ' Any result except Cancel reloads the first-card data from its source instead of
            ' editing the row in place.
            _fillFirstCardGrid()
            C1TDBFirstCard.Refresh()
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub C1TDBFirstCard_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBFirstCard.DoubleClick
        btnEditFirstCard.PerformClick()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub dfrmControllerOtherSet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' e.KeyCode = Keys.F is evaluated before And, so the test is Ctrl together with F, or
            ' F3 alone.
            If (e.Control And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3 Then
                ' A single find form is reused across presses. If it is already visible, the key
                ' press does nothing.
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                ElseIf dfrmFind1.Visible Then
                    Exit Sub
                End If

                ' A focused list box or grid becomes the search target directly.
                If TypeOf (Me.ActiveControl) Is ListBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                ElseIf TypeOf (Me.ActiveControl) Is C1.Win.C1TrueDBGrid.C1TrueDBGrid Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                ElseIf sender Is Me Then
                    If Not C1DockingTab1.SelectedTab Is Nothing Then
                        For Each obj As Object In C1DockingTab1.SelectedTab.Controls
                            If TypeOf (obj) Is C1.Win.C1TrueDBGrid.C1TrueDBGrid Then
                                dfrmFind1.setObjtoFind(obj)
                                dfrmFind1.Show()
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
End Class
