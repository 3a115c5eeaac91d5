' Builds and starts card-record queries for the form, and prepares the filter controls that feed
' them. cmdQuery_Click turns the consumer, group, reader and time choices into a DataView row
' filter, record-ID bounds and stored-procedure parameters. It then clears the record table and
' hands the command to loadData on a background thread through sqlcmdGetRec. On load, startSlow
' runs on a worker thread. It loads consumers there and uses BeginInvoke to queue grid styling,
' group and door loading, and a first query on the UI thread. Group selection narrows dvConsumers,
' and the consumer list is rebuilt from it, so list positions and view rows stay aligned.
Imports System.Data.OleDb
Imports System.Text
Imports System.Threading
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.SqlClient
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1Command

Imports C1.C1Excel

Partial Public Class frmCardRecords
    Inherits System.Windows.Forms.Form


    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdQuery.Click
        ' A Nothing sender marks the call from startSlow_Invoker, which sets bDontDisplayMsg to
        ' True first, so only a real click clears it.
        If sender IsNot Nothing Then bDontDisplayMsg = False
        cmdQuery.Enabled = False
        Dim sCurrentCursor As Cursor = Cursor.Current
        Dim strFiterStr As String


        Dim ddFrom As String
        Dim ddTo As String
        Dim strGroupID As String
        Dim strUserRecID As String
        Dim strReaderName As String
        Dim strReaderFilter As String

        ddFrom = "000"
        ddTo = "000"
        strUserRecID = "000"
        strGroupID = "000"
        strReaderName = "000"
        strReaderFilter = ""

        Cursor.Current = Cursors.WaitCursor

        cmdQuery.Enabled = False
        Try
            Dim cmd As OleDb.OleDbCommand
            Dim cmdMaxRecID As OleDbCommand
            Dim sqlMaxID As String
            Dim drMaxRecID As OleDbDataReader

            Label1.Select()

            ' Exit Sub here still runs the Finally block, so the button is re-enabled and the
            ' cursor restored.
            If checkUserValid(cbof_ConsumerName) = False Then Exit Sub
            ' Starting with an always-true condition lets every later filter simply append " AND
            ' ...".
            strFiterStr = " WHERE 1>0 "

            'Consumer
            If cbof_ConsumerName.Text <> resStr.GetString("strALL") Then
                ' The consumer list holds the "all" entry at index 0, then one entry per
                ' dvConsumers row, so item 3 maps to dvConsumers(2).
                strFiterStr = strFiterStr & " AND (" _
                                & "[f_ConsumerID]= " _
                                & dvConsumers(cbof_ConsumerName.SelectedIndex - 1).Item("f_ConsumerID") _
                                & ")  "
                strUserRecID = dvConsumers(cbof_ConsumerName.SelectedIndex - 1).Item("f_ConsumerID")
            Else
                ' Group filtering applies only when no single consumer is chosen; it matches the
                ' group itself and names starting with the group name and a backslash, with quotes
                ' doubled; strGroupID receives the group's text, not an ID.
                If (cbof_Group.Text <> resStr.GetString("strALL")) And _
                (cbof_Group.Text <> "") Then
                    '20060408 特殊处理一下级联的问题，除非全部组部包括。把子连群一起选择
                    strFiterStr = strFiterStr & " AND ((f_GroupName = '" & Replace(cbof_Group.Text, "'", "''") & "' ) OR (f_GroupName like '" & Replace(cbof_Group.Text, "'", "''") & "\%'))"
                    strGroupID = cbof_Group.Text
                End If
            End If

            moreReaderNameFilter = ""
            'Reader
            If bControlByDoors = True Then
                If clbReader.CheckedItems.Count = 0 Then
                    ' With no reader checked, the always-false condition makes the view show no
                    ' rows.
                    moreReaderNameFilter = " 1<0 "
                    strFiterStr = strFiterStr & " AND 1<0 "
                ElseIf clbReader.CheckedItems.Count = 1 Then
                    strFiterStr = strFiterStr & " AND f_ReaderName = " & PrepareStr(clbReader.CheckedItems(0), False, "")
                    ' Only a single checked reader sets strReaderName for @ReaderName; with
                    ' several it stays "000".
                    strReaderName = clbReader.CheckedItems.Item(0)

                    strReaderFilter = " f_ReaderName IN ( " & PrepareStr(clbReader.CheckedItems(0), False, "") & ")"
                    moreReaderNameFilter = strReaderFilter
                Else
                    Dim si As Integer
                    Dim sqlDrB As OleDb.OleDbDataReader
                    Dim sqlCnB As New OleDb.OleDbConnection(g_cnStrAcc)
                    Dim sqlCmdB As New OleDb.OleDbCommand()


                    ' The IN list is left open so door names can be appended before it is closed
                    ' after the lookup loop.
                    strFiterStr = strFiterStr & " AND f_ReaderName IN ( " & PrepareStr(clbReader.CheckedItems(0), False, "")
                    strReaderFilter = " f_ReaderName IN ( " & PrepareStr(clbReader.CheckedItems(0), False, "")
                    For si = 1 To clbReader.CheckedItems.Count - 1
                        strFiterStr = strFiterStr & "," & PrepareStr(clbReader.CheckedItems(si), False, "")
                        strReaderFilter = strReaderFilter & "," & PrepareStr(clbReader.CheckedItems(si), False, "")
                    Next

                    ' strReaderFilter is still open here, so the trailing ")" closes it inside the
                    ' query; the lookup finds distinct door names of readers whose number is in
                    ' the fixed list and whose name was checked.
                    sqlCmdB = New OleDb.OleDbCommand("SELECT DISTINCT f_DoorName from v_b_Reader WHERE f_ReaderNO IN ('R1-A','R2-A','R3-A','R4-A') AND " & strReaderFilter & ")", sqlCnB)
                    sqlCnB.Open()
                    sqlDrB = sqlCmdB.ExecuteReader()
                    While sqlDrB.Read

                        ' Each door name found is added to both lists, so two checked readers and
                        ' one matching door give a three-entry list once ")" is added below.
                        strFiterStr = strFiterStr & "," & PrepareStr(sqlDrB.Item(0), False, "")
                        strReaderFilter = strReaderFilter & "," & PrepareStr(sqlDrB.Item(0), False, "")

                    End While
                    sqlDrB.Close()
                    sqlCnB.Close()
                    strFiterStr += ")"
                    strReaderFilter += ")"
                    moreReaderNameFilter = strReaderFilter
                End If
            Else
                ' When item 0 is checked, or nothing is checked, no reader filter is built and
                ' moreReaderNameFilter stays empty.
                If clbReader.GetItemChecked(0) = False AndAlso clbReader.CheckedItems.Count <> 0 Then
                    If clbReader.CheckedItems.Count = 1 Then
                        strFiterStr = strFiterStr & " AND f_ReaderName = " & PrepareStr(clbReader.CheckedItems(0), False, "")
                        strReaderName = clbReader.CheckedItems.Item(0)
                        strReaderFilter = " f_ReaderName IN ( " & PrepareStr(clbReader.CheckedItems(0), False, "") & ")"
                        moreReaderNameFilter = strReaderFilter

                    Else
                        Dim si As Integer
                        Dim sqlDrB As OleDb.OleDbDataReader
                        Dim sqlCnB As New OleDb.OleDbConnection(g_cnStrAcc)
                        Dim sqlCmdB As New OleDb.OleDbCommand()

                        ' Same open-list build and door lookup as the door-controlled branch
                        ' above.
                        strFiterStr = strFiterStr & " AND f_ReaderName IN ( " & PrepareStr(clbReader.CheckedItems(0), False, "")
                        strReaderFilter = " f_ReaderName IN ( " & PrepareStr(clbReader.CheckedItems(0), False, "")
                        For si = 1 To clbReader.CheckedItems.Count - 1
                            strFiterStr = strFiterStr & "," & PrepareStr(clbReader.CheckedItems(si), False, "")
                            strReaderFilter = strReaderFilter & "," & PrepareStr(clbReader.CheckedItems(si), False, "")
                        Next
                        sqlCmdB = New OleDb.OleDbCommand("SELECT DISTINCT f_DoorName from v_b_Reader WHERE f_ReaderNO IN ('R1-A','R2-A','R3-A','R4-A') AND " + strReaderFilter + ")", sqlCnB)
                        sqlCnB.Open()
                        sqlDrB = sqlCmdB.ExecuteReader()
                        While sqlDrB.Read

                            strFiterStr = strFiterStr + "," + PrepareStr(sqlDrB.Item(0), False, "")
                            strReaderFilter = strReaderFilter & "," & PrepareStr(sqlDrB.Item(0), False, "")
                        End While
                        sqlDrB.Close()
                        sqlCnB.Close()
                        strFiterStr += ")"
                        strReaderFilter += ")"
                        moreReaderNameFilter = strReaderFilter
                    End If
                End If
            End If


            '''Start  DateTime 
            If cboStart.SelectedIndex = 1 Then
                ' Start index 1 means a chosen start time; date and time pickers are joined as
                ' "yyyy-MM-dd H:mm:ss" and the same text goes to @startDateTime.
                strFiterStr = strFiterStr _
                                  & " AND (" & "[f_ReadDate]>= " _
                                  & PrepareStr(Format(dtpStartDate.Value, "yyyy-MM-dd") & " " & Format(dtpStartTime.Value, "H:mm:ss"), True, "yyyy-MM-dd H:mm:ss") _
                                  & ")"
                ddFrom = Format(dtpStartDate.Value, "yyyy-MM-dd") & " " & Format(dtpStartTime.Value, "H:mm:ss")
            End If


            '''End DateTime 
            If cboEnd.SelectedIndex = 1 Then
                ' End index 1 works like the start case and fills @endDateTime; otherwise ddTo
                ' stays "000".
                strFiterStr = strFiterStr _
                                  & " AND (" & "[f_ReadDate]<= " _
                                  & PrepareStr(Format(dtpEndDate.Value, "yyyy-MM-dd") & " " & Format(dtpEndTime.Value, "H:mm:ss"), True, "yyyy-MM-dd H:mm:ss") _
                                  & ")"

                ddTo = Format(dtpEndDate.Value, "yyyy-MM-dd") & " " & Format(dtpEndTime.Value, "H:mm:ss")
            End If


            Dim sqlCn As New OleDbConnection(g_cnStrAcc)


            ' The connection was just created, so it is always closed and this opens it.
            If sqlCn.State = ConnectionState.Closed Then
                sqlCn.Open()
            End If
            '----
            cardRecIDMax = 0
            cardRecIDMin = 0
            cardRecCount = 0
            sqlMaxID = "SELECT MAX(f_CardRecordID) from t_d_CardRecord "
            cmdMaxRecID = New OleDb.OleDbCommand(sqlMaxID, sqlCn)
            drMaxRecID = cmdMaxRecID.ExecuteReader()
            If drMaxRecID.Read() = True Then
                ' Prefixing "0" leaves a numeric value unchanged, so "120" becomes "0120", which
                ' is 120. A result with no digits, such as an empty string from SetObjToStr,
                ' parses as 0.
                cardRecIDMax = CLng("0" + SetObjToStr(drMaxRecID(0)))

            End If
            drMaxRecID.Close()
            sqlMaxID = "SELECT MIN(f_CardRecordID) from t_d_CardRecord "
            cmdMaxRecID = New OleDb.OleDbCommand(sqlMaxID, sqlCn)
            drMaxRecID = cmdMaxRecID.ExecuteReader()
            If drMaxRecID.Read() = True Then
                cardRecIDMin = CLng("0" + SetObjToStr(drMaxRecID(0)))

            End If
            drMaxRecID.Close()
            ' This is the inclusive span of record IDs, not a row count. For example, IDs 5 to 120
            ' give 116, and no records give 0.
            If cardRecIDMax > 0 Then
                cardRecCount = cardRecIDMax - cardRecIDMin + 1
            End If


            If cboStart.SelectedIndex = 2 Then 'last 100
                ' The lower bound moves up to the newest 100 IDs but never below the real minimum:
                ' max 1000, min 5 gives 901; max 50, min 1 gives Max(1, -49) = 1.
                cardRecIDMin = Math.Max(cardRecIDMin, cardRecIDMax - 100 + 1)
            End If
            If cboStart.SelectedIndex = 3 Then 'last 1000
                cardRecIDMin = Math.Max(cardRecIDMin, cardRecIDMax - 1000 + 1)
            End If


            sqlCn.Close()
            ' An empty table only disables print and export and sets the status text; the load
            ' thread below still starts.
            If cardRecCount = 0 Then
                cmdPrint.Enabled = False
                cmdExportToExcel.Enabled = False
                gRunInfo2 = "0."
                gRunInfo = resStr.GetString("strNoRecord")
                gBDealing = False

            End If

            ' A running load is aborted and waited for first, so two threads never fill the table at once.
            If loadDataThread IsNot Nothing Then
                If loadDataThread.IsAlive Then
                    loadDataThread.Abort()
                    loadDataThread.Join()
                End If
                loadDataThread = Nothing
            End If

            Try
                ' The index and table are reset before the new thread starts; AcceptChanges
                ' commits the cleared rows so none linger as pending deletions.
                loadedDsIndex = 0
                gRunInfo = resStr.GetString("strReading")
                gBDealing = True

                ds.Tables.Item("v_d_CardRecord_ALL").Rows.Clear()
                ds.AcceptChanges()
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            End Try

            cmd = New OleDbCommand()
            dv.RowFilter = moreReaderNameFilter

            ' Both sentinels unchanged means neither a group nor a consumer was chosen, which
            ' selects the procedure without that filter.
            If strGroupID = "000" And strUserRecID = "000" Then
                cmd.CommandText = "sp_wg_GetCardRecordWithGroupUserRecID"
            Else
                cmd.CommandText = "sp_wg_GetCardRecordByGroupUserRecID"
            End If

            cmd.CommandType = CommandType.StoredProcedure

            ' OleDb binds parameters by position, so this Add order must match the procedure's
            ' parameter order and the index-based assignments below.
            cmd.Parameters.Add("@ReaderName", OleDbType.Char, 255)
            cmd.Parameters.Add("@startRecID", OleDbType.BigInt)
            cmd.Parameters.Add("@endRecID", OleDbType.BigInt)

            cmd.Parameters.Add("@startDateTime", OleDbType.Char, 255)
            cmd.Parameters.Add("@endDateTime", OleDbType.Char, 255)
            cmd.Parameters.Add("@groupName", OleDbType.Char, 255)
            cmd.Parameters.Add("@userId", OleDbType.Char, 255)

            cmd.Parameters(0).Value = strReaderName
            ' The record-ID parameters are fixed at 1 and 0 here; cardRecIDMin and cardRecIDMax
            ' are kept in shared fields instead.
            cmd.Parameters(1).Value = 1
            cmd.Parameters(2).Value = 0
            cmd.Parameters(3).Value = ddFrom
            cmd.Parameters(4).Value = ddTo
            cmd.Parameters(5).Value = strGroupID
            cmd.Parameters(6).Value = strUserRecID

            ' loadData takes its command from this field; no connection is attached here.
            Me.sqlcmdGetRec = cmd

            loadDataThread = New Thread(AddressOf Me.loadData)
            ' The worker gets the configured UI culture, so culture-dependent formatting and
            ' resources match the form.
            loadDataThread.CurrentUICulture = New Globalization.CultureInfo(g_CultureInfoStr, False)
            loadDataThread.IsBackground = True
            loadDataThread.Start()
            ' Leaving here still runs Finally, so the button is re-enabled as soon as the thread
            ' starts, not when loading ends.
            Exit Sub

        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            cmdQuery.Enabled = True
            Cursor.Current = sCurrentCursor

        End Try

    End Sub

    ''' <summary>
    ''' Print settings are applied to the grid's PrintInfo and shown as a preview. Margins are in
    ''' hundredths of an inch: 31 at left and right, 100 at top and bottom.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click

        Dim sAppPath As String
        Dim c1PrintInfo1 As C1.Win.C1TrueDBGrid.PrintInfo
        Try
            Cursor.Current = Cursors.WaitCursor

            c1PrintInfo1 = C1TDBMain.PrintInfo
            c1PrintInfo1.PageHeaderHeight = 40
            c1PrintInfo1.RepeatGridHeader = True
            c1PrintInfo1.RepeatColumnHeaders = True
            c1PrintInfo1.UseGridColors = True
            c1PrintInfo1.ShowOptionsDialog = False
            c1PrintInfo1.VarRowHeight = C1.Win.C1TrueDBGrid.PrintInfo.RowHeightEnum.VariableRowHeightWordWrap
            Dim pMargins As New Printing.Margins(31, 31, 100, 100)
            c1PrintInfo1.PageSettings.Margins = pMargins

            ' The working directory is saved and restored around the preview so any change it
            ' makes does not persist.
            sAppPath = Environment.CurrentDirectory
            c1PrintInfo1.PrintPreview()
            Environment.CurrentDirectory = sAppPath


            c1PrintInfo1 = Nothing
            Exit Sub
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Loads all consumers into dtConsumers with an extra f_UserFullName column: the name, "-",
    ''' then the work number, else the card number, else nothing. A consumer X with no work number
    ''' and card 123 becomes "X-123". The SQL Server and Access branches build the same column in
    ''' each dialect.
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim cmdTemp As OleDb.OleDbCommand
        Dim sqlCnTemp As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim sSqlStr As String
        dsConsumers = New DataSet("Users")
        If isSqlServer Then
            sSqlStr = " SELECT *, " _
                            & " [f_ConsumerName] + '-' + CASE WHEN [f_WorkNo]  IS NULL THEN CASE WHEN [f_CardNO]  IS NULL THEN '' ELSE " _
                            & " CONVERT(nvarchar(50),[f_CardNO]) " _
                            & "  END ELSE " _
                            & " CONVERT(nvarchar(50),[f_WorkNo])  " _
                            & " END  "

            sSqlStr = sSqlStr & " as [f_UserFullName] " _
                            & " FROM [v_b_ConsumerIDCard] "

        Else  'access
            sSqlStr = " SELECT *, " _
                  & " [f_ConsumerName] + " _
                  & " '-' + " _
                  & " IIF(ISNULL([f_WorkNo]), IIF(ISNULL([f_CardNO]),'',([f_CardNO])) ,[f_WorkNo]) " _
                  & "  "
            sSqlStr = sSqlStr & " as [f_UserFullName] " _
                            & " FROM [v_b_ConsumerIDCard]  "

        End If
        cmdTemp = New OleDb.OleDbCommand(sSqlStr, sqlCnTemp)

        daConsumers = New OleDb.OleDbDataAdapter(cmdTemp)


        Try
            dsConsumers.Clear()
            daConsumers.Fill(dsConsumers, "Consumers")
            dtConsumers = dsConsumers.Tables("Consumers")

            ' dvConsumers is what group selection filters and what cmdQuery_Click indexes, so it
            ' is replaced whenever the table reloads.
            dvConsumers = New DataView(dtConsumers)
            dvConsumers.RowFilter = ""

            ' Failing to set f_UserFullName as the key, for example when names repeat, is logged
            ' here without losing the loaded table.
            Try
                Dim primaryKeyColumns(1) As DataColumn
                primaryKeyColumns(0) = dtConsumers.Columns("f_UserFullName")

                dtConsumers.PrimaryKey = primaryKeyColumns
                dtConsumers.AcceptChanges()


            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            End Try


        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Fills cbof_Group and arrGroupID in step: an "all" entry with an empty ID first, then each
    ''' group's column 1 text with its column 0 ID. Index i in the combo therefore matches
    ''' arrGroupID(i). Sorting by name places subgroup names after their parent.
    ''' </summary>
    Private Sub _dataTableGroupLoad()
        Dim sqlCn As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim sqlCm As OleDb.OleDbCommand
        Dim sqlDr As OleDb.OleDbDataReader
        Dim dataValue As String
        Dim dataId As String
        Try
            sqlCm = New OleDb.OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", sqlCn)

            Try
                sqlCn.Open()
                sqlDr = sqlCm.ExecuteReader(CommandBehavior.Default)

                ' cbof_Group_SelectedIndexChanged tests arrGroupID(0) = "" to recognise this "all"
                ' entry.
                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")
                While sqlDr.Read

                    dataValue = SetObjToStr(sqlDr.Item(1))
                    dataId = SetObjToStr(sqlDr.Item(0))

                    cbof_Group.Items.Add(dataValue)
                    arrGroupID.Add(dataId)

                End While
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            Finally
                sqlCn.Close()
            End Try
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try


        'setting the comboxGroup,consumerName default Group to user Default Group
        getGroups(cbof_Group, arrGroupID)
    End Sub



    ''' <summary>
    ''' Runs on the worker thread started in Load. Grid styling and startSlow_Invoker are queued to
    ''' the UI thread with BeginInvoke, and the consumer load runs here in between. Exceptions are
    ''' swallowed so the worker ends quietly.
    ''' </summary>
    Sub startSlow()
        Dim m As MethodInvoker
        Dim mSetTdbStyle As MethodInvoker


        m = New MethodInvoker(AddressOf startSlow_Invoker)

        mSetTdbStyle = New MethodInvoker(AddressOf _settdbStyle)

        Dim sCurrentCursor As Cursor = Cursor.Current

        Try
            Cursor.Current = Cursors.WaitCursor
            Me.BeginInvoke(mSetTdbStyle)


            ''这样启动程序会快很多，因为DataTableLOad最费时间
            _dataTableLoad()
            ' Queued only after _dataTableLoad returns, so dvConsumers exists before the UI thread
            ' rebuilds the consumer list.
            Me.BeginInvoke(m)

        Catch exp As Exception
        End Try

        Cursor.Current = sCurrentCursor

    End Sub
    ''' <summary>
    ''' Runs on the UI thread. It loads groups and doors, sets default selections and checks, then
    ''' runs the first query with sender Nothing and bDontDisplayMsg True. Finally stops
    ''' TimerStartSlow and clears bStarting whether or not a step failed.
    ''' </summary>
    Sub startSlow_Invoker()
        Dim sCurrentCursor As Cursor = Cursor.Current
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim i As Integer

            Application.DoEvents()

            _dataTableGroupLoad()
            'Doors

            _allDoordataRefresh()


            ' A change of group selection rebuilds the consumer combo through
            ' cbof_Group_SelectedIndexChanged, which needs dvConsumers loaded.
            cbof_Group.SelectedIndex = 0
            cboReader.SelectedIndex = 0
            If bControlByDoors = True Then

                For i = 0 To Me.clbReader.Items.Count - 1
                    clbReader.SetItemChecked(i, True)
                Next
                ' Door mode forces a chosen start time and removes the last-100 and last-1000
                ' choices, leaving only indices 0 and 1.
                cboStart.SelectedIndex = 1

                cboStart.Items.Remove(resStr.GetString("strLast100"))
                cboStart.Items.Remove(resStr.GetString("strLast1000"))
            Else
                ' Checking item 0 makes cmdQuery_Click skip reader filtering.
                clbReader.SetItemChecked(0, True)

            End If
            Me.cbof_ConsumerName.SelectedIndex = 0
            C1TDBMain.AllowUpdate = False
            replaceStr4Control(Me, True)

            bDontDisplayMsg = True
            cmdQuery_Click(Nothing, Nothing)
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = sCurrentCursor
            Me.TimerStartSlow.Enabled = False
            Cursor.Current = Cursors.Default
            bStarting = False
        End Try
    End Sub
    ''' <summary>
    ''' Sets default filter states on the UI thread, then starts startSlow in the background so the
    ''' form can show before the slower loads.
    ''' </summary>
    Private Sub frmCardRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gBDealing = True
        updateColorOfC1ToolBar(C1ToolBar1)


        cmdCameraView.Visible = gbCameraWatch

        cmdExportToExcel.Enabled = False


        cmdPrint.Enabled = False


        cboEnd.SelectedIndex = 0
        cboEnd.DropDownStyle = ComboBoxStyle.DropDownList
        Me.dtpEndDate.Enabled = False
        Me.dtpEndTime.Enabled = False
        Me.dtpEndDate.Value = Today


        cboStart.SelectedIndex = 0
        cboStart.DropDownStyle = ComboBoxStyle.DropDownList
        ' The two range choices are appended after the designer items; cmdQuery_Click reads index
        ' 2 as the last 100 and index 3 as the last 1000.
        cboStart.Items.Add(resStr.GetString("strLast100"))
        cboStart.Items.Add(resStr.GetString("strLast1000"))
        Me.dtpStartDate.Enabled = False
        Me.dtpStartTime.Enabled = False
        ' The default range is the index cmdQuery_Click treats as the last 100 records.
        cboStart.SelectedIndex = 2
        dtpStartDate.Text = Format(Today, "yyyy-MM-dd")

        cmdPrint.Enabled = False

        C1TDBMain.VScrollBar.Style = ScrollBarStyleEnum.Always
        '20070101
        replaceStr4Control(Me, True)


        ' Given the UI culture and marked as a background thread, so it cannot keep the process
        ' alive on exit.
        startSlowThread = New Thread(AddressOf startSlow)
        startSlowThread.CurrentUICulture = New Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
    End Sub

    ''' <summary>
    ''' Only index 1 uses the start pickers; any other choice disables them and resets the end
    ''' picker's lower bound to a fixed early date.
    ''' </summary>
    Private Sub cboStart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStart.SelectedIndexChanged

        If cboStart.SelectedIndex = 1 Then 'Start Date
            Me.dtpStartDate.Enabled = True
            Me.dtpStartTime.Enabled = True
        Else
            Me.dtpStartDate.Enabled = False
            Me.dtpStartTime.Enabled = False
            Me.dtpEndDate.MinDate = CDate("2000-1-1")

        End If
    End Sub

    Private Sub cboEnd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEnd.SelectedIndexChanged


        If cboEnd.SelectedIndex = 1 Then 'End Date
            Me.dtpEndDate.Enabled = True
            Me.dtpEndTime.Enabled = True
            ' Without a chosen start, the end picker's lower bound is reset to the same fixed
            ' date.
            If cboStart.SelectedIndex <> 1 Then
                Me.dtpEndDate.MinDate = CDate("2000-1-1")
            End If
        Else
            Me.dtpEndDate.Enabled = False
            Me.dtpEndTime.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Filters dvConsumers to the chosen group and its subgroups, or clears the filter for the
    ''' "all" entry. It then rebuilds the consumer combo as "all" plus one item per view row, in
    ''' view order. This matches the SelectedIndex - 1 lookup in cmdQuery_Click, and
    ''' arrConsumerCMIndex holds the matching row positions.
    ''' </summary>
    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Dim i As Integer
        Try
            'then let the comboConsumerName Only contain
            If cbof_Group.SelectedIndex = 0 AndAlso arrGroupID(0) = "" Then
                dvConsumers.RowFilter = ""

            Else
                dvConsumers.RowFilter = " (f_GroupName = '" & Replace(cbof_Group.Text, "'", "''") & "' ) OR (f_GroupName like '" & Replace(cbof_Group.Text, "'", "''") & "\%')"
            End If
            cbof_ConsumerName.Items.Clear()
            arrConsumerCMIndex.Clear()
            cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))
            arrConsumerCMIndex.Add("")
            For i = 0 To dvConsumers.Count - 1
                cbof_ConsumerName.Items.Add(dvConsumers(i).Item("f_UserFullName"))
                arrConsumerCMIndex.Add(i)
            Next
            ' Resetting to "all" keeps a previous consumer choice from pointing at a row of the
            ' new filter.
            Me.cbof_ConsumerName.SelectedIndex = 0
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try

    End Sub

End Class
