' Button handlers that grant or revoke door privileges in bulk by rewriting rows of t_d_Privilege
' through OleDb, either for consumers picked by group or for consumers picked directly. Each
' handler first asks for confirmation. It then turns the grid selections, or the current row of
' the matching view, into SQL filter text. C1TDBMain/dv supply doors, C1TDBGroup/dvGroup supply
' groups, and C1TDBConsumer/dvConsumerDoorEnabled supply consumers. The statements run between
' BEGIN TRANSACTION and COMMIT TRANSACTION on one connection built from g_cnStrAcc. The grant
' handlers always delete the affected privileges before inserting, so a repeated grant replaces
' rows instead of adding a second copy. The flag ret, set only after a commit, decides whether
' enableNeedUpload runs and which message box is shown.
Imports System.Data.OleDb
Partial Public Class dfrmChangePrivilegeByConsumer
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Grants every enabled door to every enabled consumer in the chosen groups and their
    ''' subgroups, after first wiping all privileges those consumers hold.
    ''' </summary>
    Private Sub cmdAllowSelectedGroupsForAllDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllowSelectedGroupsForAllDoors.Click
        ' The button's own caption plus "?" is the confirmation question; answering No returns
        ' before any connection is created.
        If MsgBox(CType(sender, Button).Text + "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, MSGTITLE) = MsgBoxResult.No Then Exit Sub

        ' A fresh connection per click; it is opened only after the filter text is built and is
        ' closed in Finally on every path.
        Dim cnADOX As New OleDbConnection(g_cnStrAcc)
        Dim ret As Boolean

        Dim SQLCommand As OleDbCommand
        Dim SQLStr As String

        Dim SelectedDoor As String
        Dim SelectedGroup As String
        Dim i, j As Integer
        Dim DeleteCount As Integer

        Dim GroupName As String

        ret = False
        Try
            SelectedDoor = ""
            ' With no highlighted door rows, the current row of dv (through dvCM) supplies a
            ' single ID. Otherwise each selected grid index j is looked up in dv and its f_DoorID
            ' is appended with a comma.
            If Me.C1TDBMain.SelectedRows.Count = 0 Then
                SelectedDoor = dv(dvCM.Position)("f_DoorID")
            Else
                For i = 0 To Me.C1TDBMain.SelectedRows.Count - 1
                    j = Me.C1TDBMain.SelectedRows(i)
                    SelectedDoor = SelectedDoor & dv(j)("f_DoorID") & ","
                Next
                SelectedDoor = SelectedDoor & 0
            End If
            SelectedGroup = ""
            ' Group filter: each group matches by exact name or by the LIKE pattern name\%. The
            ' pattern also catches names that start with the group's name and a backslash, so
            ' choosing Sales also covers Sales\East.
            If Me.C1TDBGroup.SelectedRows.Count = 0 Then
                GroupName = dvGroup(dvGroupCM.Position)("f_GroupName")
                ' Whatever wgTools.PrepareStr returns is spliced straight after = as the literal
                ' compared with f_GroupName.
                SelectedGroup = "( [f_GroupName]= " + wgTools.PrepareStr(GroupName, False, "")
                SelectedGroup = SelectedGroup + " OR [f_GroupName] like " + wgTools.PrepareStr(GroupName + "\%", False, "") + ")"
            Else
                For i = 0 To Me.C1TDBGroup.SelectedRows.Count - 1
                    j = Me.C1TDBGroup.SelectedRows(i)
                    GroupName = dvGroup(j)("f_GroupName")
                    SelectedGroup = SelectedGroup + "( [f_GroupName]= " + wgTools.PrepareStr(GroupName, False, "")
                    SelectedGroup = SelectedGroup + " OR [f_GroupName] like " + wgTools.PrepareStr(GroupName + "\%", False, "") + ") OR "
                Next
                ' Each loop pass ends with " OR ", and the always-false (1=0) closes that chain
                ' without changing which rows match. For example, groups A and B give "(…A…) OR
                ' (…B…) OR (1=0)".
                SelectedGroup = SelectedGroup + " (1=0) "
            End If

            If cnADOX.State <> ConnectionState.Open Then cnADOX.Open()
            ' The transaction is started with SQL text on this same connection, so every following
            ' command must use cnADOX for the COMMIT or ROLLBACK to cover it.
            SQLStr = "BEGIN TRANSACTION"
            SQLCommand = New OleDbCommand(SQLStr, cnADOX)
            SQLCommand.ExecuteNonQuery()

            Try
                '先删除全部
                SQLStr = "DELETE FROM  [t_d_Privilege] "
                SQLStr = SQLStr + " WHERE [f_ConsumerID] IN ("
                SQLStr = SQLStr + "     SELECT [f_ConsumerID] FROM [t_b_Consumer] "
                SQLStr = SQLStr + "     WHERE [f_GroupID] IN ( "
                SQLStr = SQLStr + "        SELECT [f_GroupID] FROM [t_b_Group] "
                SQLStr = SQLStr + "        WHERE " + SelectedGroup + ""
                SQLStr = SQLStr + "     )"
                SQLStr = SQLStr + " ) "
                SQLCommand = New OleDbCommand(SQLStr, cnADOX)
                ' Clears every privilege, on all doors, of every consumer in the selected groups
                ' regardless of their enabled flags, so the insert below starts from an empty set
                ' for them.
                DeleteCount = SQLCommand.ExecuteNonQuery()

                ' Cross join of t_b_Consumer and t_b_Door: each enabled consumer in the groups
                ' gets one row per enabled door, all stamped with curControlSegID. For example, 3
                ' enabled consumers and 4 enabled doors insert 12 rows.
                SQLStr = "INSERT INTO [t_d_Privilege] (f_ConsumerID, f_DoorID ,f_ControlSegID)"
                SQLStr = SQLStr + " SELECT t_b_Consumer.f_ConsumerID, t_b_Door.f_DoorID," & curControlSegID & " AS [f_ControlSegID]  "
                SQLStr = SQLStr + " FROM t_b_Consumer, t_b_Door "
                SQLStr = SQLStr + " WHERE [t_b_Consumer.f_ConsumerID] IN ("
                SQLStr = SQLStr + "     SELECT [f_ConsumerID] FROM [t_b_Consumer] "
                SQLStr = SQLStr + "     WHERE [f_GroupID] IN ( "
                SQLStr = SQLStr + "        SELECT [f_GroupID] FROM [t_b_Group] "
                SQLStr = SQLStr + "        WHERE " + SelectedGroup + ""
                SQLStr = SQLStr + "     )"
                SQLStr = SQLStr + " ) "
                ' Consumers whose f_DoorEnabled is not 1 were still deleted above but get no rows
                ' back here.
                SQLStr = SQLStr + " AND ((t_b_Consumer.f_DoorEnabled)=1) "
                SQLStr = SQLStr + " AND ((t_b_Door.f_DoorEnabled)=1) "

                SQLCommand = New OleDbCommand(SQLStr, cnADOX)
                ' DeleteCount is overwritten with the insert's row count, so the success message
                ' reports rows added, not rows removed.
                DeleteCount = SQLCommand.ExecuteNonQuery()

                SQLStr = "COMMIT TRANSACTION"
                SQLCommand = New OleDbCommand(SQLStr, cnADOX)
                SQLCommand.ExecuteNonQuery()
                ' ret turns True only after COMMIT runs without error; it is the only signal the
                ' code after the outer Try uses to choose the success or failure path.
                ret = True
            Catch ex1 As Exception
                ' A failure in either the delete or the insert rolls both back, so consumers are
                ' never left with old privileges removed and no new ones written.
                wgDebugWrite(ex1.ToString, EventLogEntryType.Error)

                SQLStr = "ROLLBACK TRANSACTION"
                SQLCommand = New OleDbCommand(SQLStr, cnADOX)
                SQLCommand.ExecuteNonQuery()
            End Try
            Exit Try
        Catch ex As Exception
            ' Errors from building the filters or opening the connection land here before any
            ' transaction exists, so there is nothing to roll back and ret stays False.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If cnADOX.State <> ConnectionState.Closed Then cnADOX.Close()
        End Try
        If ret = True Then
            ' enableNeedUpload is reached only after a committed change.
            enableNeedUpload()
            MsgBox("加入了" & DeleteCount & "个权限", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "操作成功")
        Else
            MsgBox("操作失败", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "操作")
        End If
    End Sub

    ''' <summary>
    ''' Revokes all privileges, on every door, of every consumer in the chosen groups and their
    ''' subgroups, using the same group filter and transaction pattern as the grant handlers but
    ''' with only the delete step.
    ''' </summary>
    Private Sub cmdForbidSelectedGroupsForAllDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForbidSelectedGroupsForAllDoors.Click
        If MsgBox(CType(sender, Button).Text + "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, MSGTITLE) = MsgBoxResult.No Then Exit Sub

        Dim cnADOX As New OleDbConnection(g_cnStrAcc)
        Dim ret As Boolean

        Dim SQLCommand As OleDbCommand
        Dim SQLStr As String

        Dim SelectedDoor As String
        Dim SelectedGroup As String
        Dim i, j As Integer
        Dim DeleteCount As Integer

        Dim GroupName As String

        ret = False
        Try
            SelectedDoor = ""
            If Me.C1TDBMain.SelectedRows.Count = 0 Then
                SelectedDoor = dv(dvCM.Position)("f_DoorID")
            Else
                For i = 0 To Me.C1TDBMain.SelectedRows.Count - 1
                    j = Me.C1TDBMain.SelectedRows(i)
                    SelectedDoor = SelectedDoor & dv(j)("f_DoorID") & ","
                Next
                SelectedDoor = SelectedDoor & 0
            End If
            SelectedGroup = ""
            If Me.C1TDBGroup.SelectedRows.Count = 0 Then
                GroupName = dvGroup(dvGroupCM.Position)("f_GroupName")
                SelectedGroup = "( [f_GroupName]= " + wgTools.PrepareStr(GroupName, False, "")
                SelectedGroup = SelectedGroup + " OR [f_GroupName] like " + wgTools.PrepareStr(GroupName + "\%", False, "") + ")"
            Else
                For i = 0 To Me.C1TDBGroup.SelectedRows.Count - 1
                    j = Me.C1TDBGroup.SelectedRows(i)
                    GroupName = dvGroup(j)("f_GroupName")
                    SelectedGroup = SelectedGroup + "( [f_GroupName]= " + wgTools.PrepareStr(GroupName, False, "")
                    SelectedGroup = SelectedGroup + " OR [f_GroupName] like " + wgTools.PrepareStr(GroupName + "\%", False, "") + ") OR "
                Next
                ' Same closing term as in the grant handler: the dangling " OR " left by the loop
                ' is completed with the always-false (1=0).
                SelectedGroup = SelectedGroup + " (1=0) "
            End If

            If cnADOX.State <> ConnectionState.Open Then cnADOX.Open()
            SQLStr = "BEGIN TRANSACTION"
            SQLCommand = New OleDbCommand(SQLStr, cnADOX)
            SQLCommand.ExecuteNonQuery()

            Try
                SQLStr = "DELETE FROM  [t_d_Privilege] "
                SQLStr = SQLStr + " WHERE [f_ConsumerID] IN ("
                SQLStr = SQLStr + "     SELECT [f_ConsumerID] FROM [t_b_Consumer] "
                SQLStr = SQLStr + "     WHERE [f_GroupID] IN ( "
                SQLStr = SQLStr + "        SELECT [f_GroupID] FROM [t_b_Group] "
                SQLStr = SQLStr + "        WHERE " + SelectedGroup + ""
                SQLStr = SQLStr + "     )"
                SQLStr = SQLStr + " ) "
                SQLCommand = New OleDbCommand(SQLStr, cnADOX)

                ' This row count is the figure shown in the success message.
                DeleteCount = SQLCommand.ExecuteNonQuery()

                SQLStr = "COMMIT TRANSACTION"
                SQLCommand = New OleDbCommand(SQLStr, cnADOX)
                SQLCommand.ExecuteNonQuery()
                ret = True
            Catch ex1 As Exception
                wgDebugWrite(ex1.ToString, EventLogEntryType.Error)

                SQLStr = "ROLLBACK TRANSACTION"
                SQLCommand = New OleDbCommand(SQLStr, cnADOX)
                SQLCommand.ExecuteNonQuery()
            End Try
            Exit Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If cnADOX.State <> ConnectionState.Closed Then cnADOX.Close()
        End Try
        If ret = True Then
            enableNeedUpload()
            MsgBox("清除了" & DeleteCount & "个权限", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "操作成功")
        Else
            MsgBox("操作失败", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "操作")
        End If
    End Sub

    ''' <summary>
    ''' Revokes privileges only where a consumer of the chosen groups meets one of the chosen doors;
    ''' rows for other doors are kept.
    ''' </summary>
    Private Sub cmdForbidSelectedGroupsForSelectedDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForbidSelectedGroupsForSelectedDoors.Click
        If MsgBox(CType(sender, Button).Text + "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, MSGTITLE) = MsgBoxResult.No Then Exit Sub

        Dim cnADOX As New OleDbConnection(g_cnStrAcc)
        Dim ret As Boolean

        Dim SQLCommand As OleDbCommand
        Dim SQLStr As String

        Dim SelectedDoor As String
        Dim SelectedGroup As String
        Dim i, j As Integer
        Dim DeleteCount As Integer

        Dim GroupName As String

        ret = False
        Try
            SelectedDoor = ""
            If Me.C1TDBMain.SelectedRows.Count = 0 Then
                SelectedDoor = dv(dvCM.Position)("f_DoorID")
            Else
                For i = 0 To Me.C1TDBMain.SelectedRows.Count - 1
                    j = Me.C1TDBMain.SelectedRows(i)
                    SelectedDoor = SelectedDoor & dv(j)("f_DoorID") & ","
                Next
                ' The trailing 0 closes the comma list so it can sit inside IN ( ). For example,
                ' doors 5 and 9 give "5,9,0".
                SelectedDoor = SelectedDoor & 0
            End If
            SelectedGroup = ""
            If Me.C1TDBGroup.SelectedRows.Count = 0 Then
                GroupName = dvGroup(dvGroupCM.Position)("f_GroupName")
                SelectedGroup = "( [f_GroupName]= " + wgTools.PrepareStr(GroupName, False, "")
                SelectedGroup = SelectedGroup + " OR [f_GroupName] like " + wgTools.PrepareStr(GroupName + "\%", False, "") + ")"
            Else
                For i = 0 To Me.C1TDBGroup.SelectedRows.Count - 1
                    j = Me.C1TDBGroup.SelectedRows(i)
                    GroupName = dvGroup(j)("f_GroupName")
                    SelectedGroup = SelectedGroup + "( [f_GroupName]= " + wgTools.PrepareStr(GroupName, False, "")
                    SelectedGroup = SelectedGroup + " OR [f_GroupName] like " + wgTools.PrepareStr(GroupName + "\%", False, "") + ") OR "
                Next
                SelectedGroup = SelectedGroup + " (1=0) "
            End If

            If cnADOX.State <> ConnectionState.Open Then cnADOX.Open()
            SQLStr = "BEGIN TRANSACTION"
            SQLCommand = New OleDbCommand(SQLStr, cnADOX)
            SQLCommand.ExecuteNonQuery()

            Try
                '先删除组和所选库房的交集
                SQLStr = "DELETE FROM  [t_d_Privilege] "
                SQLStr = SQLStr + " WHERE [f_ConsumerID] IN ("
                SQLStr = SQLStr + "     SELECT [f_ConsumerID] FROM [t_b_Consumer] "
                SQLStr = SQLStr + "     WHERE [f_GroupID] IN ( "
                SQLStr = SQLStr + "        SELECT [f_GroupID] FROM [t_b_Group] "
                SQLStr = SQLStr + "        WHERE " + SelectedGroup + ""
                SQLStr = SQLStr + "     )"
                SQLStr = SQLStr + " ) "

                ' The group condition and the door list are joined with AND, so a row goes only if
                ' both match. With "5,9,0", a group member loses the rows for doors 5 and 9 and
                ' keeps all others.
                SQLStr = SQLStr + " AND [f_DoorID] IN ( "
                ' SelectedDoor is concatenated as raw text, so it has to remain a comma list of
                ' numbers with no trailing comma.
                SQLStr = SQLStr + SelectedDoor
                SQLStr = SQLStr + ")"

                SQLCommand = New OleDbCommand(SQLStr, cnADOX)

                DeleteCount = SQLCommand.ExecuteNonQuery()

                SQLStr = "COMMIT TRANSACTION"
                SQLCommand = New OleDbCommand(SQLStr, cnADOX)
                SQLCommand.ExecuteNonQuery()
                ret = True
            Catch ex1 As Exception
                wgDebugWrite(ex1.ToString, EventLogEntryType.Error)

                SQLStr = "ROLLBACK TRANSACTION"
                SQLCommand = New OleDbCommand(SQLStr, cnADOX)
                SQLCommand.ExecuteNonQuery()
            End Try
            Exit Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If cnADOX.State <> ConnectionState.Closed Then cnADOX.Close()
        End Try
        If ret = True Then
            enableNeedUpload()
            ' DeleteCount here is the number of intersection rows the delete removed.
            MsgBox("清除了" & DeleteCount & "个权限", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "操作成功")
        Else
            MsgBox("操作失败", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "操作")
        End If
    End Sub

    ''' <summary>
    ''' Grants the chosen doors to the chosen groups and their subgroups. It first removes the
    ''' group/door intersection, then reinserts it for enabled consumers and enabled doors only,
    ''' leaving privileges on other doors unchanged.
    ''' </summary>
    Private Sub cmdAllowSelectedGroupsForSelectedDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllowSelectedGroupsForSelectedDoors.Click
        If MsgBox(CType(sender, Button).Text + "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, MSGTITLE) = MsgBoxResult.No Then Exit Sub

        Dim cnADOX As New OleDbConnection(g_cnStrAcc)
        Dim ret As Boolean

        Dim SQLCommand As OleDbCommand
        Dim SQLStr As String

        Dim SelectedDoor As String
        Dim SelectedGroup As String
        Dim i, j As Integer
        Dim DeleteCount As Integer

        Dim GroupName As String

        ret = False
        Try
            SelectedDoor = ""
            If Me.C1TDBMain.SelectedRows.Count = 0 Then
                SelectedDoor = dv(dvCM.Position)("f_DoorID")
            Else
                For i = 0 To Me.C1TDBMain.SelectedRows.Count - 1
                    j = Me.C1TDBMain.SelectedRows(i)
                    SelectedDoor = SelectedDoor & dv(j)("f_DoorID") & ","
                Next
                SelectedDoor = SelectedDoor & 0
            End If
            SelectedGroup = ""
            If Me.C1TDBGroup.SelectedRows.Count = 0 Then
                GroupName = dvGroup(dvGroupCM.Position)("f_GroupName")
                SelectedGroup = "( [f_GroupName]= " + wgTools.PrepareStr(GroupName, False, "")
                SelectedGroup = SelectedGroup + " OR [f_GroupName] like " + wgTools.PrepareStr(GroupName + "\%", False, "") + ")"
            Else
                For i = 0 To Me.C1TDBGroup.SelectedRows.Count - 1
                    j = Me.C1TDBGroup.SelectedRows(i)
                    GroupName = dvGroup(j)("f_GroupName")
                    SelectedGroup = SelectedGroup + "( [f_GroupName]= " + wgTools.PrepareStr(GroupName, False, "")
                    SelectedGroup = SelectedGroup + " OR [f_GroupName] like " + wgTools.PrepareStr(GroupName + "\%", False, "") + ") OR "
                Next
                SelectedGroup = SelectedGroup + " (1=0) "
            End If

            If cnADOX.State <> ConnectionState.Open Then cnADOX.Open()
            SQLStr = "BEGIN TRANSACTION"
            SQLCommand = New OleDbCommand(SQLStr, cnADOX)
            SQLCommand.ExecuteNonQuery()

            Try
                '先删除组和所选库房的交集
                SQLStr = "DELETE FROM  [t_d_Privilege] "
                SQLStr = SQLStr + " WHERE [f_ConsumerID] IN ("
                SQLStr = SQLStr + "     SELECT [f_ConsumerID] FROM [t_b_Consumer] "
                SQLStr = SQLStr + "     WHERE [f_GroupID] IN ( "
                SQLStr = SQLStr + "        SELECT [f_GroupID] FROM [t_b_Group] "
                SQLStr = SQLStr + "        WHERE " + SelectedGroup + ""
                SQLStr = SQLStr + "     )"
                SQLStr = SQLStr + " ) "

                ' Deleting the same intersection the insert will produce keeps a consumer from
                ' holding two rows for one door after a repeated grant.
                SQLStr = SQLStr + " AND [f_DoorID] IN ( "
                SQLStr = SQLStr + SelectedDoor
                SQLStr = SQLStr + ")"
                SQLCommand = New OleDbCommand(SQLStr, cnADOX)

                DeleteCount = SQLCommand.ExecuteNonQuery()

                SQLStr = "INSERT INTO [t_d_Privilege] (f_ConsumerID, f_DoorID ,f_ControlSegID)"
                SQLStr = SQLStr + " SELECT t_b_Consumer.f_ConsumerID, t_b_Door.f_DoorID," & curControlSegID & " AS [f_ControlSegID]  "
                SQLStr = SQLStr + " FROM t_b_Consumer, t_b_Door "
                SQLStr = SQLStr + " WHERE [t_b_Consumer.f_ConsumerID] IN ("
                SQLStr = SQLStr + "     SELECT [f_ConsumerID] FROM [t_b_Consumer] "
                SQLStr = SQLStr + "     WHERE [f_GroupID] IN ( "
                SQLStr = SQLStr + "        SELECT [f_GroupID] FROM [t_b_Group] "
                SQLStr = SQLStr + "        WHERE " + SelectedGroup + ""
                SQLStr = SQLStr + "     )"
                SQLStr = SQLStr + " ) "
                SQLStr = SQLStr + " AND ((t_b_Consumer.f_DoorEnabled)=1) "
                SQLStr = SQLStr + " AND ((t_b_Door.f_DoorEnabled)=1) "

                ' Limits the cross join to the chosen doors. For example, 2 enabled consumers with
                ' doors "5,9,0" insert 4 rows, or 2 if door 9 is disabled.
                SQLStr = SQLStr + " AND [t_b_Door].[f_DoorID] IN ( "
                SQLStr = SQLStr + SelectedDoor
                SQLStr = SQLStr + ")"

                SQLCommand = New OleDbCommand(SQLStr, cnADOX)
                ' As in the all-doors grant, DeleteCount now holds the inserted row count that the
                ' message reports.
                DeleteCount = SQLCommand.ExecuteNonQuery()

                SQLStr = "COMMIT TRANSACTION"
                SQLCommand = New OleDbCommand(SQLStr, cnADOX)
                SQLCommand.ExecuteNonQuery()
                ret = True
            Catch ex1 As Exception
                wgDebugWrite(ex1.ToString, EventLogEntryType.Error)

                SQLStr = "ROLLBACK TRANSACTION"
                SQLCommand = New OleDbCommand(SQLStr, cnADOX)
                SQLCommand.ExecuteNonQuery()
            End Try
            Exit Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If cnADOX.State <> ConnectionState.Closed Then cnADOX.Close()
        End Try
        If ret = True Then
            enableNeedUpload()
            MsgBox("加入了" & DeleteCount & "个权限", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "操作成功")
        Else
            MsgBox("操作失败", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "操作")
        End If
    End Sub

    ''' <summary>
    ''' Revokes every privilege of the chosen consumers on all doors. The consumers come from
    ''' C1TDBConsumer's selection or from the current row of dvConsumerDoorEnabled.
    ''' </summary>
    Private Sub cmdForbidSelectedConsumerForAllDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForbidSelectedConsumerForAllDoors.Click
        If MsgBox(CType(sender, Button).Text + "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, MSGTITLE) = MsgBoxResult.No Then Exit Sub

        Dim cnADOX As New OleDbConnection(g_cnStrAcc)
        Dim ret As Boolean

        Dim SQLCommand As OleDbCommand
        Dim SQLStr As String

        Dim SelectedDoor As String
        Dim SelectedConsumer As String
        Dim i, j As Integer
        Dim DeleteCount As Integer

        ret = False
        Try
            SelectedDoor = ""
            ' Here the single-row shortcut also requires dv to be non-empty. With nothing selected
            ' and an empty dv, the Else loop runs zero times and the list becomes just "0".
            If Me.C1TDBMain.SelectedRows.Count = 0 AndAlso dv.Count > 0 Then
                SelectedDoor = dv(dvCM.Position)("f_DoorID")
            Else
                For i = 0 To Me.C1TDBMain.SelectedRows.Count - 1
                    j = Me.C1TDBMain.SelectedRows(i)
                    SelectedDoor = SelectedDoor & dv(j)("f_DoorID") & ","
                Next
                SelectedDoor = SelectedDoor & 0
            End If

            SelectedConsumer = ""
            ' The consumer list is built the same way as the door list. Selected rows give IDs
            ' with a trailing 0, such as "12,40,0"; otherwise only the current row's f_ConsumerID
            ' is used.
            If Me.C1TDBConsumer.SelectedRows.Count = 0 Then
                SelectedConsumer = dvConsumerDoorEnabled(dvConsumerDoorEnabledCM.Position)("f_ConsumerID")
            Else
                For i = 0 To Me.C1TDBConsumer.SelectedRows.Count - 1
                    j = Me.C1TDBConsumer.SelectedRows(i)
                    SelectedConsumer = SelectedConsumer & dvConsumerDoorEnabled(j)("f_ConsumerID") & ","
                Next
                SelectedConsumer = SelectedConsumer & 0
            End If

            If cnADOX.State <> ConnectionState.Open Then cnADOX.Open()
            SQLStr = "BEGIN TRANSACTION"
            SQLCommand = New OleDbCommand(SQLStr, cnADOX)
            SQLCommand.ExecuteNonQuery()

            Try
                SQLStr = "DELETE FROM  [t_d_Privilege] "
                SQLStr = SQLStr + " WHERE [f_ConsumerID] IN ("
                SQLStr = SQLStr + SelectedConsumer
                ' The delete filters only on consumer IDs, so those consumers lose their rows for
                ' every door.
                SQLStr = SQLStr + " ) "

                SQLCommand = New OleDbCommand(SQLStr, cnADOX)

                DeleteCount = SQLCommand.ExecuteNonQuery()

                SQLStr = "COMMIT TRANSACTION"
                SQLCommand = New OleDbCommand(SQLStr, cnADOX)
                SQLCommand.ExecuteNonQuery()
                ret = True
            Catch ex1 As Exception
                wgDebugWrite(ex1.ToString, EventLogEntryType.Error)

                SQLStr = "ROLLBACK TRANSACTION"
                SQLCommand = New OleDbCommand(SQLStr, cnADOX)
                SQLCommand.ExecuteNonQuery()
            End Try
            Exit Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If cnADOX.State <> ConnectionState.Closed Then cnADOX.Close()
        End Try
        If ret = True Then
            ' As in the other handlers, enableNeedUpload runs only after the delete was committed.
            enableNeedUpload()
            MsgBox("清除了" & DeleteCount & "个权限", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "操作成功")
        Else
            MsgBox("操作失败", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "操作")
        End If
    End Sub

End Class
