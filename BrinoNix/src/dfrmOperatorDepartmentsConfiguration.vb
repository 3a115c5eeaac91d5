' Lets the user pick which groups an operator is linked to. On load, two queries split t_b_Group
' into groups the operator already has a t_b_Group4Operator row for and groups it has none for.
' Each set goes into its own form-level DataTable, bound to one of two list boxes. The move
' handlers shift rows between those tables in memory only, and nothing reaches the database until
' OK. OK replaces all of the operator's link rows in one transaction, so operatorId must be set
' before the form loads.
Imports System.Data.OleDb

Public Class dfrmOperatorDepartmentsConfiguration
    ''' <summary>
    ''' Working tables shown in the two list boxes; every add or remove edits these, and OK saves
    ''' dtSelectedGroups.
    ''' </summary>
    Dim dtOptionalGroups As DataTable
    Dim dtSelectedGroups As DataTable
    Dim ds As DataSet
    Dim dsSelectedUser As DataSet
    Dim daOptionalGroup As OleDbDataAdapter
    Dim daSelectedGroup As OleDbDataAdapter
    ''' <summary>
    ''' Read by both load queries and by the save, so it must be assigned before Load fires; the
    ''' default 0 is used as-is otherwise.
    ''' </summary>
    Public operatorId As Integer = 0
    Private Sub _dataTableLoad()
        Dim cn As New OleDbConnection(g_cnStrAcc)
        ds = New DataSet("Users-Doors")
        Dim strSqlGroups As String
        ' Selected groups are those with a link row for this operator; the next query takes
        ' exactly the complement, so each group lands in one list.
        strSqlGroups = "Select * from t_b_Group where f_GroupID IN (SELECT f_GroupID FROM t_b_Group4Operator Where f_OperatorId = " & operatorId & " ) "
        daSelectedGroup = New OleDbDataAdapter(New OleDbCommand(strSqlGroups, cn))
        strSqlGroups = "Select * from t_b_Group where f_GroupID NOT IN (SELECT f_GroupID FROM  t_b_Group4Operator Where f_OperatorId = " & operatorId & " ) "
        daOptionalGroup = New OleDbDataAdapter(New OleDbCommand(strSqlGroups, cn))
        Try
            ds.Clear()
            daOptionalGroup.Fill(ds, "OptionalGroups")
            daSelectedGroup.Fill(ds, "SelectedGroups")
            ' Copies detach the working tables from ds, so moving rows never touches the filled
            ' originals.
            dtOptionalGroups = ds.Tables("OptionalGroups").Copy
            dtSelectedGroups = ds.Tables("SelectedGroups").Copy
            Me.lstOptionalGroups.DataSource = dtOptionalGroups

            Me.lstOptionalGroups.DisplayMember = "f_GroupName"
            Me.lstSelectedGroups.DataSource = dtSelectedGroups
            Me.lstSelectedGroups.DisplayMember = "f_GroupName"
            ' Marks loaded rows Unchanged so later imports start from a clean state.
            dtSelectedGroups.AcceptChanges()
            dtOptionalGroups.AcceptChanges()

        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            ' A failed load leaves the lists empty; disabling OK stops a save that would delete
            ' the operator's existing links and insert none.
            Me.btnOk.Enabled = False
        Finally
        End Try
    End Sub
    Private Sub _bindGroup()
        Try

            ' Re-attaches the same tables after a bulk move, so the lists show their new contents.
            Me.lstOptionalGroups.DisplayMember = "f_GroupName"
            Me.lstOptionalGroups.DataSource = dtOptionalGroups


            Me.lstSelectedGroups.DisplayMember = "f_GroupName"
            Me.lstSelectedGroups.DataSource = dtSelectedGroups

        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub _unbindGroup()
        Try

            ' Detaching both lists lets the bulk move change the tables without the bound controls
            ' following each row.
            Me.lstOptionalGroups.DataSource = Nothing
            Me.lstOptionalGroups.DisplayMember = Nothing


            Me.lstSelectedGroups.DataSource = Nothing
            Me.lstSelectedGroups.DisplayMember = Nothing

        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub btnAddAllGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAllGroups.Click
        Try
            Dim theCursor As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor
            'unbind; is very important
            _unbindGroup()
            Dim dtSource As DataTable
            Dim dtDestination As DataTable
            dtSource = Me.dtOptionalGroups
            dtDestination = Me.dtSelectedGroups
            Dim i As Integer
            ' ImportRow copies each row, e.g. 3 optional and 2 selected become 0 optional and 5
            ' selected; the source is cleared only after the loop so indexes stay valid while
            ' copying.
            For i = 0 To dtSource.Rows.Count - 1
                dtDestination.ImportRow(dtSource.Rows(i))
            Next
            dtSource.Clear()
            dtDestination.AcceptChanges()
            dtSource.AcceptChanges()
            lstSelectedGroups.Refresh()
            lstOptionalGroups.Refresh()
            _bindGroup()
            Cursor.Current = theCursor
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' The button and a double-click on the optional list both move the chosen group; the argument
    ''' order is source table, destination table, source list, destination list.
    ''' </summary>
    Private Sub btnAddOneGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOneGroup.Click, lstOptionalGroups.DoubleClick
        lst_UpdateOne(Me.dtOptionalGroups, _
                    Me.dtSelectedGroups, _
                     Me.lstOptionalGroups, _
                     Me.lstSelectedGroups)
    End Sub

    ''' <summary>
    ''' Same helper with the arguments reversed, moving a group from selected back to optional.
    ''' </summary>
    Private Sub btnDeleteOneGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteOneGroup.Click, lstSelectedGroups.DoubleClick
        lst_UpdateOne(Me.dtSelectedGroups, _
                 Me.dtOptionalGroups, _
                  Me.lstSelectedGroups, _
                  Me.lstOptionalGroups)
    End Sub

    Private Sub btnDeleteAllGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAllGroups.Click
        Try
            Dim theCursor As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor
            'unbind; is very important
            _unbindGroup()
            Dim dtSource As DataTable
            Dim dtDestination As DataTable
            dtSource = Me.dtSelectedGroups
            dtDestination = Me.dtOptionalGroups
            Dim i As Integer
            For i = 0 To dtSource.Rows.Count - 1
                dtDestination.ImportRow(dtSource.Rows(i))
            Next
            dtSource.Clear()
            dtSource.AcceptChanges()
            dtDestination.AcceptChanges()
            lstSelectedGroups.Refresh()
            lstOptionalGroups.Refresh()
            _bindGroup()
            Cursor.Current = theCursor
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim theCursor As Cursor = Cursor.Current
            Dim dtSource As DataTable
            Dim dtDestination As DataTable
            dtSource = Me.dtOptionalGroups
            dtDestination = Me.dtSelectedGroups
            Dim sqlStr As String
            ' Deleting every link for the operator first means the inserts below rebuild the whole
            ' set, so removed groups need no separate handling.
            sqlStr = " DELETE FROM t_b_Group4Operator Where f_OperatorId = " & operatorId
            Using cn As New OleDbConnection(g_cnStrAcc)
                cn.Open()
                ' The delete and all inserts share this transaction; Commit is reached only if
                ' every statement succeeded.
                Dim tr As OleDbTransaction = cn.BeginTransaction()
                Dim cmd As New OleDbCommand(sqlStr, cn, tr)
                cmd.ExecuteNonQuery()
            ' With no selected groups only the delete runs, leaving the operator linked to no
            ' groups.
            If (dtDestination.Rows.Count > 0) Then
                Dim i As Integer
                For i = 0 To dtDestination.Rows.Count - 1
                    sqlStr = " INSERT INTO t_b_Group4Operator"
                    sqlStr &= " (f_GroupID, f_OperatorID) "
                    sqlStr &= " Values(" & _
                              dtDestination.Rows(i).Item("f_GroupID")

                    sqlStr &= " ," & operatorId
                    sqlStr &= " )"
                    cmd.CommandText = sqlStr
                    cmd.ExecuteNonQuery()
                Next

            End If
                tr.Commit()
            End Using

            ' Closes only after a successful commit; on an error the message is shown and the form
            ' stays open with its lists intact.
            Me.Close()

        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            MessageBox.Show(exp.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dfrmOperatorDepartmentsConfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _dataTableLoad()
        ' Runs after the lists are filled and bound.
        replaceStr4Control(Me, True)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without saving, so any moves made in the lists are discarded.
        Me.Close()
    End Sub

End Class
