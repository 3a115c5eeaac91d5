' Exports the card-record grid to an Excel workbook and a delimited text file, and can also run a
' configured query to write a custom text export. It also saves and restores the grid layout,
' handles keyboard shortcuts and copy to the clipboard, colors rows, and keeps the reader list and
' the start-range combo in step. The export walks the rows of grid split 0 and reads values
' through C1TDBMain and the dv view. The custom export then rebuilds a WHERE clause from the same
' filter controls the query form uses. The start-range options "last 100" and "last 1000" are
' added and removed by the reader-list handler, and the export reads them back by index to bound
' record IDs.
Imports System.Data.OleDb
Imports System.IO
Partial Public Class frmCardRecords
    Inherits System.Windows.Forms.Form
#Region "windows窗体设计器生成的代码 "

    ''' <summary>
    ''' Declared WithEvents so that members of the class can handle its events with Handles clauses.
    ''' </summary>
    Private WithEvents photoAvi As dfrmPhotoAvi
#End Region
    Private Sub cmdExportToExcel_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdExportToExcel.Click
        Dim fname As String = ""
        ' An .xls sheet holds 65536 rows, and row 0 is taken by the header, so at most 65535 data
        ' rows fit.
        If C1TDBMain.Splits(0).Rows.Count > 65535 Then
            MsgBox(resStr.GetString("strExcelMaximRecord"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, MSGTITLE)
            Exit Sub
        End If
        Dim oXL As C1.C1Excel.C1XLBook
        Dim oSheet As C1.C1Excel.XLSheet
        Try
            Dim oDC As C1.Win.C1TrueDBGrid.C1DisplayColumn
            Dim i, irow, j As Integer
            Dim objCmd As OleDbCommand
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            oXL = New C1.C1Excel.C1XLBook
            oSheet = oXL.Sheets(0)

            ' j counts only visible columns, so hidden grid columns leave no gaps in the sheet.
            j = 0
            For i = 0 To C1TDBMain.Splits(0).DisplayColumns.Count - 1
                oDC = C1TDBMain.Splits(0).DisplayColumns(i)
                If oDC.Visible Then
                    oSheet(0, j).Value = oDC.DataColumn.Caption
                    ' The sheet column width is the grid display width scaled by a fixed factor.
                    oSheet.Columns(j).Width = oDC.Width * 18
                    j += 1
                End If
            Next
            For irow = 0 To C1TDBMain.Splits(0).Rows.Count - 1
                ' Moving the grid's current row makes DataColumn.Value below return this row's
                ' values.
                C1TDBMain.Row = irow
                ' The warn type is tested as a hex number, so a value such as "1A" passes and a
                ' non-hex value skips getDetailedRecord.
                If IsNumeric("&H" & dv.Item(irow).Item("f_WarnType")) Then getDetailedRecord(dv.Item(irow))
                j = 0
                For i = 0 To C1TDBMain.Splits(0).DisplayColumns.Count - 1
                    oDC = C1TDBMain.Splits(0).DisplayColumns(i)
                    If oDC.Visible Then
                        ' Numeric values are written as-is so they stay numbers in Excel, and the
                        ' rest go through SetObjToStr as text.
                        If IsNumeric(oDC.DataColumn.Value) Then
                            oSheet(irow + 1, j).Value = oDC.DataColumn.Value
                        Else
                            oSheet(irow + 1, j).Value = SetObjToStr(oDC.DataColumn.Value)
                        End If
                        j += 1
                    End If
                Next
            Next
            fname = C1TDBMain.Splits(0).Caption & "-" & Format(Now(), "yyyy-MM-dd_HHmmss") & ".xls"
            Dim sfd As New SaveFileDialog
            Dim s As String = ""
            sfd.FileName = fname
            sfd.Filter = " (*.xls)|*.xls"
            If sfd.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                s = sfd.FileName
                oXL.Save(s)
                ' The save dialog can change the process's current directory, so it is reset here
                ' because the ".\REPORT\" paths below are relative.
                Directory.SetCurrentDirectory(Application.StartupPath)
            Else
                ' On cancel, the workbook is dropped and nothing else is exported; the Finally
                ' block still restores the cursor.
                oXL.Dispose()
                Exit Sub
            End If
            ' A text copy of all rows is also written to the REPORT folder, using a space as the
            ' delimiter when no "Delim" key is set.
            If GetKeyVal("Delim") = "" Then
                C1TDBMain.ExportToDelimitedFile(".\REPORT\" & C1TDBMain.Splits(0).Caption & "-" & Format(Now(), "yyyy-MM-dd_HHmmss") & ".txt", C1.Win.C1TrueDBGrid.RowSelectorEnum.AllRows, " ", "", "", True)
            Else
                C1TDBMain.ExportToDelimitedFile(".\REPORT\" & C1TDBMain.Splits(0).Caption & "-" & Format(Now(), "yyyy-MM-dd_HHmmss") & ".txt", C1.Win.C1TrueDBGrid.RowSelectorEnum.AllRows, GetKeyVal("Delim"), "", "", True)
            End If
            ' The custom export runs only when the configuration holds a query under the key for
            ' the current backend.
            If GetKeyVal(IIf(isSqlServer, "custCardRecordExport4Sql", "custCardRecordExport")) <> "" Then
                Try
                    Dim s1, Sqlstr, s4Where, Sqlstr1 As String
                    Dim groupFilter As String = ""
                    Dim ire As OleDbDataReader
                    Dim mcnDB1 As New OleDbConnection(g_cnStrAcc)
                    If mcnDB1.State = ConnectionState.Closed Then mcnDB1.Open()
                    'Find  the max CardrecID id 
                    cardRecIDMax = 0   'init max
                    cardRecIDMin = 0
                    cardRecCount = 0
                    Sqlstr1 = "SELECT MAX(f_CardRecordID) from t_d_CardRecord "
                    objCmd = New OleDbCommand(Sqlstr1, mcnDB1)
                    ire = objCmd.ExecuteReader
                    If ire.Read Then
                        ' Prefixing "0" makes a NULL or empty MAX give 0, and a value such as
                        ' "123" reads as "0123", which is 123.
                        cardRecIDMax = CLng("0" & SetObjToStr(ire.Item(0)))
                    End If
                    ire.Close()
                    Sqlstr1 = "SELECT MIN(f_CardRecordID) from t_d_CardRecord "
                    objCmd = New OleDbCommand(Sqlstr1, mcnDB1)
                    ire = objCmd.ExecuteReader
                    If ire.Read Then cardRecIDMin = CLng("0" & SetObjToStr(ire.Item(0)))
                    ire.Close()
                    mcnDB1.Close()
                    ' Index 2 is the "last 100" entry added by clbReader_SelectedValueChanged. For
                    ' example, with a max of 5000 the lower bound becomes 4901, unless the table's
                    ' MIN is already higher.
                    If Me.cboStart.SelectedIndex = 2 Then
                        cardRecIDMin = Math.Max(cardRecIDMin, cardRecIDMax - 100 + 1)
                    End If
                    If Me.cboStart.SelectedIndex = 3 Then
                        cardRecIDMin = Math.Max(cardRecIDMin, cardRecIDMax - 1000 + 1)
                    End If

                    Sqlstr = GetKeyVal(IIf(isSqlServer, "custCardRecordExport4Sql", "custCardRecordExport"))
                    s1 = GetKeyVal("custCardRecordExportOrder")
                    ' The always-true "1>0" lets every later filter be appended with a leading
                    ' AND.
                    s4Where = " WHERE 1>0 "
                    If Me.cbof_ConsumerName.Text <> resStr.GetString("strALL") Then
                        ' The consumer list is offset by one from dvConsumers, matching the
                        ' leading "all" entry. An exact ID match avoids a LIKE that would match
                        ' too widely.
                        s4Where = s4Where & " AND ([f_ConsumerID]= " & dvConsumers.Item(Me.cbof_ConsumerName.SelectedIndex - 1).Item("f_ConsumerID") & ")  "     '解决like造成的全都包含  
                    ElseIf Me.cbof_Group.Text <> resStr.GetString("strALL") And Me.cbof_Group.Text <> "" Then
                        s4Where = s4Where & " AND ((f_GroupName = ? ) OR (f_GroupName like ?))"        '解决like造成的全都包含
                        groupFilter = Me.cbof_Group.Text
                    End If
                    moreReaderNameFilter = ""
                    If bControlByDoors Then
                        ' In door mode, no checked reader adds the always-false "1<0", so the
                        ' export returns no rows.
                        If clbReader.CheckedItems.Count = 0 Then
                            s4Where = s4Where & " AND 1<0 "
                        ElseIf clbReader.CheckedItems.Count = 1 Then
                            s4Where = s4Where & " AND f_ReaderName = " & PrepareStr(clbReader.CheckedItems.Item(0), False, "")
                        Else
                            Dim moreReaderNameFilter As String
                            ' With several readers checked, their names form an IN list. Door
                            ' names from v_b_Reader for matching readers in the fixed
                            ' reader-number list are then appended to the same list before it is
                            ' closed.
                            s4Where = s4Where & " AND f_ReaderName IN ( " & PrepareStr(clbReader.CheckedItems.Item(0), False, "")
                            moreReaderNameFilter = moreReaderNameFilter & "  f_ReaderName IN ( " & PrepareStr(clbReader.CheckedItems.Item(0), False, "")
                            For i = 1 To clbReader.CheckedItems.Count - 1
                                s4Where = s4Where & "," & PrepareStr(clbReader.CheckedItems.Item(i), False, "")
                                moreReaderNameFilter = moreReaderNameFilter & "," & PrepareStr(clbReader.CheckedItems.Item(i), False, "")
                            Next
                            Dim mcnDB2 As OleDbConnection = New OleDbConnection(g_cnStrAcc)
                            Dim objCmd2 As OleDbCommand
                            Dim ireader2 As OleDbDataReader
                            objCmd2 = New OleDbCommand("SELECT DISTINCT f_DoorName from v_b_Reader " & _
                                                  "WHERE f_ReaderNO IN ('R1-A','R2-A','R3-A','R4-A') AND " & moreReaderNameFilter & ")", mcnDB2)      'Sql,连接对象
                            mcnDB2.Open()
                            ireader2 = objCmd2.ExecuteReader
                            Do While ireader2.Read
                                s4Where = s4Where & "," & PrepareStr(ireader2.Item(0), False, "")
                                moreReaderNameFilter = moreReaderNameFilter & "," & PrepareStr(ireader2.Item(0), False, "")
                            Loop
                            ireader2.Close()
                            mcnDB2.Close()
                            s4Where = s4Where & ")"
                        End If
                    Else
                        ' Outside door mode, item 0 stands for all readers. The filter is added
                        ' only when item 0 is unchecked and the nonzero checked count converts to
                        ' True.
                        If Not clbReader.GetItemChecked(0) AndAlso clbReader.CheckedItems.Count Then
                            If clbReader.CheckedItems.Count = 1 Then
                                s4Where = s4Where & " AND f_ReaderName = " & PrepareStr(clbReader.CheckedItems.Item(0), False, "")
                            Else
                                Dim moreReaderNameFilter As String
                                s4Where = s4Where & " AND f_ReaderName IN ( " & PrepareStr(clbReader.CheckedItems.Item(0), False, "")
                                moreReaderNameFilter = moreReaderNameFilter & "  f_ReaderName IN ( " & PrepareStr(clbReader.CheckedItems.Item(0), False, "")
                                For i = 1 To clbReader.CheckedItems.Count - 1
                                    s4Where = s4Where & "," & PrepareStr(clbReader.CheckedItems.Item(i), False, "")
                                    moreReaderNameFilter = moreReaderNameFilter & "," & PrepareStr(clbReader.CheckedItems.Item(i), False, "")
                                Next
                                Dim mcnDB2 As OleDbConnection = New OleDbConnection(g_cnStrAcc)
                                Dim objCmd2 As OleDbCommand
                                Dim ireader2 As OleDbDataReader
                                objCmd2 = New OleDbCommand("SELECT DISTINCT f_DoorName from v_b_Reader " & _
                                                      "WHERE f_ReaderNO IN ('R1-A','R2-A','R3-A','R4-A') AND " & moreReaderNameFilter & ")", mcnDB2)      'Sql,连接对象
                                mcnDB2.Open()
                                ireader2 = objCmd2.ExecuteReader
                                Do While ireader2.Read
                                    s4Where = s4Where & "," & PrepareStr(ireader2.Item(0), False, "")
                                    moreReaderNameFilter = moreReaderNameFilter & "," & PrepareStr(ireader2.Item(0), False, "")
                                Loop
                                ireader2.Close()
                                mcnDB2.Close()
                                s4Where = s4Where & " ) "
                                moreReaderNameFilter = moreReaderNameFilter & "  ) "
                            End If
                        End If
                    End If

                    If Me.cboStart.SelectedIndex = 1 Then
                        s4Where = s4Where & " AND ([f_ReadDate]>= " & PrepareStr(Format(Me.dtpStartDate.Value, "yyyy-MM-dd") & " " & Format(Me.dtpStartTime.Value, "H:mm:ss"), True, "yyyy-MM-dd H:mm:ss") & ")"
                    End If
                    ' cardRecIDMin is above 0 whenever the table has rows, so the ID bound also
                    ' applies in the date modes, where it is just the table minimum.
                    If cardRecIDMin > 0 Then
                        s4Where = s4Where & " AND ([f_CardRecordID]>= " & cardRecIDMin & ")"
                    End If

                    If Me.cboEnd.SelectedIndex = 1 Then
                        s4Where = s4Where & " AND ([f_ReadDate]<= " & PrepareStr(Format(Me.dtpEndDate.Value, "yyyy-MM-dd") & " " & Format(Me.dtpEndTime.Value, "H:mm:ss"), True, "yyyy-MM-dd H:mm:ss") & ")"
                    End If

                    ' The configured query text is followed by the WHERE clause and the configured
                    ' order text, so that query must end where a WHERE can follow.
                    Sqlstr = Sqlstr & " " & s4Where & " " & s1

                    Dim mcnDB As OleDbConnection = New OleDbConnection(g_cnStrAcc)
                    Dim objCmd1 As OleDbCommand
                    Dim ireader As OleDbDataReader
                    objCmd1 = New OleDbCommand(Sqlstr, mcnDB)
                    objCmd1.CommandTimeout = 180
                    ' OleDb parameters are positional, so these must be added in the same order as
                    ' the two ? marks in the group filter.
                    If groupFilter <> "" Then
                        objCmd1.Parameters.AddWithValue("@GroupName", groupFilter)
                        objCmd1.Parameters.AddWithValue("@GroupLike", groupFilter & "\%")
                    End If
                    If mcnDB.State = ConnectionState.Closed Then mcnDB.Open()
                    ireader = objCmd1.ExecuteReader
                    Dim fname1 As String = GetKeyVal("custCardRecordExportFileName")
                    ' A configured file name is used as given, and only the default is placed
                    ' under the REPORT folder.
                    If fname1 = "" Then
                        fname1 = "cardRecord.txt"
                        fname1 = ".\REPORT\" & fname1
                    End If
                    Dim sr As New StreamWriter(fname1, False)
                    Do While ireader.Read
                        ' Only the first column of each row is written, with no separator added,
                        ' so any line breaks must come from the query's own output.
                        sr.Write(ireader.Item(0))
                    Loop
                    ireader.Close()
                    sr.Close()
                    mcnDB.Close()
                Catch ex As Exception
                    ' A failure here is only logged, and the Excel success message below is still
                    ' shown.
                    wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                End Try
            End If
            MsgBox(resStr.GetString("strExportToExcel") & " " & s, MsgBoxStyle.OKOnly, MSGTITLE)
        Catch ex As Exception
            ' Any failure in the main export is reported as the file being open, with the full
            ' error written to the log.
            MsgBox(resStr.GetString("strFile") & fname & resStr.GetString("strWasOpen"), MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Directory.SetCurrentDirectory(Application.StartupPath)
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub
    Private Sub dtpStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        ' Keeps the end date picker from going earlier than the chosen start date.
        Me.dtpEndDate.MinDate = Me.dtpStartDate.Value
    End Sub

    Private Sub frmCardRecords_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, cbof_Group.KeyDown, cbof_ConsumerName.KeyDown, cboReader.KeyDown
        Try
            If e.Shift And e.Control And e.KeyCode = 73 Then       'ctrl+shift+I
                copyCardRecord()
            End If
            If ((e.Control And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3) Then
                ' A single find dialog is reused. If it is already showing, the handler returns
                ' before the Enter check too.
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                ElseIf dfrmFind1.Visible Then
                    Exit Sub
                End If
                ' The find target is the focused list or combo, else the grid when the form raised
                ' the key, else the control that raised it.
                If TypeOf Me.ActiveControl Is ListBox OrElse TypeOf Me.ActiveControl Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                ElseIf sender Is Me Then
                    dfrmFind1.setObjtoFind(Me.C1TDBMain)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(sender)
                    dfrmFind1.Show()
                End If
            End If
            If e.KeyCode = Keys.Enter Then Me.cmdQuery.PerformClick()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds tab-separated text for the selected rows, using the selected columns if any and
    ''' otherwise all columns. Every cell is followed by a tab and every row ends in CRLF. Passing
    ''' False to SetDataObject leaves the text on the clipboard only while the program runs. With no
    ''' selected rows, the clipboard is left untouched.
    ''' </summary>
    Sub copyCardRecord()
        Dim oDcCol As C1.Win.C1TrueDBGrid.C1DataColumn
        Dim i As Integer
        Dim s As String
        Try
            If Me.C1TDBMain.SelectedRows.Count > 0 Then
                For Each i In Me.C1TDBMain.SelectedRows
                    If Me.C1TDBMain.SelectedCols.Count > 0 Then
                        For Each oDcCol In Me.C1TDBMain.SelectedCols
                            s &= oDcCol.CellText(i) & vbTab
                        Next
                    Else
                        For Each oDcCol In Me.C1TDBMain.Columns
                            s &= oDcCol.CellText(i) & vbTab
                        Next
                    End If
                    s &= vbCrLf
                Next
                Clipboard.SetDataObject(s, False)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

  
    Private Sub C1TDBMain_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles C1TDBMain.AfterSort
        If e.Condition <> "" Then
            ' When the user sorts on any column other than f_ReadDate, read date ascending is
            ' appended as a tiebreaker, so rows with equal keys stay in time order.
            If e.Condition.IndexOf("f_ReadDate") < 0 Then
                If Me.C1TDBMain.DataSource.sort <> "" Then
                    Me.C1TDBMain.DataSource.sort = Me.C1TDBMain.DataSource.sort & ", [f_ReadDate] ASC "
                End If
            End If
        End If
    End Sub


    Private Sub _tdbStyle_Save()
        Dim fname As String
        Try
            fname = "lfCardRecord"
            ' The path is relative to the current directory, which the export handler resets to
            ' the startup path.
            Me.C1TDBMain.SaveLayout("Style\" & fname & ".Cust.xml")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub _tdbStyle_Restore()
        Dim fname As String
        Dim fInfo As FileInfo
        Try
            fname = "lfCardRecord"
            fname = ".\Style\" & fname & ".Cust.xml"
            fInfo = New FileInfo(fname)
            ' Restoring the default deletes the saved custom layout file, if one exists.
            If fInfo.Exists Then fInfo.Delete()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdSaveLayout_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdSaveLayout.Click
        If MsgBox(C1CommandLink6.Text & " ?", MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then Exit Sub
        _tdbStyle_Save()
    End Sub

    Private Sub cmdRestoreDefaultLayout_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdRestoreDefaultLayout.Click
        If MsgBox(C1CommandLink7.Text & " ?", MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then Exit Sub
        ' The file is removed before _settdbStyle runs and the query reloads, so those steps see
        ' no custom layout file.
        _tdbStyle_Restore()
        _settdbStyle()
        cmdQuery.PerformClick()
    End Sub

    Private Sub frmCardRecords_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Clears the shared run-information globals when the form closes.
        gRunInfo = ""   '运行信息
        gRunInfoQueryRecordIndex = ""   '记录索引
        gBDealing = False      '正在处理信息
        gRunInfo2 = ""
    End Sub

    Private Sub C1TDBMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBMain.Click
    End Sub
    Private Sub C1TDBMain_FetchRowStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchRowStyleEventArgs) Handles C1TDBMain.FetchRowStyle
        Dim nWarnType As Integer
        Dim sRemark As String
        Try
            nWarnType = 0
            sRemark = ""
            ' When the camera view button is shown, a row whose record ID has a .JPG or .bmp file
            ' in the photo folder is drawn in blue. This check runs for each row the grid fetches
            ' a style for.
            If Me.cmdCameraView.Visible Then
                If FileIsExisted(gPath4PhotoAvi & dv(e.Row)("f_CardRecordID") & ".JPG") Then
                    e.CellStyle.ForeColor = Color.Blue
                ElseIf FileIsExisted(gPath4PhotoAvi & dv(e.Row)("f_CardRecordID") & ".bmp") Then
                    e.CellStyle.ForeColor = Color.Blue
                End If
            End If
            ' Uses the same hex test on the warn type as the Excel export.
            If IsNumeric("&H" & dv(e.Row)("f_WarnType")) Then getDetailedRecord(dv(e.Row))
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub


    Private Sub clbReader_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clbReader.SelectedValueChanged
        Dim i As Integer
        Try
            ' In door mode the reader list is left free of these rules.
            If bControlByDoors Then Exit Sub
            ' Checking item 0 ("all readers") unchecks every other reader. It also adds the
            ' last-100 and last-1000 start options, if they are not already there, and selects
            ' last 100, which the export reads back as index 2.
            If Me.clbReader.SelectedIndex = 0 Then
                If Me.clbReader.GetSelected(Me.clbReader.SelectedIndex) Then
                    If Me.clbReader.Items.Count > 1 Then
                        For i = 1 To Me.clbReader.Items.Count - 1
                            Me.clbReader.SetItemChecked(i, False)
                        Next
                    End If
                    If Me.cboStart.Items.Count < 4 Then
                        Me.cboStart.Items.Add(resStr.GetString("strLast100"))
                        Me.cboStart.Items.Add(resStr.GetString("strLast1000"))
                        Me.cboStart.SelectedIndex = 2
                    End If
                End If
            ElseIf Me.clbReader.SelectedIndex >= 1 Then
                If Me.clbReader.GetSelected(Me.clbReader.SelectedIndex) Then
                    Me.clbReader.SetItemChecked(0, False)
                End If
                If Me.cboStart.Items.Count > 2 Then
                    Me.cboStart.SelectedIndex = 1
                    Me.cboStart.Items.Remove(resStr.GetString("strLast100"))
                    Me.cboStart.Items.Remove(resStr.GetString("strLast1000"))
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cbof_ConsumerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.Leave
        ' Checks the consumer name typed into the combo once focus leaves it.
        checkUserValid(Me.cbof_ConsumerName)
    End Sub

End Class
