Imports System.Data.OleDb
Imports System.Resources

''' <summary>
''' The times of day at which the main window's timer starts the scheduled collection of swipe records
''' (t_b_GetRecord_TaskList, read back through getArrGetRecordTaskList).
''' </summary>
Public Class dfrmGetRecordTaskList
    Inherits System.Windows.Forms.Form

    Private resStr As ResourceManager
    ''' <summary>
    ''' Holds the f_Id of each row, in the same order as lstTimes.Items, so a list index also finds
    ''' the row to delete. _dataRefresh clears and refills both together.
    ''' </summary>
    Private arrID As New ArrayList

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmGetRecordTaskList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The picker starts at midnight today, which gives 00:00:00 until the user changes it.
        dtpTime.Value = Today
        _dataRefresh()
        replaceStr4Control(Me, True)
    End Sub

    Private Sub _dataRefresh()
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            lstTimes.Items.Clear()
            arrID.Clear()
            ' Ordering by the time keeps lstTimes sorted however the rows were inserted.
            Dim cmd As New OleDbCommand("SELECT f_Id, f_BeginHMS1 FROM t_b_GetRecord_TaskList ORDER BY f_BeginHMS1 ASC", cn)
            cn.Open()
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            While dr.Read
                ' Uses the same "HH:mm:ss" text as btnAdd_Click, so its duplicate check compares
                ' like with like.
                lstTimes.Items.Add(Format(dr("f_BeginHMS1"), "HH:mm:ss"))
                arrID.Add(dr("f_Id"))
            End While
            dr.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cn.Close()
        End Try
        ' The timer reads the times from this list, so it is reloaded after every change.
        If arrGetRecordTaskList Is Nothing Then arrGetRecordTaskList = New ArrayList
        getArrGetRecordTaskList()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Seconds are kept, so 08:00:00 and 08:00:30 count as two separate times.
        Dim strTime As String = Format(dtpTime.Value, "HH:mm:ss")
        If lstTimes.Items.IndexOf(strTime) >= 0 Then
            MsgBox(resStr.GetString("strTimeExisted"), MsgBoxStyle.Exclamation, MSGTITLE)
            Exit Sub
        End If
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            Dim cmd As New OleDbCommand("INSERT INTO t_b_GetRecord_TaskList (f_BeginHMS1) VALUES (?)", cn)
            ' 1899-12-30 is day zero of OLE/Access date values, so only the time of day is stored.
            ' For example, "06:15:00" becomes 1899-12-30 06:15.
            cmd.Parameters.AddWithValue("@BeginHMS1", New Date(1899, 12, 30).Add(TimeSpan.Parse(strTime)))
            cn.Open()
            cmd.ExecuteNonQuery()
            wgLog(Me.Text & ": +" & strTime, EventLogEntryType.Information, Nothing)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cn.Close()
        End Try
        ' The list is refreshed even if the insert failed. In that case IndexOf returns -1 and the
        ' next line leaves nothing selected.
        _dataRefresh()
        lstTimes.SelectedIndex = lstTimes.Items.IndexOf(strTime)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Nothing is deleted when no time is selected.
        If lstTimes.SelectedIndex < 0 Then Exit Sub
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            Dim cmd As New OleDbCommand("DELETE FROM t_b_GetRecord_TaskList WHERE f_Id = ?", cn)
            cmd.Parameters.AddWithValue("@Id", arrID(lstTimes.SelectedIndex))
            cn.Open()
            cmd.ExecuteNonQuery()
            ' lstTimes.Text is read here, before _dataRefresh clears the list, so the log names
            ' the time that was removed.
            wgLog(Me.Text & ": -" & lstTimes.Text, EventLogEntryType.Information, Nothing)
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
