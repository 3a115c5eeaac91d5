' Loads and saves one door's multi-card opening settings. Load reads the door and controller row,
' decodes the direction bitmask and option flags into the checkboxes, then starts a background
' thread. That thread fills a consumer table and splits it into an available view and a grouped
' view by group id; the list boxes are then bound back on the UI thread. The add and remove
' buttons only change f_MoreCards_GrpID in that shared table and raise a dirty flag. OK writes the
' controller mask and the door counts, rewrites the group membership rows only when the flag is
' set, and reports the result through strRetValue and DialogResult.
Option Strict Off
Option Explicit On 
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Globalization
Partial Public Class dfrmMorecards
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns Cancel so the caller can tell that nothing was written.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Load also calls this directly with Nothing arguments, so the panel visibility matches the
    ''' checkbox state it has just set in code.
    ''' </summary>
    Private Sub chkActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActive.CheckedChanged
        If chkActive.Checked Then
            grpNeeded.Visible = True
            grpInOut2.Visible = True
            grpUsers.Visible = True
        Else
            grpNeeded.Visible = False
            grpInOut2.Visible = False
            grpUsers.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Runs on the background thread started by Load. It fills the "Consumers" table in ds with one
    ''' row per listed consumer, each starting in group 0, then overwrites the group of consumers
    ''' already stored for this door. No control is touched here; the binding is posted to the UI
    ''' thread at the end.
    ''' </summary>
    Public Sub startSlow()
        'Thread Run in startSlow()
        Dim delStartSlow_Invoker As New System.Windows.Forms.MethodInvoker(AddressOf Me.startSlow_Invoker)

        Cursor.Current = Cursors.WaitCursor
        Dim CurTempSlow As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Dim oleDbConnection1 As System.Data.OleDb.OleDbConnection = Nothing
        Dim dr As OleDbDataReader = Nothing
        Try
            oleDbConnection1 = New System.Data.OleDb.OleDbConnection(g_cnStrAcc)
            If oleDbConnection1.State = ConnectionState.Closed Then
                oleDbConnection1.Open()
            End If

            Dim sqlstr As String
            ' The same label is built per engine: CONVERT for SQL Server, CStr for Access/Jet.
            ' Both turn the consumer number into text before joining it to the name, so number 12
            ' and name "Li" give "12- Li".
            If wgTools.isSqlServer Then
                sqlstr = " SELECT v_b_ConsumerIDCard.f_ConsumerID,v_b_ConsumerIDCard.f_ConsumerNo, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName], 0 as f_MoreCards_GrpID "
            Else
                sqlstr = " SELECT v_b_ConsumerIDCard.f_ConsumerID,v_b_ConsumerIDCard.f_ConsumerNo, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName], 0 as f_MoreCards_GrpID "
            End If

            If wgTools.isSqlServer Then
                ' The grouped label starts as "[0]  12- Li" for everyone and is replaced only for
                ' consumers found in the stored membership rows.
                sqlstr += " ,'[0]  ' +  CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullNameWithGroup] "
            Else
                sqlstr += " ,'[0]  ' +  CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullNameWithGroup] "
            End If

            ' btnOK's INSERT...SELECT reuses this filter (door-enabled, non-null name), so saved
            ' rows can only name consumers that this list could show.
            sqlstr += "    FROM [v_b_ConsumerIDCard]  WHERE ((v_b_ConsumerIDCard.f_DoorEnabled)=1) and  [f_ConsumerName] is not null"

            Dim oleDbCmd As System.Data.OleDb.OleDbCommand
            oleDbCmd = New System.Data.OleDb.OleDbCommand(sqlstr, oleDbConnection1)
            Dim da As New OleDbDataAdapter(oleDbCmd)
            da.Fill(ds, "Consumers")
            dtConsumers = ds.Tables("Consumers")

            ' Both views wrap the same table. Changing a row's group id therefore moves it between
            ' the two lists without copying anything.
            dvOptionConsumers = New DataView(dtConsumers)
            dvGroupedConsumers = New DataView(dtConsumers)

            'Read group info from DB.
            sqlstr = " SELECT * FROM t_d_doorMoreCardsUsers  WHERE f_DoorID= " & CLng(DoorID)
            oleDbCmd = New System.Data.OleDb.OleDbCommand(sqlstr, oleDbConnection1)
            dr = oleDbCmd.ExecuteReader()
            ' For each stored row, the grouped view is briefly filtered to that consumer id to
            ' find the matching row. Consumers not in the loaded list are skipped. For example,
            ' group 3 for "17- Li" gives the label "[3] 17- Li".
            While dr.Read()
                dvGroupedConsumers.RowFilter = "f_ConsumerID = " & dr("f_ConsumerID")
                If dvGroupedConsumers.Count > 0 Then
                    dvGroupedConsumers(0)("f_MoreCards_GrpID") = dr("f_MoreCards_GrpID")
                    dvGroupedConsumers(0)("f_UserFullNameWithGroup") = "[" & dr("f_MoreCards_GrpID") & "] " & dvGroupedConsumers(0)("f_UserFullName")
                End If
            End While

            dr.Close()

            ' The final filters make the split: group 0 goes to the available list, above 0 to the
            ' selected list. The sort by group and then number keeps members of the same group
            ' together.
            dvOptionConsumers.RowFilter = "f_MoreCards_GrpID = 0 "
            dvGroupedConsumers.RowFilter = "f_MoreCards_GrpID > 0 "
            dvGroupedConsumers.Sort = "f_MoreCards_GrpID ASC, f_ConsumerNo ASC "

            If oleDbConnection1.State = ConnectionState.Open Then
                oleDbConnection1.Close()
            End If

            ' BeginInvoke queues the binding on the UI thread, which owns the list boxes. This
            ' thread does not wait and goes on to its Finally.
            Me.BeginInvoke(delStartSlow_Invoker)

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' On success the reader and connection were already closed. Closing them again here
            ' does nothing harmful, and it covers the failure path.
            If dr IsNot Nothing Then
                dr.Close()
            End If
            If oleDbConnection1 IsNot Nothing Then
                oleDbConnection1.Close()
            End If
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Binds the available list to the plain label and the selected list to the group-prefixed
    ''' label. The CurrencyManagers are kept so the add and remove handlers can find the highlighted
    ''' row through Position.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Try
            lstOptionalUsers.DisplayMember = "f_UserFullName"
            lstOptionalUsers.DataSource = dvOptionConsumers
            cmOptionConsumers = DirectCast(lstOptionalUsers.BindingContext.Item(dvOptionConsumers), CurrencyManager)

            lstSelectedUsers.DisplayMember = "f_UserFullNameWithGroup"
            lstSelectedUsers.DataSource = dvGroupedConsumers
            cmGroupedConsumers = DirectCast(lstSelectedUsers.BindingContext.Item(dvGroupedConsumers), CurrencyManager)

            ' Turning the timer off stops its tick handler from forcing the wait cursor again.
            TimerStartSlow.Enabled = False
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub dfrmMorecards_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CurTemp As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        ' Multi-card starts out unchecked and the panels hidden. They show only if the door row
        ' has a total above zero.
        chkActive.Checked = False
        lblHide.Visible = False
        Me.KeyPreview = True
        chkActive_CheckedChanged(Nothing, Nothing)
        Dim oleDbConnection1 As OleDbConnection = Nothing
        Dim dataReader As OleDbDataReader = Nothing
        Try
            Dim sqlstr As String
            Dim oleDbCmd As OleDbCommand
            oleDbConnection1 = New OleDbConnection(g_cnStrAcc)

            sqlstr = "SELECT t_b_Door.*,t_b_Controller.f_ControllerSN, t_b_Controller.f_MoreCards_GoInOut  FROM  t_b_Controller,t_b_Door  "
            sqlstr += " Where  t_b_Controller.f_ControllerID=t_b_Door.f_ControllerID and t_b_door.f_DoorID = " & CLng(DoorID)
            If oleDbConnection1.State = ConnectionState.Closed Then
                oleDbConnection1.Open()
            End If
            oleDbCmd = New OleDbCommand(sqlstr, oleDbConnection1)
            dataReader = oleDbCmd.ExecuteReader()
            ' If no door row is found, the controller fields keep their previous values and the
            ' loading thread still starts.
            If dataReader.Read Then
                controllerID = dataReader("f_ControllerID")
                controllerSN = dataReader("f_ControllerSN")

                moreCards_GoInOut = dataReader("f_MoreCards_GoInOut")

                doorNo = dataReader("f_DoorNo")

                ' f_MoreCards_GoInOut is one bitmask per controller, shared by its doors. For 1-
                ' or 2-door controllers each door has two bits: (doorNo-1)*2 for the In reader and
                ' the next bit for Out. Example: mask 9, door 2: 9>>2 = 2, And 3 = 2, so In is off
                ' and Out is on.
                Select Case wgTools.GetDoorNumberBySN(controllerSN)
                    Case 1, 2
                        grpOptInOut.Visible = True
                        Dim tempInt As Integer
                        tempInt = moreCards_GoInOut >> ((doorNo - 1) * 2) And 3
                        chkReaderIn.Checked = (tempInt And 1) > 0
                        chkReaderOut.Checked = (tempInt And 2) > 0
                        lblHide.Visible = False
                    ' For other door counts the direction choice is hidden and In is forced on.
                    ' The save path uses one bit per door for these controllers.
                    Case 4
                        grpOptInOut.Visible = False
                        chkReaderIn.Checked = True
                        lblHide.Visible = True
                    Case Else
                        grpOptInOut.Visible = False
                        chkReaderIn.Checked = True
                        lblHide.Visible = True
                End Select

                ' A total above zero is what marks multi-card as enabled. Calling the handler
                ' again shows the panels.
                If dataReader("f_MoreCards_Total") > 0 Then
                    chkActive.Checked = True
                    chkActive_CheckedChanged(Nothing, Nothing)
                End If
                ' A stored value outside a NumericUpDown's Minimum or Maximum makes the Value
                ' setter throw. The outer Catch then skips starting the loading thread, so both
                ' lists stay empty.
                nudTotal.Value = dataReader("f_MoreCards_Total")
                nudGrp1.Value = dataReader("f_MoreCards_Grp1")
                nudGrp2.Value = dataReader("f_MoreCards_Grp2")
                nudGrp3.Value = dataReader("f_MoreCards_Grp3")
                nudGrp4.Value = dataReader("f_MoreCards_Grp4")
                nudGrp5.Value = dataReader("f_MoreCards_Grp5")
                nudGrp6.Value = dataReader("f_MoreCards_Grp6")
                nudGrp7.Value = dataReader("f_MoreCards_Grp7")
                nudGrp8.Value = dataReader("f_MoreCards_Grp8")

                ' Decoding has its own Try so a bad option value does not stop the rest of
                ' loading. Bit 16 means read by order, bit 8 means single group, and the low three
                ' bits hold the start group minus one. Example: 26 = 16+8+2 checks both options
                ' and sets start group 3.
                Try
                    Dim MoreCards_Option As Integer
                    MoreCards_Option = dataReader("f_MoreCards_Option")
                    If (MoreCards_Option And 16) > 0 Then
                        chkReadByOrder.Checked = True
                    End If
                    If (MoreCards_Option And 8) > 0 Then
                        chkSingleGroup.Checked = True
                        nudGrpStartOfSingle.Value = 1 + (MoreCards_Option And 7)
                        nudGrpStartOfSingle.Visible = True
                    Else
                        chkSingleGroup.Checked = False
                        nudGrpStartOfSingle.Visible = False
                    End If

                Catch ex As Exception
                    wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                End Try

            End If
            dataReader.Close()
            If oleDbConnection1.State = ConnectionState.Open Then
                oleDbConnection1.Close()
            End If

            ' Otherwise the options group stays hidden unless Ctrl+Shift+Q in KeyDown reveals it.
            If chkReadByOrder.Checked OrElse chkSingleGroup.Checked Then
                grpOption.Visible = True
            End If

            'Start slow Thread.
            startSlowThread = New Thread(AddressOf startSlow)
            ' The worker thread gets the application's configured UI culture, not the default one.
            startSlowThread.CurrentUICulture = New CultureInfo(g_CultureInfoStr, False)
            ' As a background thread it does not keep the process alive if the application exits
            ' during the query.
            startSlowThread.IsBackground = True
            startSlowThread.Start()

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If dataReader IsNot Nothing Then
                dataReader.Close()
            End If
            If oleDbConnection1 IsNot Nothing Then
                oleDbConnection1.Close()
            End If
        End Try
        Cursor.Current = CurTemp
    End Sub

    ''' <summary>
    ''' Writes in a fixed order: the controller direction mask, then the door counts and option,
    ''' then the membership rows if they changed. The result then goes to strRetValue and
    ''' DialogResult.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim CurTemp As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        Dim active As Long = 0
        Dim oleDbConnection1 As OleDbConnection = Nothing
        Try

            oleDbConnection1 = New OleDbConnection(g_cnStrAcc)

            If oleDbConnection1.State = ConnectionState.Closed Then
                oleDbConnection1.Open()
            End If

            Dim tempMoreCards_GoInOut As Integer = moreCards_GoInOut
            ' Only this door's bits change; the bits of other doors sharing the mask stay as they
            ' are. Each bit is set with Or or cleared with And (255 - bit). Example: mask 1, door
            ' 2, In off, Out on, active: 1 And 251 = 1, then 1 Or 8 = 9.
            Select Case wgTools.GetDoorNumberBySN(controllerSN)
                Case 1, 2
                    If chkReaderIn.Checked And chkActive.Checked Then
                        moreCards_GoInOut = moreCards_GoInOut Or (1 << ((doorNo - 1) * 2))
                    Else
                        moreCards_GoInOut = moreCards_GoInOut And (255 - (1 << ((doorNo - 1) * 2)))
                    End If

                    If chkReaderOut.Checked And chkActive.Checked Then
                        moreCards_GoInOut = moreCards_GoInOut Or (1 << ((doorNo - 1) * 2 + 1))
                    Else
                        moreCards_GoInOut = moreCards_GoInOut And (255 - (1 << ((doorNo - 1) * 2 + 1)))
                    End If
                ' Here one bit per door is used, at position doorNo-1, so door 3 uses the bit with
                ' value 4.
                Case 4
                    If chkActive.Checked Then
                        moreCards_GoInOut = moreCards_GoInOut Or (1 << (doorNo - 1))
                    Else
                        moreCards_GoInOut = moreCards_GoInOut And (255 - (1 << (doorNo - 1)))
                    End If
                Case Else
                    If chkActive.Checked Then
                        moreCards_GoInOut = moreCards_GoInOut Or (1 << (doorNo - 1))
                    Else
                        moreCards_GoInOut = moreCards_GoInOut And (255 - (1 << (doorNo - 1)))
                    End If

            End Select

            Dim sqlstr As String
            sqlstr = "update t_b_Controller set f_MoreCards_GoInOut =" & moreCards_GoInOut & " Where f_ControllerID = " & controllerID

            Dim oleDbCmd As New OleDbCommand(sqlstr, oleDbConnection1)
            oleDbCmd.ExecuteNonQuery()

            ' The option value is rebuilt from scratch, mirroring Load's decoding. Single group
            ' starting at group 3 without read-by-order gives 8 + 2 = 10.
            Dim MoreCards_Option As Integer = 0
            Try
                If chkReadByOrder.Checked Then
                    MoreCards_Option = MoreCards_Option + 16
                End If
                If chkSingleGroup.Checked Then
                    MoreCards_Option = MoreCards_Option + 8
                    MoreCards_Option = MoreCards_Option + (nudGrpStartOfSingle.Value - 1)
                End If


            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try

            ' When inactive, every count and the option are reset to 0. Load will then see a total
            ' of 0 and show the door as inactive.
            If chkActive.Checked Then
                sqlstr = "update t_b_door set f_MoreCards_Total =" & nudTotal.Value
                sqlstr += ", f_MoreCards_Grp1=" & nudGrp1.Value
                sqlstr += ", f_MoreCards_Grp2=" & nudGrp2.Value
                sqlstr += ", f_MoreCards_Grp3=" & nudGrp3.Value
                sqlstr += ", f_MoreCards_Grp4=" & nudGrp4.Value
                sqlstr += ", f_MoreCards_Grp5=" & nudGrp5.Value
                sqlstr += ", f_MoreCards_Grp6=" & nudGrp6.Value
                sqlstr += ", f_MoreCards_Grp7=" & nudGrp7.Value
                sqlstr += ", f_MoreCards_Grp8=" & nudGrp8.Value
                sqlstr += ", f_MoreCards_Option=" & MoreCards_Option
                sqlstr += " Where f_DoorID = " & CLng(DoorID)
            Else
                sqlstr = "update t_b_door set f_MoreCards_Total =" & 0
                sqlstr += ", f_MoreCards_Grp1=" & 0
                sqlstr += ", f_MoreCards_Grp2=" & 0
                sqlstr += ", f_MoreCards_Grp3=" & 0
                sqlstr += ", f_MoreCards_Grp4=" & 0
                sqlstr += ", f_MoreCards_Grp5=" & 0
                sqlstr += ", f_MoreCards_Grp6=" & 0
                sqlstr += ", f_MoreCards_Grp7=" & 0
                sqlstr += ", f_MoreCards_Grp8=" & 0
                sqlstr += ", f_MoreCards_Option=" & 0
                sqlstr += " Where f_DoorID = " & CLng(DoorID)
            End If
            oleDbCmd = New OleDbCommand(sqlstr, oleDbConnection1)
            oleDbCmd.ExecuteNonQuery()

            ' Membership is rewritten only after the add or remove buttons changed something. All
            ' rows for this door are deleted first, then each group from 1 to MoreCardGroupMaxLen
            ' is inserted again from the grouped view.
            If bNeedUpdateDoorMoreCardsUsers Then
                sqlstr = " Delete  FROM t_d_doorMoreCardsUsers  WHERE f_DoorID= " & CLng(DoorID)
                oleDbCmd = New OleDbCommand(sqlstr, oleDbConnection1)
                oleDbCmd.ExecuteNonQuery()

                ' Re-insertion checks that the checkbox is Enabled and the total is above zero. If
                ' this test fails, the delete above leaves the door with no membership rows.
                If Me.chkActive.Enabled And nudTotal.Value > 0 Then
                    For i As Integer = 1 To MoreCardGroupMaxLen
                        ' This RowFilter replaces the "> 0" filter set in startSlow, so the view
                        ' holds only group i during each pass.
                        dvGroupedConsumers.RowFilter = "f_MoreCards_GrpID = " & i
                        Dim str As String = ""
                        If dvGroupedConsumers.Count > 0 Then

                            ' If every loaded consumer is in group i, str stays empty and the
                            ' INSERT takes all listed consumers without an IN clause. Otherwise
                            ' the ids are joined with commas, and the trailing 0 absorbs the last
                            ' comma, so ids 5 and 9 give "5,9,0".
                            If dvGroupedConsumers.Count <> dtConsumers.Rows.Count Then
                                For ti As Long = 0 To dvGroupedConsumers.Count - 1
                                    str = str & dvGroupedConsumers.Item(ti).Item("f_ConsumerID") & ","
                                Next
                                str = str & 0

                            End If
                            If str = "" Then
                                sqlstr = "INSERT INTO [t_d_doorMoreCardsUsers] (f_ConsumerID, f_DoorID ,f_MoreCards_GrpID)"
                                sqlstr = sqlstr & " SELECT v_b_ConsumerIDCard.f_ConsumerID, " & CLng(DoorID) & " AS [f_DoorID]," & i & " AS [f_MoreCards_GrpID]  "
                                sqlstr += " FROM [v_b_ConsumerIDCard]  WHERE ((v_b_ConsumerIDCard.f_DoorEnabled)=1) and  [f_ConsumerName] is not null"
                            Else
                                sqlstr = "INSERT INTO [t_d_doorMoreCardsUsers] (f_ConsumerID, f_DoorID ,f_MoreCards_GrpID)"
                                sqlstr = sqlstr & " SELECT v_b_ConsumerIDCard.f_ConsumerID, " & CLng(DoorID) & " AS [f_DoorID]," & i & " AS [f_MoreCards_GrpID]  "
                                sqlstr += " FROM [v_b_ConsumerIDCard]  WHERE ((v_b_ConsumerIDCard.f_DoorEnabled)=1) and  [f_ConsumerName] is not null"
                                sqlstr += " AND  [f_ConsumerID] IN ( " & str & " ) "
                            End If
                            oleDbCmd = New OleDbCommand(sqlstr, oleDbConnection1)
                            oleDbCmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            End If

            ' strRetValue gets the total only when multi-card is active with a positive total,
            ' otherwise 0. Yes or No tells the caller which case applies; the Catch turns any
            ' failure into Cancel.
            If chkActive.Checked And nudTotal.Value > 0 Then
                active = 1
                Me.strRetValue = nudTotal.Value
            Else
                Me.strRetValue = 0
                active = 0
            End If
            If oleDbConnection1.State = ConnectionState.Open Then
                oleDbConnection1.Close()
            End If

            If active > 0 Then
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Else
                Me.DialogResult = Windows.Forms.DialogResult.No
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Finally
            If oleDbConnection1 IsNot Nothing Then
                oleDbConnection1.Close()
            End If
        End Try
        Cursor.Current = CurTemp
        ' The dialog closes whatever the outcome, including after a logged error.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Double-clicking an available consumer acts like pressing the add button.
    ''' </summary>
    Private Sub lstOptionalUsers_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstOptionalUsers.DoubleClick
        btnAddOneUser.PerformClick()
    End Sub

    ''' <summary>
    ''' Puts the highlighted available consumer into the group chosen in nudGroupToAdd.
    ''' AcceptChanges only marks the row as unchanged; the database is written only by btnOK.
    ''' </summary>
    Private Sub btnAddOneUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOneUser.Click
        If Not Me.btnAddOneUser.Enabled Then Exit Sub
        Try
            If cmOptionConsumers.Position >= 0 Then
                ' The label must be set before the group id. Once the id changes, the row leaves
                ' the available view and the same Position would point at a different row.
                dvOptionConsumers(cmOptionConsumers.Position).Item("f_UserFullNameWithGroup") = "[" & Me.nudGroupToAdd.Value & "] " & dvOptionConsumers(cmOptionConsumers.Position).Item("f_UserFullName")
                dvOptionConsumers(cmOptionConsumers.Position).Item("f_MoreCards_GrpID") = Me.nudGroupToAdd.Value
                dtConsumers.AcceptChanges()
                bNeedUpdateDoorMoreCardsUsers = True
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Walks the table rather than the view, so every group-0 consumer moves, whatever the current
    ''' filter or sort.
    ''' </summary>
    Private Sub btnAddAllUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAllUsers.Click
        If Not Me.btnAddAllUsers.Enabled Then Exit Sub
        Try
            Dim i As Long
            For i = 0 To dtConsumers.Rows.Count - 1
                If dtConsumers.Rows(i).Item("f_MoreCards_GrpID") = 0 Then
                    dtConsumers.Rows(i).Item("f_MoreCards_GrpID") = Me.nudGroupToAdd.Value
                    dtConsumers.Rows(i).Item("f_UserFullNameWithGroup") = "[" & Me.nudGroupToAdd.Value & "] " & dtConsumers.Rows(i).Item("f_UserFullName")
                End If


            Next
            dtConsumers.AcceptChanges()
            bNeedUpdateDoorMoreCardsUsers = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the highlighted selected consumer back to group 0. Its group-prefixed label is not
    ''' reset, but the available list shows the plain label, and adding again rewrites the prefix.
    ''' </summary>
    Private Sub btnDeleteOneUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteOneUser.Click
        If Not Me.btnDeleteOneUser.Enabled Then Exit Sub
        Try
            If cmGroupedConsumers.Position >= 0 Then
                dvGroupedConsumers(cmGroupedConsumers.Position).Item("f_MoreCards_GrpID") = 0
                dtConsumers.AcceptChanges()
                bNeedUpdateDoorMoreCardsUsers = True
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Moves every grouped consumer back to group 0. Their labels keep the old prefix, as with
    ''' single removal.
    ''' </summary>
    Private Sub btnDeleteAllUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAllUsers.Click
        If Not Me.btnDeleteAllUsers.Enabled Then Exit Sub
        Try

            Dim i As Long
            For i = 0 To dtConsumers.Rows.Count - 1
                If dtConsumers.Rows(i).Item("f_MoreCards_GrpID") > 0 Then
                    dtConsumers.Rows(i).Item("f_MoreCards_GrpID") = 0
                End If
            Next
            dtConsumers.AcceptChanges()
            bNeedUpdateDoorMoreCardsUsers = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking a selected consumer acts like pressing the remove button.
    ''' </summary>
    Private Sub lstSelectedUsers_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSelectedUsers.DoubleClick
        btnDeleteOneUser.PerformClick()
    End Sub

    ''' <summary>
    ''' KeyPreview, set in Load, lets the form see these keys first. Ctrl+F or F3 opens one reused
    ''' find dialog aimed at the focused list box, or at the available list otherwise. If the dialog
    ''' is already visible, the key does nothing.
    ''' </summary>
    Private Sub dfrmMorecards_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If (e.Control And (e.KeyCode = Keys.F)) OrElse e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                ElseIf dfrmFind1.Visible Then
                    Exit Sub
                End If

                If TypeOf Me.ActiveControl Is ListBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(lstOptionalUsers)
                    dfrmFind1.Show()
                End If
            End If


            ' Ctrl+Shift+Q is the only way to show the options group when neither option is set.
            If e.Control And e.Shift And e.KeyCode = Keys.Q Then
                grpOption.Visible = True
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The start-group box matters only with single-group mode, so it is shown only then.
    ''' </summary>
    Private Sub chkSingleGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSingleGroup.CheckedChanged
        nudGrpStartOfSingle.Visible = chkSingleGroup.Checked
    End Sub


    ''' <summary>
    ''' Forces the wait cursor on every tick until startSlow_Invoker turns the timer off.
    ''' </summary>
    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        Cursor.Current = Cursors.WaitCursor
    End Sub
End Class
