' Event handlers on a form that grant or revoke door privileges for the consumers picked in two
' grids, by writing rows of t_d_Privilege through OleDb. Each button handler asks for confirmation
' and builds comma-separated ID lists from the selected door and consumer rows. It then runs its
' statements between BEGIN and COMMIT TRANSACTION on a new connection, and rolls back on error.
' Both grant handlers delete the affected pairs before inserting, so granting again does not
' duplicate rows. Every inserted row gets curControlSegID, which the combo handler sets, so the
' segment has to be chosen before granting.
Imports System.Data.OleDb

Partial Public Class dfrmChangePrivilegeByConsumer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Revokes privileges only for pairs of a selected consumer and a selected door, and leaves
    ''' other pairs alone. The button caption followed by "?" is the prompt, and answering No
    ''' returns before any connection is created.
    ''' </summary>
    Private Sub cmdForbidSelectedConsumerForSelectedDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForbidSelectedConsumerForSelectedDoors.Click
        If MsgBox( _
           CType(sender, Button).Text + "?", _
           MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
           MSGTITLE) = MsgBoxResult.No Then
            Exit Sub
        End If
        
        ' A new connection is made on each click. The Finally block below closes it whether the
        ' work succeeds or fails.
        Dim cnAcc As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim mdCmd As OleDbCommand
        Dim strSQL As String
        Dim i, j, iUpCount As Integer
        Dim strCurUpUserList, strCurUpObjList As String
        Dim result As Boolean = False
        Dim ex As Exception

        Try
            strCurUpObjList = ""
            ' With no highlighted rows, only the door at the current position of dvCM is used, so
            ' the list is a single ID with no trailing comma.
            If C1TDBMain.SelectedRows.Count = 0 Then
                '无选择行
                strCurUpObjList = dv.Item(dvCM.Position).Item("f_DoorID")
            Else
                '处理每一个选择行
                For i = 0 To C1TDBMain.SelectedRows.Count - 1
                    j = C1TDBMain.SelectedRows.Item(i)
                    strCurUpObjList &= (dv.Item(j).Item("f_DoorID")) & ","
                Next
                ' Appending 0 fills in after the trailing comma left by the loop. Door IDs 3 and 7
                ' give "3,7,0", which is valid inside IN (...). The extra 0 can only match a row
                ' whose ID is 0.
                strCurUpObjList &= (0)
            End If

            strCurUpUserList = ""
            ' The consumer list is built the same way. With no highlighted rows, it uses the
            ' current position of dvConsumerDoorEnabledCM.
            If C1TDBConsumer.SelectedRows.Count = 0 Then
                '无选择行
                strCurUpUserList = dvConsumerDoorEnabled.Item(dvConsumerDoorEnabledCM.Position).Item("f_ConsumerID")
            Else
                '处理每一个选择行
                For i = 0 To C1TDBConsumer.SelectedRows.Count - 1
                    j = C1TDBConsumer.SelectedRows.Item(i)
                    strCurUpUserList &= (dvConsumerDoorEnabled.Item(j).Item("f_ConsumerID")) & ","
                Next
                strCurUpUserList &= (0)
            End If

            If (cnAcc.State <> ConnectionState.Open) Then
                cnAcc.Open()
            End If

            ' The transaction is opened by a plain SQL statement, not an OleDbTransaction object,
            ' so the statements that follow must run on this same open cnAcc to be covered by it.
            strSQL = "BEGIN TRANSACTION"
            mdCmd = New OleDbCommand(strSQL, cnAcc)
            mdCmd.ExecuteNonQuery()
            Try
                strSQL = "DELETE FROM  [t_d_Privilege] "
                strSQL += " WHERE [f_ConsumerID] IN (" & strCurUpUserList & " ) "
                strSQL += " AND [f_DoorID] IN ( " + strCurUpObjList & ")"
                mdCmd = New OleDbCommand(strSQL, cnAcc)
                ' iUpCount holds the number of deleted rows, which the success message reports.
                iUpCount = mdCmd.ExecuteNonQuery()

                strSQL = "COMMIT TRANSACTION"
                mdCmd = New OleDbCommand(strSQL, cnAcc)
                mdCmd.ExecuteNonQuery()
                result = True
            Catch ex
                wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                strSQL = "ROLLBACK TRANSACTION"
                mdCmd = New OleDbCommand(strSQL, cnAcc)
                mdCmd.ExecuteNonQuery()
            End Try

        Catch ex
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
            MsgBox(ex.Message, _
          MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, _
          MSGTITLE)

        Finally
            If cnAcc.State <> ConnectionState.Closed Then
                cnAcc.Close()
            End If
        End Try

        ' The summary runs after the connection is closed. enableNeedUpload is called only when
        ' COMMIT went through.
        If result = True Then
            enableNeedUpload()
            MsgBox("清除了" & iUpCount & "个权限", _
         MsgBoxStyle.Information, "操作成功")
        Else
            MsgBox("操作失败", _
        MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, _
        "操作")
        End If
    End Sub

    ''' <summary>
    ''' Grants each selected consumer access to each selected door. Existing pairs are deleted and
    ''' fresh ones inserted in one transaction, so if either step fails the table keeps its earlier
    ''' rows.
    ''' </summary>
    Private Sub cmdAllowSelectedConsumerForSelectedDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllowSelectedConsumerForSelectedDoors.Click
        If MsgBox( _
            CType(sender, Button).Text + "?", _
            MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
            MSGTITLE) = MsgBoxResult.No Then
            Exit Sub
        End If
        
        Dim cnAcc As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim mdCmd As OleDbCommand
        Dim strSQL As String
        Dim i, j, iUpCount As Integer
        Dim strCurUpUserList, strCurUpObjList As String
        Dim result As Boolean = False
        Dim ex As Exception

        Try
            strCurUpObjList = ""
            If C1TDBMain.SelectedRows.Count = 0 Then
                '无选择行
                strCurUpObjList = dv.Item(dvCM.Position).Item("f_DoorID")
            Else
                '处理每一个选择行
                For i = 0 To C1TDBMain.SelectedRows.Count - 1
                    j = C1TDBMain.SelectedRows.Item(i)
                    strCurUpObjList &= (dv.Item(j).Item("f_DoorID")) & ","
                Next
                strCurUpObjList &= (0)
            End If

            strCurUpUserList = ""
            If C1TDBConsumer.SelectedRows.Count = 0 Then
                '无选择行
                strCurUpUserList = dvConsumerDoorEnabled.Item(dvConsumerDoorEnabledCM.Position).Item("f_ConsumerID")
            Else
                '处理每一个选择行
                For i = 0 To C1TDBConsumer.SelectedRows.Count - 1
                    j = C1TDBConsumer.SelectedRows.Item(i)
                    strCurUpUserList &= (dvConsumerDoorEnabled.Item(j).Item("f_ConsumerID")) & ","
                Next
                strCurUpUserList &= (0)
            End If

            If (cnAcc.State <> ConnectionState.Open) Then
                cnAcc.Open()
            End If

            strSQL = "BEGIN TRANSACTION"
            mdCmd = New OleDbCommand(strSQL, cnAcc)
            mdCmd.ExecuteNonQuery()
            Try
                strSQL = "DELETE FROM  [t_d_Privilege] "
                strSQL += " WHERE [f_ConsumerID] IN (" & strCurUpUserList & " ) "
                strSQL += " AND [f_DoorID] IN ( " + strCurUpObjList & ")"
                mdCmd = New OleDbCommand(strSQL, cnAcc)
                ' This delete count is overwritten by the insert below, so the success message
                ' reports inserted rows.
                iUpCount = mdCmd.ExecuteNonQuery()

                ' Cross-joins consumers with doors, keeping the selected IDs and only rows whose
                ' f_DoorEnabled is 1 in both tables. For example, consumers 10 and 11 with doors
                ' 3, 7 and 9, where door 9 is disabled, give 4 rows, each stamped with
                ' curControlSegID. A selected consumer whose flag is not 1 gets no new rows, but
                ' still loses its pairs in the delete above.
                strSQL = "INSERT INTO [t_d_Privilege] (f_ConsumerID, f_DoorID ,f_ControlSegID)"
                strSQL += " SELECT t_b_Consumer.f_ConsumerID, t_b_Door.f_DoorID," & curControlSegID & " AS [f_ControlSegID]  "
                strSQL += " FROM t_b_Consumer, t_b_Door "
                strSQL += " WHERE [f_ConsumerID] IN (" & strCurUpUserList & " ) "
                strSQL += " AND ((t_b_Consumer.f_DoorEnabled)=1) "
                strSQL += " AND ((t_b_Door.f_DoorEnabled)=1) "
                strSQL += " AND [t_b_Door].[f_DoorID] IN ( " + strCurUpObjList & ")"

                mdCmd = New OleDbCommand(strSQL, cnAcc)
                iUpCount = mdCmd.ExecuteNonQuery()

                strSQL = "COMMIT TRANSACTION"
                mdCmd = New OleDbCommand(strSQL, cnAcc)
                mdCmd.ExecuteNonQuery()
                ' result is set only after COMMIT has run, so the success branch never runs for
                ' rolled-back work.
                result = True
            Catch ex
                ' A failure in either the delete or the insert rolls back both, so consumers are
                ' not left with their old privileges removed and no new ones added.
                wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                strSQL = "ROLLBACK TRANSACTION"
                mdCmd = New OleDbCommand(strSQL, cnAcc)
                mdCmd.ExecuteNonQuery()
            End Try

        Catch ex
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
            MsgBox(ex.Message, _
          MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, _
          MSGTITLE)

        Finally
            If cnAcc.State <> ConnectionState.Closed Then
                cnAcc.Close()
            End If
        End Try

        If result = True Then
            enableNeedUpload()
            MsgBox("加入了" & iUpCount & "个权限", _
         MsgBoxStyle.Information, "操作成功")
        Else
            MsgBox("操作失败", _
        MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, _
        "操作")
        End If
    End Sub
    ''' <summary>
    ''' Gives each selected consumer every enabled door. It first removes all of that consumer's
    ''' privileges, then inserts one row per door whose flag is 1.
    ''' </summary>
    Private Sub cmdAllowSelectedConsumerForAllDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllowSelectedConsumerForAllDoors.Click
        If MsgBox( _
           CType(sender, Button).Text + "?", _
           MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
           MSGTITLE) = MsgBoxResult.No Then
            Exit Sub
        End If
       
        Dim cnAcc As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim mdCmd As OleDbCommand
        Dim strSQL As String
        Dim i, j, iUpCount As Integer
        Dim strCurUpUserList, strCurUpObjList As String
        Dim result As Boolean = False
        Dim ex As Exception

        Try
            strCurUpObjList = ""
            If C1TDBMain.SelectedRows.Count = 0 Then
                '无选择行
                strCurUpObjList = dv.Item(dvCM.Position).Item("f_DoorID")
            Else
                '处理每一个选择行
                For i = 0 To C1TDBMain.SelectedRows.Count - 1
                    j = C1TDBMain.SelectedRows.Item(i)
                    strCurUpObjList &= (dv.Item(j).Item("f_DoorID")) & ","
                Next
                strCurUpObjList &= (0)
            End If

            strCurUpUserList = ""
            If C1TDBConsumer.SelectedRows.Count = 0 Then
                '无选择行
                strCurUpUserList = dvConsumerDoorEnabled.Item(dvConsumerDoorEnabledCM.Position).Item("f_ConsumerID")
            Else
                '处理每一个选择行
                For i = 0 To C1TDBConsumer.SelectedRows.Count - 1
                    j = C1TDBConsumer.SelectedRows.Item(i)
                    strCurUpUserList &= (dvConsumerDoorEnabled.Item(j).Item("f_ConsumerID")) & ","
                Next
                strCurUpUserList &= (0)
            End If

            If (cnAcc.State <> ConnectionState.Open) Then
                cnAcc.Open()
            End If

            strSQL = "BEGIN TRANSACTION"
            mdCmd = New OleDbCommand(strSQL, cnAcc)
            mdCmd.ExecuteNonQuery()
            Try
                strSQL = "DELETE FROM  [t_d_Privilege] "
                strSQL += " WHERE [f_ConsumerID] IN (" & strCurUpUserList & " ) "
                mdCmd = New OleDbCommand(strSQL, cnAcc)
                ' This delete covers every door of these consumers, including disabled doors, and
                ' the insert below does not put those back.
                iUpCount = mdCmd.ExecuteNonQuery()

                ' This is the same insert as the selected-doors grant, but with no door ID filter,
                ' so every enabled door is paired with each enabled selected consumer.
                strSQL = "INSERT INTO [t_d_Privilege] (f_ConsumerID, f_DoorID ,f_ControlSegID)"
                strSQL += " SELECT t_b_Consumer.f_ConsumerID, t_b_Door.f_DoorID," & curControlSegID & " AS [f_ControlSegID] "
                strSQL += " FROM t_b_Consumer, t_b_Door "
                strSQL += " WHERE [f_ConsumerID] IN (" & strCurUpUserList & " ) "
                strSQL += " AND ((t_b_Consumer.f_DoorEnabled)=1) "
                strSQL += " AND ((t_b_Door.f_DoorEnabled)=1) "

                mdCmd = New OleDbCommand(strSQL, cnAcc)
                ' The reported count is again the number of inserted rows, i.e. the number of
                ' enabled selected consumers times the number of enabled doors.
                iUpCount = mdCmd.ExecuteNonQuery()

                strSQL = "COMMIT TRANSACTION"
                mdCmd = New OleDbCommand(strSQL, cnAcc)
                mdCmd.ExecuteNonQuery()
                result = True
            Catch ex
                wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                strSQL = "ROLLBACK TRANSACTION"
                mdCmd = New OleDbCommand(strSQL, cnAcc)
                mdCmd.ExecuteNonQuery()
            End Try


        Catch ex
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
            MsgBox(ex.Message, _
          MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, _
          MSGTITLE)

        Finally
            If cnAcc.State <> ConnectionState.Closed Then
                cnAcc.Close()
            End If
        End Try
      
        If result = True Then
            ' The upload flag is raised only after a committed change. A cancelled prompt or a
            ' failed transaction leaves it untouched.
            enableNeedUpload()
            MsgBox("加入了" & iUpCount & "个权限", _
         MsgBoxStyle.Information, "操作成功")
        Else
            MsgBox("操作失败", _
        MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, _
        "操作")
        End If
    
    End Sub
    ''' <summary>
    ''' Maps the combo choice to curControlSegID. The first entry stands for 1, and any other entry
    ''' is parsed from its displayed text, so an entry reading "5" gives 5. If the text is not
    ''' numeric, CInt throws, the error is logged, and curControlSegID keeps its earlier value for
    ''' later grants.
    ''' </summary>
    Private Sub cbof_ControlSegID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_ControlSegID.SelectedIndexChanged
        Try
            If cbof_ControlSegID.SelectedIndex = 0 Then
                curControlSegID = 1
            Else
                curControlSegID = CInt(cbof_ControlSegID.Text)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        End Try
    End Sub
End Class
