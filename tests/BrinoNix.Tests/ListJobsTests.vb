Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports BrinoNix

' Through the list screens: a controller added from the list shows at once, the
' privileges given are listed, a patrol route is given its spots in the route's own grid, an
' edited patrol task keeps its route, and the patrol data gives a person without a task a rest day.
<Collection(TestDb.Collection)>
Public Class ListJobsTests
    Inherits TestDb
    Implements IDisposable

    ''' <summary>
    ''' Each test seeds rows with Sql in the fresh database that TestDb builds, shows or clicks one
    ''' of the program's forms, and then checks either the grid's DataView or the tables the form
    ''' wrote. The Answerer field handles what the forms raise. Its Dialog delegate fills a dialog
    ''' as it opens. Input gives the text for a rename. Until polls a condition while the UI runs.
    ''' The tests expect Seen to stay empty when no message should appear.
    ''' </summary>
    Private ReadOnly ui As New Answerer

    ''' <summary>
    ''' Disposes the Answerer first, then TestDb's Dispose, which moves the current folder back to
    ''' the test binaries' folder and deletes the working folder.
    ''' </summary>
    Private Sub cleanUp() Implements IDisposable.Dispose
        ui.Dispose()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' CType of Nothing gives Nothing, so callers check for Nothing before Count; a data source
    ''' that is not a DataView would throw instead.
    ''' </summary>
    Private Shared Function grid(ByVal g As C1.Win.C1TrueDBGrid.C1TrueDBGrid) As DataView
        Return CType(g.DataSource, DataView)
    End Function

    <Fact>
    Public Sub Controllers_ANewController_IsListedAtOnce_AndCanBeEdited()
        Dim list As New frmControllers
        ' Runs when cmdNew opens the controller dialog: it enters number 1 and serial 17123, then
        ' presses Next and OK, as a user would.
        ui.Dialog = Sub(f As Form)
                        Dim d As dfrmController = f
                        d.txtf_ControllerNO.Text = "1"
                        d.txtf_ControllerSN.Text = "17123"
                        d.btnNext.PerformClick()
                        d.btnOK.PerformClick()
                    End Sub
        list.Show()
        ' The grid must be bound before cmdNew is clicked, so the new row can only reach it
        ' through the list's own refresh.
        Assert.True(ui.Until(Function() list.C1TDBmain.DataSource IsNot Nothing))
        list.cmdNew.PerformClick()
        ' SQLite returns COUNT(*) as a Long, hence 1L.
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM t_b_Controller"))
        ' Polled, because the grid may rebind after the click returns.
        Assert.True(ui.Until(Function() grid(list.C1TDBmain) IsNot Nothing AndAlso grid(list.C1TDBmain).Count = 1), "the new controller is not listed")
        Assert.True(list.cmdEdit.Enabled AndAlso list.cmdDelete.Enabled)
    End Sub

    <Fact>
    Public Sub Privileges_GivenAreListed_AndCanBePrinted()
        Sql("INSERT INTO t_b_Controller (f_ControllerID, f_ControllerNO, f_ControllerSN, f_Enabled) VALUES (1, '1', 17123, 1)")
        Sql("INSERT INTO t_b_Door (f_DoorID, f_ControllerID, f_DoorNO, f_DoorName) VALUES (1, 1, '1', 'Front')")
        Sql("INSERT INTO t_b_Consumer (f_ConsumerID, f_ConsumerNO, f_ConsumerName) VALUES (1, 7, 'Ann'), (2, 8, 'Bob')")
        ' Both people get door 1 with segment 1, so the list must show exactly two rows, and Ann
        ' has the lower ID.
        Sql("INSERT INTO t_d_Privilege (f_ConsumerID, f_DoorID, f_ControlSegID) VALUES (1, 1, 1), (2, 1, 1)")
        Dim list As New frmPrivilege
        list.Show()
        Assert.True(ui.Until(Function() grid(list.C1TDBMain) IsNot Nothing AndAlso grid(list.C1TDBMain).Count = 2), "the privileges are not listed")
        Assert.Equal("Ann", grid(list.C1TDBMain)(0)("f_ConsumerName"))
        Assert.True(list.cmdPrint.Enabled AndAlso list.cmdExportToExcel.Enabled)
    End Sub

    <Fact>
    Public Sub PatrolRoute_IsSavedWithTwoSpots_ChosenInItsGrid()
        Sql("INSERT INTO t_b_Controller (f_ControllerID, f_ControllerNO, f_ControllerSN, f_Enabled) VALUES (1, '1', 17123, 1)")
        ' The two doors take IDs 1 and 2 from the table itself.
        Sql("INSERT INTO t_b_Door (f_ControllerID, f_DoorNO, f_DoorName) VALUES (1, '1', 'Front'), (1, '2', 'Back')")
        ' Both readers are flagged for patrol, so both are offered as spots.
        Sql("INSERT INTO t_b_Reader (f_ReaderID, f_ControllerID, f_ReaderNO, f_ReaderName, f_Patrol) VALUES (11, 1, '11', 'In', 1), (12, 1, '12', 'In', 1)")
        Dim f As New dfrmPatrolRouteSet
        f.Show()
        Dim g As C1.Win.C1TrueDBGrid.C1TrueDBGrid = f.C1TDBMain
        ' Waits for the grid to be bound and for the form to fill in a route name.
        Assert.True(ui.Until(Function() grid(g) IsNot Nothing AndAlso f.txtRouteName.Text <> ""))
        ' The grid is addressed as a DataGridView; its reader column is found by DataPropertyName
        ' rather than by position.
        Dim col As Integer = CType(g, DataGridView).Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = "f_ReaderID").Index
        ' As the user does: a click on the new row, a spot chosen in it, twice.
        For Each reader As Long In {12L, 11L}
            Dim r As Integer = g.NewRowIndex
            ' After a first spot is chosen, the grid may already hold an added blank row. If the
            ' current cell sits on such a row (index below Count, with a null f_ReaderID), the
            ' click goes there instead of to the new row. For example, with 12 in row 0 and a
            ' blank row 1 current, r becomes 1.
            If g.CurrentCell IsNot Nothing AndAlso g.CurrentCell.RowIndex < grid(g).Count AndAlso IsDBNull(grid(g)(g.CurrentCell.RowIndex)("f_ReaderID")) Then r = g.CurrentCell.RowIndex
            Dim cell As Drawing.Rectangle = g.GetCellDisplayRectangle(col, r, False)
            For Each handler As String In {"OnMouseDown", "OnMouseUp"}
                ' OnMouseDown and OnMouseUp are protected members of Control, so they are invoked
                ' through reflection at the cell's centre; this makes the grid's own mouse
                ' handling run.
                GetType(Control).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g,
                    {New MouseEventArgs(MouseButtons.Left, 1, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2, 0)})
            Next
            ' Lets the grid process the work posted by the click before the edit starts.
            Application.DoEvents()
            g.BeginEdit(True)
            ' The editor is a combo box whose values are reader IDs, given as Long.
            CType(g.EditingControl, ComboBox).SelectedValue = reader
            g.EndEdit()
            Application.DoEvents()
        Next
        ' The row added after the last spot is left untouched, by a click on the first spot.
        Dim first As Drawing.Rectangle = g.GetCellDisplayRectangle(col, 0, False)
        ' Clicking the first spot moves the current cell off the trailing blank row, which has to
        ' stay blank and must not be saved or cause a message.
        For Each handler As String In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g,
                {New MouseEventArgs(MouseButtons.Left, 1, first.X + first.Width \ 2, first.Y + first.Height \ 2, 0)})
        Next
        Assert.Empty(ui.Seen)
        f.cmdOK.PerformClick()
        Assert.Equal(DialogResult.OK, f.DialogResult)
        ' f_Sn follows grid order from 1: reader 12 was chosen first, so the expected text is
        ' "1:12 2:11".
        Assert.Equal("1:12 2:11", Sql("SELECT group_concat(f_Sn || ':' || f_ReaderID, ' ') FROM (SELECT * FROM t_b_Patrol_RouteDetail ORDER BY f_Sn)"))
    End Sub

    <Fact>
    Public Sub PatrolTask_KeepsItsRoute_WhenAnotherRouteShowsTheSameName()
        Sql("INSERT INTO t_b_Consumer (f_ConsumerID, f_ConsumerNO, f_ConsumerName, f_PatrolEnabled) VALUES (1, 7, 'Ann', 1)")
        Sql("INSERT INTO t_b_Patrol_RouteList (f_RouteID, f_RouteName, f_Description) VALUES (1, 'North-Gate', NULL), (2, 'North', 'Gate')")
        ' The task uses route 2. Per the test's name, route 1's single name can read like route
        ' 2's name and description together.
        Sql("INSERT INTO t_d_Patrol_TaskList (f_TaskID, f_ConsumerID, f_RouteID, f_StartDate, f_StartTime) VALUES (1, 1, 2, '2026-01-05', '08:00:00')")
        Dim f As New dfrmPatrolTaskEdit With {.taskId = 1}
        f.Show()
        ' OK with nothing changed must write back route 2, not the route whose name matches.
        f.btnOk.PerformClick()
        Assert.Equal(2L, Sql("SELECT f_RouteID FROM t_d_Patrol_TaskList WHERE f_TaskID = 1"))
    End Sub

    <Fact>
    Public Sub Groups_ADepartmentRenamedToATakenName_KeepsItsSections()
        ' The backslash makes 'Sales\East' a section under 'Sales', so the tree shows two top
        ' nodes, Sales and Trade.
        Sql("INSERT INTO t_b_Group (f_GroupID, f_GroupName) VALUES (1, 'Sales'), (2, 'Sales\East'), (3, 'Trade')")
        Dim list As New frmGroups
        list.Show()
        Assert.True(ui.Until(Function() list.TreeView1.Nodes.Count = 2))
        list.TreeView1.SelectedNode = list.TreeView1.Nodes(0)
        ' Renaming Sales to the taken name Trade must leave every row unchanged, including the
        ' section's 'Sales\' prefix.
        ui.Input = "Trade"
        list.cmdEdit.PerformClick()
        Assert.Equal("Sales Sales\East Trade", Sql("SELECT group_concat(f_GroupName, ' ') FROM (SELECT * FROM t_b_Group ORDER BY f_GroupID)"))
    End Sub

    <Fact>
    Public Sub PatrolData_APersonWithoutATask_GetsARestRowForEachDay()
        ' Ann is enabled for patrol but has no task row.
        Sql("INSERT INTO t_b_Consumer (f_ConsumerID, f_ConsumerNO, f_ConsumerName, f_PatrolEnabled) VALUES (1, 7, 'Ann', 1)")
        Dim f As New dfrmCreatePatrolData
        f.Show()
        f.dtpStartDate.Value = New Date(2024, 6, 1)
        f.dtpEndDate.Value = New Date(2024, 6, 3)
        ' 1 to 3 June inclusive gives three days, each expected as one row with f_TaskID 0.
        f.cmdCreateAttendenceData.PerformClick()
        Assert.Empty(ui.Seen)
        ' substr keeps the first ten characters, so the check compares dates whatever time part is
        ' stored.
        Assert.Equal("2024-06-01,2024-06-02,2024-06-03", Sql("SELECT group_concat(d, ',') FROM (SELECT substr(f_PatrolDate, 1, 10) AS d FROM t_d_Patrol_Data WHERE f_ConsumerID = 1 AND f_TaskID = 0 ORDER BY f_PatrolDate)"))
    End Sub
End Class
