' Sets up and feeds the card-record grid of the form and loads the reader and door lists used to
' filter it. The grid layout comes from the first XML file found, trying the customised file, then
' the culture-specific one, then the default. _settdbStyle binds the grid to a view over a table
' filled from a stored procedure, and updateGrid_Invoker later merges prepared datasets from dsAll
' into that same ds, so the grid shows new rows without rebinding. The dsAll chunks are merged in
' index order, guided by the bDsAllLoaded ready flags and loadedDsIndex. _allDoordataRefresh fills
' doorTable and the two reader lists from the database over one connection that each block opens
' and closes.
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Text
Imports System.Drawing.Drawing2D
Imports C1.C1Excel
Imports C1.Win.C1TrueDBGrid
Imports System.Drawing.Printing
Partial Public Class frmCardRecords
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' View over the "v_d_CardRecord_ALL" table of ds that the grid is bound to; its Count and
    ''' RowFilter drive paging, button state and the status text.
    ''' </summary>
    Private WithEvents dv As DataView
    Private WithEvents dvConsumers As DataView


#Region "多线程"

#End Region
    ''' <summary>
    ''' Applies the saved layout to the grid without touching its data source; replaceStr4Control on
    ''' the whole form sits outside the Try, so the form's strings are replaced even when the layout
    ''' fails to load.
    ''' </summary>
    Private Sub _tdbStyle()
        Try
            With C1TDBMain

                Dim myLayoutString As String = "lfCardRecord"
                ' Fallback order: user-customised layout first, then the layout for
                ' g_CultureInfoStr, then the plain default file.
                If FileIsExisted("Style\" & myLayoutString & ".Cust.xml") = True Then
                    .LoadLayout("Style\" & myLayoutString & ".Cust.xml")
                Else
                    If FileIsExisted("Style\" & myLayoutString & "." & g_CultureInfoStr & ".xml") = True Then
                        .LoadLayout("Style\" & myLayoutString & "." & g_CultureInfoStr & ".xml")
                    Else
                        .LoadLayout("Style\" & myLayoutString & ".xml")
                    End If
                End If


                .Splits(0).HScrollBar.Height = 19

                .Splits(0).ExtendRightColumn = True
                replaceStr4Control(C1TDBMain, True)
            End With

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        replaceStr4Control(Me, True)
    End Sub


    ''' <summary>
    ''' Binds the grid first and only then loads the layout, so the layout is applied to columns
    ''' that already exist in the bound table.
    ''' </summary>
    Private Sub _settdbStyle()
        Try
            Dim cn As New OleDbConnection(g_cnStrAcc)

            Dim cmd As New OleDbCommand
            cmd.Connection = cn
            cmd.CommandText = "sp_wg_GetCardRecordByGroupUserRecID"
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@ReaderName", OleDbType.Char, 255)
            cmd.Parameters.Add("@startRecID", OleDbType.BigInt)
            cmd.Parameters.Add("@endRecID", OleDbType.BigInt)
            cmd.Parameters.Add("@startDateTime", OleDbType.Char, 255)
            cmd.Parameters.Add("@endDateTime", OleDbType.Char, 255)

            cmd.Parameters.Add("@groupName", OleDbType.Char, 255)
            cmd.Parameters.Add("@userId", OleDbType.Char, 255)
            ' These placeholder values give a start record ID (1) above the end record ID (0); the
            ' fill here serves to create the table and bind the grid, while rows arrive later
            ' through merges into ds.
            cmd.Parameters(0).Value = 0
            cmd.Parameters(1).Value = 1
            cmd.Parameters(2).Value = 0
            cmd.Parameters(3).Value = "000"
            cmd.Parameters(4).Value = "000"
            cmd.Parameters(5).Value = "000"
            cmd.Parameters(6).Value = "000"
            ds = New DataSet("CardRecords")
            da = New OleDbDataAdapter(cmd)
            da.Fill(ds, "v_d_CardRecord_ALL")
            ' The view and CM are built on this table, and every later ds.Merge into it shows up
            ' in the grid through dv.
            dv = New DataView(ds.Tables("v_d_CardRecord_ALL"))
            C1TDBMain.DataSource = dv
            CM = CType(C1TDBMain.BindingContext(dv), CurrencyManager)

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try

        Try
            With C1TDBMain

                Dim myLayoutString As String = "lfCardRecord"
                If FileIsExisted("Style\" & myLayoutString & ".Cust.xml") = True Then
                    .LoadLayout("Style\" & myLayoutString & ".Cust.xml")
                Else
                    If FileIsExisted("Style\" & myLayoutString & "." & g_CultureInfoStr & ".xml") = True Then
                        .LoadLayout("Style\" & myLayoutString & "." & g_CultureInfoStr & ".xml")
                    Else
                        .LoadLayout("Style\" & myLayoutString & ".xml")
                    End If
                    Dim newColumn As New C1.Win.C1TrueDBGrid.C1DataColumn
                    newColumn.DataField = "f_WarnType"
                    newColumn.Caption = resStr.GetString("strDescription")
                    newColumn.ValueItems.Translate = True
                    ' With Translate on, a f_WarnType value of "0" is shown as an empty cell;
                    ' other values are shown as they are.
                    newColumn.ValueItems.Values.Add(New C1.Win.C1TrueDBGrid.ValueItem("0", ""))

                    .Columns.Add(newColumn)

                    ' The new column is the last one, so its display column is found at
                    ' Columns.Count - 1.
                    .Splits(0).DisplayColumns(.Columns.Count - 1).Visible = True

                    .Splits(0).DisplayColumns(.Columns.Count - 1).Width = 45

                    .Splits(0).DisplayColumns(.Columns.Count - 1).Style.HorizontalAlignment = AlignHorzEnum.Near
                    .Splits(0).DisplayColumns(.Columns.Count - 1).HeadingStyle.HorizontalAlignment = AlignHorzEnum.Center

                    ' Rebind(True) rebinds while keeping the columns just defined, including the
                    ' added f_WarnType column.
                    .Rebind(True)
                End If

                .Splits(0).HScrollBar.Height = 19
                .Splits(0).ExtendRightColumn = True
                ' Turns on per-row style fetching, so the grid raises its row-style event for each
                ' row it draws.
                .FetchRowStyles = True
                replaceStr4Control(C1TDBMain, True)
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        replaceStr4Control(Me, True)
    End Sub

    ''' <summary>
    ''' Both reader lists reuse the single connection cn; each block opens it and closes it in
    ''' Finally, so a failure in one block leaves it closed for the next.
    ''' </summary>
    Private Sub _allDoordataRefresh()
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            'doorTable
            Dim strDoorSQL As String = " SELECT *  FROM [v_b_door] " &
        " WHERE (v_b_Door.f_ControllerEnabled=1)"

            Dim cmd As OleDbCommand = New OleDbCommand(strDoorSQL, cn)

            Dim dsH As New DataSet("v_b_door")
            Dim daH As OleDbDataAdapter = New OleDbDataAdapter(cmd)
            daH.Fill(dsH, "alldoor")
            ' The table is copied out of the local dataset so doorTable and dvDoorTable2 stand on
            ' their own once dsH goes out of scope.
            doorTable = dsH.Tables("alldoor").Copy
            dvDoorTable2 = New DataView(doorTable)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try

        Try

            '载入经过控制的读卡器
            cboReader.Items.Clear()

            ' The "All" entry is always index 0 of the combo box, before any reader name.
            cboReader.Items.Add(resStr.GetString("strAll"))

            Dim cmdR As OleDbCommand
            cmdR = New OleDbCommand("Select * from v_b_reader  " &
                    "WHERE v_b_Reader.f_ControllerID < 600000 ", cn)

            Try
                cn.Open()
                Dim myReader As OleDbDataReader
                myReader = cmdR.ExecuteReader(CommandBehavior.Default)
                Dim sReaderName As String
                While myReader.Read
                    sReaderName = SetObjToStr(myReader("f_ReaderName"))
                    ' A name is added only when no existing item equals it, so repeated
                    ' reader names are listed once.
                    If Not cboReader.Items.Contains(sReaderName) Then
                        cboReader.Items.Add(sReaderName)
                    End If
                End While

            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                cn.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try

        Try

            '载入经过控制的读卡器
            clbReader.Items.Clear()

            clbReader.Items.Add(resStr.GetString("strAll"))
            Dim cmdR As OleDbCommand
            Dim sControlledDoorsStr As String = getDoorName4OperatorStr()

            cmdR = New OleDbCommand("Select * from v_b_reader  " &
                       "WHERE v_b_Reader.f_ControllerID < 600000 ", cn)


            ' When the first group ID is empty and the operator has a door list, the checked list
            ' drops its "All" entry, bControlByDoors is set, and only readers on those doors are
            ' loaded; otherwise all readers below controller ID 600000 are listed.
            If arrGroupID(0) = "" Then
                If sControlledDoorsStr <> "" Then
                    bControlByDoors = True
                    clbReader.Items.Clear()
                    ' sControlledDoorsStr is placed straight after IN, so it must already hold a
                    ' complete bracketed list of door names.
                    cmdR = New OleDbCommand("Select * from v_b_reader  " &
                         "WHERE v_b_Reader.f_ControllerID < 600000 " &
                         " and  v_b_Reader.f_DoorName IN " & sControlledDoorsStr, cn)
                End If
            End If
            Try
                cn.Open()
                Dim myReader As OleDbDataReader
                myReader = cmdR.ExecuteReader(CommandBehavior.Default)
                Dim sReaderName As String
                While myReader.Read
                    sReaderName = SetObjToStr(myReader("f_ReaderName"))
                    If Not clbReader.Items.Contains(sReaderName) Then
                        clbReader.Items.Add(sReaderName)
                    End If
                End While

            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                cn.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Works in three stages: decides whether the grid is near its last loaded row, merges ready
    ''' chunks from dsAll into ds, then updates buttons, the row filter and the status strings.
    ''' </summary>
    Private Sub updateGrid_Invoker()
        Dim bGridIsChanged As Boolean = True
        Try
            If Not IsNothing(C1TDBMain.FirstRow) Then
                If C1TDBMain.FirstRow >= 0 Then
                    ' bGridIsChanged stays True when the visible rows reach the end of the view,
                    ' e.g. FirstRow 10 and VisibleRows 20 with dv.Count 30 gives 31 > 30, so
                    ' another chunk is merged; with dv.Count 40 nothing more is merged yet.
                    If C1TDBMain.FirstRow + C1TDBMain.VisibleRows + 1 <= dv.Count Then
                        bGridIsChanged = False
                    End If
                End If

            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        Try
            If bAllDataLoaded = True Then
                Dim setFirstRow As Long = 0
                If Not IsNothing(C1TDBMain.FirstRow) Then
                    setFirstRow = C1TDBMain.FirstRow
                End If
                Dim iloaded As Long
                Dim loadedCount As Long = dsAll(0).Tables(0).Rows.Count
                ' Once all data is loaded, every ready chunk from loadedDsIndex on is merged in
                ' order, stopping at the first chunk not yet flagged ready; each merged flag is
                ' reset so that chunk is not merged again.
                For iloaded = loadedDsIndex To dsAll.Length - 1
                    If bDsAllLoaded(iloaded) = False Then Exit For

                    loadedCount = loadedCount + dsAll(iloaded).Tables(0).Rows.Count
                    ds.Merge(dsAll(iloaded))
                    bDsAllLoaded(iloaded) = False

                    Application.DoEvents()
                Next
                ' The top row saved before merging is put back after the refresh, so the user's
                ' scroll position is kept.
                C1TDBMain.Refresh()
                If dv.Count > 0 Then
                    If setFirstRow < 0 Then setFirstRow = 0
                    C1TDBMain.FirstRow = Math.Max(setFirstRow, 0)
                End If
            Else
                If bGridIsChanged = True Then
                    ' While loading is still running, at most one chunk is merged per call and
                    ' only when the user has scrolled near the end; the last index of dsAll is
                    ' never merged here and is left to the all-loaded branch.
                    If loadedDsIndex < dsAll.Length - 1 Then
                        If bDsAllLoaded(loadedDsIndex) = True Then
                            Dim setFirstRow As Long = 0
                            If C1TDBMain.FirstRow > 0 Then
                                setFirstRow = C1TDBMain.FirstRow
                            End If
                            ds.Merge(dsAll(loadedDsIndex))
                            loadedDsIndex = loadedDsIndex + 1
                            C1TDBMain.Refresh()

                            If dv.Count > 0 Then
                                If setFirstRow < 0 Then setFirstRow = 0
                                C1TDBMain.FirstRow = setFirstRow
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        Try
            If dv.Count <= 0 Then
                cmdPrint.Enabled = False
                cmdExportToExcel.Enabled = False
            Else
                cmdPrint.Enabled = True
                cmdExportToExcel.Enabled = True
            End If
            ' The final filter is applied only after all data is loaded, keeping rows with
            ' f_CardRecordID at or above cardRecIDMin and ANDing any extra reader-name filter.
            If bAllDataLoaded = True Then
                If moreReaderNameFilter = "" Then
                    dv.RowFilter = " f_CardRecordID >= " & cardRecIDMin
                Else
                    dv.RowFilter = moreReaderNameFilter & " AND  f_CardRecordID >= " & cardRecIDMin
                End If
                ' The trailing "." on the count marks the final total; during loading the count is
                ' shown without it.
                gRunInfo2 = dv.Count & "."
                If dv.Count = 0 Then
                    gRunInfo = resStr.GetString("strNoRecord")
                    gBDealing = False
                Else
                    gRunInfo = resStr.GetString("strReadFinished")
                    gBDealing = False
                End If
            Else
                gRunInfo2 = dv.Count
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try


    End Sub


End Class
