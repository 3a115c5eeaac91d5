''' <summary>
''' Lets the user choose which doors belong in the t_d_doors4switch table. On load, two queries over
''' v_b_door split doors into those already in that table and enabled doors on enabled controllers
''' that are not, and copies of both results are bound to two list boxes. The add and remove buttons
''' and double-clicks change only these in-memory tables; the database is untouched until OK. OK
''' empties t_d_doors4switch, inserts one row per door in the selected table, then closes the form,
''' while Cancel closes without writing.
''' </summary>
Public Class dfrmSwitchDoorsConfiguration

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#Region "DataTable"
    ''' <summary>
    ''' The rows shown in the optional list; both tables come from v_b_door and so share one schema,
    ''' which lets rows be imported between them.
    ''' </summary>
    Private dtOptionalDoors As DataTable
    Private dtSelectedDoors As DataTable

#End Region
#Region "DataSet"
    ''' <summary>
    ''' Filled by the adapters, then only its tables are copied out; dsSelectedUser is not used in
    ''' this class.
    ''' </summary>
    Private ds As DataSet
    Private dsSelectedUser As DataSet
#End Region
#Region "DataAdapter"
    Private daOptionalDoor As OleDb.OleDbDataAdapter
    Private daSelectedDoor As OleDb.OleDbDataAdapter


#End Region

    ''' <summary>
    ''' Fills both lists from the database. A failure is logged, leaves the lists unbound and disables OK.
    ''' </summary>
    Private Sub _dataTableLoad()


        Dim cn As New OleDb.OleDbConnection(g_cnStrAcc)
        ds = New DataSet("Users-Doors")


        ' A door already in t_d_doors4switch appears here even if it or its controller is now
        ' disabled, unlike the optional query below.
        daSelectedDoor = New OleDb.OleDbDataAdapter(New OleDb.OleDbCommand("Select * from v_b_door where f_DoorID IN (SELECT f_DoorID FROM t_d_doors4switch ) ", cn))

        daOptionalDoor = New OleDb.OleDbDataAdapter(New OleDb.OleDbCommand("Select * from v_b_door where f_doorEnabled=1 and f_ControllerEnabled=1 AND  f_DoorID NOT IN (SELECT f_DoorID FROM t_d_doors4switch )", cn))


        Try
            ' Clearing first keeps a second call from leaving rows of an earlier fill in the
            ' DataSet.
            ds.Clear()
            daOptionalDoor.Fill(ds, "OptionalDoors")
            daSelectedDoor.Fill(ds, "SelectedDoors")
            ' The lists work on copies, so later edits never touch ds or the adapters; OK writes
            ' the selection itself with SQL.
            dtOptionalDoors = ds.Tables("OptionalDoors").Copy()

            dtSelectedDoors = ds.Tables("SelectedDoors").Copy()

            lstOptionalDoors.DisplayMember = "f_DoorFullName"
            lstOptionalDoors.DataSource = dtOptionalDoors

            lstSelectedDoors.DisplayMember = "f_DoorFullName"
            lstSelectedDoors.DataSource = dtSelectedDoors

            ' Marks every row Unchanged, so the tables start with no pending row states.
            dtSelectedDoors.AcceptChanges()
            dtOptionalDoors.AcceptChanges()

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            btnOk.Enabled = False
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Reattaches the two tables to their lists, undoing _unbindDoor.
    ''' </summary>
    Private Sub _bindDoor()
        Try
            lstOptionalDoors.DisplayMember = "f_DoorFullName"
            lstOptionalDoors.DataSource = dtOptionalDoors

            lstSelectedDoors.DisplayMember = "f_DoorFullName"
            lstSelectedDoors.DataSource = dtSelectedDoors
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Detaching the lists before a bulk change keeps them from reacting to each row as it is added
    ''' or removed.
    ''' </summary>
    Private Sub _unbindDoor()
        Try
            lstOptionalDoors.DataSource = Nothing
            lstOptionalDoors.DisplayMember = Nothing

            lstSelectedDoors.DataSource = Nothing
            lstSelectedDoors.DisplayMember = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnAddAllDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAllDoors.Click
        Try
            Dim OldCursorappHelp As Windows.Forms.Cursor = Windows.Forms.Cursor.Current
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            _unbindDoor()

            Dim dtAdd As DataTable = dtOptionalDoors
            Dim dtReceiver As DataTable = dtSelectedDoors

            ' Each row is copied with its values into the receiver. With 3 optional and 2 selected
            ' doors, the selected table ends with 5 rows and the optional one with 0.
            For i As Integer = 0 To dtAdd.Rows.Count - 1

                dtReceiver.ImportRow(dtAdd.Rows(i))

            Next
            ' Clearing only after the loop keeps Rows.Count and the index valid while copying.
            dtAdd.Clear()
            dtReceiver.AcceptChanges()
            dtAdd.AcceptChanges()
            lstSelectedDoors.Refresh()
            lstOptionalDoors.Refresh()


            _bindDoor()
            Windows.Forms.Cursor.Current = OldCursorappHelp
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Passes the optional table and list first and the selected ones second; the delete handler
    ''' below swaps the two pairs.
    ''' </summary>
    Private Sub btnAddOneDoor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOneDoor.Click, lstOptionalDoors.DoubleClick
        lst_UpdateOne(dtOptionalDoors, dtSelectedDoors, lstOptionalDoors, lstSelectedDoors)
    End Sub

    Private Sub btnDeleteOneDoor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteOneDoor.Click, lstSelectedDoors.DoubleClick
        lst_UpdateOne(dtSelectedDoors, dtOptionalDoors, lstSelectedDoors, lstOptionalDoors)
    End Sub

    ''' <summary>
    ''' Mirrors the add-all handler with the tables swapped, returning every selected door to the
    ''' optional list.
    ''' </summary>
    Private Sub btnDeleteAllDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAllDoors.Click
        Try
            Dim OldCursorappHelp As Windows.Forms.Cursor = Windows.Forms.Cursor.Current
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            _unbindDoor()

            Dim dtAdd As DataTable = dtSelectedDoors
            Dim dtReceiver As DataTable = dtOptionalDoors

            For i As Integer = 0 To dtAdd.Rows.Count - 1

                dtReceiver.ImportRow(dtAdd.Rows(i))

            Next
            dtAdd.Clear()
            dtAdd.AcceptChanges()
            dtReceiver.AcceptChanges()
            lstSelectedDoors.Refresh()
            lstOptionalDoors.Refresh()


            _bindDoor()
            Windows.Forms.Cursor.Current = OldCursorappHelp
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim OldCursorappHelp As Windows.Forms.Cursor = Windows.Forms.Cursor.Current

            Dim dtOptional As DataTable = dtOptionalDoors
            Dim dtSelect As DataTable = dtSelectedDoors

            Dim strSQL As String

            ' Deleting every row before inserting leaves the table holding exactly the selected
            ' door IDs; an empty selection leaves it empty.
            strSQL = " DELETE FROM t_d_doors4switch"


            runSql(strSQL)

            If dtSelect.Rows.Count > 0 Then
                For i As Integer = 0 To dtSelect.Rows.Count - 1
                    strSQL = " INSERT INTO t_d_doors4switch"
                    strSQL &= " (f_DoorID) "
                    ' The door ID is joined into the statement text, one INSERT per row.
                    strSQL &= " Values(" & dtSelect.Rows(i).Item("f_DoorID")
                    strSQL &= " )"
                    runSql(strSQL)
                Next
            End If

            ' Reached only if no exception occurred; on failure the error is logged, the form
            ' stays open, and the cursor is reset below.
            Close()

        Catch ex As Exception


            wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dfrmSwitchDoorsConfiguration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        _dataTableLoad()


        ' Runs after the lists are filled, on every control of the form.
        replaceStr4Control(Me, True)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

End Class
