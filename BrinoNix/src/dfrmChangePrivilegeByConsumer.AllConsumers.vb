' A Windows Forms dialog for bulk-editing door privileges: it shows enabled doors, groups and
' door-enabled consumers in three grids and rewrites the t_d_Privilege table. On load,
' _dataRefresh fills one shared DataSet and binds each grid through a sorted DataView and its
' CurrencyManager. _getControlSegID then fills the time-segment combo box and resets
' curControlSegID, which both "allow" handlers write into every privilege row they insert. The
' four button handlers follow the same pattern: ask for confirmation, run DELETE and optional
' INSERT statements inside a BEGIN/COMMIT TRANSACTION block on one connection, and call
' enableNeedUpload only when the commit succeeded. The two "selected doors" handlers read the door
' IDs from the rows selected in C1TDBMain, so they depend on dv still being that grid's data
' source.
Option Strict Off
Option Explicit On

Imports BrinoNixComm
Imports iCCardGlobal
Partial Public Class dfrmChangePrivilegeByConsumer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the three grid sources. The adapters and the DataSet are created only on the first
    ''' call; later calls reuse them, clear the DataSet and refill it, so the method can be called
    ''' again to refresh the grids.
    ''' </summary>
    Private Sub _dataRefresh()
        ' Only the adapters' commands are set up here; the connection is never opened explicitly,
        ' so each Fill below opens and closes it itself.
        If da Is Nothing Then
            Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(g_cnStrAcc)
            Dim strSQL As String


            ' A door is listed only when both the door and its controller are enabled, for example
            ' a disabled controller hides all of its doors.
            strSQL = " SELECT *  FROM [v_b_door]  " & _
                    " WHERE (v_b_Door.f_DoorEnabled=1  and v_b_Door.f_ControllerEnabled=1)"

            Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQL, cn)
            ds = New DataSet("v_b_door")
            da = New OleDb.OleDbDataAdapter(cmd)



            strSQL = " SELECT *  FROM [t_b_Group] "

            Dim cmdGroup As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQL, cn)
            daGroup = New OleDb.OleDbDataAdapter(cmdGroup)


            ' Only consumers with f_DoorEnabled = 1 are shown, the same filter the allow handlers
            ' use when they build privileges.
            strSQL = " SELECT *  FROM [t_b_Consumer] " & _
                    " WHERE ((t_b_Consumer.f_DoorEnabled)=1)"

            Dim cmdConsumerDoorEnabled As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQL, cn)
            daConsumerDoorEnabled = New OleDb.OleDbDataAdapter(cmdConsumerDoorEnabled)

        End If

        Try
            ' Unbinding the main grid first means it is not bound to a table while that table is
            ' cleared and refilled.
            Me.C1TDBMain.DataSource = Nothing
            ' Clear drops the rows of every table in ds, so all three tables are reloaded together
            ' and none keeps stale rows.
            ds.Clear()
            da.Fill(ds, "v_b_door")
            daGroup.Fill(ds, "t_b_Group")
            daConsumerDoorEnabled.Fill(ds, "t_b_Consumer")
            ' New views are built on every refresh, and the CurrencyManager is taken again from
            ' each grid's BindingContext. dvCM.Position is what the selected-door handlers read
            ' when no row is explicitly selected.
            dv = New DataView(ds.Tables("v_b_door"))
            Me.C1TDBMain.DataSource = dv
            dvCM = Me.C1TDBMain.BindingContext(dv)
            dv.Sort = "f_DoorFullName ASC"
            ' group
            dvGroup = New DataView(ds.Tables("t_b_Group"))
            Me.C1TDBGroup.DataSource = dvGroup
            dvGroupCM = Me.C1TDBGroup.BindingContext(dvGroup)
            dvGroup.Sort = "f_GroupName ASC"

            dvConsumerDoorEnabled = New DataView(ds.Tables("t_b_Consumer"))
            Me.C1TDBConsumer.DataSource = dvConsumerDoorEnabled
            dvConsumerDoorEnabledCM = Me.C1TDBConsumer.BindingContext(dvConsumerDoorEnabled)
            dvConsumerDoorEnabled.Sort = "f_ConsumerNO ASC"

        Catch ex As Exception
            ' A failed load is only logged; the grids stay empty or partly bound, and the style
            ' methods below still run.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try

        ' Layouts are applied after binding, so every refresh reapplies them to the newly bound
        ' grids.
        _tdbStyle()
        _tdbConsumerStyle()
        _tdbGroupsStyle()


    End Sub
    ''' <summary>
    ''' Loads the saved column layout for the door grid. A culture-specific file such as
    ''' Style\lfDoorDisplay.&lt;culture&gt;.xml is preferred, and the plain Style\lfDoorDisplay.xml
    ''' is used otherwise. Any error is only logged.
    ''' </summary>
    Private Sub _tdbStyle()
        Dim tdb As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Dim strStyleName As String
        Try
            tdb = Me.C1TDBMain
            strStyleName = "lfDoorDisplay"
            If FileIsExisted("Style\" & strStyleName & "." & g_CultureInfoStr & ".xml") Then
                tdb.LoadLayout("Style\" & strStyleName & "." & g_CultureInfoStr & ".xml")
            Else
                tdb.LoadLayout("Style\" & strStyleName & ".xml")
            End If
            ' These two settings are made after LoadLayout, so the loaded layout file cannot
            ' replace them.
            tdb.Splits(0).HScrollBar.Height = 19
            tdb.Splits(0).ExtendRightColumn = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the same culture-first layout lookup as _tdbStyle, using the lfConsumerDoorEnabled
    ''' files, to the consumer grid.
    ''' </summary>
    Private Sub _tdbConsumerStyle()
        Dim tdb As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Dim strStyleName As String
        Try
            tdb = Me.C1TDBConsumer
            strStyleName = "lfConsumerDoorEnabled"
            If FileIsExisted("Style\" & strStyleName & "." & g_CultureInfoStr & ".xml") Then
                tdb.LoadLayout("Style\" & strStyleName & "." & g_CultureInfoStr & ".xml")
            Else
                tdb.LoadLayout("Style\" & strStyleName & ".xml")
            End If
            tdb.Splits(0).HScrollBar.Height = 19
            tdb.Splits(0).ExtendRightColumn = True

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the same culture-first layout lookup as _tdbStyle, using the lfGroup files, to the
    ''' group grid.
    ''' </summary>
    Private Sub _tdbGroupsStyle()
        Dim tdb As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Dim strStyleName As String
        Try
            tdb = Me.C1TDBGroup
            strStyleName = "lfGroup"
            If FileIsExisted("Style\" & strStyleName & "." & g_CultureInfoStr & ".xml") Then
                tdb.LoadLayout("Style\" & strStyleName & "." & g_CultureInfoStr & ".xml")
            Else
                tdb.LoadLayout("Style\" & strStyleName & ".xml")
            End If
            tdb.Splits(0).HScrollBar.Height = 19
            tdb.Splits(0).ExtendRightColumn = True

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the time-segment combo box. A fixed text entry always sits at index 0, followed by
    ''' each distinct f_ControlSegID from t_b_ControlSeg in ascending order.
    ''' </summary>
    Private Sub _getControlSegID()
        Dim cmdTemp As OleDb.OleDbCommand
        Dim cnTemp As OleDb.OleDbConnection = New OleDb.OleDbConnection(g_cnStrAcc)


        Try
            ' Clearing first keeps repeated calls from adding the same IDs again; the fixed entry
            ' is added before the query so it is present even if the query fails.
            Me.cbof_ControlSegID.Items.Clear()
            Me.cbof_ControlSegID.Items.Add("任意时间有效")
            Dim rdrTemp As OleDb.OleDbDataReader
            Dim strSQL As String = ""

            strSQL = " SELECT DISTINCT [f_ControlSegID] FROM t_b_ControlSeg ORDER BY [f_ControlSegID] ASC "

            If (cnTemp.State = ConnectionState.Closed) Then
                cnTemp.Open()
            End If
            cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
            rdrTemp = cmdTemp.ExecuteReader
            ' Each ID is added as the raw field value rather than as text.
            Do While (rdrTemp.Read())
                Me.cbof_ControlSegID.Items.Add(rdrTemp("f_ControlSegID"))

            Loop
            rdrTemp.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' The connection is closed in Finally so it does not stay open when the query fails.
            If cnTemp.State <> ConnectionState.Closed Then
                cnTemp.Close()
            Else
            End If
        End Try
        '如果没有设置时间段
        Me.cbof_ControlSegID.SelectedIndex = 0
        ' Whatever the query returned, the selection goes back to the fixed first entry and
        ' curControlSegID to 1. The allow handlers use this value unless something changes it
        ' later.
        curControlSegID = 1
    End Sub

    ''' <summary>
    ''' The order matters: the grids are bound before the segment list is built, and
    ''' replaceStr4Control runs last, after all controls are filled and their visibility is set.
    ''' </summary>
    Private Sub dfrmChangePrivilegeByConsumer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _dataRefresh()
        _getControlSegID()

        ' The segment label and combo box are only shown when gbControlTimeSegEnabled is set;
        ' curControlSegID is still used either way.
        Me.lblControlTimeSeg.Visible = gbControlTimeSegEnabled
        Me.cbof_ControlSegID.Visible = gbControlTimeSegEnabled

        replaceStr4Control(Me, True)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Replaces the whole privilege table with one row for every enabled consumer paired with every
    ''' enabled door.
    ''' </summary>
    Private Sub cmdAllowAllConsumerForAllDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllowAllConsumerForAllDoors.Click
        '在t_d_Privilege中加入 t_b_Consumer orderby f_ConsumerID(user select ),
        '   t_b_door orderby f_DoorID Consumer and Door f_Enabled=1，（authorized on)
        '  ControlSeg  
        Dim msgInfo As String = CType(sender, Button).Text & "?"
        Dim intAnswer As Integer
        Dim intCount As Integer
        ' The prompt is the clicked button's own caption followed by "?"; answering No leaves the
        ' table untouched.
        intAnswer = MsgBox(msgInfo, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, MSGTITLE)
        If intAnswer = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim cnTemp As OleDb.OleDbConnection
        Dim cmdTemp As OleDb.OleDbCommand
        Dim strSQL As String = ""
        Dim bResult As Boolean = False
        cnTemp = New OleDb.OleDbConnection(g_cnStrAcc)

        Try

            If cnTemp.State <> ConnectionState.Open Then
                cnTemp.Open()
            End If
            ' The transaction is started with SQL text on this single connection, so every
            ' statement up to COMMIT must use cnTemp.
            strSQL = "BEGIN TRANSACTION"
            cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
            cmdTemp.ExecuteNonQuery()
            Try
                ' 删除原有的记录
                strSQL = "DELETE FROM  [t_d_Privilege]"
                cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
                intCount = cmdTemp.ExecuteNonQuery()
                ' This is a cross join. For example, 3 enabled consumers and 2 enabled doors give
                ' 6 rows, each with f_ControlSegID set to the current curControlSegID.
                strSQL = "INSERT INTO [t_d_Privilege] (f_ConsumerID, f_DoorID ,f_ControlSegID)"
                strSQL = strSQL & " SELECT t_b_Consumer.f_ConsumerID, t_b_Door.f_DoorID, " & curControlSegID & " AS [f_ControlSegID] "
                strSQL = strSQL & " FROM t_b_Consumer, t_b_Door "
                strSQL = strSQL & " WHERE (((t_b_Consumer.f_DoorEnabled)=1) AND ((t_b_Door.f_DoorEnabled)=1))"

                cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)

                ' intCount is overwritten here, so the success message reports the number of rows
                ' inserted, not the number deleted.
                intCount = cmdTemp.ExecuteNonQuery()
                strSQL = "COMMIT TRANSACTION"
                cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
                cmdTemp.ExecuteNonQuery()
                ' bResult becomes True only after COMMIT has run, so enableNeedUpload is never
                ' called for a rolled-back change.
                bResult = True
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                ' If the DELETE or INSERT fails, it is rolled back and bResult stays False, so the
                ' failure message is shown.
                strSQL = "ROLLBACK TRANSACTION"
                cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
                cmdTemp.ExecuteNonQuery()

            End Try

        Catch ex As Exception
            ' This catches failures in opening the connection or starting the transaction; the
            ' user sees the error text and then the generic failure box as well.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If cnTemp.State <> ConnectionState.Closed Then
                cnTemp.Close()
            Else
            End If
        End Try
        If bResult Then
            enableNeedUpload()
            MsgBox("总共有" & intCount & "个权限", MsgBoxStyle.Information, "操作成功")
        Else
            MsgBox("操作失败", MsgBoxStyle.Critical, "操作")
        End If

    End Sub

    ''' <summary>
    ''' Deletes every row of t_d_Privilege in one transaction, whatever the doors' or consumers'
    ''' enabled state.
    ''' </summary>
    Private Sub cmdForbidAllConsumerForAllDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForbidAllConsumerForAllDoors.Click
        Dim msgInfo As String = CType(sender, Button).Text & "?"
        Dim intAnswer As Integer
        Dim intCount As Integer
        intAnswer = MsgBox(msgInfo, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, MSGTITLE)
        If intAnswer = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim cnTemp As OleDb.OleDbConnection
        Dim cmdTemp As OleDb.OleDbCommand
        Dim strSQL As String = ""
        Dim bResult As Boolean = False
        cnTemp = New OleDb.OleDbConnection(g_cnStrAcc)

        Try

            If cnTemp.State <> ConnectionState.Open Then
                cnTemp.Open()
            End If
            strSQL = "BEGIN TRANSACTION"
            cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
            cmdTemp.ExecuteNonQuery()
            Try
                ' 删除原有的记录
                strSQL = "DELETE FROM  [t_d_Privilege]"
                cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
                ' ExecuteNonQuery returns the number of rows deleted, and that number is shown in
                ' the success message; an already empty table still reports success with 0.
                intCount = cmdTemp.ExecuteNonQuery()
                strSQL = "COMMIT TRANSACTION"
                cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
                cmdTemp.ExecuteNonQuery()
                bResult = True
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                strSQL = "ROLLBACK TRANSACTION"
                cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
                cmdTemp.ExecuteNonQuery()

            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If cnTemp.State <> ConnectionState.Closed Then
                cnTemp.Close()
            Else
            End If
        End Try
        If bResult Then
            enableNeedUpload()
            MsgBox("清除了" & intCount & "个权限", MsgBoxStyle.Information, "操作成功")
        Else
            MsgBox("操作失败", MsgBoxStyle.Critical, "操作")
        End If

    End Sub

    ''' <summary>
    ''' Deletes privilege rows only for the doors chosen in the main grid.
    ''' </summary>
    Private Sub cmdForbidAllConsumerForSelectedDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForbidAllConsumerForSelectedDoors.Click
        Dim msgInfo As String = CType(sender, Button).Text & "?"
        Dim intAnswer As Integer
        Dim intCount As Integer
        intAnswer = MsgBox(msgInfo, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, MSGTITLE)
        If intAnswer = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim cnTemp As OleDb.OleDbConnection
        Dim cmdTemp As OleDb.OleDbCommand
        Dim strSQL As String = ""
        Dim bResult As Boolean = False
        cnTemp = New OleDb.OleDbConnection(g_cnStrAcc)

        Try
            Dim strSelectedDoorID As String
            Dim iLoop As Integer
            Dim intSelectedRow As Integer

            strSelectedDoorID = ""


            ' With no explicit row selection, the door at the current CurrencyManager position is
            ' used, so a single ID is produced without a trailing comma.
            If Me.C1TDBMain.SelectedRows.Count = 0 Then
                strSelectedDoorID = dv.Item(dvCM.Position)("f_DoorID")
            Else
                ' SelectedRows gives grid row indexes, which are used directly on dv because dv is
                ' the grid's data source in its current sort order.
                For iLoop = 0 To Me.C1TDBMain.SelectedRows.Count - 1
                    intSelectedRow = Me.C1TDBMain.SelectedRows(iLoop)
                    strSelectedDoorID = strSelectedDoorID & dv.Item(intSelectedRow)("f_DoorID") & ","
                Next iLoop
                ' Appending 0 closes the trailing comma. For example, selected doors 3 and 7 give
                ' "3,7,0".
                strSelectedDoorID = strSelectedDoorID & 0
            End If

            If cnTemp.State <> ConnectionState.Open Then
                cnTemp.Open()
            End If
            strSQL = "BEGIN TRANSACTION"
            cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
            cmdTemp.ExecuteNonQuery()
            Try
                ' 删除原有的记录
                strSQL = "DELETE FROM  [t_d_Privilege]"
                ' The ID list is concatenated into the SQL text as-is, so it must contain only the
                ' numeric f_DoorID values built above.
                strSQL = strSQL & " WHERE [f_DoorID] IN ( "
                strSQL = strSQL & strSelectedDoorID
                strSQL = strSQL & ")"
                cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
                ' The count shown is the number of privilege rows removed for those doors.
                intCount = cmdTemp.ExecuteNonQuery()
                strSQL = "COMMIT TRANSACTION"
                cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
                cmdTemp.ExecuteNonQuery()
                bResult = True
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                strSQL = "ROLLBACK TRANSACTION"
                cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
                cmdTemp.ExecuteNonQuery()

            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If cnTemp.State <> ConnectionState.Closed Then
                cnTemp.Close()
            Else
            End If
        End Try
        If bResult Then
            enableNeedUpload()
            MsgBox("清除了" & intCount & "个权限", MsgBoxStyle.Information, "操作成功")
        Else
            MsgBox("操作失败", MsgBoxStyle.Critical, "操作")
        End If

    End Sub

    ''' <summary>
    ''' For the selected doors only, clears their privileges and then grants them to every enabled
    ''' consumer with the current time segment.
    ''' </summary>
    Private Sub cmdAllowAllConsumerForSelectedDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllowAllConsumerForSelectedDoors.Click
        '在t_d_Privilege中加入 t_b_Consumer orderby f_ConsumerID(user select ),
        '   t_b_door orderby f_DoorID Consumer and Door f_Enabled=1，（authorized on)
        '  ControlSeg  
        Dim msgInfo As String = CType(sender, Button).Text & "?"
        Dim intAnswer As Integer
        Dim intCount As Integer
        intAnswer = MsgBox(msgInfo, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, MSGTITLE)
        If intAnswer = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim cnTemp As OleDb.OleDbConnection
        Dim cmdTemp As OleDb.OleDbCommand
        Dim strSQL As String = ""
        Dim bResult As Boolean = False
        cnTemp = New OleDb.OleDbConnection(g_cnStrAcc)

        Try
            Dim strSelectedDoorID As String
            Dim iLoop As Integer
            Dim intSelectedRow As Integer

            strSelectedDoorID = ""


            If Me.C1TDBMain.SelectedRows.Count = 0 Then
                strSelectedDoorID = dv.Item(dvCM.Position)("f_DoorID")
            Else
                For iLoop = 0 To Me.C1TDBMain.SelectedRows.Count - 1
                    intSelectedRow = Me.C1TDBMain.SelectedRows(iLoop)
                    strSelectedDoorID = strSelectedDoorID & dv.Item(intSelectedRow)("f_DoorID") & ","
                Next iLoop
                strSelectedDoorID = strSelectedDoorID & 0
            End If

            If cnTemp.State <> ConnectionState.Open Then
                cnTemp.Open()
            End If
            strSQL = "BEGIN TRANSACTION"
            cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
            cmdTemp.ExecuteNonQuery()
            Try
                ' 删除原有的记录
                strSQL = "DELETE FROM  [t_d_Privilege]"
                ' Deleting the selected doors' rows first means the INSERT does not add a second
                ' row for a consumer-door pair that already existed.
                strSQL = strSQL & " WHERE [f_DoorID] IN ( "
                strSQL = strSQL & strSelectedDoorID
                strSQL = strSQL & ")"
                cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
                intCount = cmdTemp.ExecuteNonQuery()
                strSQL = "INSERT INTO [t_d_Privilege] (f_ConsumerID, f_DoorID ,f_ControlSegID)"
                ' This is the same cross join as the allow-all handler, limited by the same ID
                ' list. A disabled door in the selection loses its rows but gets no new ones.
                strSQL = strSQL & " SELECT t_b_Consumer.f_ConsumerID, t_b_Door.f_DoorID," & curControlSegID & " AS [f_ControlSegID]  "
                strSQL = strSQL & " FROM t_b_Consumer, t_b_Door "
                strSQL = strSQL & " WHERE (((t_b_Consumer.f_DoorEnabled)=1) AND ((t_b_Door.f_DoorEnabled)=1) AND "
                strSQL = strSQL & " ([f_DoorID] IN ( "
                strSQL = strSQL & strSelectedDoorID
                strSQL = strSQL & "))"
                strSQL = strSQL & " ) "
                cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)

                ' As in the allow-all handler, the reported count is the number of rows inserted;
                ' the delete count is discarded.
                intCount = cmdTemp.ExecuteNonQuery()
                strSQL = "COMMIT TRANSACTION"
                cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
                cmdTemp.ExecuteNonQuery()
                bResult = True
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                strSQL = "ROLLBACK TRANSACTION"
                cmdTemp = New OleDb.OleDbCommand(strSQL, cnTemp)
                cmdTemp.ExecuteNonQuery()

            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If cnTemp.State <> ConnectionState.Closed Then
                cnTemp.Close()
            Else
            End If
        End Try
        ' Only a committed change marks the data as needing upload; any failure shows the generic
        ' failure message instead.
        If bResult Then
            enableNeedUpload()
            MsgBox("加入了" & intCount & "个权限", MsgBoxStyle.Information, "操作成功")
        Else
            MsgBox("操作失败", MsgBoxStyle.Critical, "操作")
        End If

    End Sub

End Class
