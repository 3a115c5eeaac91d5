Imports System.Data.OleDb
Imports System.Resources

''' <summary>
''' The door task list (t_b_TaskList): at a time of day, on the chosen weekdays, one door or all
''' doors are set to a control mode. The controllers get the list with the configuration upload.
''' </summary>
Public Class dfrmTaskList
    Inherits System.Windows.Forms.Form

    Private resStr As ResourceManager
    ''' <summary>
    ''' Runs parallel to cbof_Door's items: index 0 holds 0 for all doors, and index i holds the
    ''' door ID of item i.
    ''' </summary>
    Private arrDoorID As New ArrayList
    ''' <summary>
    ''' Rebuilt on every refresh. It holds text only and is shown read-only.
    ''' </summary>
    Private dt As DataTable
    ''' <summary>
    ''' Follows the grid's current row. btnDelete_Click reads the record ID from it.
    ''' </summary>
    Private CM As CurrencyManager

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmTaskList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cbof_DoorControl.Items.Clear()
            ' The item index is the value stored in f_DoorControl, from 0 to 2.
            For i As Integer = 0 To 2
                cbof_DoorControl.Items.Add(resStr.GetString("strDoorControl" & i))
            Next
            cbof_DoorControl.SelectedIndex = 0
            ' Today at midnight, so the time starts at 00:00:00.
            dtpTime.Value = Today

            ' The first entry stands for all doors (f_BAll = 1).
            cbof_Door.Items.Clear()
            arrDoorID.Clear()
            cbof_Door.Items.Add(resStr.GetString("strAllDoors"))
            arrDoorID.Add(0)
            Dim cn As New OleDbConnection(g_cnStrAcc)
            Try
                ' Only enabled doors on enabled controllers are offered.
                Dim cmd As New OleDbCommand("SELECT f_DoorID, f_DoorName FROM v_b_Door WHERE f_DoorEnabled=1 AND f_ControllerEnabled=1 ORDER BY f_DoorName", cn)
                cn.Open()
                Dim dr As OleDbDataReader = cmd.ExecuteReader
                While dr.Read
                    cbof_Door.Items.Add(wgTools.SetObjToStr(dr("f_DoorName")))
                    arrDoorID.Add(CInt(dr("f_DoorID")))
                End While
                dr.Close()
            Finally
                ' An error here skips the rest of the Try block and goes to the outer handler, so
                ' no refresh runs.
                cn.Close()
            End Try
            cbof_Door.SelectedIndex = 0
            _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        replaceStr4Control(Me, True)
    End Sub

    Private Sub _dataRefresh()
        Dim cn As New OleDbConnection(g_cnStrAcc)
        ' Every column is text, since the grid only displays the list.
        dt = New DataTable("t_b_TaskList")
        For Each colName As String In New String() {"f_Id", "f_DoorName", "f_BeginHMS1t", "f_DoorControlName", "f_Weekdays", "f_Notes"}
            dt.Columns.Add(colName, GetType(String))
        Next
        Try
            ' The LEFT JOIN keeps tasks with no matching door, such as all-doors tasks, whose door
            ' name is then null.
            Dim cmd As New OleDbCommand("SELECT t_b_TaskList.*, t_b_Door.f_DoorName FROM t_b_TaskList LEFT JOIN t_b_Door ON t_b_TaskList.f_DoorID = t_b_Door.f_DoorID ORDER BY t_b_TaskList.f_Id ASC", cn)
            cn.Open()
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            Dim days() As String = {"f_Monday", "f_Tuesday", "f_Wednesday", "f_Thursday", "f_Friday", "f_Saturday", "f_Sunday"}
            Dim dayBoxes() As CheckBox = {chkMonday, chkTuesday, chkWednesday, chkThursday, chkFriday, chkSaturday, chkSunday}
            While dr.Read
                Dim r As DataRow = dt.NewRow
                r("f_Id") = wgTools.SetObjToStr(dr("f_Id"))
                ' All-doors tasks show the resource text instead of the joined name.
                If wgTools.SetObjToStr(dr("f_BAll")) = "1" Then
                    r("f_DoorName") = resStr.GetString("strAllDoors")
                Else
                    r("f_DoorName") = wgTools.SetObjToStr(dr("f_DoorName"))
                End If
                If Not IsDBNull(dr("f_BeginHMS1")) Then r("f_BeginHMS1t") = Format(dr("f_BeginHMS1"), "HH:mm:ss")
                ' The stored mode is read as a number. For example, "2" picks the third item. An
                ' out-of-range value leaves the cell empty.
                Dim ctl As Integer = CInt(Val(wgTools.SetObjToStr(dr("f_DoorControl"))))
                If ctl >= 0 AndAlso ctl < cbof_DoorControl.Items.Count Then r("f_DoorControlName") = cbof_DoorControl.Items(ctl)
                Dim strDays As String = ""
                For i As Integer = 0 To 6
                    ' Each checked day adds up to three letters of its checkbox label. Monday and
                    ' Friday give "Mon Fri" when the labels are in English.
                    If wgTools.SetObjToStr(dr(days(i))) = "1" Then strDays &= dayBoxes(i).Text.Substring(0, Math.Min(3, dayBoxes(i).Text.Length)) & " "
                Next
                r("f_Weekdays") = strDays.Trim
                r("f_Notes") = wgTools.SetObjToStr(dr("f_Notes"))
                dt.Rows.Add(r)
            End While
            dr.Close()
            dt.AcceptChanges()
            C1TDBMain.DataSource = dt
            ' Taken from the grid's binding context for dt, so its position follows the row the
            ' user selects.
            CM = CType(C1TDBMain.BindingContext(dt), CurrencyManager)
            With C1TDBMain
                For ii As Integer = 0 To .Splits(0).DisplayColumns.Count - 1
                    ' The caption resource is "str" plus the field name. An empty string keeps the
                    ' default caption.
                    Dim caption As String = resStr.GetString("str" & .Splits(0).DisplayColumns(ii).DataColumn.DataField)
                    If caption <> "" Then .Splits(0).DisplayColumns(ii).DataColumn.Caption = caption
                Next
                .AllowUpdate = False
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            Dim cmd As New OleDbCommand("INSERT INTO t_b_TaskList (f_DoorID, f_BAll, f_DoorControl, f_Monday, f_Tuesday, f_Wednesday, f_Thursday, f_Friday, f_Saturday, f_Sunday, f_BeginHMS1, f_Notes) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", cn)
            With cmd.Parameters
                ' With no selection (index -1), index 0 is used, which is the all-doors entry with
                ' ID 0.
                .AddWithValue("@DoorID", arrDoorID(Math.Max(0, cbof_Door.SelectedIndex)))
                ' The all-doors flag is 1 for index 0 or no selection.
                .AddWithValue("@BAll", IIf(cbof_Door.SelectedIndex <= 0, 1, 0))
                ' The mode is stored as the text of the selected index.
                .AddWithValue("@DoorControl", CStr(cbof_DoorControl.SelectedIndex))
                For Each chk As CheckBox In New CheckBox() {chkMonday, chkTuesday, chkWednesday, chkThursday, chkFriday, chkSaturday, chkSunday}
                    .AddWithValue("@" & chk.Name, IIf(chk.Checked, "1", "0"))
                Next
                ' Formatting and parsing keeps hours, minutes and seconds. For example, 07:45:00
                ' is stored on 1899-12-30.
                .AddWithValue("@BeginHMS1", New Date(1899, 12, 30).Add(TimeSpan.Parse(Format(dtpTime.Value, "HH:mm:ss"))))
                .AddWithValue("@Notes", txtf_Notes.Text)
            End With
            cn.Open()
            cmd.ExecuteNonQuery()
            wgLog(Me.Text & ": " & cbof_Door.Text & " " & Format(dtpTime.Value, "HH:mm:ss") & " " & cbof_DoorControl.Text, EventLogEntryType.Information, Nothing)
            enableNeedUpload()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cn.Close()
        End Try
        ' The grid is reloaded even after a failure, so it always matches the table.
        _dataRefresh()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' There is nothing to delete before the grid is loaded or when it is empty.
        If CM Is Nothing OrElse CM.Count <= 0 Then Exit Sub
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            Dim cmd As New OleDbCommand("DELETE FROM t_b_TaskList WHERE f_Id = ?", cn)
            ' f_Id is text in dt, so it is converted back to an integer for the key.
            cmd.Parameters.AddWithValue("@Id", CInt(CType(CM.Current, DataRowView)("f_Id")))
            cn.Open()
            cmd.ExecuteNonQuery()
            enableNeedUpload()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cn.Close()
        End Try
        _dataRefresh()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
