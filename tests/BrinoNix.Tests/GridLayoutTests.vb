Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports BrinoNix
Imports C1.Win.C1TrueDBGrid

' The grid layouts (Style\lf*.xml) that the screens load give the columns' captions,
' visibility and display order, which the screens' own column indexes assume.
<Collection(TestDb.Collection)>
Public Class GridLayoutTests
    Inherits TestDb
    Implements IDisposable

    ''' <summary>
    ''' Answers the shift edit dialog and any message box, and closes leftover windows.
    ''' </summary>
    Private ReadOnly ui As New Answerer

    ''' <summary>
    ''' Disposes the Answerer's forms before the base teardown.
    ''' </summary>
    Private Sub cleanUp() Implements IDisposable.Dispose
        ui.Dispose()
        MyBase.Dispose()
    End Sub

    ' The captions of the grid's visible columns, in display order.
    Private Shared Function shown(ByVal grid As C1TrueDBGrid) As String
        ' Walks split 0's display columns in display order, keeps the visible ones and joins their
        ' data columns' captions with commas.
        Return String.Join(",", Enumerable.Range(0, grid.Splits(0).DisplayColumns.Count).Select(Function(i) grid.Splits(0).DisplayColumns(i)) _
                           .Where(Function(c) c.Visible).Select(Function(c) c.DataColumn.Caption))
    End Function

    <Fact>
    Public Sub ShiftData_EditOnTheDay04Column_ChangesDay04()
        ' One shift, one consumer with attendance enabled, and one month of shift data for that
        ' consumer.
        Sql("INSERT INTO t_b_ShiftSet (f_ShiftID, f_ShiftName, f_ReadTimes) VALUES (1, 'Day', 2)")
        Sql("INSERT INTO t_b_Consumer (f_ConsumerID, f_ConsumerNO, f_ConsumerName, f_AttendEnabled) VALUES (1, 101, 'Ann', 1)")
        Sql("INSERT INTO t_d_ShiftData (f_ConsumerID, f_DateYM) VALUES (1, '2024-01')")
        Dim f As New frmShiftData
        f.Show()
        Dim grid As C1TrueDBGrid = f.C1TDBMain
        ' Waits until the month's row is listed and Query is enabled again.
        Assert.True(ui.Until(Function() grid.Splits(0).Rows.Count = 1 AndAlso f.cmdQuery.Enabled), "shift data did not list the month")
        ' The user clicks the row's cell under day 04's heading, then Edit, and chooses shift 1.
        Dim day4 As DataGridViewColumn = CType(grid, DataGridView).Columns.Cast(Of DataGridViewColumn)().Single(Function(c) c.DataPropertyName = "f_ShiftID_04")
        Assert.Equal("4", day4.HeaderText)
        ' Scrolled into view, so that the cell has a display rectangle to click.
        grid.FirstDisplayedScrollingColumnIndex = day4.Index
        Dim cell As Drawing.Rectangle = grid.GetCellDisplayRectangle(day4.Index, 0, False)
        ' A left press 5 pixels inside the cell makes it the current cell, as a user's click
        ' would.
        GetType(C1TrueDBGrid).GetMethod("OnMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + 5, 0)})
        ui.Dialog = Sub(d As Form)
                        CType(d, dfrmShiftEdit).cbof_shift.SelectedIndex = 1
                        CType(d, dfrmShiftEdit).btnOK.PerformClick()
                    End Sub
        f.cmdEdit.PerformClick()
        ' Day 04 now holds shift 1, while day 02 keeps -1: the edit reached only the clicked day.
        Assert.Equal("-1 1", Sql("SELECT f_ShiftID_02 || ' ' || f_ShiftID_04 FROM t_d_ShiftData"))
    End Sub

    <Fact>
    Public Sub PersonsInside_LaysOutBothListsOnOpening_AndListsThePersonUnderNamedColumns()
        Sql("INSERT INTO t_b_Consumer (f_ConsumerID, f_ConsumerNO, f_ConsumerName) VALUES (1, 101, 'Ann')")
        Sql("INSERT INTO t_b_Controller (f_ControllerNO, f_ControllerSN, f_Enabled, f_ComPort, f_IP, f_PORT) VALUES ('1', '17123', 1, 'IP', '127.0.0.1', '60000')")
        Sql("INSERT INTO t_b_Door (f_ControllerID, f_DoorNO, f_DoorName, f_DoorEnabled) VALUES (1, '1', 'Gate', 1)")
        Sql("INSERT INTO t_b_Reader (f_ControllerID, f_ReaderNO, f_ReaderName) VALUES (1, 'R1-A', 'Gate in')")
        ' One card record five minutes ago, at reader 1, for consumer 1.
        Sql("INSERT INTO t_d_CardRecord (f_CardNO, f_ReadDate, f_Character, f_ReaderID, f_ConsumerID) VALUES ('1234567', ?, 1, 1, 1)", Format(Now.AddMinutes(-5), "yyyy-MM-dd HH:mm:ss"))
        Dim inside As New dfrmPersonsInside
        inside.Show()
        ' The door is listed only after the form loads its readers.
        Assert.True(ui.Until(Function() inside.clbReader.Items.Count = 1), "persons inside did not list the door")
        ' Laid out on opening, before any query: those outside have no entry time or door.
        Assert.Equal("Department,User No.,Work No.,Name,Entered,Door", shown(inside.C1TDBMain))
        Assert.Equal("Department,User No.,Work No.,Name", shown(inside.C1TDBOutside))

        inside.clbReader.SetItemChecked(0, True)
        inside.cmdQuery.PerformClick()
        Assert.True(ui.Until(Function() inside.txtPersons.Text = "1"), "persons inside did not count the person")
        Assert.Equal("Department,User No.,Work No.,Name,Entered,Door", shown(inside.C1TDBMain))
        ' The cell texts under the named columns give the person and the door.
        Assert.Equal("Ann Gate", inside.C1TDBMain.Columns("f_ConsumerName").CellText(0) & " " & inside.C1TDBMain.Columns("f_DoorName").CellText(0))
    End Sub
End Class
