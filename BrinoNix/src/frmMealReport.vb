Imports System.Data.OleDb
Imports System.IO
Imports C1.C1Excel

''' <summary>
''' The meal report, shown as a child of the main window: for the period, department and person
''' chosen, the meals of each person counted from the swipes at the meal readers (t_d_Reader4Meal)
''' that fall in the meal periods of t_b_MealSetup (rows 2 to 5), and what they cost.
''' Row 1 holds the rule: f_Value 1 allows more than one meal a period, and then swipes within
''' f_ParamVal minutes of a counted one count once.
''' </summary>
Public Class frmMealReport

    ''' <summary>
    ''' Resources are looked up under the form's name plus "Str" and without regard to case; they
    ''' supply the ALL entry, the grid caption and every column caption.
    ''' </summary>
    Private resStr As System.Resources.ResourceManager
    ''' <summary>
    ''' Runs parallel to cbof_Group.Items, so item i of the department list has its group ID at
    ''' index i; index 0 holds "" for the ALL entry.
    ''' </summary>
    Private arrGroupID As New ArrayList
    ''' <summary>
    ''' Every person is loaded once here; the view over it is filtered by department, and its row
    ''' order matches cbof_ConsumerName, offset by one for ALL.
    ''' </summary>
    Private dsConsumers As DataSet
    Private dvConsumers As DataView
    Private WithEvents dv As DataView
    Private CM As CurrencyManager

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Private Sub frmMealReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            updateColorOfC1ToolBar(Me.C1ToolBar1)
            cmdPrint.Enabled = False
            cmdExportToExcel.Enabled = False
            Me.C1TDBMain.AllowUpdate = False
            ' The default period runs from the first day of the current month to today.
            dtpStartDate.Value = DateSerial(Now.Year, Now.Month, 1)
            dtpEndDate.Value = Now.Date
            lblLogCreateReport.Visible = False
            ' Must run before SelectedIndex is set, because setting it raises
            ' SelectedIndexChanged, which fills the person list from dvConsumers.
            _dataTableLoad()
            cbof_Group.SelectedIndex = 0
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        replaceStr4Control(Me, True)
    End Sub

    ''' <summary>The departments (ALL first) and the people, as the report creation lists them.</summary>
    Private Sub _dataTableLoad()
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            Dim da1 As New OleDbDataAdapter(New OleDbCommand("SELECT f_ConsumerID, f_GroupName, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName] FROM v_b_ConsumerIDCard ORDER BY f_ConsumerNO", cn))
            dsConsumers = New DataSet("Consumers")
            da1.Fill(dsConsumers, "Consumers")
            dvConsumers = New DataView(dsConsumers.Tables("Consumers"))
            cbof_Group.Items.Clear()
            arrGroupID.Clear()
            ' The ALL entry is paired with an empty ID so both lists stay aligned.
            cbof_Group.Items.Add(resStr.GetString("strALL"))
            arrGroupID.Add("")
            ' Opened here only for the reader; Fill above opens and closes a closed connection by
            ' itself.
            cn.Open()
            Dim rdr As OleDbDataReader = New OleDbCommand("SELECT f_GroupID, f_GroupName FROM t_b_Group ORDER BY f_GroupName ASC", cn).ExecuteReader()
            While rdr.Read()
                cbof_Group.Items.Add(SetObjToStr(rdr(1)))
                arrGroupID.Add(SetObjToStr(rdr(0)))
            End While
            rdr.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' Closes the connection even when the reader fails partway through.
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        ' An operator limited to some departments sees only those.
        getGroups(cbof_Group, arrGroupID)
    End Sub

    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Try
            ' Ignores the event until _dataTableLoad has built the view.
            If dvConsumers Is Nothing Then Exit Sub
            If cbof_Group.Text = resStr.GetString("strALL") Then
                dvConsumers.RowFilter = ""
            Else
                ' Quotes are doubled so a department name can sit inside the RowFilter literal.
                Dim g As String = Replace(cbof_Group.Text, "'", "''")
                ' Matches the department itself or any whose name starts with it and a backslash:
                ' "Sales" matches "Sales" and "Sales\North" but not "Salesforce".
                dvConsumers.RowFilter = " (f_GroupName = '" & g & "' ) OR (f_GroupName like '" & g & "\%')"
            End If
            cbof_ConsumerName.Items.Clear()
            cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))
            For i As Integer = 0 To dvConsumers.Count - 1
                cbof_ConsumerName.Items.Add(dvConsumers(i)("f_UserFullName"))
            Next
            ' Resets to ALL, so a person chosen earlier is dropped when the department changes.
            cbof_ConsumerName.SelectedIndex = 0
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cbof_ConsumerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.Leave
        checkUserValid(Me.cbof_ConsumerName)
    End Sub

    ''' <summary>Whether the minute of the day lies in the period; a period that ends before it begins runs past midnight.</summary>
    Friend Shared Function inMealPeriod(ByVal minute As Integer, ByVal beginMinute As Integer, ByVal endMinute As Integer) As Boolean
        ' Both ends count. With 360 to 540 (06:00 to 09:00), minute 400 is inside and 541 is not.
        If beginMinute <= endMinute Then Return minute >= beginMinute AndAlso minute <= endMinute
        ' For 1320 to 120 (22:00 to 02:00), minutes 1380 and 60 are inside and 600 is not.
        Return minute >= beginMinute OrElse minute <= endMinute
    End Function

    Private Shared Function getTable(ByVal cmd As OleDbCommand) As DataTable
        Dim dsT As New DataSet
        ' Fill opens and closes the connection itself, so callers may pass a closed one.
        Call New OleDbDataAdapter(cmd).Fill(dsT, "t")
        Return dsT.Tables("t")
    End Function

    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdQuery.Click
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The row with f_ID 1 holds the global rule, and the rows with f_ID 2 to 5 hold meals
            ' 1 to 4.
            Dim setup As DataTable = getTable(New OleDbCommand("SELECT * FROM t_b_MealSetup ORDER BY f_ID", cn))
            Dim bMoreMeals As Boolean = False, repeatMinutes As Integer = 0
            ' Index 0 of these arrays stays unused, so meal k sits at index k.
            Dim enabled(4) As Boolean, bMin(4), eMin(4) As Integer, price(4) As Decimal
            For Each r As DataRow In setup.Rows
                Dim k As Integer = CInt(r("f_ID")) - 1
                If k = 0 Then
                    bMoreMeals = (SetObjToStr(r("f_Value")) = "1")
                    ' The leading "0" turns an empty or null value into 0 ("" gives "0", "15"
                    ' gives "015", which is 15).
                    repeatMinutes = CInt("0" & SetObjToStr(r("f_ParamVal")))
                ElseIf k >= 1 AndAlso k <= 4 AndAlso Not IsDBNull(r("f_BeginHMS")) AndAlso Not IsDBNull(r("f_EndHMS")) Then
                    enabled(k) = (SetObjToStr(r("f_Value")) = "1")
                    ' Minutes of the day with seconds dropped: 07:30 gives 450.
                    bMin(k) = CDate(r("f_BeginHMS")).Hour * 60 + CDate(r("f_BeginHMS")).Minute
                    eMin(k) = CDate(r("f_EndHMS")).Hour * 60 + CDate(r("f_EndHMS")).Minute
                    price(k) = IIf(IsDBNull(r("f_ParamVal")), 0, r("f_ParamVal"))
                End If
            Next

            ' The people of the department and person chosen, one report row each.
            Dim dt As New DataTable("MealReport")
            For Each col As String In New String() {"f_ConsumerID", "f_ConsumerNO", "f_ConsumerName", "f_GroupName"}
                dt.Columns.Add(col)
            Next
            For k As Integer = 1 To 4
                dt.Columns.Add("f_Meal" & k, GetType(Integer))
            Next
            dt.Columns.Add("f_TotalCount", GetType(Integer))
            dt.Columns.Add("f_TotalAmount", GetType(Decimal))
            ' Maps a consumer ID to that person's report row; rows join dt only after their totals
            ' are known.
            Dim rows As New Hashtable
            ' "1>0" lets each condition below be appended with AND.
            Dim cmd As New OleDbCommand("SELECT f_ConsumerID, f_ConsumerNO, f_ConsumerName, f_GroupName FROM v_b_ConsumerIDCard WHERE 1>0 ", cn)
            If cbof_Group.Text <> resStr.GetString("strALL") Then
                ' OleDb parameters bind by position, so the AddWithValue calls must follow the
                ' order of the ? marks; the test is the same one the person list uses.
                cmd.CommandText &= " AND ((f_GroupName = ?) OR (f_GroupName like ?)) "
                cmd.Parameters.AddWithValue("@group", cbof_Group.Text)
                cmd.Parameters.AddWithValue("@groupLike", cbof_Group.Text & "\%")
            End If
            If cbof_ConsumerName.SelectedIndex > 0 Then
                cmd.CommandText &= " AND f_ConsumerID = ? "
                ' Minus one because item 0 is ALL; this relies on dvConsumers still holding the
                ' filter that built the list.
                cmd.Parameters.AddWithValue("@consumer", dvConsumers(cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID"))
            End If
            Dim people As DataTable = getTable(cmd)
            For Each p As DataRow In people.Rows
                ' When a person comes back in more than one row, only the first row is kept.
                If rows.ContainsKey(CInt(p("f_ConsumerID"))) Then Continue For
                Dim r As DataRow = dt.NewRow
                For Each col As String In New String() {"f_ConsumerID", "f_ConsumerNO", "f_ConsumerName", "f_GroupName"}
                    r(col) = p(col)
                Next
                ' Starting at zero lets the counts be incremented without DBNull.
                For k As Integer = 1 To 4
                    r("f_Meal" & k) = 0
                Next
                rows(CInt(p("f_ConsumerID"))) = r
            Next

            ' The granted swipes at the meal readers; a period past midnight belongs to the day it began.
            cmd = New OleDbCommand("SELECT f_ConsumerID, f_ReadDate FROM t_d_CardRecord WHERE f_ReaderID IN (SELECT f_ReaderID FROM t_d_Reader4Meal) " & _
                " AND f_ReadDate >= ? AND f_ReadDate < ? AND f_Character > 0 ORDER BY f_ConsumerID, f_ReadDate", cn)
            ' The end bound is the day after the chosen end date, exclusive, so the whole end day
            ' is included. Ordering by person and time keeps each person's counted swipes in time
            ' order for the repeat check.
            cmd.Parameters.AddWithValue("@start", dtpStartDate.Value.Date)
            cmd.Parameters.AddWithValue("@end", dtpEndDate.Value.Date.AddDays(1))
            Dim swipes As DataTable = getTable(cmd)
            ' Maps "ID|meal|day" to the time of the last counted swipe for that person, meal and
            ' day.
            Dim lastMeal As New Hashtable
            For Each s As DataRow In swipes.Rows
                ' Swipes by people outside the report, or with no ID, find no row and are skipped.
                Dim r As DataRow = rows(CInt("0" & SetObjToStr(s("f_ConsumerID"))))
                If r Is Nothing Then Continue For
                Dim t As Date = CDate(s("f_ReadDate"))
                Dim m As Integer = t.Hour * 60 + t.Minute
                ' The first enabled period holding the minute wins, so a swipe where periods
                ' overlap counts only for the lower-numbered meal.
                For k As Integer = 1 To 4
                    If enabled(k) AndAlso inMealPeriod(m, bMin(k), eMin(k)) Then
                        ' For 22:00 to 02:00, a swipe at 01:00 on the 3rd gives m = 60 <= 120, so
                        ' it counts for the 2nd, under the same key as 23:00 on the 2nd.
                        Dim day As Date = IIf(bMin(k) > eMin(k) AndAlso m <= eMin(k), t.Date.AddDays(-1), t.Date)
                        Dim key As String = r("f_ConsumerID") & "|" & k & "|" & Format(day, "yyyy-MM-dd")
                        ' The first swipe for a key always counts. With more meals off, later ones
                        ' for that key are dropped. With them on, a swipe counts only if it comes
                        ' at least repeatMinutes after the last counted one: with 30, swipes at
                        ' 12:00, 12:20 and 12:40 count at 12:00 and 12:40, and with 0 every swipe
                        ' counts.
                        If lastMeal.ContainsKey(key) AndAlso (Not bMoreMeals OrElse (t - CDate(lastMeal(key))).TotalMinutes < repeatMinutes) Then Exit For
                        lastMeal(key) = t
                        r("f_Meal" & k) += 1
                        ' Once a swipe matches a period, it is not tried against the other meals.
                        Exit For
                    End If
                Next
            Next
            For Each r As DataRow In rows.Values
                r("f_TotalCount") = r("f_Meal1") + r("f_Meal2") + r("f_Meal3") + r("f_Meal4")
                ' With prices of 10 for meal 2 and 12 for meal 3, two lunches and one dinner give
                ' 32.
                r("f_TotalAmount") = r("f_Meal1") * price(1) + r("f_Meal2") * price(2) + r("f_Meal3") * price(3) + r("f_Meal4") * price(4)
                ' People with no counted meal are left out of the report.
                If r("f_TotalCount") > 0 Then dt.Rows.Add(r)
            Next
            ' Clearing first makes the grid rebuild its columns for the new table.
            C1TDBMain.DataSource = Nothing
            dv = New DataView(dt, "", "f_ConsumerNO", DataViewRowState.CurrentRows)
            C1TDBMain.DataSource = dv
            CM = CType(Me.C1TDBMain.BindingContext(dv), CurrencyManager)
            gRunInfo2 = dv.Count
            cmdPrint.Enabled = dv.Count > 0
            cmdExportToExcel.Enabled = dv.Count > 0
            C1TDBMain.Splits(0).Caption = resStr.GetString("strMealReport") & " [" & Format(dtpStartDate.Value, "yyyy.MM.dd") & "--" & Format(dtpEndDate.Value, "yyyy.MM.dd") & "]"
            With C1TDBMain.Splits(0)
                For i As Integer = 0 To .DisplayColumns.Count - 1
                    Dim f As String = .DisplayColumns(i).DataColumn.DataField
                    Dim caption As String = resStr.GetString("str" & f)
                    If caption <> "" Then .DisplayColumns(i).DataColumn.Caption = caption
                    ' Columns with no resource caption are hidden, and so is the column of a
                    ' disabled meal: for "f_Meal3", Mid(f, 7) gives "3".
                    .DisplayColumns(i).Visible = (caption <> "") AndAlso Not (f Like "f_Meal#" AndAlso Not enabled(CInt(Mid(f, 7))))
                Next
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            With Me.C1TDBMain.PrintInfo
                .PageHeaderHeight = 40
                .RepeatGridHeader = True
                .RepeatColumnHeaders = True
                .UseGridColors = True
                .ShowOptionsDialog = False
                ' Puts the working directory back as it was before the preview.
                Dim sCurrentDirectory As String = Environment.CurrentDirectory
                .PrintPreview()
                Environment.CurrentDirectory = sCurrentDirectory
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub cmdExportToExcel_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdExportToExcel.Click
        Dim fname As String = ""
        Try
            Dim book As New C1XLBook()
            Dim sheet As XLSheet = book.Sheets(0)
            Dim c As Integer = 0
            With Me.C1TDBMain.Splits(0)
                For i As Integer = 0 To .DisplayColumns.Count - 1
                    ' Only visible columns go to the sheet, in grid order, with the headers on
                    ' sheet row 0.
                    If .DisplayColumns(i).Visible Then
                        sheet(0, c).Value = .DisplayColumns(i).DataColumn.Caption
                        sheet.Columns(c).Width = .DisplayColumns(i).Width * 18
                        c += 1
                    End If
                Next
                For r As Integer = 0 To .Rows.Count - 1
                    ' Moving the grid's current row makes DataColumn.Value return that row's cell;
                    ' grid row r becomes sheet row r + 1.
                    Me.C1TDBMain.Row = r
                    c = 0
                    For j As Integer = 0 To .DisplayColumns.Count - 1
                        If .DisplayColumns(j).Visible Then
                            Dim v As Object = .DisplayColumns(j).DataColumn.Value
                            ' Numbers stay numeric in the sheet, and everything else is written as
                            ' text.
                            sheet(r + 1, c).Value = IIf(IsNumeric(v), v, SetObjToStr(v))
                            c += 1
                        End If
                    Next
                Next
            End With
            ' The suggested file name is the grid caption followed by a timestamp.
            fname = Me.C1TDBMain.Splits(0).Caption & "-" & Format(Now, "yyyy-MM-dd_HHmmss") & ".xls"
            Dim sd As New SaveFileDialog
            sd.FileName = fname
            sd.Filter = " (*.xls)|*.xls"
            ' Cancel leaves without saving, and Finally still runs.
            If sd.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            book.Save(sd.FileName)
            MsgBox(resStr.GetString("strExportToExcel") & " " & sd.FileName, MsgBoxStyle.OkOnly, MSGTITLE)
        Catch ex As Exception
            ' Any failure here, even while the sheet is being built, shows this message with the
            ' suggested file name.
            MsgBox(resStr.GetString("strFile") & fname & resStr.GetString("strWasOpen"), MsgBoxStyle.Critical, MSGTITLE)
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' After the save dialog, the working directory is reset to the application folder.
            Directory.SetCurrentDirectory(Application.StartupPath)
        End Try
    End Sub
End Class
