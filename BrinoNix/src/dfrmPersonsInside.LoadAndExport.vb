' Runs the form that lists people inside and exports them. Loading is split in two: the Load
' handler sets up the date controls and starts a background thread running startSlow. startSlow
' fills the shared datasets (dsConsumers/dtConsumers/dvConsumers for people, and ds for the in/out
' detail schemas and the reader list) over an OLE DB connection. It then uses BeginInvoke to
' marshal _settdbStyle and startSlow_Invoker back onto the UI thread, where the combos are filled
' and selected. Handlers filter consumers by group and export the visible grid columns to an .xls
' file. They also copy selected cells to the clipboard, save or delete a custom grid layout, and
' clear global flags on close.
Imports C1.Win.C1Command
Imports C1.Win.C1TrueDBGrid
Imports C1.C1Excel
Imports System.IO
Imports System.Threading
Imports System.Globalization

Partial Public Class dfrmPersonsInside
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the background thread started in Load and touches controls only through BeginInvoke.
    ''' Each Try block logs its own failure and carries on, so startSlow_Invoker is still queued
    ''' even when a query fails.
    ''' </summary>
    Public Sub startSlow()
        Dim cmd As OleDb.OleDbCommand
        Dim cn As OleDb.OleDbConnection
        cn = New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cur As Cursor = Cursor.Current

        Dim sSql As String
        Dim delg As System.Windows.Forms.MethodInvoker = New MethodInvoker(AddressOf startSlow_Invoker)
        Dim delgSettdbStyle As System.Windows.Forms.MethodInvoker = New MethodInvoker(AddressOf _settdbStyle)
        Try
            ' The styling delegate is queued before startSlow_Invoker. Both go through the same UI
            ' message queue, so _settdbStyle runs first.
            Me.BeginInvoke(delgSettdbStyle)
            Cursor.Current = Cursors.WaitCursor


            dsConsumers = New DataSet("Users")
            ds = New DataSet("dsInOutDetail")
            ' f_UserFullName is the name, a dash, and then the work number, the card number if the
            ' work number is null, or nothing. For example, "Lee" with WorkNo null and CardNO
            ' 12345 gives "Lee-12345", and both null gives "Lee-". The SQL Server branch converts
            ' the numbers with CONVERT, while the Access branch uses IIF/ISNULL instead.
            If wgTools.isSqlServer Then
                sSql = " SELECT *,0 AS bHave,  [f_ConsumerName] + '-' + " _
                 + "CASE WHEN [f_WorkNo]  IS NULL THEN CASE WHEN [f_CardNO]  IS NULL THEN '' " _
                 + "ELSE  CONVERT(nvarchar(50),[f_CardNO])   END ELSE  CONVERT(nvarchar(50),[f_WorkNo])   END  "
                sSql += " as [f_UserFullName]  FROM [v_b_ConsumerIDCard] "
            Else
                sSql = " SELECT *, 0 AS bHave, [f_ConsumerName] +  '-' +  " _
                 + "IIF(ISNULL([f_WorkNo]), IIF(ISNULL([f_CardNO]),'',([f_CardNO])) ,[f_WorkNo])   "
                sSql += " as [f_UserFullName]  FROM [v_b_ConsumerIDCard]  "
            End If
            cmd = New OleDb.OleDbCommand(sSql, cn)

            daConsumers = New OleDb.OleDbDataAdapter(cmd)
            dsConsumers.Clear()

            daConsumers.Fill(dsConsumers, "Consumers")
            dtConsumers = dsConsumers.Tables("Consumers")

            ' dvConsumers is the view that cbof_Group_SelectedIndexChanged filters to rebuild the
            ' consumer combo.
            dvConsumers = New DataView(dtConsumers)
            dvConsumers.RowFilter = ""
            ' Makes f_UserFullName the primary key. If two consumers produce the same full name,
            ' the assignment throws and is only logged, and the table stays loaded without a key.
            Try
                Dim colPK(1) As DataColumn
                colPK(0) = dtConsumers.Columns("f_UserFullName")
                dtConsumers.PrimaryKey = colPK
                dtConsumers.AcceptChanges()
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try

        Try
            ' WHERE 1<0 returns no rows, so the two Fill calls only create the empty InOutDetail
            ' and OutSideDetail tables with these column names and types, ready to be filled
            ' later.
            sSql = " SELECT  0 as f_ConsumerID, '' AS f_GroupName, 0 as f_ConsumerNO, '' as f_WorkNo, '' AS f_ConsumerName," _
                + "t_d_CardRecord.f_ReadDate as f_ReadDateIn, t_d_CardRecord.f_ReadDate as f_ReadDateOut, 0 as f_TotalStay, '' as [f_DoorName]  "
            sSql += " FROM t_d_CardRecord "
            sSql += " WHERE 1<0 "

            cmd = New OleDb.OleDbCommand(sSql, cn)
            da = New OleDb.OleDbDataAdapter(cmd)

            da.Fill(ds, "InOutDetail")
            da.Fill(ds, "OutSideDetail")

            ' Only readers whose controller ID is below 600000 are loaded into the v_b_reader
            ' table.
            sSql = "Select * from v_b_reader " _
                + " WHERE v_b_reader.f_ControllerID < 600000 "
            cmd = New OleDb.OleDbCommand(sSql, cn)
            da = New OleDb.OleDbDataAdapter(cmd)
            da.Fill(ds, "v_b_reader")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        ' Restores the cursor and queues the UI-side half of loading whatever happened above.
        Try
            Cursor.Current = cur
            Me.BeginInvoke(delg)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after startSlow. The tables are loaded and the door data refreshed
    ''' before the combo indexes are set. Setting SelectedIndex raises the SelectedIndexChanged
    ''' handlers; for example, selecting group 0 rebuilds cbof_ConsumerName from dvConsumers.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Dim cur As Cursor = Cursor.Current
        Try
            Cursor.Current = Cursors.WaitCursor
            _dataTableLoad()
            _allDoordataRefresh()

            If cbof_Group.Items.Count > 0 Then cbof_Group.SelectedIndex = 0
            If cboReader.Items.Count > 0 Then cboReader.SelectedIndex = 0
            ' In door-controlled mode, the start choice is forced to index 1 (a specific date and
            ' time), and the "last 100" and "last 1000" options are removed from cboStart.
            If bControlByDoors Then
                cboStart.SelectedIndex = 1
                cboStart.Items.Remove(resStr.GetString("strLast100"))
                cboStart.Items.Remove(resStr.GetString("strLast1000"))
            End If

            ' Index 0 is the "all" entry that the group handler always inserts first.
            cbof_ConsumerName.SelectedIndex = 0
            C1TDBMain.AllowUpdate = False
            replaceStr4Control(Me, True)
            bDontDisplayMsg = True

            Me.Refresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = cur
            TimerStartSlow.Enabled = False
            Cursor.Current = Cursors.Default
            bStarting = False
        End Try
    End Sub

    ''' <summary>
    ''' gBDealing is set here and cleared again in frmPersonsInside_Closed.
    ''' </summary>
    Private Sub frmPersonsInside_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gBDealing = True
        updateColorOfC1ToolBar(C1ToolBar1)
        cmdExportToExcel.Enabled = False
        cmdPrint.Enabled = False
        cboEnd.SelectedIndex = 0
        cboEnd.DropDownStyle = ComboBoxStyle.DropDownList
        dtpEndDate.Enabled = False
        dtpEndTime.Enabled = False
        dtpEndDate.Value = Today
        ' cboStart is set to 0 and then to 1, and each change raises
        ' cboStart_SelectedIndexChanged. The first change resets dtpEndDate.MinDate to 2000-1-1,
        ' and the second enables the start date pickers.
        cboStart.SelectedIndex = 0
        cboStart.DropDownStyle = ComboBoxStyle.DropDownList
        dtpStartDate.Enabled = False
        dtpStartTime.Enabled = False
        cboStart.SelectedIndex = 1
        cboEnd.SelectedIndex = 1
        dtpStartDate.Text = Format(Today, "yyyy-MM-dd")
        cmdPrint.Enabled = False
        txtPersons.ForeColor = Color.Blue
        txtPersons.BackColor = Color.White
        txtPersons.ReadOnly = True
        C1TDBMain.VScrollBar.Style = ScrollBarStyleEnum.Always
        C1DockingTab1.SelectedTab = C1DockingTabPage1
        replaceStr4Control(Me, True)
        ' The thread is given the configured UI culture so that resource lookups made on it match
        ' the form. IsBackground stops the thread from keeping the process alive after the form
        ' closes.
        startSlowThread = New System.Threading.Thread(AddressOf startSlow)
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Index 1 means a user-chosen start date and time. Any other choice disables the pickers and
    ''' lowers the end date's minimum to 2000-1-1, because the start date no longer bounds it.
    ''' </summary>
    Private Sub cboStart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStart.SelectedIndexChanged
        If cboStart.SelectedIndex = 1 Then
            dtpStartDate.Enabled = True
            dtpStartTime.Enabled = True
        Else
            dtpStartDate.Enabled = False
            dtpStartTime.Enabled = False
            dtpEndDate.MinDate = "2000-1-1"
        End If
    End Sub

    ''' <summary>
    ''' Index 1 enables the end pickers. The end minimum is relaxed only when the start is not a
    ''' chosen date, because otherwise dtpStartDate_ValueChanged keeps it tied to the start date.
    ''' </summary>
    Private Sub cboEnd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEnd.SelectedIndexChanged
        If cboEnd.SelectedIndex = 1 Then
            dtpEndDate.Enabled = True
            dtpEndTime.Enabled = True
            If cboStart.SelectedIndex <> 1 Then dtpEndDate.MinDate = "2000-1-1"
        Else
            dtpEndDate.Enabled = False
            dtpEndTime.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Item 0 with an empty first group ID shows everyone. Otherwise the filter matches the exact
    ''' group name or any name that starts with it followed by a backslash, so "Sales" matches
    ''' "Sales" and "Sales\East" but not "SalesX". Single quotes are doubled so the group name
    ''' cannot break the filter string.
    ''' </summary>
    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Dim intCounter As Integer

        Try
            If cbof_Group.SelectedIndex = 0 AndAlso arrGroupID(0) = "" Then
                dvConsumers.RowFilter = ""
            Else
                dvConsumers.RowFilter = " (f_GroupName = '" & Replace(cbof_Group.Text, "'", "''") + "' ) OR (f_GroupName like '" & Replace(cbof_Group.Text, "'", "''") & "\%')"
            End If
            ' arrConsumerCMIndex runs parallel to the combo items. Slot 0 holds "" for the "all"
            ' entry, and slot n holds the dvConsumers row index of combo item n, which is n-1.
            cbof_ConsumerName.Items.Clear()
            arrConsumerCMIndex.Clear()
            cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))
            arrConsumerCMIndex.Add("")
            For intCounter = 0 To dvConsumers.Count - 1
                cbof_ConsumerName.Items.Add(dvConsumers.Item(intCounter).Item("f_UserFullName"))
                arrConsumerCMIndex.Add(intCounter)
            Next
            cbof_ConsumerName.SelectedIndex = 0

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the active grid to a new C1XLBook. Row 0 holds the captions of the visible columns,
    ''' and each grid row becomes a sheet row one lower.
    ''' </summary>
    Private Sub cmdExportToExcel_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdExportToExcel.Click
        Try
            Dim grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid
            Dim excelDoc As C1XLBook
            Dim col As C1DisplayColumn
            Dim j, i, k As Integer
            Dim table As String
            Dim saveDialog As SaveFileDialog
            Dim mySheet As XLSheet
            TopMost = False

            table = ""
            grid = C1TDBMain
            ' The Outside grid is chosen when page 3 of C1DockingTab2 is selected; otherwise
            ' C1TDBMain is used.
            If C1DockingTab1.SelectedTab Is C1DockingTabPage1 Then
                grid = C1TDBMain
            End If
            If C1DockingTab2.SelectedTab Is C1DockingTabPage3 Then
                grid = Me.C1TDBOutside
            End If
            ' An .xls sheet holds 65536 rows, and one row is taken by the header, so at most 65535
            ' data rows can be exported.
            If grid.Splits(0).Rows.Count > 65535 Then
                MsgBox(resStr.GetString("strExcelMaximRecord"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If
            Try
                Cursor.Current = Cursors.WaitCursor
                excelDoc = New C1XLBook

                mySheet = excelDoc.Sheets(0)

                k = 0
                For j = 0 To grid.Splits(0).DisplayColumns.Count - 1
                    col = grid.Splits(0).DisplayColumns(j)
                    If col.Visible Then
                        mySheet(0, k).Value = col.DataColumn.Caption
                        ' The sheet width is the grid column width times 18, so a 100-pixel column
                        ' becomes 1800.
                        mySheet.Columns(k).Width = col.Width * 18
                        k += 1
                    End If
                Next
                For i = 0 To grid.Splits(0).Rows.Count - 1
                    ' Moving grid.Row makes DataColumn.Value return that row's cell, so the inner
                    ' loop reads row i.
                    grid.Row = i
                    k = 0
                    For j = 0 To grid.Splits(0).DisplayColumns.Count - 1
                        col = grid.Splits(0).DisplayColumns(j)
                        If col.Visible Then
                            ' Numeric cells are stored as numbers so Excel can calculate with
                            ' them; anything else is converted to text with SetObjToStr.
                            If IsNumeric(col.DataColumn.Value) Then
                                mySheet(i + 1, k).Value = col.DataColumn.Value
                            Else
                                mySheet(i + 1, k).Value = wgTools.SetObjToStr(col.DataColumn.Value)
                            End If
                            k += 1
                        End If
                    Next
                Next


                ' The suggested file name is the split caption, a dash, the current time formatted
                ' as yyyy-MM-dd_HHmmss, and ".xls".
                table = grid.Splits(0).Caption & "-" & Format(Now, "yyyy-MM-dd_HHmmss") & ".xls"

                saveDialog = New SaveFileDialog
                Dim sFile As String = ""
                saveDialog.FileName = table
                saveDialog.Filter = " (*.xls)|*.xls"

                If saveDialog.ShowDialog(Me) = DialogResult.OK Then
                    sFile = (saveDialog.FileName())

                    excelDoc.Save(sFile)
                    ' The save dialog can change the process's current directory. It is reset to
                    ' the startup path because relative paths such as "Style\..." used by the
                    ' layout methods depend on it.
                    Directory.SetCurrentDirectory(Application.StartupPath)
                Else
                    excelDoc.Dispose()
                    Exit Sub
                End If

                MsgBox(resStr.GetString("strExportToExcel") + " " & sFile, MsgBoxStyle.OkOnly, MSGTITLE)

            Catch ex As Exception
                ' Any failure while building or saving the book is reported with the "file was
                ' open" message.
                MsgBox(resStr.GetString("strFile") & table & resStr.GetString("strWasOpen"), MsgBoxStyle.Critical, MSGTITLE)
                iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                Cursor.Current = Cursors.Default
            End Try

        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' TopMost is turned off while the dialogs are open so they are not hidden behind the
            ' form, and it is restored here on every exit path.
            Directory.SetCurrentDirectory(Application.StartupPath)
            TopMost = True
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the end date from being set earlier than the start date.
    ''' </summary>
    Private Sub dtpStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged

        dtpEndDate.MinDate = dtpStartDate.Value

    End Sub

    Private Sub frmPersonsInside_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, cbof_Group.KeyDown, cbof_ConsumerName.KeyDown, cboReader.KeyDown
        Try
            If e.Shift And e.Control And e.KeyCode = Keys.I Then
                copyCardRecord()
            End If
            If (e.Control And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3 Then
                Dim tdbTmp As C1TrueDBGrid
                ' A single find dialog is reused. If it is already showing, the key press is
                ' ignored.
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    If dfrmFind1.Visible Then Exit Sub
                End If
                ' A focused ListBox or ComboBox is searched directly. A key press coming from the
                ' form itself searches the main grid, and otherwise the control that raised the
                ' key press is searched.
                If TypeOf (Me.ActiveControl) Is ListBox OrElse TypeOf (Me.ActiveControl) Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                ElseIf sender Is Me Then
                    tdbTmp = C1TDBMain
                    If C1DockingTab1.SelectedTab Is C1DockingTabPage1 Then
                        tdbTmp = C1TDBMain
                    End If
                    dfrmFind1.setObjtoFind(tdbTmp)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(sender)
                    dfrmFind1.Show()

                End If
            End If
            ' Enter acts as a shortcut for the query button.
            If e.KeyCode = Keys.Return Then
                cmdQuery.PerformClick()
            End If
            'ctrl+A  chose all readers in checked list
            If e.Control And e.KeyCode = Keys.A Then
                Dim i As Long
                For i = 0 To clbReader.Items.Count - 1
                    clbReader.SetItemChecked(i, True)
                Next
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one text line per selected row. The line holds the selected columns' cell text, or
    ''' every column when no column is selected, each followed by a tab, and the line ends with
    ''' CRLF. For example, two rows with columns A and B give "a1&lt;tab&gt;b1&lt;tab&gt;CRLF
    ''' a2&lt;tab&gt;b2&lt;tab&gt;CRLF".
    ''' </summary>
    Public Sub copyCardRecord()
        Dim row As Integer
        Dim aColumn As C1DataColumn, rowValue As String
        Try
            Dim tdbTmp As C1TrueDBGrid = Me.C1TDBMain
            If C1DockingTab1.SelectedTab Is C1DockingTabPage1 Then
                tdbTmp = C1TDBMain
            End If

            If tdbTmp.SelectedRows.Count > 0 Then
                For Each row In tdbTmp.SelectedRows
                    If tdbTmp.SelectedCols.Count > 0 Then
                        For Each aColumn In tdbTmp.SelectedCols
                            rowValue = rowValue & aColumn.CellText(row) & Chr(9)
                        Next
                    Else
                        For Each aColumn In tdbTmp.Columns
                            rowValue = rowValue & aColumn.CellText(row) & Chr(9)
                        Next
                    End If
                    rowValue = rowValue & vbCrLf
                Next
                'Can't use simply "Clipboard.SetText" method!!!!!
                Clipboard.SetDataObject(rowValue, False)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' After the user sorts, f_ReadDateIn ascending is added as a tie-breaker unless the sort
    ''' condition already names it. For example, "[f_ConsumerName] DESC" becomes "[f_ConsumerName]
    ''' DESC, [f_ReadDateIn] ASC".
    ''' </summary>
    Private Sub C1TDBMain_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles C1TDBMain.AfterSort
        If e.Condition <> "" Then
            If e.Condition.IndexOf("f_ReadDateIn") >= 0 Then Exit Sub
            If C1TDBMain.DataSource.sort <> "" Then C1TDBMain.DataSource.sort = C1TDBMain.DataSource.sort & ", [f_ReadDateIn] ASC "
        End If
    End Sub

    ''' <summary>
    ''' Saves the grid layout to Style\lfPersonsInside.Cust.xml, a path relative to the current
    ''' directory.
    ''' </summary>
    Private Sub _tdbStyle_Save()
        Try
            Dim tdbTmp As C1TrueDBGrid = Me.C1TDBMain
            If C1DockingTab1.SelectedTab Is C1DockingTabPage1 Then
                tdbTmp = C1TDBMain
            End If
            Dim strLayoutName As String = "lfPersonsInside"
            tdbTmp.SaveLayout("Style\" & strLayoutName & ".Cust.xml")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Restoring the default layout means deleting the saved custom layout file; nothing is
    ''' reloaded here.
    ''' </summary>
    Private Sub _tdbStyle_Restore()
        Try
            Dim tdbTmp As C1TrueDBGrid = Me.C1TDBMain
            If C1DockingTab1.SelectedTab Is C1DockingTabPage1 Then
                tdbTmp = C1TDBMain
            End If
            Dim strLayoutName As String = "lfPersonsInside"
            Dim fi As IO.FileInfo = New IO.FileInfo(".\Style\" & strLayoutName & ".Cust.xml")

            If fi.Exists Then
                fi.Delete()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation, using the command link text as the question, before saving the
    ''' layout.
    ''' </summary>
    Private Sub cmdSaveLayout_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdSaveLayout.Click
        Try
            TopMost = False
            If MsgBox(C1CommandLink6.Text & " ?", MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then
                Exit Sub
            End If
            _tdbStyle_Save()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            TopMost = True
        End Try
    End Sub

    Private Sub cmdRestoreDefaultLayout_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdRestoreDefaultLayout.Click
        Try
            TopMost = False
            If MsgBox(C1CommandLink7.Text & " ?", MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then
                Exit Sub
            End If

            ' The custom file is deleted first, so _settdbStyle reapplies the styling without it.
            _tdbStyle_Restore()
            _settdbStyle()

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            TopMost = True
        End Try
    End Sub

    ''' <summary>
    ''' Clears the global run-info strings and gBDealing, which was set in the Load handler.
    ''' </summary>
    Private Sub frmPersonsInside_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        gRunInfo = ""
        gRunInfoQueryRecordIndex = ""
        gBDealing = False
    End Sub

    Private Sub C1TDBMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBMain.Click

    End Sub

    Private Sub clbReader_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbReader.SelectedValueChanged
        Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' When focus leaves the consumer combo, the typed name is passed to checkUserValid.
    ''' </summary>
    Private Sub cbof_ConsumerName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.Leave
        checkUserValid(cbof_ConsumerName)


    End Sub

    Private Sub clbReader_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedValueChanged, cbof_ConsumerName.SelectedValueChanged, clbReader.SelectedIndexChanged
    End Sub
End Class
