Imports System.Data.OleDb

''' <summary>
''' The time-profile list (t_b_ControlSeg), shown as a child of the main window. New, Edit and
''' Delete go through dfrmControlSeg; Holidays opens the access-control holiday list.
''' </summary>
Public Class frmControlSegs

    ''' <summary>
    ''' dv is replaced on every refresh, and Edit and Delete read the row at CM.Position from it, so
    ''' dv and CM must come from the same refresh.
    ''' </summary>
    Private WithEvents dv As System.Data.DataView
    Private da As System.Data.OleDb.OleDbDataAdapter
    Private ds As DataSet
    Private CM As CurrencyManager
    Private resStr As Resources.ResourceManager

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' The resource base name follows Me.Name as set by InitializeComponent; for frmControlSegs
        ' it is "BrinoNix.frmControlSegsStr".
        resStr = New Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    ''' <summary>
    ''' Reloads the whole table into a new DataSet and rebinds the grid. Load, New, Edit and Delete
    ''' each call it afterwards, so the grid reflects what is stored, whatever the dialog or delete
    ''' did.
    ''' </summary>
    Private Sub _dataRefresh()
        Dim cnMain As New System.Data.OleDb.OleDbConnection(g_cnStrAcc)
        Dim SQLSelect As String
        SQLSelect = " SELECT "
        SQLSelect &= " [f_ControlSegID], [f_ControlSegName], [f_Monday], [f_Tuesday], [f_Wednesday]"
        SQLSelect &= " , [f_Thursday], [f_Friday], [f_Saturday], [f_Sunday] "
        ' The three time windows come back as short-time text under new names ending in "t", so
        ' the grid shows times rather than full date values.
        SQLSelect &= " , Format([f_BeginHMS1],'Short Time')  as [f_BeginHMS1t]"
        SQLSelect &= " , Format([f_EndHMS1],'Short Time')  as [f_EndHMS1t]"
        SQLSelect &= " , Format([f_BeginHMS2],'Short Time')  as [f_BeginHMS2t]"
        SQLSelect &= " , Format([f_EndHMS2],'Short Time')  as [f_EndHMS2t]"
        SQLSelect &= " , Format([f_BeginHMS3],'Short Time')  as [f_BeginHMS3t]"
        SQLSelect &= " , Format([f_EndHMS3],'Short Time')  as [f_EndHMS3t]"
        SQLSelect &= " , [f_BeginYMD], [f_EndYMD], [f_ControlSegIDLinked] "
        SQLSelect &= "  FROM [t_b_ControlSeg] ORDER BY [f_ControlSegID] ASC  "
        Dim cmdMain As New OleDb.OleDbCommand(SQLSelect, cnMain)
        ds = New System.Data.DataSet("t_b_ControlSeg")
        da = New System.Data.OleDb.OleDbDataAdapter(cmdMain)
        Try
            ' If Fill throws, the grid stays unbound while dv and CM still hold the previous view,
            ' and only the log records the failure.
            C1TDBMain.DataSource = Nothing
            ds.Clear()
            da.Fill(ds, "t_b_ControlSeg")

            dv = New System.Data.DataView(ds.Tables("t_b_ControlSeg"))
            C1TDBMain.DataSource = dv
            CM = CType(C1TDBMain.BindingContext(dv), CurrencyManager)
            ' gRunInfo2 gets the row count only when the load succeeds.
            gRunInfo2 = dv.Count
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        ' Styling runs even after a failed load.
        _tdbStyle()
    End Sub

    Private Sub _tdbStyle()
        Try
            With Me.C1TDBMain
                ' Column captions come from the string resources, keyed "str" & field name.
                Dim ii As Integer
                For ii = 0 To .Splits(0).DisplayColumns.Count - 1
                    Dim caption As String = resStr.GetString("str" & .Splits(0).DisplayColumns(ii).DataColumn.DataField)
                    ' A missing or empty resource string leaves the column's existing caption in
                    ' place.
                    If caption <> "" Then .Splits(0).DisplayColumns(ii).DataColumn.Caption = caption
                Next
                ' The grid is read-only, so changes go only through the dialog.
                .AllowUpdate = False
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub frmControlSegs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            updateColorOfC1ToolBar(Me.C1ToolBar1)

            Dim fullControl, query, modify As Integer
            ' Operators with query rights but no full control lose New, Edit and Delete. If the
            ' privilege lookup returns False, all three stay visible.
            If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "frmControlSegs", "") Then
                If fullControl <= 0 AndAlso query > 0 Then
                    cmdDelete.Visible = False
                    cmdEdit.Visible = False
                    cmdNew.Visible = False
                End If
            End If

            _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' Text replacement runs even when loading failed.
        replaceStr4Control(Me, True)
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdNew.Click
        Try
            Dim dfrm As New dfrmControlSeg
            ' Whatever the dialog did, the list is reloaded afterwards.
            dfrm.operateMode = "New"
            dfrm.ShowDialog(Me)
            dfrm.Dispose()
            dfrm = Nothing
            _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEdit.Click
        Try
            If CM.Count > 0 Then
                ' The position is taken before the dialog, because the refresh rebinds the grid
                ' and resets it.
                Dim position As Integer = CM.Position
                Dim dfrm As New dfrmControlSeg
                dfrm.operateMode = "Edit"
                dfrm.curControlSegID = dv(position).Item("f_ControlSegID")
                dfrm.ShowDialog(Me)
                dfrm = Nothing
                _dataRefresh()
                ' The row is reselected only if it still exists. For example, position 4 is
                ' restored when at least 5 rows remain; otherwise the grid keeps its default row.
                If position < CM.Count Then CM.Position = position
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDelete.Click
        ' CM is Nothing until the first successful load.
        If CM Is Nothing OrElse CM.Count <= 0 Then Exit Sub
        Dim segID As Integer = dv(CM.Position).Item("f_ControlSegID")
        If MsgBox(resStr.GetString("strDelete") & segID & " ?", MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            ' A profile still named by privileges stays, so no privilege points at a missing one.
            Dim cmd As New OleDbCommand("SELECT COUNT(*) FROM t_d_Privilege WHERE f_ControlSegID = ?", cn)
            cmd.Parameters.AddWithValue("@ControlSegID", segID)
            ' Prefixing "0" turns an empty result into 0; a count of 3 becomes "03", which is 3.
            If CInt("0" & wgTools.SetObjToStr(cmd.ExecuteScalar())) > 0 Then
                MsgBox(resStr.GetString("strControlSegInUse"), MsgBoxStyle.Exclamation, MSGTITLE)
                ' Exit Try skips the delete, but Finally still closes the connection and the list
                ' is still reloaded.
                Exit Try
            End If
            cmd = New OleDbCommand("DELETE FROM t_b_ControlSeg WHERE f_ControlSegID = ?", cn)
            cmd.Parameters.AddWithValue("@ControlSegID", segID)
            cmd.ExecuteNonQuery()
            wgLog(resStr.GetString("strDelete") & segID, EventLogEntryType.Information, Nothing)
            ' This is reached only after the row has been deleted.
            enableNeedUpload()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cn.Close()
        End Try
        ' The list is reloaded whether the delete succeeded, was blocked or failed.
        _dataRefresh()
    End Sub

    Private Sub cmdHoliday_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdHoliday.Click
        Try
            Dim dfrm As New dfrmHolidayControlSet
            dfrm.ShowDialog(Me)
            dfrm = Nothing
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub C1TDBMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBMain.DoubleClick
        ' Editing by double-click works only when Edit is visible, so query-only operators cannot
        ' open the dialog this way.
        If cmdEdit.Visible Then
            cmdEdit.PerformClick()
        End If
    End Sub
End Class
