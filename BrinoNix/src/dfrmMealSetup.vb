Imports System.Data.OleDb

''' <summary>
''' The meal setup: the four meal periods of t_b_MealSetup (rows 2 to 5: f_Value 1 when used,
''' f_BeginHMS and f_EndHMS, the price in f_ParamVal), the rule of row 1 (f_Value 1 allows more
''' than one meal a period, f_ParamVal the minutes in which further swipes count once) and the
''' readers whose swipes are meals (t_d_Reader4Meal). frmMealReport reads them.
''' </summary>
Public Class dfrmMealSetup

    Private resStr As System.Resources.ResourceManager
    Private ds As New DataSet("dsMeal")
    Private dtOptionalReaders, dtMealReaders As DataTable

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    ''' <summary>
    ''' Finds the check box by the name "chkMeal" followed by k among the controls of GroupBox1
    ''' only, so k runs from 1 to 4 for the four meal periods. If no control has that name, the
    ''' result is Nothing.
    ''' </summary>
    Private Function chk(ByVal k As Integer) As CheckBox
        Return CType(GroupBox1.Controls("chkMeal" & k), CheckBox)
    End Function

    ''' <summary>
    ''' The name passed is the prefix "dtpBegin" or "dtpEnd", and k is added to it. For example,
    ''' ("dtpEnd", 3) finds dtpEnd3 in GroupBox1.
    ''' </summary>
    Private Function dtp(ByVal name As String, ByVal k As Integer) As DateTimePicker
        Return CType(GroupBox1.Controls(name & k), DateTimePicker)
    End Function

    Private Function nudPrice(ByVal k As Integer) As NumericUpDown
        Return CType(GroupBox1.Controls("nudPrice" & k), NumericUpDown)
    End Function

    Private Sub dfrmMealSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            Dim rdr As OleDbDataReader = New OleDbCommand("SELECT * FROM t_b_MealSetup ORDER BY f_ID", cn).ExecuteReader()
            While rdr.Read()
                ' Maps the row to a meal period by k = f_ID - 1. Row 1 becomes 0, the rule row,
                ' and rows 2 to 5 become meals 1 to 4. For example, f_ID 3 fills chkMeal2,
                ' dtpBegin2, dtpEnd2 and nudPrice2. Rows with any other f_ID are ignored.
                Dim k As Integer = CInt(rdr("f_ID")) - 1
                If k = 0 Then
                    chkMoreMeals.Checked = (SetObjToStr(rdr("f_Value")) = "1")
                    ' Assigning a NumericUpDown value above its Maximum throws, so the stored
                    ' minutes are clamped to the control's Maximum.
                    If Not IsDBNull(rdr("f_ParamVal")) Then nudRepeatMinutes.Value = Math.Min(CDec(rdr("f_ParamVal")), nudRepeatMinutes.Maximum)
                ElseIf k >= 1 AndAlso k <= 4 Then
                    chk(k).Checked = (SetObjToStr(rdr("f_Value")) = "1")
                    ' Only the time of day of the stored value is kept, placed on today's date. A
                    ' stored 11:30 shows as today 11:30.
                    If Not IsDBNull(rdr("f_BeginHMS")) Then dtp("dtpBegin", k).Value = Today.Add(CDate(rdr("f_BeginHMS")).TimeOfDay)
                    If Not IsDBNull(rdr("f_EndHMS")) Then dtp("dtpEnd", k).Value = Today.Add(CDate(rdr("f_EndHMS")).TimeOfDay)
                    If Not IsDBNull(rdr("f_ParamVal")) Then nudPrice(k).Value = CDec(rdr("f_ParamVal"))
                End If
            End While
            rdr.Close()
            ' The readers that are not meal readers, and those that are.
            Dim da As New OleDbDataAdapter(New OleDbCommand("SELECT f_ReaderID, f_ReaderName FROM v_b_Reader WHERE f_ControllerID < 600000 AND f_ReaderID NOT IN (SELECT f_ReaderID FROM t_d_Reader4Meal WHERE f_ReaderID IS NOT NULL) ORDER BY f_ReaderID", cn))
            ' The IS NOT NULL filter matters because NOT IN against a list holding a NULL returns
            ' no rows. Both queries keep only readers with f_ControllerID below 600000. A meal
            ' reader outside that range shows in neither list, so saving drops it.
            da.Fill(ds, "optionalReader")
            da = New OleDbDataAdapter(New OleDbCommand("SELECT f_ReaderID, f_ReaderName FROM v_b_Reader WHERE f_ControllerID < 600000 AND f_ReaderID IN (SELECT f_ReaderID FROM t_d_Reader4Meal) ORDER BY f_ReaderID", cn))
            da.Fill(ds, "mealReader")
            dtOptionalReaders = ds.Tables("optionalReader")
            dtMealReaders = ds.Tables("mealReader")
            lstOptionalReaders.DisplayMember = "f_ReaderName"
            lstOptionalReaders.DataSource = dtOptionalReaders
            lstMealReaders.DisplayMember = "f_ReaderName"
            lstMealReaders.DataSource = dtMealReaders
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        replaceStr4Control(Me, True)
    End Sub

    ''' <summary>
    ''' The button and a double-click on the left list do the same thing. The first table and list
    ''' passed are the source, and swapping them reverses the move.
    ''' </summary>
    Private Sub btnAddReader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddReader.Click, lstOptionalReaders.DoubleClick
        lst_UpdateOne(dtOptionalReaders, dtMealReaders, lstOptionalReaders, lstMealReaders)
    End Sub

    Private Sub btnDeleteReader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteReader.Click, lstMealReaders.DoubleClick
        lst_UpdateOne(dtMealReaders, dtOptionalReaders, lstMealReaders, lstOptionalReaders)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        For k As Integer = 1 To 4
            ' Formatting both values as HH:mm compares them to the minute and ignores seconds and
            ' date. For example, 11:30:10 and 11:30:50 both give "11:30" and are rejected.
            ' Unchecked periods are not tested, and nothing has been written yet when this exits.
            If chk(k).Checked AndAlso Format(dtp("dtpBegin", k).Value, "HH:mm") = Format(dtp("dtpEnd", k).Value, "HH:mm") Then
                MsgBox(resStr.GetString("strTimeInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If
        Next
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            ' The writes that follow run one by one without a transaction. An exception partway
            ' leaves the earlier writes in place and the dialog open.
            Dim cmd As New OleDbCommand("UPDATE t_b_MealSetup SET f_Value = ?, f_ParamVal = ? WHERE f_ID = 1", cn)
            cmd.Parameters.AddWithValue("@f_Value", IIf(chkMoreMeals.Checked, 1, 0))
            cmd.Parameters.AddWithValue("@f_ParamVal", nudRepeatMinutes.Value)
            cmd.ExecuteNonQuery()
            For k As Integer = 1 To 4
                ' Times are kept as time-only values, as the rows were created.
                cmd = New OleDbCommand("UPDATE t_b_MealSetup SET f_Value = ?, f_BeginHMS = ?, f_EndHMS = ?, f_ParamVal = ? WHERE f_ID = ?", cn)
                cmd.Parameters.AddWithValue("@f_Value", IIf(chk(k).Checked, 1, 0))
                ' The time is rebuilt from hour and minute only, so seconds are dropped. A picker
                ' value of 11:30:45 is stored as 11:30.
                cmd.Parameters.AddWithValue("@f_BeginHMS", #12/30/1899#.Add(New TimeSpan(dtp("dtpBegin", k).Value.Hour, dtp("dtpBegin", k).Value.Minute, 0)))
                cmd.Parameters.AddWithValue("@f_EndHMS", #12/30/1899#.Add(New TimeSpan(dtp("dtpEnd", k).Value.Hour, dtp("dtpEnd", k).Value.Minute, 0)))
                cmd.Parameters.AddWithValue("@f_ParamVal", nudPrice(k).Value)
                ' Reverses the load mapping: meal k is written to the row with f_ID k + 1.
                cmd.Parameters.AddWithValue("@f_ID", k + 1)
                cmd.ExecuteNonQuery()
            Next
            ' The meal reader set is replaced as a whole: every row is deleted, and then one row
            ' is inserted for each row left in dtMealReaders.
            Call New OleDbCommand("DELETE FROM t_d_Reader4Meal", cn).ExecuteNonQuery()
            For Each r As DataRow In dtMealReaders.Rows
                cmd = New OleDbCommand("INSERT INTO t_d_Reader4Meal (f_ReaderID) VALUES (?)", cn)
                cmd.Parameters.AddWithValue("@f_ReaderID", r("f_ReaderID"))
                cmd.ExecuteNonQuery()
            Next
            ' Reached only after every write has succeeded. Any exception is logged and skips this
            ' line.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing is written here. Moves between the reader lists exist only in the in-memory
        ' tables.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
