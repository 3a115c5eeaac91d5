' Shows patrol records from v_d_Patrol_Data in a grid, filtered by group, by person and by a date
' range, with print preview and Excel export. On load the form clears its inputs and starts a
' background thread whose only work is to post startSlow_Invoker back to the UI thread. That
' routine fills the consumer and group lists, reads attendance parameters, applies the grid
' layout, applies the operator's privileges, sets the dates from the report-creation log and then
' clicks Query. The person combo holds one "all" entry followed by the rows of dvConsumers in view
' order, so item i maps to view row i - 1. bLogCreateReport and the log date range are reread from
' system parameter 29 before each query, and a query stops with a message until that parameter
' holds notes.
Partial Public Class frmPatrolData

    ''' <summary>
    ''' Holds the current query result and is bound to the grid. Each query replaces it with a new
    ''' view sorted by f_RecID.
    ''' </summary>
    Private WithEvents dv As DataView
    ''' <summary>
    ''' Consumers filtered by the selected group. Its row order fixes the person combo entries after
    ''' "all", and the query reads f_ConsumerID through it by combo index minus one, so the filter
    ''' must not change between filling the combo and querying.
    ''' </summary>
    Private WithEvents dvConsumers As DataView

    Private resStr As System.Resources.ResourceManager
    ''' <summary>
    ''' Kept parallel to the group combo items: index 0 holds an empty string for "all", then each
    ''' group ID in the same order as the names.
    ''' </summary>
    Private arrGroupID As New ArrayList
    ''' <summary>
    ''' Kept parallel to the person combo: "" for "all", then the dvConsumers row index 0, 1, 2 …
    ''' for each following item.
    ''' </summary>
    Private arrConsumerCMIndex As New ArrayList
    ''' <summary>
    ''' Created on the first query only. Later queries replace its command text and reuse it with
    ''' the same DataSet.
    ''' </summary>
    Private da As OleDb.OleDbDataAdapter
    Private daConsumers As OleDb.OleDbDataAdapter
    Private ds As DataSet
    Private dsConsumers As DataSet
    Private CM As CurrencyManager
    Private CMConsumers As CurrencyManager
    Private dtConsumers As DataTable
    ''' <summary>
    ''' True only after getLogCreateReport finds parameter 29 with non-empty notes. logDateStart and
    ''' logDateEnd are set only in that case.
    ''' </summary>
    Private bLogCreateReport As Boolean = False
    Private logDateStart As DateTime
    Private logDateEnd As DateTime
    ''' <summary>
    ''' These attendance settings are filled by getAttendenceParam, one per f_No value from 1 to 14
    ''' in t_a_Attendence.
    ''' </summary>
    Private tLateTimeout As Integer
    Private tlateAbsenceTimeout As Integer
    Private tLateAbsenceDay As Double
    Private tLeaveTimeout As Integer
    Private tLeaveAbsenceTimeout As Integer
    Private tLeaveAbsenceDay As Double
    Private tOvertimeTimeout As Integer
    Private tOnduty0 As DateTime
    Private tOffduty0 As DateTime
    Private tOnduty1 As DateTime
    Private tOffduty1 As DateTime
    Private tOnduty2 As DateTime
    Private tOffduty2 As DateTime
    Private tReadCardTimes As Integer

    ''' <summary>
    ''' This thread only posts work to the UI thread and then ends. All control access happens
    ''' through BeginInvoke.
    ''' </summary>
    Private startSlowThread As System.Threading.Thread

    ''' <summary>
    ''' One find dialog is reused across Ctrl+F and F3 presses.
    ''' </summary>
    Private dfrmFind1 As New dfrmFind

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        ' The name above uses Me.Name, which InitializeComponent sets, so the base name is
        ' BrinoNix.frmPatrolDataStr. Keys are matched case-insensitively.
        resStr.IgnoreCase = True
    End Sub

    ''' <summary>
    ''' Loads the consumer table and the group combo. f_UserFullName is built as number, "- ", name,
    ''' so consumer 12 named Lee becomes "12- Lee". The number-to-text conversion depends on the
    ''' backend: CONVERT on SQL Server, CStr otherwise.
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim cnAccess As New OleDb.OleDbConnection(g_cnStrAcc)
        dsConsumers = New DataSet("Users")
        Dim SqlCmd As OleDb.OleDbCommand
        Dim strSql As String
        If wgTools.isSqlServer Then
            strSql = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName]  FROM [v_b_ConsumerIDCard]"
        Else
            strSql = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName]  FROM [v_b_ConsumerIDCard]"
        End If
        SqlCmd = New OleDb.OleDbCommand(strSql, cnAccess)
        daConsumers = New OleDb.OleDbDataAdapter(SqlCmd)
        Try
            dsConsumers.Clear()
            ' A failure here is logged, and dtConsumers and dvConsumers may then stay unset. The
            ' later group-change handler then fails inside its own Try.
            daConsumers.Fill(dsConsumers, "Consumers")
            dtConsumers = dsConsumers.Tables("Consumers")
            dvConsumers = New DataView(dtConsumers)
            ' An empty filter shows every consumer until a group is chosen.
            dvConsumers.RowFilter = ""
            Try
                ' The key is set inside its own Try so that a failure, such as two rows sharing a
                ' display name, is logged without abandoning the loaded table.
                Dim dcPKs(1) As DataColumn
                dcPKs(0) = dtConsumers.Columns("f_UserFullName")
                dtConsumers.PrimaryKey = dcPKs
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            dtConsumers.AcceptChanges()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try

        ' The group list is filled separately and opens its own connection, so it still loads when
        ' the consumer fill fails.
        Try
            SqlCmd = New OleDb.OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cnAccess)
            Try
                cnAccess.Open()
                Dim myReader As OleDb.OleDbDataReader = SqlCmd.ExecuteReader(CommandBehavior.Default)
                Dim strName As String
                Dim strValue As String
                ' The "all" entry takes index 0, with a matching "" in arrGroupID, to keep the two
                ' lists aligned.
                Me.cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")
                While myReader.Read
                    ' The code relies on the column order of t_b_Group: column 1 is shown as the
                    ' name and column 0 is kept as the ID.
                    strName = wgTools.SetObjToStr(myReader.GetValue(1))
                    strValue = wgTools.SetObjToStr(myReader.GetValue(0))
                    Me.cbof_Group.Items.Add(strName)
                    arrGroupID.Add(strValue)
                End While
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                cnAccess.Close()
            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each row's f_No chooses which field receives f_Value. Numbers outside 1 to 14 are ignored,
    ''' and a missing row leaves its field unchanged. A value that cannot convert to the field's
    ''' type throws, which is logged and skips the remaining rows.
    ''' </summary>
    Public Sub getAttendenceParam()
        Dim sc As OleDb.OleDbCommand
        Dim cnAccess As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim dr As OleDb.OleDbDataReader
        Dim strSql As String = "SELECT * FROM t_a_Attendence"
        Try
            If cnAccess.State <> ConnectionState.Open Then
                cnAccess.Open()
            End If
            sc = New OleDb.OleDbCommand(strSql, cnAccess)
            dr = sc.ExecuteReader()
            While dr.Read()
                Select Case dr.Item("f_No")
                    Case 1
                        tLateTimeout = dr("f_Value")
                    Case 2
                        tlateAbsenceTimeout = dr("f_Value")
                    Case 3
                        tLateAbsenceDay = dr("f_Value")
                    Case 4
                        tLeaveTimeout = dr("f_Value")
                    Case 5
                        tLeaveAbsenceTimeout = dr("f_Value")
                    Case 6
                        tLeaveAbsenceDay = dr("f_Value")
                    Case 7
                        tOvertimeTimeout = dr("f_Value")
                    Case 8
                        tOnduty0 = dr("f_Value")
                    Case 9
                        tOffduty0 = dr("f_Value")
                    Case 10
                        tOnduty1 = dr("f_Value")
                    Case 11
                        tOffduty1 = dr("f_Value")
                    Case 12
                        tOnduty2 = dr("f_Value")
                    Case 13
                        tOffduty2 = dr("f_Value")
                    Case 14
                        tReadCardTimes = dr("f_Value")
                End Select
            End While
            dr.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cnAccess.State <> ConnectionState.Closed Then
                cnAccess.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Resets the flag first, so a missing row, empty notes or any error leaves queries blocked.
    ''' f_Value is read as two 10-character dates: characters 1 to 10 give the start and characters
    ''' 13 to 22 give the end, and the two characters between them are skipped. If no row exists,
    ''' the label keeps its previous text.
    ''' </summary>
    Public Sub getLogCreateReport()
        Dim SqlCmd As OleDb.OleDbCommand
        Dim cnAccess As New OleDb.OleDbConnection(g_cnStrAcc)
        bLogCreateReport = False
        Dim DR As OleDb.OleDbDataReader
        Dim strSql As String = "SELECT * FROM t_a_SystemParam WHERE [f_NO]=29 "
        Try
            If cnAccess.State <> ConnectionState.Open Then
                cnAccess.Open()
            End If
            SqlCmd = New OleDb.OleDbCommand(strSql, cnAccess)
            DR = SqlCmd.ExecuteReader()
            If DR.Read Then
                If wgTools.SetObjToStr(DR("f_Notes")) <> "" Then
                    bLogCreateReport = True
                    logDateStart = CDate(Mid(wgTools.SetObjToStr(DR("f_Value")), 1, 10))
                    logDateEnd = CDate(Mid(wgTools.SetObjToStr(DR("f_Value")), 13, 10))
                    lblLogCreateReport.Text = CType(DR("f_Notes"), String)
                Else
                    ' Empty notes mean no report has been created, and the label says so.
                    Me.lblLogCreateReport.Text = resStr.GetString("strCreateReportLogNone")
                End If
            End If
            DR.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cnAccess.State <> ConnectionState.Closed Then
                cnAccess.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Loads Style\lfPatrolData.&lt;culture&gt;.xml when it exists, otherwise the neutral
    ''' Style\lfPatrolData.xml. The layout is applied again after each query because the grid is
    ''' rebound. Merging the first two display columns shows runs of equal adjacent values as one
    ''' cell.
    ''' </summary>
    Private Sub _tdbStyle()
        Dim tdbTmp As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Dim styleFile As String

        Try
            tdbTmp = Me.C1TDBMain
            styleFile = "lfPatrolData"
            If FileIsExisted("Style\" & styleFile & "." & g_CultureInfoStr & ".xml") Then
                tdbTmp.LoadLayout("Style\" & styleFile & "." & g_CultureInfoStr & ".xml")
            Else
                tdbTmp.LoadLayout("Style\" & styleFile & ".xml")
            End If
            tdbTmp.Splits(0).HScrollBar.Height = 19
            tdbTmp.Splits(0).DisplayColumns(0).Merge = True
            tdbTmp.Splits(0).DisplayColumns(1).Merge = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the background thread. BeginInvoke queues startSlow_Invoker on the form's UI thread
    ''' and returns at once, so the thread ends immediately.
    ''' </summary>
    Public Sub startSlow()
        Dim m As New MethodInvoker(AddressOf startSlow_Invoker)
        Me.BeginInvoke(m)
    End Sub

    ''' <summary>
    ''' The order matters: the lists must be filled before their indexes are set, and the log range
    ''' must be read before the dates are set and Query is clicked.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Try
            ' Lets pending messages, such as the first paint, run before the slow database loads.
            Application.DoEvents()
            _dataTableLoad()

            ' Moving the group combo to index 0 raises its change handler. That handler clears the
            ' consumer filter and refills the person combo, which the next line needs.
            Me.cbof_Group.SelectedIndex = 0
            Me.cbof_ConsumerName.SelectedIndex = 0

            getAttendenceParam()
            _tdbStyle()

            Dim fullControl As Integer
            Dim query As Integer
            Dim modify As Integer
            ' Privileges are looked up under the "frmAttendenceData" key. When the lookup fails,
            ' the button keeps its designed visibility.
            If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "frmAttendenceData", "") Then
                ' The button is hidden only when full control is not granted but query is. Every
                ' other combination leaves it as designed.
                If fullControl <= 0 Then
                    If query > 0 Then
                        Me.cmdCreateReports.Visible = False
                    End If
                End If
            End If
            getLogCreateReport()
            ' With a log range, the pickers default to it so the first query stays inside the
            ' created data. Otherwise the range runs from the first of the current month, built
            ' with the literal "01" in the format, to today.
            If Me.bLogCreateReport Then
                Me.dtpStartDate.Value = Me.logDateStart
                Me.dtpEndDate.Value = Me.logDateEnd
            Else
                Me.dtpEndDate.Value = Today
                Me.dtpStartDate.Text = Format(Today, "yyyy-MM-01")
            End If
            replaceStr4Control(Me, True)
            ' Runs the first query, which shows the "create in advance" message when no report
            ' exists yet.
            Me.cmdQuery.PerformClick()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Print and export start disabled and are enabled only by a query that returns rows.
    ''' KeyPreview lets the form's KeyDown handler see Ctrl+F and F3 before child controls do.
    ''' </summary>
    Private Sub frmPatrolData_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        updateColorOfC1ToolBar(Me.C1ToolBar1)

        Try
            Me.C1TDBMain.AllowUpdate = False
            Me.cmdExportToExcel.Enabled = False
            Me.cmdPrint.Enabled = False
            Me.dtpEndDate.Text = ""
            Me.dtpStartDate.Text = ""
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        replaceStr4Control(Me, True)
        startSlowThread = New System.Threading.Thread(AddressOf startSlow)
        ' Gives the thread the application's UI culture, taken from g_CultureInfoStr.
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
    End Sub

    ''' <summary>
    ''' Index 0 ("all") removes the filter. Any other group matches its exact name or any name
    ''' starting with the group name followed by a backslash, so "Sales" matches "Sales" and
    ''' "Sales\East". Single quotes are doubled to keep the filter literal valid.
    ''' </summary>
    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbof_Group.SelectedIndexChanged
        Dim i As Integer
        Try
            If Me.cbof_Group.SelectedIndex = 0 Then
                Me.dvConsumers.RowFilter = ""
            Else
                Dim groupName As String = Replace(Me.cbof_Group.Text, "'", "''")
                Me.dvConsumers.RowFilter = " (f_GroupName = '" & groupName & "' ) OR (f_GroupName like '" & groupName & "\%')"
            End If
            ' The person combo is rebuilt from the newly filtered view, so item i + 1 always
            ' corresponds to dvConsumers row i.
            Me.cbof_ConsumerName.Items.Clear()
            arrConsumerCMIndex.Clear()
            Me.cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))
            arrConsumerCMIndex.Add("")
            For i = 0 To Me.dvConsumers.Count - 1
                Me.cbof_ConsumerName.Items.Add(dvConsumers.Item(i)("f_UserFullName"))
                arrConsumerCMIndex.Add(i)
            Next
            Me.cbof_ConsumerName.SelectedIndex = 0
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Seeds the creation dialog with the current dates. It then queries again whatever the dialog
    ''' returned, so the log range and the grid reflect any new report.
    ''' </summary>
    Private Sub cmdCreateReports_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdCreateReports.Click
        Try
            Dim dlg As New dfrmCreatePatrolData()
            'default params
            dlg.dtpStartDate.Value = Me.dtpStartDate.Value
            dlg.dtpEndDate.Value = Me.dtpEndDate.Value
            dlg.ShowDialog(Me)
            cmdQuery.PerformClick()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdQuery.Click
        Try
            ' Moves focus off the inputs so any pending Leave handler, such as the person-name
            ' check, runs before the filters are read.
            Me.Label1.Select()
            Cursor.Current = Cursors.WaitCursor
            getLogCreateReport()
            If Not Me.bLogCreateReport Then
                MsgBox(resStr.GetString("strCreateInAdvance"), MsgBoxStyle.Information, MSGTITLE)
                Exit Sub
            End If
            ' The always-true base condition lets every later filter be appended with " AND ".
            Dim strWhere As String = " WHERE 1>0 "
            Dim strWhereSum As String = " WHERE 1>0 "
            If Me.cbof_Group.Text <> resStr.GetString("strALL") Then
                Dim groupName As String = Replace(Me.cbof_Group.Text, "'", "''")
                strWhere += " AND ((f_GroupName = '" & groupName & "' ) OR (f_GroupName like '" & groupName & "\%'))"
                strWhereSum += " AND ((f_GroupName = '" & groupName & "' ) OR (f_GroupName like '" & groupName & "\%'))"
            End If
            If Me.cbof_ConsumerName.Text <> resStr.GetString("strALL") Then
                ' Subtracting one skips the "all" entry and maps the combo item to its dvConsumers
                ' row.
                strWhere &= " AND ([f_ConsumerID]= " & dvConsumers(Me.cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID") & ")  "
                strWhereSum &= " AND ([f_ConsumerID]= " & dvConsumers(Me.cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID") & ")  "
            End If
            ' The range covers whole days: from 00:00:00 on the start date to 23:59:59 on the end
            ' date, both inclusive. PrepareStr turns each text into a date literal for the
            ' backend.
            strWhere &= " AND ([f_PatrolDate]>= " & wgTools.PrepareStr(Format(Me.dtpStartDate.Value, "yyyy-MM-dd") & " 00:00:00", True, "yyyy-MM-dd H:mm:ss") & ")"
            strWhere &= " AND ([f_PatrolDate]<= " & wgTools.PrepareStr(Format(Me.dtpEndDate.Value, "yyyy-MM-dd") & " 23:59:59", True, "yyyy-MM-dd H:mm:ss") & ")"

            strWhereSum &= " AND [f_PatrolEnabled] =1"

            If Me.da Is Nothing Then
                Dim cnAccess As New OleDb.OleDbConnection(g_cnStrAcc)
                Dim strSql As String = "SELECT * from v_d_Patrol_Data " & strWhere
                Dim SqlCmd As New OleDb.OleDbCommand(strSql, cnAccess)
                Me.ds = New DataSet("CardRecords")
                Me.da = New OleDb.OleDbDataAdapter(SqlCmd)
            Else
                Me.da.SelectCommand.CommandText = "SELECT * from v_d_Patrol_Data " & strWhere
            End If
            Try
                ' The grid is detached before the DataSet is cleared and refilled, and the new
                ' view is bound afterward.
                Me.C1TDBMain.DataSource = Nothing
                Me.ds.Clear()
                da.Fill(ds, "v_d_Patrol_Data")
                dv = New DataView(ds.Tables("v_d_Patrol_Data"))
                Me.C1TDBMain.DataSource = dv
                ' The currency manager is taken from the grid's binding context for the new view,
                ' so it follows the grid's current row.
                Me.CM = C1TDBMain.BindingContext(dv)
                dv.Sort = "f_RecID ASC"
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally

            End Try
            _tdbStyle()
            ' Print and export are enabled only when rows exist. gRunInfo2 receives the row count,
            ' which is 0 when there are none.
            If dv.Count <= 0 Then
                Me.cmdPrint.Enabled = False
                Me.cmdExportToExcel.Enabled = False
                gRunInfo2 = 0
            Else
                Me.cmdPrint.Enabled = True
                Me.cmdExportToExcel.Enabled = True
                gRunInfo2 = dv.Count
            End If
            ' "yyyy-MM-dd" strings sort in the same order as the dates, so string comparison
            ' works. A range reaching outside the created report range triggers a warning, but the
            ' results stay displayed.
            If Format(Me.dtpEndDate.Value, "yyyy-MM-dd") > Format(Me.logDateEnd, "yyyy-MM-dd") _
                    OrElse Format(Me.dtpStartDate.Value, "yyyy-MM-dd") < Format(Me.logDateStart, "yyyy-MM-dd") Then
                MsgBox(resStr.GetString("strSelectedTimeWrong") & ControlChars.CrLf & ControlChars.CrLf _
                        & Me.lblLogCreateReport.Text, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MSGTITLE)

            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Margins are 31 on the left and right and 100 at the top and bottom, in hundredths of an
    ''' inch. No options dialog appears; the preview opens directly.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            With Me.C1TDBMain.PrintInfo
                .PageHeaderHeight = 40

                ' Tell printing to repeat the grid headers onto new pages
                .RepeatGridHeader = True

                ' Tell printing to repeat the column headers onto new pages
                .RepeatColumnHeaders = True

                ' Make the grid print out with the same colours as it appears on the screen
                .UseGridColors = True

                ' Don't show the user the printing options dialog box, just print right away
                .ShowOptionsDialog = False
                .VarRowHeight = C1.Win.C1TrueDBGrid.PrintInfo.RowHeightEnum.VariableRowHeightWordWrap
                Dim m As New Printing.Margins(31, 31, 100, 100)

                .PageSettings.Margins = m
                Dim currDir As String
                ' The working directory is saved before the preview and restored after it, so
                ' relative paths such as the Style\ layout files keep resolving from the same
                ' folder.
                currDir = System.Environment.CurrentDirectory
                ' Print
                .PrintPreview()

                System.Environment.CurrentDirectory = currDir
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The header row takes the captions of the visible display columns, with sheet widths set to
    ''' 18 times the grid widths. The data then fills sheet rows 1 onward, one per grid row.
    ''' </summary>
    Private Sub cmdExportToExcel_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdExportToExcel.Click
        Dim strExcel As String = ""
        Try
            Dim book As New C1.C1Excel.C1XLBook
            Dim sheet As C1.C1Excel.XLSheet = book.Sheets(0)
            Dim dc As C1.Win.C1TrueDBGrid.C1DisplayColumn
            Dim cc As Integer = 0
            For i As Integer = 0 To C1TDBMain.Splits(0).DisplayColumns.Count - 1
                dc = C1TDBMain.Splits(0).DisplayColumns(i)
                If dc.Visible Then
                    sheet(0, cc).Value = dc.DataColumn.Caption
                    sheet.Columns(cc).Width = dc.Width * 18
                    cc += 1
                End If
            Next i
            Dim r As Integer
            Dim c As Integer
            For r = 0 To C1TDBMain.Splits(0).Rows.Count - 1
                ' Setting the grid's current row makes DataColumn.Value return that row's cell, so
                ' this line must come before the inner loop reads the values.
                C1TDBMain.Row = r
                cc = 0
                For c = 0 To C1TDBMain.Splits(0).DisplayColumns.Count - 1
                    dc = C1TDBMain.Splits(0).DisplayColumns(c)
                    If dc.Visible Then
                        ' Numeric cells keep their value so Excel treats them as numbers.
                        ' Everything else is written as text.
                        If IsNumeric(dc.DataColumn.Value) Then
                            sheet(r + 1, cc).Value = dc.DataColumn.Value
                        Else
                            sheet(r + 1, cc).Value = wgTools.SetObjToStr(dc.DataColumn.Value)
                        End If
                        cc += 1
                    End If
                Next c
            Next r

            ' The suggested name joins the split caption with a timestamp, so repeated exports do
            ' not collide.
            strExcel = C1TDBMain.Splits(0).Caption & "-" & Format(Now, "yyyy-MM-dd_HHmmss") & ".xls"
            Dim saveFileDlg As New SaveFileDialog
            Dim strFileName As String = ""
            saveFileDlg.FileName = strExcel
            saveFileDlg.Filter = " (*.xls)|*.xls"
            If saveFileDlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                strFileName = saveFileDlg.FileName
                book.Save(strFileName)

                System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
            Else
                ' On cancel the book is disposed and the method exits. The Finally block still
                ' resets the directory.
                book.Dispose()
                Exit Sub
            End If

            MsgBox(resStr.GetString("strExportToExcel") & " " & strFileName, MsgBoxStyle.OkOnly, MSGTITLE)
        Catch ex As Exception
            ' Any failure, including one during the save, is reported as the file being open, and
            ' the suggested name is shown.
            MsgBox(resStr.GetString("strFile") & strExcel & resStr.GetString("strWasOpen"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, MSGTITLE)
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
        End Try
    End Sub

    Private Sub frmPatrolData_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbof_Group.KeyDown, Me.KeyDown, cbof_ConsumerName.KeyDown
        Try
            ' Ctrl+F or F3 opens the find dialog. Pressing either while the dialog is visible does
            ' nothing.
            If (e.Control = True And e.KeyCode = Asc("F")) OrElse e.KeyCode = Keys.F3 Then
                If IsNothing(Me.dfrmFind1) Then
                    Me.dfrmFind1 = New dfrmFind
                ElseIf Me.dfrmFind1.Visible Then
                    Exit Sub
                End If
                ' A focused list or combo becomes the search target. Otherwise the search covers
                ' the grid.
                If TypeOf Me.ActiveControl Is ListBox _
                OrElse TypeOf Me.ActiveControl Is ComboBox Then
                    Call Me.dfrmFind1.setObjtoFind(Me.ActiveControl)
                    Me.dfrmFind1.Show()
                Else
                    Call Me.dfrmFind1.setObjtoFind(Me.C1TDBMain)
                    Me.dfrmFind1.Show()
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cbof_ConsumerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.Leave
        ' Runs each time focus leaves the person combo, including when the query button moves
        ' focus to Label1.
        checkUserValid(Me.cbof_ConsumerName)
    End Sub
End Class
