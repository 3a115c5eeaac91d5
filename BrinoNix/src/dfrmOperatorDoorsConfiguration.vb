' Lets the user choose which doors are assigned to one operator, identified by operatorId, which
' must be set before the form loads because both load queries embed it. On load, one table is
' filled with doors already linked in t_d_doors4Operator and another with enabled doors on enabled
' controllers that are not linked, and each table is bound to a list box. The add and remove
' buttons and double-clicks move rows between these two in-memory tables only. Nothing is written
' until OK, which deletes all of the operator's links and re-inserts one row per selected door in
' a single transaction.
Option Strict Off
Option Explicit On
Imports C1.Win.C1TrueDBGrid
Imports System.Data.OleDb

Partial Public Class dfrmOperatorDoorsConfiguration
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Working copies bound to the two list boxes; every move edits them, and btnOk_Click saves
    ''' whatever dtSelectedDoors holds.
    ''' </summary>
    Dim dtOptionalDoors As DataTable
    Dim dtSelectedDoors As DataTable
    Dim ds As DataSet
    Dim dsSelectedUser As DataSet
    Dim daOptionalDoor As OleDbDataAdapter
    Dim daSelectedDoor As OleDbDataAdapter


    ''' <summary>
    ''' Concatenated directly into SQL text both when loading and when saving.
    ''' </summary>
    Public operatorId As Integer = 0

    Private Sub _dataTableLoad()
        Dim l_cn As OleDbConnection
        l_cn = New OleDbConnection(g_cnStrAcc)

        ds = New DataSet("Users-Doors")
        ' The selected-doors query has no enabled filter and no ORDER BY, so a linked door that
        ' has since been disabled still appears in the selected list.
        daSelectedDoor = New OleDbDataAdapter(New OleDbCommand("Select * from v_b_door where f_DoorID IN " & _
                                                  "(SELECT f_DoorID FROM t_d_doors4Operator Where f_OperatorId = " & operatorId & " ) ", l_cn))

        Dim strSql As String = "Select * from v_b_door where f_doorEnabled=1 and f_ControllerEnabled=1 " & _
             "AND  f_DoorID NOT IN (SELECT f_DoorID FROM  t_d_doors4Operator Where f_OperatorId = " & operatorId & " ) "
        ' Sorts controllers numerically with nulls treated as 0; in the Access branch "0" is
        ' prepended, so "12" becomes "012", i.e. 12, and a null becomes 0, which puts controller 2
        ' ahead of 10.
        If wgTools.isSqlServer Then
            strSql += " ORDER BY  CONVERT(Integer , ISNULL(f_ControllerNO,0)), f_DoorNO"
        Else
            strSql += " ORDER BY CLNG(0 & [f_ControllerNO]), f_DoorNO"
        End If

        daOptionalDoor = New OleDbDataAdapter(strSql, l_cn)

        Try
            ds.Clear()
            daOptionalDoor.Fill(ds, "OptionalDoors")
            daSelectedDoor.Fill(ds, "SelectedDoors")

            ' The copies detach the bound tables from ds, so moving rows never alters the filled
            ' dataset.
            dtOptionalDoors = ds.Tables("OptionalDoors").Copy
            dtSelectedDoors = ds.Tables("SelectedDoors").Copy

            lstOptionalDoors.DataSource = dtOptionalDoors
            lstOptionalDoors.DisplayMember = "f_DoorFullName"
            lstSelectedDoors.DataSource = dtSelectedDoors
            lstSelectedDoors.DisplayMember = "f_DoorFullName"

            dtSelectedDoors.AcceptChanges()
            dtOptionalDoors.AcceptChanges()
        Catch ex As System.Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            btnOk.Enabled = False
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Rebinds after a bulk move; _unbindDoor detaches the lists first so the row-by-row changes
    ''' are not redrawn one at a time.
    ''' </summary>
    Private Sub _bindDoor()
        Try
            lstOptionalDoors.DisplayMember = "f_DoorFullName"
            lstOptionalDoors.DataSource = dtOptionalDoors
            lstSelectedDoors.DisplayMember = "f_DoorFullName"
            lstSelectedDoors.DataSource = dtSelectedDoors
        Catch ex As system.exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub _unbindDoor()
        Try
            lstOptionalDoors.DataSource = Nothing
            lstOptionalDoors.DisplayMember = Nothing
            lstSelectedDoors.DataSource = Nothing
            lstSelectedDoors.DisplayMember = Nothing
        Catch ex As system.exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub


    Private Sub btnAddAllDoors_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles btnAddAllDoors.Click
        Try
            Dim myCursor As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor

            _unbindDoor()

            Dim i As Integer
            Dim dtO, dtS As DataTable
            dtO = dtOptionalDoors
            dtS = dtSelectedDoors

            ' ImportRow copies each row's values into the other table, and Clear then empties the
            ' source; for example, 5 optional and 2 selected become 0 optional and 7 selected.
            For i = 0 To dtO.Rows.Count - 1
                dtS.ImportRow(dtO.Rows(i))
            Next
            dtO.Clear()
            dtS.AcceptChanges()
            dtO.AcceptChanges()

            With Me.lstSelectedDoors
                .Refresh()
            End With
            With Me.lstOptionalDoors
                .Refresh()
            End With

            _bindDoor()
            Cursor.Current = myCursor
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Both single-move handlers call lst_UpdateOne, swapping the source and target table and list,
    ''' so a double-click moves a door in either direction.
    ''' </summary>
    Private Sub btnAddOneDoor_Click(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles btnAddOneDoor.Click, lstOptionalDoors.DoubleClick
        lst_UpdateOne(dtOptionalDoors, dtSelectedDoors, Me.lstOptionalDoors, Me.lstSelectedDoors)
    End Sub

    Private Sub btnDeleteOneDoor_Click(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs) Handles btnDeleteOneDoor.Click, lstSelectedDoors.DoubleClick
        lst_UpdateOne(dtSelectedDoors, dtOptionalDoors, Me.lstSelectedDoors, Me.lstOptionalDoors)
    End Sub

    Private Sub btnDeleteAllDoors_Click(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) Handles btnDeleteAllDoors.Click
        Try
            Dim myCursor As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor

            _unbindDoor()

            Dim i As Integer
            Dim dtO, dtS As DataTable
            dtS = dtSelectedDoors
            dtO = dtOptionalDoors

            ' Returned rows are appended to the end of the optional table, so they do not regain
            ' the controller/door order from the load query.
            For i = 0 To dtS.Rows.Count - 1
                dtO.ImportRow(dtS.Rows(i))
            Next
            dtS.Clear()
            dtS.AcceptChanges()
            dtO.AcceptChanges()


            With Me.lstSelectedDoors
                .Refresh()
            End With
            With Me.lstOptionalDoors
                .Refresh()
            End With

            _bindDoor()
            Cursor.Current = myCursor
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles btnOk.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim myCursor As Cursor = Cursor.Current
            Dim dtO, dtS As DataTable
            dtO = dtOptionalDoors
            dtS = dtSelectedDoors

            Dim strSql As String
            ' The assignment is replaced wholesale: existing links are deleted and the inserts
            ' below share the same command and transaction.
            strSql = " DELETE FROM t_d_doors4Operator Where f_OperatorId = " & operatorId
            Using cn As New OleDbConnection(g_cnStrAcc)
                cn.Open()
                Dim tr As OleDbTransaction = cn.BeginTransaction()
                Dim cmd As New OleDbCommand(strSql, cn, tr)
                cmd.ExecuteNonQuery()

            ' With no selected doors, only the delete is committed, and the operator ends up with
            ' no doors.
            If dtS.Rows.Count > 0 Then
                For i As Integer = 0 To dtS.Rows.Count - 1
                    strSql = " INSERT INTO t_d_doors4Operator"
                    strSql += " (f_DoorID, f_OperatorID) "
                    strSql &= " Values(" & dtS.Rows(i).Item("f_DoorID")

                    strSql &= " ," & operatorId
                    strSql &= " )"
                    cmd.CommandText = strSql
                    cmd.ExecuteNonQuery()
                Next
            End If
                ' Commit runs only after every insert succeeds; if any statement throws, control
                ' leaves the Using block without committing.
                tr.Commit()
            End Using

            ' The dialog closes only after a successful save.
            Me.Close()
        Catch ex As Exception
            ' On any exception the error is logged and shown, and the dialog stays open.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MessageBox.Show(ex.Message)
        End Try

        ' Reached on both the success and error paths, because the catch block does not rethrow.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dfrmOperatorDoorsConfiguration_Load(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tables are loaded before replaceStr4Control is called on the form.
        _dataTableLoad()
        Dim _form As Object
        _form = Me
        replaceStr4Control(_form, True)
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel closes without touching the database, so any moves made in the lists are
        ' discarded.
        Me.Close()
    End Sub
End Class
