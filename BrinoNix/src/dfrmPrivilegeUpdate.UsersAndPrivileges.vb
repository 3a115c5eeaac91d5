' Edits which users may pass which doors. Two list boxes show the rows of one in-memory table,
' dtOptionalUsers, split by its bSelected flag into the views dvOptionalUsers and dvSelectedUsers.
' The add and delete user buttons move users between the lists by flipping that flag while the
' bindings are detached. The pass buttons then write t_d_Privilege for the selected users crossed
' with the rows of dtSelectedDoors, inside one transaction opened by SQL text, and the clear
' button empties that table. Each successful write calls enableNeedUpload, shows the affected row
' count and logs it, and logOperate records which users and doors were involved.
Imports System.Data.OleDb


Partial Public Class dfrmPrivilegeUpdate
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Moves the users highlighted in the optional list into the selected list by setting bSelected
    ''' = 1 on their rows in dtOptionalUsers; both views filter that same table, so the rows change
    ''' lists once the bindings are restored.
    ''' </summary>
    Private Sub btnAddOneUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOneUser.Click
        Try
            Dim i As Integer
            Dim m As Integer

            'This condition: selected user(s) in optional users list (total number of selected user(s)>0)
            If Me.lstOptionalUsers.SelectedIndices.Count > 0 Then

                ' Saved here and put back at the end, so the wait cursor shows only while the
                ' update runs.
                Dim o_cursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                ' The ids are copied out before anything changes, because the list items are rows
                ' of the views and a changed flag drops a row from the filtered view and shifts
                ' the selected indices.
                m = lstOptionalUsers.SelectedIndices.Count
                Dim array_ConsumerID(m - 1) As Integer
                For i = 0 To m - 1
                    ' Reading goes from the last selected index to the first: with selected
                    ' indices 2, 5 and 7, m = 3 and the array holds the ids at 7, 5 and 2.
                    array_ConsumerID(i) = CInt(Me.lstOptionalUsers.Items(Me.lstOptionalUsers.SelectedIndices.Item(m - 1 - i))("f_ConsumerID"))
                Next
                Dim dr As DataRow
                ' With an empty selected list, the views are disposed and rebuilt and the list
                ' position is carried over; otherwise they are only unbound and rebound.
                If dvSelectedUsers.Count = 0 Then
                    Dim pos As Integer = -1
                    ' Errors in this rebuild are swallowed by the empty Catch, so the handler
                    ' still goes on to restore the cursor.
                    Try
                        Dim cmOptionalUsers As CurrencyManager
                        'It seems necessary to re-bind dvOptionalUsers & dvSelectedUsers.
                        'Otherwise, after deselect all users in dvSelectedUsers(), dvOptionalUsers
                        'will add items uncontinuously as deleting "selected=1"

                        'Save POSITION of currency manager to strPos before unbind and rebind a currency manager.
                        'Otherwise, currency manager will reset/default its position 0 after re-bind.
                        cmOptionalUsers = CType(Me.lstOptionalUsers.BindingContext.Item(dvOptionalUsers), CurrencyManager)
                        pos = cmOptionalUsers.Position

                        ' Bindings are dropped before the views are disposed and replaced, so the
                        ' list boxes are never left bound to a disposed view.
                        _unbindConsumer()
                        dvOptionalUsers.Dispose()
                        dvSelectedUsers.Dispose()

                        'Declare variable for tracing the list of valid consumers in t_b_Consumer.
                        Dim iConsumerIndex As Integer
                        For i = 0 To m - 1
                            iConsumerIndex = array_ConsumerID(i)

                            'If consumer exists in t_b_Consumer, f_ConsumerID was found
                            If iConsumerIndex >= 0 Then
                                ' Rows.Find looks the row up by the primary key of
                                ' dtOptionalUsers; the id was read from a row of this same table.
                                dr = dtOptionalUsers.Rows.Find(iConsumerIndex)
                                ' Setting the flag is the whole move: the new dvSelectedUsers
                                ' filter "bSelected = 1" picks the row up.
                                dr.Item("bSelected") = 1
                            End If

                        Next
                        ' Both new views sit on the same table and differ only in their filters;
                        ' both sort by f_ConsumerNO, so the lists keep a stable order.
                        dvOptionalUsers = New DataView(dtOptionalUsers)
                        dvOptionalUsers.RowFilter = optionalUserRowfilter
                        dvOptionalUsers.Sort = " f_ConsumerNO "

                        dvSelectedUsers = New DataView(dtOptionalUsers)
                        dvSelectedUsers.RowFilter = "bSelected = 1"
                        dvSelectedUsers.Sort = " f_ConsumerNO "

                        ' Rebinding creates a currency manager for the new view, which starts at
                        ' position 0; that is why it is fetched again and given the saved pos.
                        _bindConsumer()
                        ' The old highlighted indices refer to the list as it was before the move.
                        lstOptionalUsers.ClearSelected()
                        cmOptionalUsers = CType(Me.lstOptionalUsers.BindingContext.Item(dvOptionalUsers), CurrencyManager)
                        cmOptionalUsers.Position = pos
                    Catch ex As Exception
                    End Try
                Else
                    ' With a non-empty selected list, the views are kept and only the flags change
                    ' while the lists are unbound; the views re-filter on their own as rows
                    ' change.
                    _unbindConsumer()

                    'Declare variable for tracing the list of valid consumers in t_b_Consumer.
                    Dim iConsumerIndex2 As Integer
                    For i = 0 To m - 1
                        iConsumerIndex2 = array_ConsumerID(i)

                        'If consumer exists in t_b_Consumer, f_ConsumerID was found
                        If iConsumerIndex2 >= 0 Then
                            dr = dtOptionalUsers.Rows.Find(iConsumerIndex2)
                            dr.Item("bSelected") = 1
                        End If

                    Next
                    _bindConsumer()
                End If

                'Set cursor back to original type
                System.Windows.Forms.Cursor.Current = o_cursor
            End If
        Catch ex As Exception
            ' Any exception in the handler is logged as an error and not shown to the user.
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reverse of btnAddOneUser_Click: the highlighted rows of the selected list get bSelected = 0
    ''' and return to the optional list.
    ''' </summary>
    Private Sub btnDeleteOneUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteOneUser.Click
        Try
            Dim i As Integer
            Dim m As Integer

            'This condition: selected user(s) in selected users list (total number of selected user(s)>0)
            If Me.lstSelectedUsers.SelectedIndices.Count > 0 Then
                Dim o_cursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                m = lstSelectedUsers.SelectedIndices.Count
                Dim array_ConsumerID(m - 1) As Integer
                For i = 0 To m - 1
                    ' Same reverse-order read as in the add handler; the ids must be taken first,
                    ' because clearing bSelected removes the row from dvSelectedUsers and shifts
                    ' the indices.
                    array_ConsumerID(i) = CInt(Me.lstSelectedUsers.Items(Me.lstSelectedUsers.SelectedIndices.Item(m - 1 - i))("f_ConsumerID"))
                Next

                Dim dr As DataRow

                ' Unbinding comes before both branches, so the views can be disposed or edited
                ' while no list box is bound to them.
                _unbindConsumer()

                ' Only when the optional list is empty are the two views disposed and rebuilt;
                ' otherwise they are kept and re-filter as the flags change.
                If dvOptionalUsers.Count = 0 Then
                    dvOptionalUsers.Dispose()
                    dvSelectedUsers.Dispose()

                    'Declare variable for tracing the list of valid consumers in t_b_Consumer.
                    Dim iConsumerIndex As Integer
                    For i = 0 To m - 1
                        iConsumerIndex = array_ConsumerID(i)
                        'If consumer exists in t_b_Consumer, f_ConsumerID was found
                        If iConsumerIndex >= 0 Then
                            dr = dtOptionalUsers.Rows.Find(array_ConsumerID(i))
                            dr.Item("bSelected") = 0
                        End If
                    Next
                    ' The rebuilt views use the same filters and sort as in the add handler, so a
                    ' view built by either handler behaves the same.
                    dvOptionalUsers = New DataView(dtOptionalUsers)
                    dvOptionalUsers.RowFilter = optionalUserRowfilter
                    dvOptionalUsers.Sort = " f_ConsumerNO "

                    dvSelectedUsers = New DataView(dtOptionalUsers)
                    dvSelectedUsers.RowFilter = "bSelected = 1"
                    dvSelectedUsers.Sort = " f_ConsumerNO "
                Else
                    'Declare variable for tracing the list of valid consumers in t_b_Consumer.
                    Dim iConsumerIndex2 As Integer
                    For i = 0 To m - 1
                        iConsumerIndex2 = array_ConsumerID(i)
                        'If consumer exists in t_b_Consumer, f_ConsumerID was found
                        If iConsumerIndex2 >= 0 Then
                            dr = dtOptionalUsers.Rows.Find(array_ConsumerID(i))
                            dr.Item("bSelected") = 0
                        End If
                    Next

                End If
                ' Both branches rebind here; unlike the add handler, the optional list's currency
                ' position is not saved and restored.
                _bindConsumer()

                System.Windows.Forms.Cursor.Current = o_cursor
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the selected list by clearing bSelected on every row it shows, not only on the
    ''' highlighted ones.
    ''' </summary>
    Private Sub btnDeleteAllUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAllUsers.Click
        Try
            Dim i As Integer
            Dim m As Integer

            'This condition: user(s) in selected users list (total number of user(s)>0)
            If Me.lstSelectedUsers.Items.Count > 0 Then
                Dim o_cursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                m = lstSelectedUsers.Items.Count
                Dim array_ConsumerID(m - 1) As Integer
                For i = 0 To m - 1
                    ' Items are read directly from last to first, with no selection involved: with
                    ' 4 items, the array holds the ids of items 3, 2, 1 and 0.
                    array_ConsumerID(i) = CInt(Me.lstSelectedUsers.Items(m - 1 - i)("f_ConsumerID"))
                Next

                Dim dr As DataRow

                _unbindConsumer()

                ' Same empty-optional-list rebuild rule as in btnDeleteOneUser_Click.
                If dvOptionalUsers.Count = 0 Then
                    dvOptionalUsers.Dispose()
                    dvSelectedUsers.Dispose()

                    'Declare variable for tracing the list of valid consumers in t_b_Consumer.
                    Dim iConsumerIndex As Integer
                    For i = 0 To m - 1
                        iConsumerIndex = array_ConsumerID(i)
                        'If consumer exists in t_b_Consumer, f_ConsumerID was found
                        If iConsumerIndex >= 0 Then
                            dr = dtOptionalUsers.Rows.Find(array_ConsumerID(i))
                            dr.Item("bSelected") = 0
                        End If
                    Next
                    dvOptionalUsers = New DataView(dtOptionalUsers)
                    dvOptionalUsers.RowFilter = optionalUserRowfilter
                    dvOptionalUsers.Sort = " f_ConsumerNO "

                    dvSelectedUsers = New DataView(dtOptionalUsers)
                    dvSelectedUsers.RowFilter = "bSelected = 1"
                    dvSelectedUsers.Sort = " f_ConsumerNO "
                Else
                    'Declare variable for tracing the list of valid consumers in t_b_Consumer.
                    Dim iConsumerIndex2 As Integer
                    For i = 0 To m - 1
                        iConsumerIndex2 = array_ConsumerID(i)
                        'If consumer exists in t_b_Consumer, f_ConsumerID was found
                        If iConsumerIndex2 >= 0 Then
                            dr = dtOptionalUsers.Rows.Find(array_ConsumerID(i))
                            dr.Item("bSelected") = 0
                        End If
                    Next

                End If
                _bindConsumer()

                System.Windows.Forms.Cursor.Current = o_cursor
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A double-click is a shortcut that runs the add button's handler for the highlighted rows.
    ''' </summary>
    Private Sub lstOptionalUsers_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstOptionalUsers.DoubleClick
        btnAddOneUser.PerformClick()
    End Sub

    ''' <summary>
    ''' A double-click runs the delete button's handler for the rows highlighted in the selected
    ''' list.
    ''' </summary>
    Private Sub lstSelectedUsers_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSelectedUsers.DoubleClick
        btnDeleteOneUser.PerformClick()
    End Sub

    ''' <summary>
    ''' Builds one log line that names the button passed as sender and lists samples of the users
    ''' and doors involved; sender.Text is resolved late-bound.
    ''' </summary>
    Private Sub logOperate(ByVal sender As Object)
        Try
            Dim userList As String = ""
            Dim i As Integer
            ' Math.Min caps the sample at 10 names: with 3 users the loop runs i = 0 to 2, and
            ' with 25 users it stops at 9.
            For i = 0 To Math.Min(10, dvSelectedUsers.Count) - 1
                userList = userList & dvSelectedUsers.Item(i).Item("f_UserFullName") & ","
            Next
            ' Count suffix: 12 users give the first 10 names, each followed by a comma, then
            ' "......(12)"; 3 users give "A,B,C,(3)".
            If dvSelectedUsers.Count > 10 Then
                userList = userList + "......(" + CStr(Me.dvSelectedUsers.Count) + ")"
            Else
                userList = userList + "(" + CStr(Me.dvSelectedUsers.Count) + ")"
            End If

            Dim doorList As String = ""

            ' Doors use the same ten-item cap and suffix, but are read from the rows of
            ' dtSelectedDoors rather than from a view.
            For i = 0 To Math.Min(10, Me.dtSelectedDoors.Rows.Count) - 1
                doorList = doorList & dtSelectedDoors.Rows(i).Item("f_DoorName") & ","
            Next
            If Me.dtSelectedDoors.Rows.Count > 10 Then
                doorList = doorList + "......(" + CStr(Me.dtSelectedDoors.Rows.Count) + ")"
            Else
                doorList = doorList + "(" + CStr(Me.dtSelectedDoors.Rows.Count) + ")"
            End If

            ' The line is shaped as the button text, then "{users=>doors}  :" with the two counts,
            ' then the user sample, "=>" and the door sample; exceptions are swallowed, so a
            ' logging failure never reaches the handlers that call this after a commit.
            wgLog(sender.Text & "{" & _
                  dvSelectedUsers.Count & "=>" & Me.dtSelectedDoors.Rows.Count & "}  :" & _
                  userList + "=>" + doorList, _
                  System.Diagnostics.EventLogEntryType.Information, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Grants passes: for every selected user and every selected door, it removes any existing
    ''' t_d_Privilege row and inserts a fresh one carrying curControlSegID, all in one transaction.
    ''' </summary>
    Private Sub btnAddPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPass.Click
        If Not (Me.lstSelectedDoors.Items.Count > 0 And Me.lstSelectedUsers.Items.Count > 0) Then Exit Sub
        ' 36 is vbYesNo (4) plus vbQuestion (32), a Yes/No question; No aborts before any database
        ' work.
        If MsgBox(CType(sender, Button).Text & "?", 36, iCCardGlobal.MSGTITLE) = MsgBoxResult.No Then Exit Sub

        Dim cn As New OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Dim bCommitSuccess As Boolean = False
        Dim sqlCmd As OleDbCommand
        Dim cRowsAffected As Integer
        Try

            Dim strDoorID As String = ""
            Dim i As Integer
            For i = 0 To Me.dtSelectedDoors.Rows.Count - 1
                strDoorID = strDoorID & Me.dtSelectedDoors.Rows(i).Item("f_DoorID") & ","
            Next
            ' Door ids are joined with commas and ended with a trailing 0, so doors 3 and 7 give
            ' "3,7,0" and the text is always a well-formed IN list.
            strDoorID = strDoorID & 0

            Dim strConsumerID As String = ""

            ' When the count of selected users equals usersNum, strConsumerID stays empty and the
            ' statements below filter by door only; otherwise it lists the selected ids the same
            ' way, e.g. "12,15,0".
            If Me.dvSelectedUsers.Count <> usersNum Then
                For i = 0 To Me.dvSelectedUsers.Count - 1
                    strConsumerID = strConsumerID & Me.dvSelectedUsers.Item(i).Item("f_ConsumerID") & ","
                Next
                strConsumerID = strConsumerID & 0
            End If

            ' The transaction is started with SQL text on this connection rather than through an
            ' OleDbTransaction object, so the delete, insert and commit all run on cn inside it.
            If cn.State <> ConnectionState.Open Then cn.Open()
            Dim sqlText As String
            sqlText = "BEGIN TRANSACTION"
            sqlCmd = New OleDbCommand(sqlText, cn)
            sqlCmd.ExecuteNonQuery()
            Try
                ' With an empty consumer list, every privilege for the chosen doors is deleted;
                ' otherwise only the pairs of chosen users and chosen doors are.
                If strConsumerID = "" Then
                    sqlText = "DELETE FROM  [t_d_Privilege] "
                    sqlText = sqlText + " WHERE  [f_DoorID] IN ( "
                    sqlText = sqlText & strDoorID & ")"
                Else
                    sqlText = "DELETE FROM  [t_d_Privilege] "
                    sqlText = sqlText + " WHERE [f_ConsumerID] IN (" & strConsumerID & " ) "
                    sqlText = sqlText + " AND [f_DoorID] IN ( "
                    sqlText = sqlText & strDoorID & ")"
                End If
                sqlCmd = New OleDbCommand(sqlText, cn)
                sqlCmd.CommandTimeout = 300
                ' Deleting first keeps the insert below from adding a second row for a pair that
                ' already had one.
                cRowsAffected = sqlCmd.ExecuteNonQuery()
                If strConsumerID = "" Then
                    ' Cross join of t_b_Consumer and t_b_Door, limited to the chosen doors and to
                    ' rows where both have f_DoorEnabled = 1; each resulting pair becomes one
                    ' privilege row, so 4 enabled users and 2 doors insert 8 rows.
                    sqlText = "INSERT INTO [t_d_Privilege] (f_ConsumerID, f_DoorID ,f_ControlSegID)"
                    ' curControlSegID is concatenated into the text as a literal; it is set by the
                    ' control segment combo box handler.
                    sqlText = sqlText + " SELECT t_b_Consumer.f_ConsumerID, t_b_Door.f_DoorID," & curControlSegID & " AS [f_ControlSegID]  "
                    sqlText = sqlText & " FROM t_b_Consumer, t_b_Door "
                    sqlText = sqlText & " WHERE  ((t_b_Consumer.f_DoorEnabled)=1) "
                    sqlText = sqlText & " AND ((t_b_Door.f_DoorEnabled)=1) "
                    sqlText = sqlText & " AND [t_b_Door].[f_DoorID] IN ( "
                    sqlText = sqlText & strDoorID & ")"
                Else
                    sqlText = "INSERT INTO [t_d_Privilege] (f_ConsumerID, f_DoorID ,f_ControlSegID)"
                    sqlText = sqlText + " SELECT t_b_Consumer.f_ConsumerID, t_b_Door.f_DoorID," & curControlSegID & " AS [f_ControlSegID]  "
                    sqlText = sqlText & " FROM t_b_Consumer, t_b_Door "
                    sqlText = sqlText & " WHERE [f_ConsumerID] IN (" & strConsumerID & " ) "
                    sqlText = sqlText & " AND ((t_b_Consumer.f_DoorEnabled)=1) "
                    sqlText = sqlText & " AND ((t_b_Door.f_DoorEnabled)=1) "
                    sqlText = sqlText & " AND [t_b_Door].[f_DoorID] IN ( "
                    sqlText = sqlText & strDoorID & ")"
                End If

                sqlCmd = New OleDbCommand(sqlText, cn)
                sqlCmd.CommandTimeout = 300
                ' cRowsAffected is overwritten with the insert count, which is what the success
                ' message reports; the delete count is not kept.
                cRowsAffected = sqlCmd.ExecuteNonQuery()
                sqlText = "COMMIT TRANSACTION"
                sqlCmd = New OleDbCommand(sqlText, cn)
                sqlCmd.CommandTimeout = 300
                sqlCmd.ExecuteNonQuery()
                ' The flag is set only after COMMIT returns, so the success branch below never
                ' runs for a rolled-back change.
                bCommitSuccess = True

                ' The button itself is passed, so its caption starts the log line.
                Me.logOperate(btnAddPass)
            Catch ex As Exception
                ' A failure in the delete, insert or commit is logged, and ROLLBACK is issued on
                ' the same connection.
                wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                sqlText = "ROLLBACK TRANSACTION"
                sqlCmd = New OleDbCommand(sqlText, cn)
                sqlCmd.ExecuteNonQuery()
            End Try
        Catch ex As Exception
            ' Reached when opening the connection, BEGIN or the rollback itself fails; here the
            ' error is also shown to the user.
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try

        ' The outcome is reported after the connection is closed: on success, enableNeedUpload is
        ' called, and the count is shown and logged as "strAdd  N  strUnit." built from resource
        ' strings.
        If bCommitSuccess = True Then
            enableNeedUpload()
            MsgBox(resStr.GetString("strAdd") + "  " + CStr(cRowsAffected) + "  " + resStr.GetString("strUnit") + ".", _
                   MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, resStr.GetString("strOperateSuccess"))
            wgLog(resStr.GetString("strAdd") + "  " + CStr(cRowsAffected) + "  " + resStr.GetString("strUnit") + ".", _
             EventLogEntryType.Information, Nothing)
        Else
            MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
        End If
    End Sub

    Private Sub cbof_ControlSegID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_ControlSegID.SelectedIndexChanged
        Try
            ' Maps the combo index to the matching controlSegIDList entry, giving the value that
            ' btnAddPass_Click writes; if the lookup throws, the error is logged and
            ' curControlSegID keeps its previous value.
            Me.curControlSegID = Me.controlSegIDList(Me.cbof_ControlSegID.SelectedIndex)
        Catch ex As Exception
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Revokes passes with the same door and user lists and the same delete statement as
    ''' btnAddPass_Click, but without the insert, so cRowsAffected is the number of privilege rows
    ''' removed.
    ''' </summary>
    Private Sub btnDeletePass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePass.Click
        If Not (Me.lstSelectedDoors.Items.Count > 0 And dvSelectedUsers.Count > 0) Then Exit Sub
        If MsgBox(CType(sender, Button).Text & "?", 36, iCCardGlobal.MSGTITLE) = MsgBoxResult.No Then Exit Sub

        Dim cn As New OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Dim bCommitSuccess As Boolean = False
        Dim sqlCmd As OleDbCommand
        Dim cRowsAffected As Integer
        Try

            Dim strDoorID As String = ""
            Dim i As Integer
            For i = 0 To Me.dtSelectedDoors.Rows.Count - 1
                strDoorID = strDoorID & Me.dtSelectedDoors.Rows(i).Item("f_DoorID") & ","
            Next
            strDoorID = strDoorID & 0

            Dim strConsumerID As String = ""

            If Me.dvSelectedUsers.Count <> usersNum Then
                For i = 0 To Me.dvSelectedUsers.Count - 1
                    strConsumerID = strConsumerID & Me.dvSelectedUsers.Item(i).Item("f_ConsumerID") & ","
                Next
                strConsumerID = strConsumerID & 0
            End If

            If cn.State <> ConnectionState.Open Then cn.Open()
            Dim sqlText As String
            sqlText = "BEGIN TRANSACTION"
            sqlCmd = New OleDbCommand(sqlText, cn)
            sqlCmd.ExecuteNonQuery()
            Try
                If strConsumerID = "" Then
                    sqlText = "DELETE FROM  [t_d_Privilege] "
                    sqlText = sqlText + " WHERE  [f_DoorID] IN ( "
                    sqlText = sqlText & strDoorID & ")"
                Else
                    sqlText = "DELETE FROM  [t_d_Privilege] "
                    sqlText = sqlText + " WHERE [f_ConsumerID] IN (" & strConsumerID & " ) "
                    sqlText = sqlText + " AND [f_DoorID] IN ( "
                    sqlText = sqlText & strDoorID & ")"
                End If
                sqlCmd = New OleDbCommand(sqlText, cn)
                sqlCmd.CommandTimeout = 300
                cRowsAffected = sqlCmd.ExecuteNonQuery()

                sqlText = "COMMIT TRANSACTION"
                sqlCmd = New OleDbCommand(sqlText, cn)
                sqlCmd.CommandTimeout = 300
                sqlCmd.ExecuteNonQuery()
                bCommitSuccess = True

                ' Logged only after the commit, with this button's caption.
                Me.logOperate(btnDeletePass)
            Catch ex As Exception
                wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                sqlText = "ROLLBACK TRANSACTION"
                sqlCmd = New OleDbCommand(sqlText, cn)
                sqlCmd.ExecuteNonQuery()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try

        ' Same success reporting as the add handler, but with the strDelete resource text and the
        ' delete count.
        If bCommitSuccess = True Then
            enableNeedUpload()
            MsgBox(resStr.GetString("strDelete") + "  " + CStr(cRowsAffected) + "  " + resStr.GetString("strUnit") + ".", _
                   MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, resStr.GetString("strOperateSuccess"))

            wgLog(resStr.GetString("strDelete") + "  " + CStr(cRowsAffected) + "  " + resStr.GetString("strUnit") + ".", _
             EventLogEntryType.Information, Nothing)
        Else
            MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' Closing the form leaves any privilege changes already committed in place.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears every privilege row regardless of the user and door selections, after the Yes/No
    ''' confirmation; no CommandTimeout is set, so the OleDbCommand default of 30 seconds applies.
    ''' </summary>
    Private Sub btnClearPrivilege_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearPrivilege.Click
        If MsgBox(CType(sender, Button).Text & "?", 36, iCCardGlobal.MSGTITLE) = MsgBoxResult.No Then Exit Sub

        Dim cn As New OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Dim bCommitSuccess As Boolean = False
        Dim sqlCmd As OleDbCommand
        Dim cRowsAffected As Integer
        Try
            If cn.State <> ConnectionState.Open Then cn.Open()
            Dim sqlText As String
            sqlText = "BEGIN TRANSACTION"
            sqlCmd = New OleDbCommand(sqlText, cn)
            sqlCmd.ExecuteNonQuery()

            Try
                sqlText = "DELETE FROM  [t_d_Privilege] "
                sqlCmd = New OleDbCommand(sqlText, cn)
                ' The DELETE has no WHERE clause, so cRowsAffected is the total number of rows
                ' removed, which is reported below.
                cRowsAffected = sqlCmd.ExecuteNonQuery()

                sqlText = "COMMIT TRANSACTION"
                sqlCmd = New OleDbCommand(sqlText, cn)
                sqlCmd.ExecuteNonQuery()
                ' Unlike the pass handlers, this does not call logOperate; only the count line
                ' below is logged.
                bCommitSuccess = True

            Catch ex As Exception
                wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                sqlText = "ROLLBACK TRANSACTION"
                sqlCmd = New OleDbCommand(sqlText, cn)
                sqlCmd.ExecuteNonQuery()
            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try

        If bCommitSuccess = True Then
            enableNeedUpload()
            MsgBox(resStr.GetString("strDelete") + "  " _
                + CStr(cRowsAffected) + "  " _
                     + resStr.GetString("strUnit") + ".", _
                     MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, resStr.GetString("strOperateSuccess"))

            wgLog(resStr.GetString("strDelete") + "  " + CStr(cRowsAffected) + "  " + resStr.GetString("strUnit") + ".", _
             EventLogEntryType.Information, Nothing)
        Else
            MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
        End If

    End Sub

End Class
