' Builds a SQL WHERE-clause fragment for the persons-inside form from the door checklist and the
' consumer or group combo boxes. It also handles the form's close commands, the start-up cursor
' timer, the day-count picker and the auto-refresh timer. queryByGroupConsumer first derives a
' door-name filter into the shared moreDoorNameFilter field, then builds a consumer-or-group
' clause, and finally joins the two with AND. Timer1 re-runs the query by clicking cmdQuery, so
' the refresh cycle is tied to whatever that button does.
Imports System.Threading.Thread
Imports System.Data.OleDb
Imports System.Text
Imports WgTools
Imports System.Management
Partial Public Class dfrmPersonsInside
    Inherits System.Windows.Forms.Form

    '8.0.2.0714

    Public Function queryByGroupConsumer() As String
        ' Any exception is logged, and the function then returns Nothing instead of a filter
        ' string.
        Try
            ' While the form is still starting, no filter is built, and the empty string means no
            ' restriction.
            If bStarting Then
                Return ""
            End If
            Dim sSql As String = ""
            Dim i As Integer
            Dim myCursor As Cursor
            myCursor = Cursor.Current
            Dim ot As String
            Dim de As String
            Dim di_d As String
            Dim ReaderID As String
            Dim ReaderName As String
            ot = DEFAULT_ALL
            de = Now.AddDays(1)
            di_d = DEFAULT_ALL
            ReaderID = DEFAULT_ALL
            ReaderName = DEFAULT_ALL
            Dim sFilterByDoorNameList As String = ""
            Dim FilterOfDoor As String = ""
            Dim cnAcc As New OleDbConnection(g_cnStrAcc)

            ' Reset first so that a filter from an earlier call never carries over; later this
            ' field is the only way the door part reaches the returned string.
            moreDoorNameFilter = ""
            If bControlByDoors Then
                Dim j As Integer
                Dim myConn As OleDbConnection
                Dim AdpCmd As OleDbCommand
                Dim AdpDr As OleDbDataReader
                ' With door control on, an empty selection produces the always-false condition
                ' 1<0, so the query returns no rows instead of all of them.
                If clbReader.CheckedItems.Count = 0 Then
                    moreDoorNameFilter = " 1<0 "
                    sSql = sSql & " AND 1<0 "
                ElseIf clbReader.CheckedItems.Count = 1 Then
                    sSql = sSql & " AND f_DoorName = " & wgTools.PrepareStr(clbReader.CheckedItems(0), False, "")
                    ReaderName = CStr(clbReader.CheckedItems(0))
                    sFilterByDoorNameList = " f_DoorName IN ( " & wgTools.PrepareStr(clbReader.CheckedItems(0), False, "") & ")"
                    FilterOfDoor = wgTools.PrepareStr(clbReader.CheckedItems(0), False, "")
                    moreDoorNameFilter = sFilterByDoorNameList
                Else
                    sSql = sSql & " AND f_DoorName IN ( " & wgTools.PrepareStr(clbReader.CheckedItems(0), False, "")
                    ' The IN list is left without its closing bracket so that more names can be
                    ' appended; the bracket is added after the lookup below.
                    sFilterByDoorNameList = " f_DoorName IN ( " & wgTools.PrepareStr(clbReader.CheckedItems(0), False, "")
                    FilterOfDoor = wgTools.PrepareStr(clbReader.CheckedItems(0), False, "")
                    For j = 1 To clbReader.CheckedItems.Count - 1
                        sSql = sSql & "," & wgTools.PrepareStr(clbReader.CheckedItems(j), False, "")
                        sFilterByDoorNameList = sFilterByDoorNameList & "," & wgTools.PrepareStr(clbReader.CheckedItems(j), False, "")
                        FilterOfDoor = FilterOfDoor & "," & wgTools.PrepareStr(clbReader.CheckedItems(j), False, "")
                    Next
                    myConn = New OleDbConnection(g_cnStrAcc)
                    ' Widens the selection with distinct door names from v_b_Reader whose reader
                    ' number is R1-A to R4-A and whose door is already checked; the trailing ")"
                    ' closes the open IN list inside this query. Looked-up names are appended
                    ' after the checked ones, each formatted by wgTools.PrepareStr, and repeats
                    ' are harmless inside IN.
                    AdpCmd = New OleDbCommand("SELECT DISTINCT f_DoorName from v_b_Reader WHERE f_ReaderNO IN ('R1-A','R2-A','R3-A','R4-A') AND " & sFilterByDoorNameList & ")", myConn)

                    Try
                        myConn.Open()
                        AdpDr = AdpCmd.ExecuteReader
                        Do While AdpDr.Read()
                            sSql = sSql & "," & wgTools.PrepareStr(AdpDr(0), False, "")
                            sFilterByDoorNameList = sFilterByDoorNameList & "," & wgTools.PrepareStr(AdpDr(0), False, "")
                        Loop
                    Finally
                        ' The reader is Nothing if Open or ExecuteReader threw, hence the check;
                        ' the connection is closed in either case.
                        If AdpDr IsNot Nothing Then AdpDr.Close()
                        myConn.Close()
                    End Try
                    sSql = sSql & ")"
                    sFilterByDoorNameList = sFilterByDoorNameList & ")"
                    '新建一个数据库connection
                    '并且读出该门所在的所有门
                    'seldom, but do it for more safe.
                    moreDoorNameFilter = sFilterByDoorNameList
                End If
            Else
                ' Without door control, a checked first item or an empty selection leaves
                ' moreDoorNameFilter empty, so every door is included.
                If clbReader.GetItemChecked(0) Then
                ElseIf clbReader.CheckedItems.Count = 0 Then
                ElseIf clbReader.CheckedItems.Count = 1 Then
                    sSql = sSql & " AND f_DoorName = " & wgTools.PrepareStr(clbReader.CheckedItems(0), False, "")
                    ReaderName = CStr(clbReader.CheckedItems(0))
                    sFilterByDoorNameList = " f_DoorName IN ( " & wgTools.PrepareStr(clbReader.CheckedItems(0), False, "") & ")"
                    FilterOfDoor = wgTools.PrepareStr(clbReader.CheckedItems(0), False, "")
                    moreDoorNameFilter = sFilterByDoorNameList
                Else
                    sSql = sSql & " AND f_DoorName IN ( " & wgTools.PrepareStr(clbReader.CheckedItems(0), False, "")
                    sFilterByDoorNameList = " f_DoorName IN ( " & wgTools.PrepareStr(clbReader.CheckedItems(0), False, "")
                    FilterOfDoor = wgTools.PrepareStr(clbReader.CheckedItems(0), False, "")
                    For i = 1 To clbReader.CheckedItems.Count - 1
                        sSql = sSql & "," & wgTools.PrepareStr(clbReader.CheckedItems(i), False, "")
                        sFilterByDoorNameList = sFilterByDoorNameList & "," & wgTools.PrepareStr(clbReader.CheckedItems(i), False, "")
                        FilterOfDoor = FilterOfDoor & "," & wgTools.PrepareStr(clbReader.CheckedItems(i), False, "")
                    Next
                    Dim myConn As OleDbConnection
                    Dim AdpCmd As OleDbCommand
                    Dim AdpDr As OleDbDataReader
                    myConn = New OleDbConnection(g_cnStrAcc)
                    AdpCmd = New OleDbCommand("SELECT DISTINCT f_DoorName from v_b_Reader WHERE f_ReaderNO IN ('R1-A','R2-A','R3-A','R4-A') AND " & sFilterByDoorNameList & ")", myConn)

                    Try
                        myConn.Open()
                        AdpDr = AdpCmd.ExecuteReader
                        Do While AdpDr.Read()
                            sSql = sSql & "," & wgTools.PrepareStr(AdpDr(0), False, "")
                            sFilterByDoorNameList = sFilterByDoorNameList & "," & wgTools.PrepareStr(AdpDr(0), False, "")
                        Loop
                    Finally
                        If AdpDr IsNot Nothing Then AdpDr.Close()
                        myConn.Close()
                    End Try
                    sSql = sSql & ")"
                    sFilterByDoorNameList = sFilterByDoorNameList & ")"
                    '新建一个数据库connection
                    '并且读出该门所在的所有门
                    'seldom, but do it for more safe.
                    moreDoorNameFilter = sFilterByDoorNameList
                End If
            End If

            ' The door clauses collected in sSql are dropped here; from now on sSql holds only the
            ' consumer or group clause.
            sSql = ""
            ' A specific consumer takes precedence; the group combo is consulted only when the
            ' consumer combo shows the all entry.
            If cbof_ConsumerName.Text <> resStr.GetString("strALL") Then
                ' Combo index 0 is the all entry, so the data view row is one lower: SelectedIndex
                ' 3 reads dvConsumers row 2.
                If cbof_ConsumerName.SelectedIndex > 0 Then
                    '8.0.2.0704
                    '8.0.2.0724
                    sSql = sSql & ("  ([f_ConsumerID]= " & dvConsumers(cbof_ConsumerName.SelectedIndex - 1)("f_ConsumerID") & ")  ")

                End If
            ElseIf (cbof_Group.Text <> resStr.GetString("strALL")) And cbof_Group.Text <> "" Then
                ' Single quotes are doubled for the SQL literal; the LIKE pattern also picks up
                ' groups whose name begins with the chosen name followed by a backslash, such as
                ' Sales\East when Sales is chosen.
                sSql = sSql & " ((f_GroupName = '" & cbof_Group.Text.Replace("'", "''") & "' ) OR (f_GroupName like '" & cbof_Group.Text.Replace("'", "''") & "\%'))"
            End If
            ' Four outcomes: nothing, the door filter only, the consumer or group clause only, or
            ' both joined with AND.
            If sSql = "" Then
                If moreDoorNameFilter = "" Then
                    Return ""
                Else
                    Return moreDoorNameFilter
                End If
            Else
                If moreDoorNameFilter = "" Then
                    Return sSql
                Else
                    Return sSql & " AND " & moreDoorNameFilter
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Function
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged, NumericUpDown1.Leave
        Try
            ' The count includes today: a value of 1 gives today's midnight, and 7 gives the date
            ' six days back. It also runs on Leave, so a typed value is applied when focus moves
            ' away.
            dtpStartDate.Value = Now.AddDays(-(NumericUpDown1.Value - 1)).Date
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The command-bar item closes the form the same way as the close button.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        ' Each tick re-applies the wait cursor, keeping it visible for as long as this timer runs.
        Cursor.Current = Cursors.WaitCursor
    End Sub

    ''' <summary>
    ''' Auto-refresh needs the query button enabled, the checkbox on, and more than nudCycle seconds
    ''' since lastRefresh; with a cycle of 30 and the last refresh at second 0, the next click comes
    ''' on the first tick after second 30.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '8.0.2.0714
        If cmdQuery.Enabled Then
            If chkAutoRefresh.Checked Then
                '8.0.2.0714
                If lastRefresh.AddSeconds(nudCycle.Value) < Now Then
                    ' lastRefresh is set before the click, so the interval is measured from the
                    ' start of each query, not from its end.
                    lastRefresh = Now
                    cmdQuery.PerformClick()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Signature for a completion callback that carries a success flag and a description text.
    ''' </summary>
    Public Delegate Sub LoadDataCompleteHandler_Invoker(ByVal bSuccess As Boolean, ByVal strDesc As String)
End Class
