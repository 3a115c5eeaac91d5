Public Class frmShiftData
    ''' <summary>
    ''' Starts True and is cleared by the first query that returns no rows and has a sender. That
    ''' query is normally the startup PerformClick, so the "no record" message is held back on that
    ''' run and shown on later empty results.
    ''' </summary>
    Dim bStartingFirst As Boolean
    Dim resStr As Resources.ResourceManager
    ''' <summary>
    ''' Runs in parallel with the items of cbof_Group. Index 0 holds "" for the ALL entry, and each
    ''' later index holds the ID of the group at the same combo position.
    ''' </summary>
    Dim arrGroupID As New ArrayList
    ''' <summary>
    ''' Runs in parallel with the items of cbof_ConsumerName. Index 0 is "" for ALL, and entry k+1
    ''' holds k, the position of that consumer in dvConsumers.
    ''' </summary>
    Dim arrConsumerCMIndex As New ArrayList
    ''' <summary>
    ''' Created together with ds on the first query and then reused. Later queries only swap its
    ''' SelectCommand.
    ''' </summary>
    Dim da As OleDb.OleDbDataAdapter
    Dim daConsumers As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Holds the "v_d_shiftdata" table that the grid shows through dv. cmdEdit writes edited shift
    ''' IDs straight into this table.
    ''' </summary>
    Dim ds As DataSet
    Dim dsConsumers As DataSet
    ''' <summary>
    ''' Grid's currency manager over dv. cmdEdit reads its Position to find the row the user is on.
    ''' </summary>
    Dim CM As CurrencyManager
    Dim CMConsumers As CurrencyManager
    Private WithEvents dv As DataView
    ''' <summary>
    ''' Filtered by the selected group. Its row order defines which consumer each entry of
    ''' cbof_ConsumerName refers to.
    ''' </summary>
    Private WithEvents dvConsumers As DataView
    Dim dtConsumers As DataTable
    ''' <summary>
    ''' Stays True until startSlow_Invoker has finished its Finally block.
    ''' </summary>
    Dim bStarting As Boolean = True
    ''' <summary>
    ''' doorTable and this view over it are filled by _allDoordataRefresh during startup.
    ''' </summary>
    Dim dvDoorTable2 As DataView
    Dim doorTable As DataTable
    Dim bDontDisplayMsg As Boolean = True

    Public Sub New()
        InitializeComponent()
        ' Strings come from the form's own resource set, "BrinoNix.frmShiftDataStr", and keys are
        ' looked up case-insensitively.
        resStr = New Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
        ' Arms the startup suppression of the "no record" message in cmdQuery_Click.
        bStartingFirst = True
    End Sub

    ''' <summary>
    ''' Loads the grid layout from "Style\lfShiftData.&lt;culture&gt;.xml" when that file exists,
    ''' and otherwise from "Style\lfShiftData.xml". It then localizes the grid and the form. It runs
    ''' at startup and again after every query, so each fresh binding gets the layout. The form
    ''' localization sits outside the Try, so it still runs when loading the layout fails.
    ''' </summary>
    Private Sub _tdbStyle()
        Try
            Dim grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid = Me.C1TDBMain
            Dim sName As String
            sName = "lfShiftData"
            If FileIsExisted("Style\" & sName & "." & g_CultureInfoStr & ".xml") Then
                grid.LoadLayout("Style\" & sName & "." & g_CultureInfoStr & ".xml")
            Else
                grid.LoadLayout("Style\" & sName & ".xml")
            End If
            ' Set after LoadLayout so the value in the layout file cannot override it.
            grid.Splits(0).HScrollBar.Height = 19
            replaceStr4Control(grid, True)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        replaceStr4Control(Me, True)
    End Sub
    ''' <summary>
    ''' Loads only doors whose controller is enabled. Copy detaches the table from the local DataSet
    ''' before the view is built on it. Any error is swallowed, which leaves doorTable and
    ''' dvDoorTable2 as they were, or Nothing on the first call.
    ''' </summary>
    Private Sub _allDoordataRefresh()
        Dim cnOLEDB As OleDb.OleDbConnection = New OleDb.OleDbConnection(g_cnStrAcc)
        Try
            Dim strSql As String = " SELECT *  FROM [v_b_door]  WHERE (v_b_Door.f_ControllerEnabled=1)"

            Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSql, cnOLEDB)
            Dim ds As New DataSet("v_b_door")
            Dim daAllDoor As New OleDb.OleDbDataAdapter(cmd)
            daAllDoor.Fill(ds, "alldoor")
            doorTable = ds.Tables("alldoor").Copy
            dvDoorTable2 = New DataView(doorTable)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds a WHERE clause from the group, consumer and month-range controls and refills
    ''' v_d_shiftdata into the grid. It then enables or disables print and export to match the row
    ''' count. cmdClearAll calls it with a Nothing sender, and startup, auto-arrange and delete run
    ''' it through PerformClick.
    ''' </summary>
    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdQuery.Click
        bDontDisplayMsg = False
        cmdQuery.Enabled = False
        Dim tmpCursor As Cursor = Cursor.Current
        Dim oneRecord As String = "000"
        Dim curRef As String = "000"
        Dim GroupRef As String = "000"
        Dim ConsumerRef As String = "000"

        Cursor.Current = Cursors.WaitCursor

        cmdQuery.Enabled = False
        Try
            'build sql for perform query
            Label1.Select()

            Dim whereStr As String
            Dim bGroupFilter As Boolean = False
            ' The always-true condition lets every optional filter be appended with a leading AND.
            whereStr = " WHERE 1>0 "
            If cbof_Group.Text <> resStr.GetString("strALL") And cbof_Group.Text <> "" Then
                ' The two positional ? markers are bound by order, so the parameters added further
                ' down must keep this order. The condition matches the group itself or any name
                ' that starts with it followed by a backslash. For example, group "A" matches "A"
                ' and "A\B".
                whereStr &= " AND ((f_GroupName = ? ) OR (f_GroupName like ?))"
                bGroupFilter = True
                GroupRef = cbof_Group.Text
            End If

            If cbof_ConsumerName.Text <> resStr.GetString("strALL") Then
                ' Subtracting 1 skips the ALL entry. The combo was filled from dvConsumers in the
                ' same order, so selecting item 3 reads dvConsumers(2).
                whereStr &= " AND ([f_ConsumerID]= " & dvConsumers(cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID") & ")  "
                ConsumerRef = dvConsumers(cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID")
            End If

            ' Index 1 of cboStart means a start bound is wanted, and index 0 means none. Months
            ' compare as zero-padded "yyyy-MM" text, so text order equals date order.
            If cboStart.SelectedIndex = 1 Then
                whereStr &= " AND [f_DateYM]>= " & PrepareStr(Format(dtpStartDate.Value, "yyyy-MM"), False, "")
            End If
            If cboEnd.SelectedIndex = 1 Then
                whereStr &= " AND [f_DateYM]<= " & PrepareStr(Format(dtpEndDate.Value, "yyyy-MM"), False, "")
            End If

            'end of date time filter
            Dim cnOLEDB As OleDb.OleDbConnection
            Dim strSql As String
            cnOLEDB = New OleDb.OleDbConnection(g_cnStrAcc)

            ' Ordering by group, then consumer number, then month puts each consumer's months
            ' together under their group.
            strSql = " SELECT * FROM v_d_shiftdata "
            strSql &= whereStr
            strSql &= " ORDER BY f_GroupName, f_ConsumerNo, f_DateYM "

            'data prepare end
            Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSql, cnOLEDB)
            If bGroupFilter Then
                cmd.Parameters.AddWithValue("@GroupName", cbof_Group.Text)
                cmd.Parameters.AddWithValue("@GroupNameLike", cbof_Group.Text & "\%")
            End If
            ' Allows up to 180 seconds for the view query.
            cmd.CommandTimeout = 180
            ' Only the first query creates the DataSet and adapter. Every later query reuses them.
            If da Is Nothing Then
                ds = New DataSet("ShiftData")
                da = New OleDb.OleDbDataAdapter()
            End If
            da.SelectCommand = cmd

            Try
                ' The grid is unbound while the table is emptied and refilled, then bound to a new
                ' DataView over the refreshed table.
                Me.C1TDBMain.DataSource = Nothing

                ' Fill adds rows to the existing table, so without this Clear each query would
                ' stack its results onto the previous ones.
                ds.Clear()
                da.Fill(ds, "v_d_shiftdata") 'fetch new data's
                dv = New DataView(ds.Tables("v_d_shiftdata"))
                Me.C1TDBMain.DataSource = dv
                ' CM must be refreshed with every new dv, or cmdEdit would read positions from a
                ' stale view.
                CM = CType(Me.C1TDBMain.BindingContext(dv), CurrencyManager)

                Cursor.Current = Cursors.WaitCursor

            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally

            End Try

            _tdbStyle()
            ' Zero rows disables print and export and sets gRunInfo2 to 0. Otherwise gRunInfo2
            ' receives the row count.
            If dv.Count <= 0 Then
                'added 4 avoid null/blank terms
                cmdPrint.Enabled = False
                cmdExportToExcel.Enabled = False
                gRunInfo2 = 0

                ' A Nothing sender returns without any message. The Finally below still re-enables
                ' the button and restores the cursor.
                If sender Is Nothing Then Exit Sub

                ' The first empty result only clears the flag. Every later empty result shows
                ' strNoRecord.
                If bStartingFirst Then
                    bStartingFirst = False
                Else
                    MsgBox(resStr.GetString("strNoRecord"), MsgBoxStyle.Information, MSGTITLE)
                End If
            Else
                cmdPrint.Enabled = True
                cmdExportToExcel.Enabled = True
                gRunInfo2 = dv.Count
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cmdQuery.Enabled = True
            Cursor.Current = tmpCursor
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Headers repeat on each page, grid colors are printed, and rows grow to fit wrapped
            ' text. The preview opens directly without the options dialog.
            With Me.C1TDBMain.PrintInfo
                .PageHeaderHeight = 40
                .RepeatGridHeader = True
                .RepeatColumnHeaders = True
                .UseGridColors = True
                .ShowOptionsDialog = False
                .VarRowHeight = C1.Win.C1TrueDBGrid.PrintInfo.RowHeightEnum.VariableRowHeightWordWrap
                ' Margins are in hundredths of an inch: 0.31 inch left and right, 1 inch top and
                ' bottom.
                Dim margins As New System.Drawing.Printing.Margins(31, 31, 100, 100)
                .PageSettings.Margins = margins
                ' The working directory is saved and restored around the preview so later relative
                ' paths such as Style\ and .\REPORT\ still resolve from it.
                Dim curString As String = System.Environment.CurrentDirectory
                .PrintPreview()
                System.Environment.CurrentDirectory = curString
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Loads attendance-enabled consumers into dtConsumers and dvConsumers. Each row gets a display
    ''' column f_UserFullName built as number, "- ", name. For example, number 12 gives "12- "
    ''' followed by the name.
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim cnOLEDB As OleDb.OleDbConnection
        cnOLEDB = New OleDb.OleDbConnection(g_cnStrAcc)

        'prepare users 
        dsConsumers = New DataSet("Users")
        Dim cmdConsumers As OleDb.OleDbCommand
        Dim strSql As String

        ' SQL Server needs CONVERT and Access needs CStr to turn the number into text before it is
        ' concatenated.
        If isSqlServer Then
            strSql = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName] " & _
            " FROM [v_b_ConsumerIDCard]"
        Else
            strSql = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName] " & _
            " FROM [v_b_ConsumerIDCard]"
        End If

        strSql &= "  WHERE f_AttendEnabled = 1 "

        cmdConsumers = New OleDb.OleDbCommand(strSql, cnOLEDB)

        daConsumers = New OleDb.OleDbDataAdapter(cmdConsumers)
        '1 refresh ConsumerTable
        Try
            dsConsumers.Clear()
            daConsumers.Fill(dsConsumers, "Consumers")
            dtConsumers = dsConsumers.Tables("Consumers")
            dvConsumers = New DataView(dtConsumers)
            ' An empty filter shows every consumer. cbof_Group_SelectedIndexChanged narrows it
            ' later.
            dvConsumers.RowFilter = ""
            Try
                ' f_UserFullName becomes the key. If setting the key throws, the error is logged
                ' in this inner Try and the table still loads.
                Dim pk(1) As DataColumn
                pk(0) = dtConsumers.Columns("f_UserFullName")
                dtConsumers.PrimaryKey = pk
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try

            ' Marks all loaded rows as unchanged.
            dtConsumers.AcceptChanges()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Fills cbof_Group and arrGroupID in step: first ALL with an empty ID, then every row of
    ''' t_b_Group in name order. The name is read from column 1 and the ID from column 0, so this
    ''' depends on the table's column order.
    ''' </summary>
    Private Sub _dataTableGroupLoad()
        '2 refresh groups - group info includes in userTable
        Dim groupID, groupName As String

        Dim dr As OleDb.OleDbDataReader
        Dim cnOLEDB As OleDb.OleDbConnection
        cnOLEDB = New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDb.OleDbCommand

        Try
            'Open connection.
            cmd = New OleDb.OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cnOLEDB)
            Try
                cnOLEDB.Open()
                dr = cmd.ExecuteReader(CommandBehavior.Default)

                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")

                While dr.Read()
                    groupName = SetObjToStr(dr.Item(1))
                    groupID = SetObjToStr(dr.Item(0))

                    cbof_Group.Items.Add(groupName)
                    arrGroupID.Add(groupID)
                End While
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                ' The connection is closed whether reading succeeds or fails. Any items added
                ' before a failure stay in the combo.
                cnOLEDB.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        Try
            ' getGroups receives the combo and its ID list after they are filled. When it returns
            ' True, the Clear All command is disabled.
            If getGroups(cbof_Group, arrGroupID) Then
                cmdClearAll.Enabled = False
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Dim startSlowThread As Threading.Thread
    Dim loadDataThread As Threading.Thread
    ''' <summary>
    ''' Runs on the background thread started in the Load handler. Consumer and door data are
    ''' fetched here, off the UI thread, and the control work is posted back with BeginInvoke. The
    ''' posted calls run in posting order: _tdbStyle first, then startSlow_Invoker. By the time the
    ''' invoker runs, dvConsumers has already been assigned.
    ''' </summary>
    Public Sub startSlow()
        Dim mi As New MethodInvoker(AddressOf startSlow_Invoker)
        Dim mi2 As New MethodInvoker(AddressOf _tdbStyle)
        Dim currentC As Cursor = Cursor.Current
        Try
            Cursor.Current = Cursors.WaitCursor

            Me.BeginInvoke(mi2)
            _dataTableLoad()
            _allDoordataRefresh()
            Me.BeginInvoke(mi)
        Catch ex As Exception

        End Try
        Cursor.Current = currentC
    End Sub
    ''' <summary>
    ''' Runs on the UI thread after the data loads. Setting the group index fills the consumer
    ''' combo, applies operator rights, and then runs the first query.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Dim tmpCursor As Cursor = Cursor.Current
        Dim fullControl, query, modify As Integer

        Try
            Cursor.Current = Cursors.WaitCursor

            ' Lets queued messages, such as the posted _tdbStyle call, finish before the combos
            ' are filled.
            Application.DoEvents()
            _dataTableGroupLoad()
            ' Selecting ALL fires cbof_Group_SelectedIndexChanged, which builds the consumer list
            ' from dvConsumers. _dataTableLoad must have run before this point.
            cbof_Group.SelectedIndex = 0
            cbof_ConsumerName.SelectedIndex = 0
            Me.C1TDBMain.AllowUpdate = False
            replaceStr4Control(Me, True)

            bDontDisplayMsg = True
            If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "frmShiftData", "") Then
                ' fullControl > 0 leaves every command as designed. Otherwise, query-only rights hide
                ' all commands that change schedules.
                If fullControl > 0 Then
                    'ignore all enable property
                Else
                    If query > 0 Then
                        cmdAutoArrange.Visible = False
                        cmdClearAll.Visible = False
                        cmdDelete.Visible = False
                        cmdEdit.Visible = False
                    End If
                End If
            End If
            ' The first query runs while bStartingFirst is still True, so an empty result shows no
            ' message.
            cmdQuery.PerformClick()

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = tmpCursor
            ' Stops the timer that keeps the wait cursor showing during startup.
            TimerStartSlow.Enabled = False
            Cursor.Current = Cursors.Default
            bStarting = False
        End Try


    End Sub
    Private Sub frmShiftData_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call updateColorOfC1ToolBar(C1ToolBar1)
        Me.KeyPreview = True
        cmdExportToExcel.Enabled = False
        cmdPrint.Enabled = False
        ' Both range combos start at index 0 (no bound) with their pickers disabled. DropDownList
        ' keeps users from typing other values.
        cboEnd.SelectedIndex = 0
        cboEnd.DropDownStyle = ComboBoxStyle.DropDownList
        dtpEndDate.Enabled = False
        dtpEndTime.Enabled = False
        dtpEndDate.Value = Today

        cboStart.SelectedIndex = 0
        cboStart.DropDownStyle = ComboBoxStyle.DropDownList
        dtpStartDate.Enabled = False
        dtpStartTime.Enabled = False
        dtpStartDate.Text = Format(Today, "yyyy-MM-dd")
        cmdPrint.Enabled = False

        Me.C1TDBMain.VScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.Always

        replaceStr4Control(Me, True)

        ' Startup loading moves to a background thread. It gets the application's UI culture so
        ' resource lookups made on it use that culture. IsBackground keeps the thread from holding
        ' the process open after the form closes.
        startSlowThread = New Threading.Thread(AddressOf Me.startSlow)
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
    End Sub

    Private Sub cboStart_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStart.SelectedIndexChanged
        ' Only index 1 enables the start pickers. Leaving it resets the end picker's lowest
        ' allowed date to a fixed floor.
        If cboStart.SelectedIndex = 1 Then
            dtpStartDate.Enabled = True
            dtpStartTime.Enabled = True
        Else
            dtpStartDate.Enabled = False
            dtpStartTime.Enabled = False
            dtpEndDate.MinDate = CDate("2000-1-1")
        End If

    End Sub
    Private Sub cboEnd_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEnd.SelectedIndexChanged
        If cboEnd.SelectedIndex = 1 Then
            dtpEndDate.Enabled = True
            dtpEndTime.Enabled = True
            ' With no start bound, the end picker keeps the fixed lowest date.
            If cboStart.SelectedIndex <> 1 Then
                dtpEndDate.MinDate = CDate("2000-1-1")
            End If
        Else
            dtpEndDate.Enabled = False
            dtpEndTime.Enabled = False
        End If
    End Sub
    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Try
            ' Index 0 with an empty ID is the ALL entry, which clears the consumer filter.
            If cbof_Group.SelectedIndex = 0 AndAlso arrGroupID(0) = "" Then
                dvConsumers.RowFilter = ""
            Else
                ' Single quotes are doubled for the DataView filter literal. The rule matches the
                ' one in cmdQuery_Click: the group itself or any name starting with it plus a
                ' backslash.
                dvConsumers.RowFilter = " (f_GroupName = '" & cbof_Group.Text.Replace("'", "''") & "' ) OR (f_GroupName like '" & cbof_Group.Text.Replace("'", "''") & "\%')"
            End If
            '3 refresh users cbo
            Dim i As Integer
            ' The consumer combo and arrConsumerCMIndex are rebuilt together, so item k+1 always
            ' maps to dvConsumers(k).
            cbof_ConsumerName.Items.Clear()
            arrConsumerCMIndex.Clear()
            cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))
            arrConsumerCMIndex.Add("")
            For i = 0 To dvConsumers.Count - 1
                cbof_ConsumerName.Items.Add(dvConsumers(i)("f_UserFullName"))
                arrConsumerCMIndex.Add(i)
            Next i
            ' Any group change resets the consumer selection to ALL.
            cbof_ConsumerName.SelectedIndex = 0
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the visible grid columns to an .xls book, with captions in row 0 and data from row 1.
    ''' A successful save also writes a delimited text copy under .\REPORT\. When configured, it
    ''' also runs a custom record export to a text file.
    ''' </summary>
    Private Sub cmdExportToExcel_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdExportToExcel.Click
        Dim FTitle As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor

            '建立一個excel,在book裏出現一個sheet
            Dim book As New C1.C1Excel.C1XLBook


            '取得第一個Sheet的參考
            Dim sheet As C1.C1Excel.XLSheet = book.Sheets(0)

            '讀取欄位名稱,0為第一行,1為第一列……，也就是excel的行列
            Dim cnt As Integer = 0
            Dim dataColumn As C1.Win.C1TrueDBGrid.C1DisplayColumn
            For i As Integer = 0 To C1TDBMain.Splits(0).DisplayColumns.Count - 1
                dataColumn = C1TDBMain.Splits(0).DisplayColumns(i)
                If dataColumn.Visible Then
                    sheet(0, cnt).Value = dataColumn.DataColumn.Caption
                    '設定excel裏col的寬度,excel是單位是1/156的文字寬度,excel會自動折行遮擋行高,所以*18是為了顯示效果,但沒法達到完美效果
                    sheet.Columns(cnt).Width = dataColumn.Width * 18
                    cnt = cnt + 1
                End If
            Next i
            '讀取資料
            Dim j As Integer
            Dim row As Integer
            For row = 0 To Me.C1TDBMain.Splits(0).Rows.Count - 1
                ' Moving the grid's current row makes DataColumn.Value below return that row's
                ' cell.
                C1TDBMain.Row = row
                cnt = 0
                For j = 0 To C1TDBMain.Splits(0).DisplayColumns.Count - 1
                    dataColumn = C1TDBMain.Splits(0).DisplayColumns(j)
                    If dataColumn.Visible Then
                        ' Numeric cells keep their numeric type in the sheet. Everything else is
                        ' written as text.
                        If IsNumeric(dataColumn.DataColumn.Value) Then
                            sheet(row + 1, cnt).Value = dataColumn.DataColumn.Value
                        Else
                            sheet(row + 1, cnt).Value = SetObjToStr(dataColumn.DataColumn.Value)
                        End If
                        cnt = cnt + 1
                    End If
                Next j
            Next row


            ' The suggested file name is the split caption followed by a "yyyy-MM-dd_HHmmss"
            ' timestamp.
            FTitle = C1TDBMain.Splits(0).Caption & "-" & Format(Now, "yyyy-MM-dd_HHmmss") & ".xls"
            Dim dlg As New SaveFileDialog()
            Dim fileName As String = ""
            dlg.FileName = FTitle
            dlg.Filter = " (*.xls)|*.xls"
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                fileName = dlg.FileName
                '儲存檔案,自動判斷是xls還是xml
                book.Save(fileName)
                ' The save dialog can change the working directory, so it is reset to the startup
                ' path before the relative .\REPORT\ paths are used.
                System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
            Else
                ' Cancelling disposes the book and exits. The Finally still restores the directory
                ' and cursor.
                book.Dispose()
                Exit Sub
            End If

            ' The delimiter comes from the "Delim" setting, and a single space is used when that
            ' setting is empty.
            If GetKeyVal("Delim") = "" Then
                C1TDBMain.ExportToDelimitedFile(".\REPORT\" & C1TDBMain.Splits(0).Caption & "-" & Format(Now, "yyyy-MM-dd_HHmmss") & ".txt", C1.Win.C1TrueDBGrid.RowSelectorEnum.AllRows, " ", "", "", True)
            Else
                C1TDBMain.ExportToDelimitedFile(".\REPORT\" & C1TDBMain.Splits(0).Caption & "-" & Format(Now, "yyyy-MM-dd_HHmmss") & ".txt", C1.Win.C1TrueDBGrid.RowSelectorEnum.AllRows, GetKeyVal("Delim"), "", "", True)
            End If

            ' The custom export runs only when an SQL text is configured. The setting key differs
            ' for SQL Server and Access.
            If GetKeyVal(IIf(isSqlServer, "custCardRecordExport4Sql", "custCardRecordExport")) <> "" Then
                Dim cnOLEDB As OleDb.OleDbConnection = Nothing
                Dim dtr As OleDb.OleDbDataReader = Nothing
                Dim tw As System.IO.StreamWriter = Nothing
                Try
                    Dim sSql1, sOrder As String


                    sSql1 = GetKeyVal(IIf(isSqlServer, "custCardRecordExport4Sql", "custCardRecordExport"))
                    sOrder = GetKeyVal("custCardRecordExportOrder")

                    'build sql for perform query
                    Dim whereStr As String
                    Dim bGroupFilter As Boolean = False
                    whereStr = " WHERE 1>0 "
                    ' The filters mirror cmdQuery_Click. The date bounds compare f_ReadDate
                    ' against full date and time values rather than a year-month.
                    If cbof_Group.Text <> resStr.GetString("strALL") Then
                        whereStr &= " AND ((f_GroupName = ? ) OR (f_GroupName like ?))"
                        bGroupFilter = True
                    End If

                    If cbof_ConsumerName.Text <> resStr.GetString("strALL") Then
                        whereStr &= " AND ([f_ConsumerID]= " & dvConsumers(cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID") & ")  "
                    End If

                    If cboStart.SelectedIndex = 1 Then
                        whereStr &= " AND ([f_ReadDate]>= " & PrepareStr(Format(dtpStartDate.Value, "yyyy-MM-dd") & " " & Format(dtpStartTime.Value, "H:mm:ss"), True, "yyyy-MM-dd H:mm:ss") & ")"
                    End If

                    If cboEnd.SelectedIndex = 1 Then
                        whereStr &= " AND ([f_ReadDate]<= " & PrepareStr(Format(dtpEndDate.Value, "yyyy-MM-dd") & " " & Format(dtpEndTime.Value, "H:mm:ss"), True, "yyyy-MM-dd H:mm:ss") & ")"
                    End If
                    ' The configured SQL must accept a WHERE clause appended after it, followed by
                    ' the configured ORDER BY text.
                    sSql1 &= " " & whereStr & " " & sOrder

                    cnOLEDB = New OleDb.OleDbConnection(g_cnStrAcc)
                    Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(sSql1, cnOLEDB)
                    If bGroupFilter Then
                        cmd.Parameters.AddWithValue("@GroupName", cbof_Group.Text)
                        cmd.Parameters.AddWithValue("@GroupNameLike", cbof_Group.Text & "\%")
                    End If

                    If cnOLEDB.State = ConnectionState.Closed Then cnOLEDB.Open()
                    dtr = cmd.ExecuteReader
                    Dim exportFileName As String

                    exportFileName = GetKeyVal("custCardRecordExportFileName")
                    If exportFileName = "" Then
                        exportFileName = "cardRecord.txt"
                        exportFileName = ".\REPORT\" & exportFileName
                    End If
                    ' False overwrites any existing file instead of appending to it.
                    tw = New System.IO.StreamWriter(exportFileName, False)

                    'Append the record to the file 
                    While dtr.Read
                        ' Only the first column of each row is written, with nothing added between
                        ' rows.
                        tw.Write(dtr(0))
                    End While
                    dtr.Close()
                    tw.Close() 'Close the file
                Catch ex As Exception
                    wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                Finally
                    If dtr IsNot Nothing Then dtr.Close()
                    If tw IsNot Nothing Then tw.Close()
                    If cnOLEDB IsNot Nothing Then cnOLEDB.Close()
                End Try

            End If

            MsgBox(resStr.GetString("strExportToExcel") & " " & fileName, MsgBoxStyle.OkOnly, MSGTITLE)
        Catch exp As Exception
            ' Any failure in the export is reported as the file being open, naming the suggested
            ' file.
            MsgBox(resStr.GetString("strFile") & FTitle & resStr.GetString("strWasOpen"), MsgBoxStyle.Critical, MSGTITLE)
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            System.IO.Directory.SetCurrentDirectory(Application.StartupPath)
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub dtpStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged

    End Sub

    Dim dfrmFind1 As New dfrmFind
    ''' <summary>
    ''' Both the form and the two combos route keys here. KeyPreview in the Load handler lets the
    ''' form see keys first.
    ''' </summary>
    Private Sub frmShiftData_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cbof_Group.KeyDown, cbof_ConsumerName.KeyDown
        Try
            ' VB's And binds tighter than Or, so this condition means Ctrl+F, or F3 alone.
            If e.Control And e.KeyCode = Keys.F Or e.KeyCode = Keys.F3 Then
                ' A single find dialog is reused. A second request while it is visible does
                ' nothing.
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    If dfrmFind1.Visible Then
                        Return
                    End If
                End If
                ' A focused list or combo becomes the search target. Otherwise the grid is
                ' searched.
                If TypeOf Me.ActiveControl Is System.Windows.Forms.ListBox OrElse TypeOf Me.ActiveControl Is System.Windows.Forms.ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(Me.C1TDBMain)
                    dfrmFind1.Show()
                End If
                Return
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        If e.Shift And e.Control Then
            If e.KeyCode = Keys.I Then
                copyCardRecord()
                Exit Sub
            End If

        End If
    End Sub
    ''' <summary>
    ''' Copies the selected grid rows to the clipboard as tab-separated text, one line per row. If
    ''' any columns are selected, only those are copied; otherwise every column is. Passing False
    ''' means the text is not kept on the clipboard after the application exits.
    ''' </summary>
    Public Sub copyCardRecord()
        Try
            Dim c1col As C1.Win.C1TrueDBGrid.C1DataColumn
            Dim str As String
            Dim r As Integer
            If C1TDBMain.SelectedRows.Count > 0 Then
                For Each r In C1TDBMain.SelectedRows
                    If C1TDBMain.SelectedCols.Count > 0 Then
                        For Each c1col In C1TDBMain.SelectedCols
                            str &= c1col.CellText(r) & vbTab
                        Next
                    Else
                        For Each c1col In C1TDBMain.Columns
                            str &= c1col.CellText(r) & vbTab
                        Next
                    End If
                    str &= vbCrLf
                Next
                Clipboard.SetDataObject(str, False)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub


    Private Sub C1TDBMain_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles C1TDBMain.AfterSort
        ' When the sort involves f_ReadDate and the view already has a sort, f_ReadDate ascending
        ' is appended as a tiebreaker.
        If e.Condition <> "" AndAlso e.Condition.IndexOf("f_ReadDate") >= 0 Then
            If Me.C1TDBMain.DataSource.sort <> "" Then
                Me.C1TDBMain.DataSource.sort = Me.C1TDBMain.DataSource.sort & ", [f_ReadDate] ASC "
            End If
        End If
    End Sub

    Private Sub cmdAutoArrange_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdAutoArrange.Click
        Dim fr As New dfrmAutoShift()
        ' The grid is requeried after the modal dialog closes so any changes made in the dialog
        ' appear.
        fr.ShowDialog()
        cmdQuery.PerformClick()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDelete.Click
        Dim fr As New dfrmShiftDelete()
        fr.ShowDialog()
        cmdQuery.PerformClick()
    End Sub

    Private Sub cmdClearAll_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdClearAll.Click
        ' The confirmation text is taken from the caption of C1CommandLink9.
        If MsgBox(C1CommandLink9.Text & " ?", MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            Dim il As Long
            Dim ws As New comShift
            ' Runs over a fixed wide date range. A return value of 0 means success, and any other
            ' value is turned into a message by errDesc.
            il = ws.shift_arrange_delete(0, CDate("2000-1-1"), CDate("2050-12-31"))

            If il = 0 Then
                MsgBox("OK!", MsgBoxStyle.Information, MSGTITLE)
                ' A Nothing sender refreshes the grid without a "no record" message if it comes
                ' back empty.
                cmdQuery_Click(Nothing, Nothing)
            Else
                MsgBox(ws.errDesc(il), MsgBoxStyle.Exclamation, MSGTITLE)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Day cells start at grid column 5, so the day number is the column minus 4. For example,
    ''' column 5 is day 01 and maps to field f_ShiftID_01. Any click outside a day cell leaves
    ''' bSelect False, and the Finally then asks the user to select a shift.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEdit.Click
        Dim bSelect As Boolean = False
        Try
            If C1TDBMain.DestinationCol >= 5 AndAlso C1TDBMain.DestinationRow >= 0 Then
                ' Cells holding a value below -1 cannot be edited. The exit still passes through
                ' the Finally, which shows the select-shift message.
                If dv(CM.Position)("f_ShiftID_" & (C1TDBMain.DestinationCol - 4).ToString.PadLeft(2, "0")) < -1 Then
                    Exit Sub
                End If

                bSelect = True
                Dim dfrmShiftEdit1 As New dfrmShiftEdit
                dfrmShiftEdit1.Text = dfrmShiftEdit1.Text & "  [" & dv(CM.Position)("f_ConsumerName") & " " & dv(CM.Position)("f_DateYM") & "-" & (C1TDBMain.DestinationCol - 4).ToString.PadLeft(2, "0") & "]"
                Try
                    ' The title gets the weekday of the date built from f_DateYM plus the day. A
                    ' failure here only affects the title.
                    dfrmShiftEdit1.Text &= "(" & weekdayToChsName(Format(CDate(dv(CM.Position)("f_DateYM") & "-" & (C1TDBMain.DestinationCol - 4).ToString.PadLeft(2, "0")).DayOfWeek)) & ")"
                Catch ex As Exception
                    wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                End Try

                If dfrmShiftEdit1.ShowDialog = DialogResult.OK Then
                    Dim curShiftID As Integer
                    curShiftID = dfrmShiftEdit1.shiftid

                    Dim ws As New comShift
                    Dim iL, i As Long
                    Dim curReadDate As Date
                    ' The date is built as the month plus the day at noon, for example "yyyy-MM-5
                    ' 12:00:00" for column 9.
                    curReadDate = CDate(dv(CM.Position)("f_DateYM") & "-" & (C1TDBMain.DestinationCol - 4) & " 12:00:00")
                    iL = ws.shift_arrange_update(CLng(dv(CM.Position)("f_ConsumerID")), curReadDate, curShiftID)
                    If iL = 0 Then
                        ' After a successful update, the matching row in the table is changed
                        ' directly, so the grid shows the new shift without a requery.
                        For i = 0 To dv.Count - 1
                            If ds.Tables("v_d_shiftdata").Rows(i)("f_RecID") = dv(CM.Position)("f_RecID") Then
                                ds.Tables("v_d_shiftdata").Rows(i)("f_ShiftID_" & (C1TDBMain.DestinationCol - 4).ToString.PadLeft(2, "0")) = curShiftID
                                Exit For
                            End If
                        Next
                    Else
                        MsgBox(ws.errDesc(iL), MsgBoxStyle.Exclamation, MSGTITLE)
                    End If

                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If bSelect = False Then MsgBox(resStr.GetString("strSelectShift"), MsgBoxStyle.Exclamation, MSGTITLE)
        End Try
    End Sub

    Private Sub C1TDBMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBMain.DoubleClick
        ' Double-click edits only while Edit is visible. Query-only operators have it hidden, so
        ' double-click does nothing for them.
        If cmdEdit.Visible = True Then
            cmdEdit.PerformClick()
        End If
    End Sub

    Private Sub cbof_ConsumerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.Leave
        ' Runs when focus leaves the consumer combo. This includes the focus move made at the
        ' start of cmdQuery_Click.
        checkUserValid(cbof_ConsumerName)
    End Sub

    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        ' While the startup timer is enabled, each tick sets the wait cursor again.
        ' startSlow_Invoker disables the timer when it finishes.
        Cursor.Current = Cursors.WaitCursor
    End Sub
End Class
