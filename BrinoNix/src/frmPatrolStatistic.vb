' Shows a patrol statistics report in a grid, filtered by operator group and consumer, with print
' preview and Excel export. On load a background thread only queues startSlow_Invoker onto the UI
' thread, which loads consumers and groups, fills both filter combos, hides report creation for
' query-only operators and then runs the query. Choosing a group rebuilds the consumer combo from
' the filtered dvConsumers view, and the query maps consumer combo item k+1 to dvConsumers row k,
' so the two must stay in step. The query stops with a message until a system parameter row
' records that report data has been created.
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.IO
Imports C1.C1Excel
Imports System.Resources

Public Class frmPatrolStatistic
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Supplies every user-facing string, including the "strALL" entry whose text the query
    ''' compares against both combos to detect the unfiltered choice.
    ''' </summary>
    Private resStr As System.Resources.ResourceManager

    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The resource base name is "BrinoNix." & form name & "Str", and string keys are looked up
        ' case-insensitively.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub
#End Region

    ''' <summary>
    ''' Kept parallel to cbof_Group items: index 0 holds "" for the "all" entry, then each group key
    ''' in the same name order as the combo.
    ''' </summary>
    Private arrGroupID As New ArrayList
    ''' <summary>
    ''' Kept parallel to cbof_ConsumerName items: index 0 holds "" for the "all" entry, then the
    ''' dvConsumers position of each listed consumer.
    ''' </summary>
    Private arrConsumerCMIndex As New ArrayList
    ''' <summary>
    ''' Created on the first query and reused afterwards, with its command text and parameters
    ''' replaced on each run.
    ''' </summary>
    Private da As OleDb.OleDbDataAdapter
    Private daConsumers As OleDb.OleDbDataAdapter

    Private ds As DataSet
    Private dsConsumers As DataSet
    Private CM As CurrencyManager
    Private CMConsumers As CurrencyManager
    Private dtConsumers As DataTable
    ''' <summary>
    ''' The filtered consumer view; its current row order defines which consumer each combo entry
    ''' stands for.
    ''' </summary>
    Private WithEvents dvConsumers As DataView
    Private WithEvents dv As DataView
    Private dsAttStatistic As DataSet
    Private daDisplayPrintSet As OleDb.OleDbDataAdapter
    Private dtDisplayPrintSet As DataTable
    Private dvDisplayPrintSet As DataView
    Private startSlowThread As Threading.Thread
    ''' <summary>
    ''' Fills the consumer table and the group combo, then applies the grid layout. f_UserFullName
    ''' joins number and name, so consumer number 12 named Lee becomes "12- Lee".
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim objConn As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim objCmd As OleDb.OleDbCommand
        dsConsumers = New DataSet("Users")
        Dim SQLStr As String
        ' SQL Server needs CONVERT to turn the number into text, while the Access path uses CStr
        ' for the same result.
        If isSqlServer Then
            SQLStr = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName] " & _
                     " FROM [v_b_ConsumerIDCard]"
        Else
            SQLStr = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName] " & _
                     " FROM [v_b_ConsumerIDCard]"
        End If
        objCmd = New OleDb.OleDbCommand(SQLStr, objConn)

        daConsumers = New OleDb.OleDbDataAdapter(objCmd)
        Try
            dsConsumers.Clear()
            daConsumers.Fill(dsConsumers, "Consumers")
            dtConsumers = dsConsumers.Tables("Consumers")
            dvConsumers = New DataView(dtConsumers)
            dvConsumers.RowFilter = ""
            Try
                ' If two consumers share the same full name, setting the key throws; the error is
                ' logged and loading goes on without a key.
                Dim PrimaryKeyColumns(1) As DataColumn

                PrimaryKeyColumns(0) = dtConsumers.Columns("f_UserFullName")

                ' Make f_UserFullName the primary key column.
                dtConsumers.PrimaryKey = PrimaryKeyColumns
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            ' Marks the freshly filled rows as unchanged.
            dtConsumers.AcceptChanges()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try

        Try
            'Operator User Group
            objCmd = New OleDb.OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", objConn)
            Try
                ' Opened explicitly only for the reader; the Fill above opens and closes the
                ' connection by itself.
                objConn.Open()
                Dim dbReader As OleDb.OleDbDataReader = objCmd.ExecuteReader(CommandBehavior.Default)
                Dim sTmp, sKeyID As String
                ' The "all" entry comes first and is paired with "" so both lists keep the same
                ' indexes.
                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")
                While dbReader.Read() = True
                    ' Column 1 supplies the shown group name and column 0 its key.
                    sTmp = SetObjToStr(dbReader.Item(1))
                    sKeyID = SetObjToStr(dbReader.Item(0))
                    cbof_Group.Items.Add(sTmp)
                    arrGroupID.Add(sKeyID)
                End While
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                objConn.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        _tdbStyle()
    End Sub
    ''' <summary>
    ''' Loads the culture-specific layout if it exists, otherwise the default one; with culture "en"
    ''' it tries Style\lfPatrolStatistic.en.xml first. The paths are relative, so they depend on the
    ''' current directory restored after printing and exporting. The first two columns are merged so
    ''' repeated values in adjacent rows show as one cell, and the layout is reapplied after each
    ''' query rebinds the grid.
    ''' </summary>
    Private Sub _tdbStyle()
        Try
            With C1TDBMain
                Dim STYLE_TABLENAME As String = "lfPatrolStatistic"
                If FileIsExisted("Style\" & STYLE_TABLENAME & "." & g_CultureInfoStr & ".xml") = True Then
                    .LoadLayout("Style\" & STYLE_TABLENAME & "." & g_CultureInfoStr & ".xml")
                Else
                    .LoadLayout("Style\" & STYLE_TABLENAME & ".xml")
                End If
                .Splits(0).HScrollBar.Height = 19
                .Splits(0).DisplayColumns(0).Merge = True
                .Splits(0).DisplayColumns(1).Merge = True
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the background thread; BeginInvoke only queues the work, because the controls may be
    ''' touched only on the UI thread, and the thread ends right after.
    ''' </summary>
    Public Sub startSlow()
        Dim d As MethodInvoker
        d = New MethodInvoker(AddressOf startSlow_Invoker)
        Me.BeginInvoke(d)
    End Sub
    Public Sub startSlow_Invoker()
        Try
            ' Lets the form finish pending painting before the slow load starts.
            Application.DoEvents()
            cmdPrint.Enabled = False
            cmdExportToExcel.Enabled = False
            _dataTableLoad()
            ' Setting the group index raises SelectedIndexChanged, which fills the consumer combo;
            ' without it the consumer combo would have no item 0 for the next line.
            cbof_Group.SelectedIndex = 0
            cbof_ConsumerName.SelectedIndex = 0
            Dim fullControl, query, modify As Integer
            ' Privileges are looked up under the "frmAttStatistic" name.
            If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "frmAttStatistic", "") = True Then
                ' An operator with query rights but no full control cannot generate report data.
                If fullControl <= 0 AndAlso query > 0 Then
                    cmdCreateReports.Visible = False
                End If
            End If
            ' Runs the initial query as if the user had clicked it.
            cmdQuery.PerformClick()
            replaceStr4Control(Me, True)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' KeyPreview lets the form see Ctrl+F and F3 before the focused control. Print and export stay
    ''' disabled until a query returns rows.
    ''' </summary>
    Private Sub frmPatrolStatistic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        updateColorOfC1ToolBar(Me.C1ToolBar1)
        Me.KeyPreview = True
        cmdPrint.Enabled = False
        cmdExportToExcel.Enabled = False
        Me.C1TDBMain.AllowUpdate = False
        replaceStr4Control(Me, True)
        startSlowThread = New Threading.Thread(AddressOf startSlow)
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
    End Sub

    ''' <summary>
    ''' Group "Sales" keeps consumers in "Sales" and in names starting with "Sales\", such as
    ''' "Sales\East", but not "SalesTeam". Single quotes are doubled so a name like O'Neil stays a
    ''' valid filter literal.
    ''' </summary>
    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Dim i As Integer
        Try
            If cbof_Group.SelectedIndex = 0 Then
                dvConsumers.RowFilter = ""
            Else
                dvConsumers.RowFilter = " (f_GroupName = '" & cbof_Group.Text.Replace("'", "''") & "' )" & _
                   " OR (f_GroupName like '" & cbof_Group.Text.Replace("'", "''") & "\%')"
            End If
            cbof_ConsumerName.Items.Clear()
            arrConsumerCMIndex.Clear()
            cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))
            arrConsumerCMIndex.Add("")
            ' Combo item i+1 is dvConsumers row i; cmdQuery relies on this offset of one.
            For i = 0 To dvConsumers.Count - 1
                cbof_ConsumerName.Items.Add(dvConsumers(i)("f_UserFullName"))
                arrConsumerCMIndex.Add(i)
            Next i
            cbof_ConsumerName.SelectedIndex = 0
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Re-runs the query once the dialog closes, whatever it returned, so newly created data is
    ''' shown.
    ''' </summary>
    Private Sub cmdCreateReports_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdCreateReports.Click
        Try
            Dim f As New dfrmCreatePatrolData
            f.ShowDialog(Me)
            cmdQuery.PerformClick()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Dim bLogCreateReport As Boolean = False
    Dim logDateStart As DateTime
    Dim logDateEnd As DateTime
    ''' <summary>
    ''' Reads system parameter row 29: non-empty f_Notes means report data exists. f_Value holds the
    ''' start date in characters 1 to 10 and the end date in characters 13 to 22. If the row is
    ''' missing, bLogCreateReport stays False and the label keeps its old text.
    ''' </summary>
    Public Sub getLogCreateReport()
        Dim objConn As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim objCmd As OleDb.OleDbCommand
        bLogCreateReport = False
        Dim dbReader As OleDb.OleDbDataReader
        Dim SQLStr As String = "SELECT * FROM t_a_SystemParam WHERE [f_NO]=29 "
        Try
            If objConn.State <> ConnectionState.Open Then objConn.Open()
            objCmd = New OleDb.OleDbCommand(SQLStr, objConn)
            dbReader = objCmd.ExecuteReader
            If dbReader.Read Then
                If SetObjToStr(dbReader("f_Notes")) <> "" Then
                    bLogCreateReport = True
                    logDateStart = CDate(Mid(SetObjToStr(dbReader("f_Value")), 1, 10))
                    logDateEnd = CDate(Mid(SetObjToStr(dbReader("f_Value")), 13, 10))
                    lblLogCreateReport.Text = dbReader("f_Notes")
                Else
                    lblLogCreateReport.Text = resStr.GetString("strCreateReportLogNone")
                End If
            End If
            dbReader.Close()
            ' Leaving inside Try still runs Finally, so the connection is closed.
            Exit Sub
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If objConn.State <> ConnectionState.Closed Then objConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds positional "?" parameters, which OleDb binds by order, so values are added in
    ''' placeholder order: exact group, group prefix, consumer ID. With a group and one consumer
    ''' chosen there are three parameters. "WHERE 1&gt;0" lets every condition start with AND.
    ''' </summary>
    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdQuery.Click
        Try
            Dim objCmd As OleDb.OleDbCommand
            Dim objConn As OleDb.OleDbConnection
            Dim SQLStr As String, strWhere, strWhere2 As String
            Dim queryParams As New ArrayList
            Try
                Cursor.Current = Cursors.WaitCursor
                getLogCreateReport()
                If bLogCreateReport = False Then
                    MsgBox(resStr.GetString("strCreateInAdvance"), MsgBoxStyle.Exclamation, MSGTITLE)
                    Exit Sub
                End If
                strWhere = " WHERE 1>0 "
                strWhere2 = " WHERE 1>0 "
                'Group
                If cbof_Group.Text <> resStr.GetString("strALL") Then
                    strWhere = strWhere & " AND ((f_GroupName = ? )" & _
                           " OR (f_GroupName like ?))"
                    strWhere2 = strWhere2 & " AND ((f_GroupName = ? )" & _
                           " OR (f_GroupName like ?))"
                    queryParams.Add(cbof_Group.Text)
                    queryParams.Add(cbof_Group.Text & "\%")
                End If
                'Consumers
                If cbof_ConsumerName.Text <> resStr.GetString("strALL") Then
                    strWhere = strWhere & " AND ([f_ConsumerID]= ?) " & " "
                    strWhere2 = strWhere2 & " AND ([f_ConsumerID]= ?) " & " "
                    ' SelectedIndex - 1 skips the "all" entry, so combo item 3 reads dvConsumers
                    ' row 2.
                    queryParams.Add(dvConsumers(cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID"))
                End If
                strWhere2 = strWhere2 & " AND [f_PatrolEnabled] =1"
                If da Is Nothing Then
                    objConn = New OleDb.OleDbConnection(g_cnStrAcc)
                    SQLStr = "SELECT * from v_d_Patrol_Statistic " & strWhere
                    objCmd = New OleDb.OleDbCommand(SQLStr, objConn)
                    ds = New DataSet("CardRecords")
                    da = New OleDb.OleDbDataAdapter(objCmd)
                Else
                    da.SelectCommand.CommandText = "SELECT * from v_d_Patrol_Statistic " & strWhere
                End If
                ' Cleared first because the adapter is reused and would otherwise keep the
                ' previous run's values.
                da.SelectCommand.Parameters.Clear()
                For Each queryParam As Object In queryParams
                    da.SelectCommand.Parameters.AddWithValue("?", queryParam)
                Next

                Try
                    ' The grid is detached before the dataset is cleared and refilled, then bound
                    ' to a new view.
                    C1TDBMain.DataSource = Nothing
                    ds.Clear()
                    da.Fill(ds, "v_d_Patrol_Statistic")
                    dv = New DataView(ds.Tables("v_d_Patrol_Statistic"))
                    C1TDBMain.DataSource = dv
                    CM = CType(Me.C1TDBMain.BindingContext(dv), CurrencyManager)
                    dv.Sort = "f_RecID ASC"
                Catch ex As Exception
                    wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                Finally
                End Try
                C1TDBMain.Rebind(True)
                ' gRunInfo2 receives the row count, or 0 when nothing matched.
                If dv.Count <= 0 Then
                    cmdPrint.Enabled = False
                    cmdExportToExcel.Enabled = False
                    gRunInfo2 = 0
                Else
                    cmdPrint.Enabled = True
                    cmdExportToExcel.Enabled = True
                    gRunInfo2 = dv.Count
                    ' The caption is taken from the first row only: one date in brackets when
                    ' start and end fall on the same day, otherwise "start--end".
                    If Format(dv(0)("f_PatrolDateStart"), "yyyy.MM.dd") = Format(dv(0)("f_PatrolDateEnd"), "yyyy.MM.dd") Then
                        C1TDBMain.Splits(0).Caption = resStr.GetString("strPatrolStatisticReport") & " [" & Format(dv(0)("f_PatrolDateStart"), "yyyy.MM.dd") & "]"
                    Else
                        C1TDBMain.Splits(0).Caption = resStr.GetString("strPatrolStatisticReport") & " [" & Format(dv(0)("f_PatrolDateStart"), "yyyy.MM.dd") & "--" & Format(dv(0)("f_PatrolDateEnd"), "yyyy.MM.dd") & "]"
                    End If
                End If
                _tdbStyle()
                replaceStr4Control(Me, True)
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' The current directory is saved before the preview and restored after it, so relative paths
    ''' such as the layout files still resolve from the same folder.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            With Me.C1TDBMain.PrintInfo
                Dim sCurrentDirectory As String
                .PageHeaderHeight = 40
                .RepeatGridHeader = True
                .RepeatColumnHeaders = True
                .UseGridColors = True       'This causes the grid to use its own colors when printing
                .ShowOptionsDialog = False
                .VarRowHeight = C1.Win.C1TrueDBGrid.PrintInfo.RowHeightEnum.VariableRowHeightWordWrap
                sCurrentDirectory = Environment.CurrentDirectory
                .PrintPreview()             'Here we invoke the Preview
                Environment.CurrentDirectory = sCurrentDirectory
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Row 0 of the sheet holds the visible column captions; each grid row then goes into the next
    ''' sheet row. Widths are scaled by 18, so a column of width 100 becomes 1800.
    ''' </summary>
    Private Sub cmdExportToExcel_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdExportToExcel.Click
        Dim fname As String = ""
        Try

            Dim book As New C1.C1Excel.C1XLBook()
            Dim sheet As XLSheet = book.Sheets(0)
            Dim cProperty As C1.Win.C1TrueDBGrid.C1DisplayColumn
            Dim r, c, i, j As Integer
            c = 0
            For i = 0 To Me.C1TDBMain.Splits(0).DisplayColumns.Count - 1
                cProperty = Me.C1TDBMain.Splits(0).DisplayColumns(i)
                If cProperty.Visible = True Then
                    sheet(0, c).Value = cProperty.DataColumn.Caption
                    sheet.Columns(c).Width = cProperty.Width * 18   'each charactor 18 twip
                    c += 1
                End If
            Next
            For r = 0 To Me.C1TDBMain.Splits(0).Rows.Count - 1
                ' Moving the grid's current row makes DataColumn.Value return that row's value for
                ' each column.
                Me.C1TDBMain.Row = r
                c = 0
                For j = 0 To Me.C1TDBMain.Splits(0).DisplayColumns.Count - 1
                    cProperty = Me.C1TDBMain.Splits(0).DisplayColumns(j)
                    If cProperty.Visible = True Then
                        ' Numeric values are stored as numbers so the spreadsheet can compute with
                        ' them; everything else goes in as text.
                        If IsNumeric(cProperty.DataColumn.Value) Then
                            sheet(r + 1, c).Value = cProperty.DataColumn.Value
                        Else
                            sheet(r + 1, c).Value = SetObjToStr(cProperty.DataColumn.Value)
                        End If
                        c += 1
                    End If
                Next
            Next
            ' The file name is the report caption plus a timestamp, so repeated exports get
            ' distinct names.
            fname = Me.C1TDBMain.Splits(0).Caption & "-" & Format(Now, "yyyy-MM-dd_HHmmss") & ".xls"
            Dim sd As New SaveFileDialog
            Dim path As String = ""
            sd.FileName = fname
            sd.Filter = " (*.xls)|*.xls"
            If sd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                path = sd.FileName
                book.Save(path)
                Directory.SetCurrentDirectory(Application.StartupPath)
            Else
                book.Dispose()
                Exit Sub
            End If
            MsgBox(resStr.GetString("strExportToExcel") & " " & path, MsgBoxStyle.OkOnly, MSGTITLE)
        Catch ex As Exception
            ' Any failure during the export is reported as the file being open.
            MsgBox(resStr.GetString("strFile") & fname & resStr.GetString("strWasOpen"), MsgBoxStyle.Critical, MSGTITLE)
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' The current directory returns to the startup folder whether or not the save
            ' succeeded, so later relative paths still resolve from there.
            Directory.SetCurrentDirectory(Application.StartupPath)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the form and both combos, so the shortcut works whichever has focus. One find dialog
    ''' is reused; if it is already visible nothing happens. A focused list or combo is searched,
    ''' otherwise the grid.
    ''' </summary>
    Private Sub frmPatrolStatistic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cbof_ConsumerName.KeyDown, cbof_Group.KeyDown
        Try
            ' Ctrl+F or F3 opens the find dialog.
            If (e.Control = True And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    If dfrmFind1.Visible = True Then
                        Exit Sub
                    End If
                End If
                If TypeOf Me.ActiveControl Is System.Windows.Forms.ListBox OrElse TypeOf Me.ActiveControl Is System.Windows.Forms.ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(C1TDBMain)
                    dfrmFind1.Show()
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Created with the form; the Nothing check above recreates it if it has been cleared.
    ''' </summary>
    Dim dfrmFind1 As New dfrmFind

    ''' <summary>
    ''' Validates the consumer entry whenever focus leaves the combo.
    ''' </summary>
    Private Sub cbof_ConsumerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.Leave
        checkUserValid(Me.cbof_ConsumerName)
    End Sub
End Class
