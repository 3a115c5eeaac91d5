Imports System.Data.OleDb
Imports System.Resources

''' <summary>
''' Lists the operation log that wgLog writes (t_s_wglog) for a range of days, newest first.
''' </summary>
Public Class dfrmLogQuery
    Inherits System.Windows.Forms.Form

    Private resStr As ResourceManager

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmLogQuery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' By default the range runs from one month before today up to today.
        dtpBegin.Value = DateAdd(DateInterval.Month, -1, Today)
        dtpEnd.Value = Today
        ' The log is queried once on open, with these default dates.
        btnQuery_Click(Nothing, Nothing)
        replaceStr4Control(Me, True)
    End Sub

    Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click
        ' The previous cursor is restored in Finally, so the wait cursor ends even if the query
        ' fails.
        Dim preCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            Dim cmd As New OleDbCommand("SELECT f_RecID, f_LogDateTime, f_UserName, f_EventDesc, f_EventType FROM t_s_wglog " & _
                " WHERE f_LogDateTime >= ? AND f_LogDateTime < ? ORDER BY f_RecID DESC", cn)
            ' The end day is included whole.
            cmd.Parameters.AddWithValue("@Begin", dtpBegin.Value.Date)
            ' The upper bound is midnight after the end day and excludes it. If begin and end are
            ' the same day, every entry from 00:00 up to the next midnight is included.
            cmd.Parameters.AddWithValue("@End", dtpEnd.Value.Date.AddDays(1))
            Dim ds As New DataSet("wglog")
            Dim da As New OleDbDataAdapter(cmd)
            ' Fill opens the closed connection itself and closes it again afterwards.
            da.Fill(ds, "t_s_wglog")
            C1TDBMain.DataSource = New DataView(ds.Tables("t_s_wglog"))
            With C1TDBMain
                For ii As Integer = 0 To .Splits(0).DisplayColumns.Count - 1
                    ' The resource key is "str" followed by the field name, e.g. "strf_EventDesc".
                    ' A missing or empty string leaves the column's default caption.
                    Dim caption As String = resStr.GetString("str" & .Splits(0).DisplayColumns(ii).DataColumn.DataField)
                    If caption <> "" Then .Splits(0).DisplayColumns(ii).DataColumn.Caption = caption
                Next
                ' The grid is view-only. The rows are sorted by f_RecID, newest first, not by
                ' f_LogDateTime.
                .AllowUpdate = False
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cn.Close()
            Cursor.Current = preCursor
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
