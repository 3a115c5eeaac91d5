''' <summary>
''' A dialog for editing the holiday calendar. It reads rows from v_a_Holiday by f_Type: type 1
''' holds the Saturday and Sunday work settings shown as option buttons, type 2 the holidays in
''' C1TDBMain, and type 3 the days that must be worked in C1TDBMain2. Adding or deleting a date
''' writes to t_a_Holiday at once, through dfrmHolidayAdd or a DELETE. After each such change,
''' _dataTableLoad rebuilds every table, the grids are rebound and the grid layouts are reloaded.
''' Only OK writes the two weekend settings back.
''' </summary>
Public Class dfrmHolidaySet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gets localized captions and messages for this form. It is set up in the constructor, so it
    ''' can be used only after New has run.
    ''' </summary>
    Private resStr As System.Resources.ResourceManager
    Private arrGroupID As New ArrayList
    Private arrConsumerCMIndex As New ArrayList
    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' The base name is built from Me.Name, which is read after InitializeComponent, so it uses
        ' the name the designer gave the form. IgnoreCase lets resource keys match in any case.
        resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True

    End Sub

    Private WithEvents dv As DataView
    Private WithEvents dvConsumers As DataView

    Private ds As DataSet
    Private daConsumers As OleDb.OleDbDataAdapter
    Private dsConsumers As DataSet
    Private dtHoliday As DataTable
    Private dtNeedWork As DataTable
    Private CM As CurrencyManager
    Private CMConsumers As CurrencyManager
    Private dtConsumers As DataTable

    ''' <summary>
    ''' Rebuilds ds from scratch on every call and refills all three tables from the same
    ''' connection. Fill opens and closes the connection itself. It then sets the weekend option
    ''' buttons from the type 1 rows. localizedHoliday runs on every table before the table is used.
    ''' Errors are only logged. dtHoliday and dtNeedWork are assigned only after their own Fill
    ''' succeeds, so if a later query throws they keep the tables from the previous load.
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim cnAcc As New OleDb.OleDbConnection(g_cnStrAcc)
        ds = New DataSet("Holiday")
        Try
            ds.Clear()
            Dim strSQL As String
            strSQL = " SELECT *  FROM [v_a_Holiday] WHERE [f_Type]='1'"

            Dim cmdAcc As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQL, cnAcc)
            Dim daAcc As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(cmdAcc)

            Dim dt As DataTable
            Dim dr As DataRow
            Dim intRow As Integer
            '填充内容
            daAcc.Fill(ds, "Holiday1")
            dt = ds.Tables("Holiday1")
            localizedHoliday(dt)
            Dim Value1 As Object
            Dim Value2 As Object

            ' Holidays are sorted by start date (f_from), so the grid lists them in calendar
            ' order.
            strSQL = " SELECT *  FROM [v_a_Holiday] WHERE [f_Type]='2' ORDER BY [f_from] ASC "

            cmdAcc = New OleDb.OleDbCommand(strSQL, cnAcc)
            daAcc = New OleDb.OleDbDataAdapter(cmdAcc)

            daAcc.Fill(ds, "Holiday2")

            dtHoliday = ds.Tables("Holiday2")
            localizedHoliday(dtHoliday)

            ' Type 3 rows are the work days, bound to the second grid and also sorted by f_from.
            strSQL = " SELECT *  FROM [v_a_Holiday] WHERE [f_Type]='3' ORDER BY [f_from] ASC "
            cmdAcc = New OleDb.OleDbCommand(strSQL, cnAcc)
            daAcc = New OleDb.OleDbDataAdapter(cmdAcc)

            daAcc.Fill(ds, "NeedWork")
            dtNeedWork = ds.Tables("NeedWork")
            localizedHoliday(dtNeedWork)

            ' In the type 1 rows, f_NO 1 is the Saturday setting and f_NO 2 the Sunday setting.
            ' Rows with any other f_NO are ignored.
            For intRow = 0 To dt.Rows.Count - 1
                dr = dt.Rows(intRow)
                Value1 = dr.Item("f_NO")
                Select Case Value1
                    Case 1
                        Value2 = dr.Item("f_Value")
                        Select Case Value2
                            Case "0"
                                optSatWork0.Checked = True
                            Case "1"
                                optSatWork1.Checked = True
                            ' The stored code "3" selects the third option button (optSatWork2).
                            ' btnOK_Click writes 3 back for that button, so the mapping runs both
                            ' ways.
                            Case "3"
                                optSatWork2.Checked = True
                            ' Any unknown or empty code falls back to the first option, the same
                            ' default btnOK_Click uses when no button is checked.
                            Case Else
                                optSatWork0.Checked = True
                        End Select
                    Case 2
                        Value2 = dr.Item("f_Value")
                        Select Case Value2
                            Case "0"
                                optSunWork0.Checked = True
                            Case "1"
                                optSunWork1.Checked = True
                            Case "3"
                                optSunWork2.Checked = True
                            Case Else
                                optSunWork0.Checked = True
                        End Select
                End Select
            Next
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Loads the holiday grid layout. A culture-specific file such as
    ''' Style\lfHoliday.&lt;culture&gt;.xml is used when it exists, otherwise Style\lfHoliday.xml.
    ''' It is called after DataSource is set, so the layout is applied to the freshly bound table.
    ''' </summary>
    Private Sub _tdbStyle()
        Dim tdb As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Dim swap_FileName As String
        Try
            tdb = C1TDBMain
            swap_FileName = "lfHoliday"
            If FileIsExisted("Style\" & swap_FileName & "." & g_CultureInfoStr & ".xml") Then
                tdb.LoadLayout("Style\" & swap_FileName & "." & g_CultureInfoStr & ".xml")
            Else
                tdb.LoadLayout("Style\" & swap_FileName & ".xml")
            End If
            ' Make the last column extend to the end of the grid, and adjust the height of the horizontal scroll bar
            tdb.Splits.Item(0).ExtendRightColumn = True
            ' The last column is stretched to the grid's right edge and the horizontal scroll bar
            ' height is fixed at 19.
            tdb.Splits.Item(0).HScrollBar.Height = 19

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same layout file as the holiday grid. Only the split caption differs, taken from
    ''' the resource key strTitle4WorkDay.
    ''' </summary>
    Private Sub _tdb2Style()
        Dim tdb As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Dim swap_FileName As String
        Try
            tdb = C1TDBMain2
            swap_FileName = "lfHoliday"
            If FileIsExisted("Style\" & swap_FileName & "." & g_CultureInfoStr & ".xml") Then
                tdb.LoadLayout("Style\" & swap_FileName & "." & g_CultureInfoStr & ".xml")
            Else
                tdb.LoadLayout("Style\" & swap_FileName & ".xml")
            End If
            ' Make the last column extend to the end of the grid, and adjust the height of the horizontal scroll bar
            tdb.Splits.Item(0).ExtendRightColumn = True
            tdb.Splits.Item(0).HScrollBar.Height = 19
            tdb.Splits.Item(0).Caption = resStr.GetString("strTitle4WorkDay")

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Load order matters: tables first, then binding, then layouts, then the permission check. The
    ''' wait cursor is reset only if no exception occurs.
    ''' </summary>
    Private Sub frmHolidaySet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fullControl As Integer, query As Integer, modify As Integer
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            _dataTableLoad()
            With C1TDBMain
                .DataSource = dtHoliday
            End With
            With C1TDBMain2
                .DataSource = dtNeedWork
            End With
            _tdbStyle()
            _tdb2Style()
            ' Neither grid can be edited in place. Rows change only through the add dialog and the
            ' delete buttons.
            C1TDBMain.AllowUpdate = False
            C1TDBMain2.AllowUpdate = False

            If getOperatorPrivilege( _
                                     fullControl, _
                                     query, _
                                     modify, _
                                     currentOperatorID, _
                                     "dfrmHolidaySet", _
                                     "") = True Then
                ' An operator without full control but with query rights gets a read-only view:
                ' the add and delete buttons are hidden, OK is disabled and both weekend groups
                ' are disabled. If getOperatorPrivilege returns False, every control stays as it
                ' is.
                If fullControl <= 0 AndAlso query > 0 Then
                    btnAddHoliday.Visible = False
                    btnAddNeedWork.Visible = False
                    btnDelHoliday.Visible = False
                    btnDelNeedWork.Visible = False
                    btnOK.Enabled = False
                    GroupBox1.Enabled = False
                    GroupBox2.Enabled = False
                End If
            End If

            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' Placed outside the Try, so control text is replaced even when loading failed.
        replaceStr4Control(Me, True)
    End Sub


    ''' <summary>
    ''' The add dialog writes the new row itself. Once it closes, whether accepted or not, both
    ''' grids are reloaded and restyled so the new date shows up.
    ''' </summary>
    Private Sub btnAddHoliday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddHoliday.Click
        Try
            Dim dfrmNew As dfrmHolidayAdd = Nothing
            dfrmNew = New dfrmHolidayAdd
            dfrmNew.ShowDialog(Me)
            dfrmNew.Dispose()
            dfrmNew = Nothing
            _dataTableLoad()
            With C1TDBMain
                .DataSource = dtHoliday
            End With
            With C1TDBMain2
                .DataSource = dtNeedWork
            End With
            _tdbStyle()
            _tdb2Style()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the chosen holidays straight from t_a_Holiday by f_NO. Nothing happens if the table
    ''' is empty or the user cancels the confirmation.
    ''' </summary>
    Private Sub btnDelHoliday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelHoliday.Click
        Try
            Dim intRow As Integer
            Dim strSQL As String
            If dtHoliday.Rows.Count <= 0 Then
                Exit Sub
            End If
            If MsgBox(resStr.GetString("strCheckDelete"), MsgBoxStyle.OKCancel Or MsgBoxStyle.Exclamation, MSGTITLE) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            ' When rows are multi-selected, each row is deleted in turn. The loop stops at the
            ' first statement for which runSql does not return "1", so earlier deletions stay
            ' done. For example, with three rows selected and the second failing, the first is
            ' gone and the third is never tried.
            If C1TDBMain.SelectedRows.Count > 0 Then
                For intRow = 0 To C1TDBMain.SelectedRows.Count - 1
                    strSQL = " DELETE FROM t_a_Holiday WHERE [f_NO]= " & C1TDBMain.Item(C1TDBMain.SelectedRows(intRow), "f_NO")
                    If runSql(strSQL) <> "1" Then
                        MsgBox(resStr.GetString("strDeleteFailed"), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, MSGTITLE)
                        Exit For
                    End If
                Next
            Else
                ' With no selection, only the current row is deleted, and only if the grid has one
                ' (Row >= 0).
                If C1TDBMain.Row >= 0 Then
                    strSQL = " DELETE FROM t_a_Holiday WHERE [f_NO]= " & C1TDBMain.Item(C1TDBMain.Row, "f_NO")
                    If runSql(strSQL) <> "1" Then
                        MsgBox(resStr.GetString("strDeleteFailed"), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, MSGTITLE)
                    End If
                End If
            End If
            ' The reload runs after failures too, so the grid shows what the database actually
            ' holds.
            _dataTableLoad()
            With C1TDBMain
                .DataSource = dtHoliday
            End With
            With C1TDBMain2
                .DataSource = dtNeedWork
            End With
            _tdbStyle()
            _tdb2Style()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Saves the Saturday setting (f_NO=1) and then the Sunday setting (f_NO=2) as codes 0, 1 or 3.
    ''' For example, with optSatWork2 checked, the first statement sets f_Value from PrepareStr(3,
    ''' ...) where f_NO=1.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            Dim strSQL As String

            strSQL = " UPDATE t_a_Holiday "
            strSQL &= " SET [f_Value]="
            If optSatWork0.Checked = True Then
                strSQL &= wgTools.PrepareStr(0, False, "")
            ElseIf optSatWork1.Checked = True Then
                strSQL &= wgTools.PrepareStr(1, False, "")
            ElseIf optSatWork2.Checked = True Then
                strSQL &= wgTools.PrepareStr(3, False, "")
            Else
                strSQL &= wgTools.PrepareStr(0, False, "")
            End If

            strSQL &= " WHERE [f_NO]=1"
            ' If Saturday fails, Sunday is not written and the dialog stays open. If Sunday then
            ' fails, the Saturday change remains saved.
            If runSql(strSQL) <> "1" Then
                MsgBox(resStr.GetString("strUpdateFailed"), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If
            strSQL = " UPDATE t_a_Holiday "
            strSQL &= " SET [f_Value]="
            If optSunWork0.Checked = True Then
                strSQL &= wgTools.PrepareStr(0, False, "")
            ElseIf optSunWork1.Checked = True Then
                strSQL &= wgTools.PrepareStr(1, False, "")
            ElseIf optSunWork2.Checked = True Then
                strSQL &= wgTools.PrepareStr(3, False, "")
            Else
                strSQL &= wgTools.PrepareStr(0, False, "")
            End If
            strSQL &= " WHERE [f_NO]=2"

            If runSql(strSQL) <> "1" Then
                MsgBox(resStr.GetString("strUpdateFailed"), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            ' DialogResult.OK is set only after both updates return "1".
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reuses dfrmHolidayAdd with holidayType "3" and a resource caption, so the new row is a
    ''' required work day and appears in the second grid after the reload.
    ''' </summary>
    Private Sub btnAddNeedWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNeedWork.Click
        Try
            Dim dfrmNew As dfrmHolidayAdd = Nothing
            dfrmNew = New dfrmHolidayAdd
            dfrmNew.holidayType = "3"
            dfrmNew.Text = resStr.GetString("strNeedToWork")
            dfrmNew.ShowDialog(Me)
            dfrmNew.Dispose()
            dfrmNew = Nothing
            _dataTableLoad()
            With C1TDBMain
                .DataSource = dtHoliday
            End With
            With C1TDBMain2
                .DataSource = dtNeedWork
            End With
            _tdbStyle()
            _tdb2Style()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors btnDelHoliday_Click for the work-day grid. It has the same empty check,
    ''' confirmation, stop on the first failed delete and full reload.
    ''' </summary>
    Private Sub btnDelNeedWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelNeedWork.Click
        Try
            Dim intRow As Integer
            Dim strSQL As String
            If dtNeedWork.Rows.Count <= 0 Then
                Exit Sub
            End If
            If MsgBox(resStr.GetString("strCheckDelete"), MsgBoxStyle.OKCancel Or MsgBoxStyle.Exclamation, MSGTITLE) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            If C1TDBMain2.SelectedRows.Count > 0 Then
                For intRow = 0 To C1TDBMain2.SelectedRows.Count - 1
                    strSQL = " DELETE FROM t_a_Holiday WHERE [f_NO]= " & C1TDBMain2.Item(C1TDBMain2.SelectedRows(intRow), "f_NO")
                    If runSql(strSQL) <> "1" Then
                        MsgBox(resStr.GetString("strDeleteFailed"), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, MSGTITLE)
                        Exit For
                    End If
                Next
            Else
                If C1TDBMain2.Row >= 0 Then
                    strSQL = " DELETE FROM t_a_Holiday WHERE [f_NO]= " & C1TDBMain2.Item(C1TDBMain2.Row, "f_NO")
                    If runSql(strSQL) <> "1" Then
                        MsgBox(resStr.GetString("strDeleteFailed"), MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, MSGTITLE)
                    End If
                End If
            End If
            _dataTableLoad()
            With C1TDBMain
                .DataSource = dtHoliday
            End With
            With C1TDBMain2
                .DataSource = dtNeedWork
            End With
            _tdbStyle()
            _tdb2Style()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
End Class
