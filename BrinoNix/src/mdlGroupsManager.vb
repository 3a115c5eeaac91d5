''' <summary>
''' Moves selected rows between two list-bound DataTables, and works out which groups, controllers
''' and doors the current operator may see. getGroups and getGroupsStr run the same walk: the
''' operator's own groups, then every group whose name starts with one of them plus a backslash.
''' getGroups fills a combo box and a parallel ID list. getGroupsStr turns the same names into an
''' SQL IN condition. Group_SelectedIndexChanged uses that backslash naming to filter a user list by
''' the chosen group. The three *4OperatorStr functions return a parenthesised subquery for
''' embedding in other SQL, or an empty string when the operator has no matching rows.
''' </summary>
Friend Module mdlGroupsManager

    ''' <summary>
    ''' Moves the rows selected in lstSrc from dtSource to the end of dtDestine, keeping their
    ''' relative order. lstDest is unbound during the move and rebound afterwards.
    ''' </summary>
    Public Sub lst_UpdateOne(ByRef dtSource As DataTable, ByRef dtDestine As DataTable, ByRef lstSrc As ListBox, ByRef lstDest As ListBox)
        Try
            Dim v_datasource As Object
            Dim v_member As Object
            ' Saves lstDest's binding before clearing it, so the rows can be imported into
            ' dtDestine without the bound list reacting to each one.
            v_datasource = lstDest.DataSource
            v_member = lstDest.DisplayMember
            lstDest.DisplayMember = Nothing
            lstDest.DataSource = Nothing
            Dim tmpCursor As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor

            Try
                Dim selectedIndex As Integer
                Dim i As Integer
                If lstSrc.SelectedIndices.Count > 0 Then
                    ' Copying dtDestine and then clearing the copy gives an empty table with the
                    ' same schema, used as a staging area.
                    Dim dtCurrent As DataTable = dtDestine.Copy()
                    Dim irow As DataRow
                    dtCurrent.Rows.Clear()
                    Dim destinedAmount As Integer = lstSrc.SelectedIndices.Count - 1
                    Dim arr(destinedAmount) As Integer
                    ' Reverses the selection. If the indices are listed in ascending order, higher
                    ' rows are removed first, so the lower indices still waiting stay valid.
                    For i = 0 To destinedAmount
                        arr(i) = lstSrc.SelectedIndices(destinedAmount - i)
                    Next
                    For i = 0 To destinedAmount
                        selectedIndex = arr(i)
                        If selectedIndex >= 0 Then
                            ' Uses the list index directly as a row index into dtSource. This
                            ' assumes lstSrc shows dtSource's rows in table order.
                            irow = dtSource.Rows(selectedIndex)
                            dtCurrent.ImportRow(irow)
                            dtSource.Rows.Remove(irow)
                            dtSource.AcceptChanges()
                        End If
                    Next
                    dtCurrent.AcceptChanges()
                    ' Reading the staging table back to front restores the original order. For
                    ' example, selecting 1, 3 and 4 stages rows r4, r3, r1, then appends r1, r3,
                    ' r4 to dtDestine.
                    For i = 0 To destinedAmount
                        dtDestine.ImportRow(dtCurrent.Rows(destinedAmount - i))
                    Next
                    dtSource.AcceptChanges()
                    dtDestine.AcceptChanges()
                    lstSrc.Refresh()
                    lstDest.Refresh()
                End If
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            End Try

            ' Runs after the inner Catch as well, so the list is rebound and the cursor restored
            ' even when the move fails part-way.
            lstDest.DisplayMember = v_member
            lstDest.DataSource = v_datasource
            Cursor.Current = tmpCursor
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fills cbof_Group with the current operator's groups and their sub-groups, ordered by name.
    ''' arrGroupID receives the matching group IDs at the same positions. Returns True only when the
    ''' operator has at least one group.
    ''' </summary>
    Public Function getGroups(ByRef cbof_Group As System.Windows.Forms.ComboBox, ByRef arrGroupID As ArrayList) As Boolean
        Dim connG As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmdG As OleDb.OleDbCommand
        Dim retVal As Boolean = False
        Dim connGS As OleDb.OleDbConnection = Nothing

        Try
            cmdG = New OleDb.OleDbCommand("SELECT t_b_Group.* from t_b_Group,t_b_Group4Operator WHERE t_b_Group4Operator.f_GroupID = t_b_Group.f_GroupID " _
                                         & " AND t_b_Group4Operator.f_OperatorID = " & currentOperatorID _
                                         & "  order by f_GroupName ASC", connG)
            Try
                connG.Open()
                Dim rdG As OleDb.OleDbDataReader = cmdG.ExecuteReader
                Dim p_b_readG As Boolean = False
                Dim cmdGS As OleDb.OleDbCommand
                ' A second connection is opened because rdG stays open on connG while the nested
                ' sub-group query runs.
                connGS = New OleDb.OleDbConnection(g_cnStrAcc)
                connGS.Open()
                While rdG.Read
                    ' The combo box and ID list are cleared only once a first row arrives. With no
                    ' groups, the caller's existing items are left untouched.
                    If p_b_readG = False Then
                        cbof_Group.Items.Clear()
                        cbof_Group.DropDownStyle = ComboBoxStyle.DropDownList
                        arrGroupID.Clear()
                        p_b_readG = True
                    End If
                    ' Column 0 is read as the ID and column 1 as the name, so this relies on the
                    ' column order of t_b_Group.
                    Dim strGN As String = SetObjToStr(rdG(1))
                    Dim strID As String = SetObjToStr(rdG(0))
                    ' Skips IDs already added, so a group reached both directly and as another
                    ' group's sub-group appears once.
                    If arrGroupID.IndexOf(strID) < 0 Then
                        cbof_Group.Items.Add(strGN)
                        arrGroupID.Add(strID)
                    End If
                    cmdGS = New OleDb.OleDbCommand("SELECT t_b_Group.* from t_b_Group WHERE " _
                                                 & " f_GroupName like ?", connGS)
                    ' Matches every group whose name starts with this name plus a backslash, at
                    ' any depth. For example, "A" finds "A\B" and "A\B\C".
                    cmdGS.Parameters.AddWithValue("@GroupName", strGN & "\%")
                    Dim rdGS As OleDb.OleDbDataReader = cmdGS.ExecuteReader
                    While rdGS.Read
                        strGN = SetObjToStr(rdGS(1))
                        strID = SetObjToStr(rdGS(0))
                        If arrGroupID.IndexOf(strID) < 0 Then
                            cbof_Group.Items.Add(strGN)
                            arrGroupID.Add(strID)
                        End If
                    End While
                    rdGS.Close()
                End While
                If p_b_readG = True Then
                    retVal = True
                    ' Selects the first entry, which is the alphabetically first group the
                    ' operator owns directly.
                    cbof_Group.Text = cbof_Group.Items(0)
                End If
                rdG.Close()
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                connG.Close()
                If connGS IsNot Nothing Then connGS.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Return retVal
    End Function
    ''' <summary>
    ''' Performs the same group and sub-group walk as getGroups. It returns "  AND f_groupname in (
    ''' n1,n2,...)" built from the names, or an empty string if the operator has no groups or an
    ''' error occurs.
    ''' </summary>
    Public Function getGroupsStr() As String
        Dim connG As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim retVal As String = ""
        Dim cmdG As OleDb.OleDbCommand
        Dim cmdGS As OleDb.OleDbCommand
        Dim connGS As OleDb.OleDbConnection = Nothing
        Dim arrGroupID As New ArrayList
        Try
            cmdG = New OleDb.OleDbCommand("SELECT t_b_Group.* from t_b_Group,t_b_Group4Operator WHERE t_b_Group4Operator.f_GroupID = t_b_Group.f_GroupID " _
                                         & " AND t_b_Group4Operator.f_OperatorID = " & currentOperatorID _
                                         & "  order by f_GroupName ASC", connG)
            Try
                connG.Open()
                Dim rdG As OleDb.OleDbDataReader = cmdG.ExecuteReader
                Dim p_b_readG As Boolean = False
                connGS = New OleDb.OleDbConnection(g_cnStrAcc)
                connGS.Open()
                While rdG.Read
                    If p_b_readG = False Then
                        arrGroupID.Clear()
                        p_b_readG = True
                    End If
                    Dim strGN As String = SetObjToStr(rdG(1))
                    Dim strID As String = SetObjToStr(rdG(0))
                    If arrGroupID.IndexOf(strID) < 0 Then
                        ' Each name goes through PrepareStr before being joined. A comma is added
                        ' only once the list already holds an entry.
                        retVal = retVal & (IIf(retVal = "", "", ",") & PrepareStr(strGN, False, ""))
                        arrGroupID.Add(strID)
                    End If
                    cmdGS = New OleDb.OleDbCommand("SELECT t_b_Group.* from t_b_Group WHERE " _
                                                 & " f_GroupName like ?", connGS)
                    cmdGS.Parameters.AddWithValue("@GroupName", strGN & "\%")
                    Dim rdGS As OleDb.OleDbDataReader = cmdGS.ExecuteReader
                    While rdGS.Read
                        strGN = SetObjToStr(rdGS(1))
                        strID = SetObjToStr(rdGS(0))
                        If arrGroupID.IndexOf(strID) < 0 Then
                            retVal = retVal & (IIf(retVal = "", "", ",") & PrepareStr(strGN, False, ""))
                            arrGroupID.Add(strID)
                        End If
                    End While
                    rdGS.Close()
                End While
                If p_b_readG = True Then
                    ' The leading space and AND let callers append the result directly to an
                    ' existing WHERE clause.
                    retVal = "  AND f_groupname in ( " + retVal + ")"
                End If
                rdG.Close()
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                connG.Close()
                If connGS IsNot Nothing Then connGS.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Return retVal
    End Function
    ''' <summary>
    ''' Filters the user list's bound data source by the group chosen in cbof_Group. The data source
    ''' is handled late-bound and must expose RowFilter.
    ''' </summary>
    Public Function Group_SelectedIndexChanged(ByRef cbof_Group As System.Windows.Forms.ComboBox, ByRef arrGroupID As Object, ByRef lstUser As System.Windows.Forms.ListBox) As Boolean
        Dim p_vdataSource, p_lvdataMember As Object
        Dim retval As Boolean
        Try
            p_vdataSource = lstUser.DataSource
            p_lvdataMember = lstUser.DisplayMember

            lstUser.DataSource = Nothing
            lstUser.DisplayMember = Nothing
            ' An empty ID for the first entry stands for no specific group, so the filter is
            ' cleared and every user is shown.
            If cbof_Group.SelectedIndex = 0 Then
                If arrGroupID(0) = "" Then
                    p_vdataSource.RowFilter = ""
                    GoTo p_1
                End If
            End If
            ' Keeps users in the chosen group or any group named beneath it with a backslash.
            ' Single quotes are doubled so the name stays inside the filter literal.
            p_vdataSource.RowFilter = "( (f_GroupName = '" _
                                       & cbof_Group.Text.Replace("'", "''") _
                                       & "' ) OR (f_GroupName like '" _
                                       & cbof_Group.Text.Replace("'", "''") _
                                       & "\%" _
                                       & "'))"

p_1:        lstUser.DataSource = p_vdataSource
            lstUser.DisplayMember = p_lvdataMember
            ' Clears the selection that rebinding would otherwise set to the first row.
            lstUser.SelectedIndex = -1
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        Return retval
    End Function
    ''' <summary>
    ''' Builds a query for the distinct controller IDs behind the doors assigned to the current
    ''' operator. The query runs once only to check that it returns at least one row.
    ''' </summary>
    Public Function getControllers4OperatorStr() As String
        Dim connDoor As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim retVal As String = ""
        Dim cmdD As OleDb.OleDbCommand
        Try
            Dim cmdText As String = " SELECT DISTINCT t_b_Controller.f_ControllerID" _
                                  & " FROM (t_d_doors4Operator INNER JOIN t_b_Door ON t_d_doors4Operator.f_DoorID = t_b_Door.f_DoorID )" _
                                  & "INNER JOIN t_b_Controller ON t_b_Door.f_ControllerID = t_b_Controller.f_ControllerID "
            cmdText = cmdText & " WHERE  t_d_doors4Operator.f_OperatorID = " & currentOperatorID
            cmdD = New OleDb.OleDbCommand(cmdText, connDoor)
            Try
                connDoor.Open()
                Dim rdD As OleDb.OleDbDataReader = cmdD.ExecuteReader
                Dim p_b_readD As Boolean = False

                If rdD.Read Then
                    p_b_readD = True
                End If
                rdD.Close()
                If p_b_readD = True Then
                    ' On success the SQL text itself is returned in parentheses, not the IDs. An
                    ' empty string means no rows or an error.
                    retVal = " (" & cmdText & ")"
                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                connDoor.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Return retVal
    End Function

    ''' <summary>
    ''' Works like getControllers4OperatorStr, but the returned subquery selects door IDs.
    ''' </summary>
    Public Function getDoors4OperatorStr() As String
        Dim connDoor As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim retVal As String = ""
        Dim cmdD As OleDb.OleDbCommand
        Try
            Dim cmdText As String = " SELECT DISTINCT t_b_Door.f_DoorID" _
                                  & " FROM (t_d_doors4Operator INNER JOIN t_b_Door ON t_d_doors4Operator.f_DoorID = t_b_Door.f_DoorID )" _
                                  & "INNER JOIN t_b_Controller ON t_b_Door.f_ControllerID = t_b_Controller.f_ControllerID "
            cmdText = cmdText & " WHERE  t_d_doors4Operator.f_OperatorID = " & currentOperatorID
            cmdD = New OleDb.OleDbCommand(cmdText, connDoor)
            Try
                connDoor.Open()
                Dim rdD As OleDb.OleDbDataReader = cmdD.ExecuteReader
                Dim p_b_readD As Boolean = False

                If rdD.Read Then
                    p_b_readD = True
                End If
                rdD.Close()
                If p_b_readD = True Then
                    retVal = " (" & cmdText & ")"
                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                connDoor.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Return retVal
    End Function
    ''' <summary>
    ''' Works like getControllers4OperatorStr, but the returned subquery selects door names.
    ''' </summary>
    Public Function getDoorName4OperatorStr() As String
        Dim connDoor As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim retVal As String = ""
        Dim cmdD As OleDb.OleDbCommand
        Try
            Dim cmdText As String = " SELECT DISTINCT t_b_Door.f_DoorName" _
                                  & " FROM (t_d_doors4Operator INNER JOIN t_b_Door ON t_d_doors4Operator.f_DoorID = t_b_Door.f_DoorID )" _
                                  & "INNER JOIN t_b_Controller ON t_b_Door.f_ControllerID = t_b_Controller.f_ControllerID "
            cmdText = cmdText & " WHERE  t_d_doors4Operator.f_OperatorID = " & currentOperatorID
            cmdD = New OleDb.OleDbCommand(cmdText, connDoor)
            Try
                connDoor.Open()
                Dim rdD As OleDb.OleDbDataReader = cmdD.ExecuteReader
                Dim p_b_readD As Boolean = False

                If rdD.Read Then
                    p_b_readD = True
                End If
                rdD.Close()
                If p_b_readD = True Then
                    retVal = " (" & cmdText & ")"
                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                connDoor.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Return retVal
    End Function
End Module
