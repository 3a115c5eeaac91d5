' Provides a dialog that applies bulk changes to consumer records. On load it fills a consumer
' DataSet and a group list. Choosing a group filters the consumer view and rebuilds the consumer
' combo, whose positions map onto view rows. On OK it builds one WHERE clause from the group and
' consumer selections. It then runs a separate UPDATE on t_b_Consumer for each checked option and
' closes with OK. The checkboxes show or hide their option panels, and the form's KeyDown handler
' opens a shared find dialog.
Imports System.Resources
Imports System.globalization

Public Class dfrmConsumerBatchUpdate
    Inherits System.Windows.Forms.Form
    Private resStr As ResourceManager
    Private dsSelectedUser As System.Data.DataSet
    ''' <summary>
    ''' Parallel to the cbof_Group items: position 0 holds "" for the "all" entry, so arrGroupID(k)
    ''' is the ID of the group shown at combo position k; cbof_GroupNew copies those items in the
    ''' same order and reuses this index.
    ''' </summary>
    Dim arrGroupID As New ArrayList
    ''' <summary>
    ''' Parallel to cbof_ConsumerName: "" for the "all" entry at position 0, then the view row
    ''' position i stored at combo position i+1.
    ''' </summary>
    Dim arrConsumerCMIndex As New ArrayList
    Dim arrShiftID As New ArrayList
    Dim arrSelectedShiftID As New ArrayList
    Dim da As OleDb.OleDbDataAdapter
    Dim daConsumers As OleDb.OleDbDataAdapter
    Dim ds, dsConsumers, dsShift As System.Data.DataSet
    Dim dtOptionalShift As System.Data.DataTable
    Dim CM, CMConsumers As CurrencyManager
    Dim dtConsumers As DataTable
    Dim bStarting As Boolean = True
    ''' <summary>
    ''' Created up front and reused by the KeyDown handler, which recreates it only if it has been
    ''' set to Nothing.
    ''' </summary>
    Dim dfrmFind1 As New dfrmFind
    Private WithEvents dv As System.Data.DataView
    Private WithEvents dvConsumers As System.Data.DataView

    Sub New()
        MyBase.New()
        '
        'Windows 窗体设计器支持所必需的
        '
        InitializeComponent()

        ' The resource base name is built from the form name, e.g.
        ' "BrinoNix.dfrmConsumerBatchUpdateStr"; IgnoreCase lets keys such as "strALL" match
        ' regardless of case.
        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str" _
            , System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True

    End Sub

    Private Sub _dataTableLoad()
        Dim cnSQL As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim i As Integer

        Dim sSql As String

        'members
        dsConsumers = New DataSet("Users")
        ' The display column joins number and name, so number 12 and name "Li" give "12- Li"; SQL
        ' Server needs CONVERT, while Access uses CStr.
        If wgTools.isSqlServer Then
            sSql = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName]  FROM [v_b_ConsumerIDCard] "
        Else
            sSql = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName]  FROM [v_b_ConsumerIDCard] "
        End If
        Dim cmSQL As OleDb.OleDbCommand = New OleDb.OleDbCommand(sSql, cnSQL)
        daConsumers = New OleDb.OleDbDataAdapter(cmSQL)
        Try
            dsConsumers.Clear()
            daConsumers.Fill(dsConsumers, "Consumers")
            dtConsumers = dsConsumers.Tables("Consumers")
            dvConsumers = New DataView(dtConsumers)
            dvConsumers.RowFilter = ""
            Try
                ' Keying on the display name throws if two rows share it; that error is caught
                ' here on its own so the table and view stay loaded.
                Dim cKey(0) As DataColumn
                cKey(0) = dtConsumers.Columns("f_UserFullName")
                dtConsumers.PrimaryKey = cKey
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            dtConsumers.AcceptChanges()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try

        Try
            cmSQL = New OleDb.OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cnSQL)

            Try
                Dim drGroup As OleDb.OleDbDataReader
                Dim sGroupID As String
                Dim sGroupName As String
                cnSQL.Open()
                ' The reader is read by position: column 0 is taken as the group ID and column 1
                ' as the group name.
                drGroup = cmSQL.ExecuteReader
                cbof_GroupNew.Items.Clear()
                ' The "all" entry with an empty ID keeps arrGroupID aligned with combo positions,
                ' and later code tests position 0 against "".
                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")
                While drGroup.Read
                    sGroupName = wgTools.SetObjToStr(drGroup(1))
                    sGroupID = wgTools.SetObjToStr(drGroup(0))
                    cbof_Group.Items.Add(sGroupName)
                    arrGroupID.Add(sGroupID)
                End While
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                cnSQL.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' In both branches cbof_GroupNew receives the cbof_Group items in the same order; only
        ' when getGroups returns True is the first item preselected.
        If getGroups(cbof_Group, arrGroupID) Then
            For i = 0 To cbof_Group.Items.Count - 1
                cbof_GroupNew.Items.Add(cbof_Group.Items(i))
            Next
            cbof_GroupNew.Text = cbof_GroupNew.Items(0)
        Else
            For i = 0 To cbof_Group.Items.Count - 1
                cbof_GroupNew.Items.Add(cbof_Group.Items(i))
            Next

        End If

    End Sub


    Private Sub dfrmConsumerBatchUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Lets the form's KeyDown handler see Ctrl+F and F3 before the focused control does.
            Me.KeyPreview = True

            _dataTableLoad()

            ' Setting index 0 raises cbof_Group_SelectedIndexChanged, which fills
            ' cbof_ConsumerName; the next line depends on that combo already having its "all"
            ' entry.
            cbof_Group.SelectedIndex = 0
            cbof_ConsumerName.SelectedIndex = 0
            chk1.Visible = gbDisplayAccessControl
            GroupBox1.Visible = gbDisplayAccessControl
            chk2.Visible = gbDisplayAttendance
            GroupBox2.Visible = gbDisplayAttendance
            chk3.Visible = gbDisplayAttendance And gbShift
            GroupBox3.Visible = gbDisplayAttendance And gbShift

            ' All option panels start hidden whatever the flags say; each is shown only when its
            ' checkbox is ticked.
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            GroupBox3.Visible = False
            chk5.Visible = gbDisplayDeactiveDate

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try

        ' Runs after the Try, so the control text replacement still happens when loading failed.
        replaceStr4Control(Me, True)
    End Sub

    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Dim i As Integer
        Try
            ' Position 0 with an empty ID means "all", so the filter is removed.
            If cbof_Group.SelectedIndex = 0 AndAlso arrGroupID(0) = "" Then
                dvConsumers.RowFilter = ""
            Else
                ' Matches the group itself or any name starting with it plus a backslash, so
                ' "Sales" matches "Sales" and "Sales\East"; single quotes are doubled for the
                ' filter syntax.
                dvConsumers.RowFilter = " (f_GroupName = '" & Replace(cbof_Group.Text, "'", "''") & "' ) OR (f_GroupName like '" & Replace(cbof_Group.Text, "'", "''") & "\%')"  'consumer of group
            End If
            cbof_ConsumerName.Items.Clear()
            arrConsumerCMIndex.Clear()

            cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))
            arrConsumerCMIndex.Add("")
            ' Combo position i+1 shows view row i; btnOK_Click relies on this offset.
            For i = 0 To dvConsumers.Count - 1
                cbof_ConsumerName.Items.Add(dvConsumers(i).Item("f_UserFullName"))
                arrConsumerCMIndex.Add(i)

            Next
            cbof_ConsumerName.SelectedIndex = 0
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim CS As New comShift
        Dim iAllChildGroupCount As Long = 0
        Dim sSql, sWhere As String
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try
            Try
                ' The always-true condition lets every later condition be appended with AND.
                sWhere = " WHERE 1>0 "

                If cbof_Group.Text <> resStr.GetString("strALL") Then
                    sWhere &= " AND (f_GroupID IN(SELECT f_GroupID from t_b_Group WHERE (f_GroupName = '" & Replace(cbof_Group.Text, "'", "''") & "' ) OR (f_GroupName like '" & Replace(cbof_Group.Text, "'", "''") & "\%')))"
                End If
                If cbof_ConsumerName.Text <> resStr.GetString("strALL") Then
                    ' Subtracting 1 skips the "all" entry, so combo position 3 maps to view row 2;
                    ' this holds only while the view filter matches what filled the combo.
                    sWhere &= " AND ([f_ConsumerID]= " & dvConsumers(cbof_ConsumerName.SelectedIndex - 1).Item("f_ConsumerID") & ")  "
                End If

                ' Each ticked option issues its own UPDATE through runSql with the same WHERE
                ' clause; an exception skips the remaining updates, and the dialog then stays open
                ' without a result.
                If chk1.Checked Then
                    sSql = "UPDATE t_b_Consumer   SET "
                    sSql &= "  [f_DoorEnabled]=" & IIf(opt1a.Checked = True, 1, 0)
                    sSql &= sWhere
                    runSql(sSql)
                End If
                If chk2.Checked Then
                    sSql = "UPDATE t_b_Consumer SET "
                    sSql &= "  [f_AttendEnabled]=" & IIf(opt2a.Checked = True, 1, 0)
                    sSql &= sWhere
                    runSql(sSql)
                End If
                If chk3.Checked Then
                    sSql = "UPDATE t_b_Consumer SET "
                    ' The shift flag is written as 1 when opt3b is selected and 0 otherwise.
                    sSql &= "  [f_bShift]=" & IIf(opt3b.Checked = True, 1, 0)
                    sSql &= sWhere
                    runSql(sSql)
                End If
                If chk5.Checked Then
                    sSql = "UPDATE t_b_Consumer SET "
                    ' Both dates are written in yyyy-MM-dd form through PrepareStr.
                    sSql &= " [f_BeginYMD]=" & wgTools.PrepareStr(dtpBegin.Value, True, "yyyy-MM-dd")
                    sSql &= "  ,[f_EndYMD]=" & wgTools.PrepareStr(dtpEnd.Value, True, "yyyy-MM-dd")
                    sSql &= sWhere
                    runSql(sSql)
                End If

                If chk4.Checked Then    'not continue while error
                    sSql = "UPDATE t_b_Consumer SET "
                    ' With no selection (-1) the group is cleared to NULL; otherwise the ID at the
                    ' same position in arrGroupID is written, and position 0 yields the empty ID.
                    If cbof_GroupNew.SelectedIndex = -1 Then
                        sSql &= "  [f_GroupID]=NULL"
                    Else
                        sSql &= "  [f_GroupID]=" & wgTools.PrepareStr(arrGroupID(cbof_GroupNew.SelectedIndex), False, "")
                    End If
                    sSql &= sWhere
                    runSql(sSql)
                End If
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()

            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try

        Finally

            ' Restores the cursor even when building or running the updates fails.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    Private Sub chk1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1.CheckedChanged
        If chk1.Checked Then
            GroupBox1.Visible = True
        Else
            GroupBox1.Visible = False
        End If
    End Sub

    Private Sub chk2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk2.CheckedChanged
        If chk2.Checked Then
            GroupBox2.Visible = True
        Else
            GroupBox2.Visible = False
        End If
    End Sub

    Private Sub chk3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk3.CheckedChanged
        If chk3.Checked Then
            GroupBox3.Visible = True
        Else
            GroupBox3.Visible = False
        End If

    End Sub

    Private Sub chk4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk4.CheckedChanged
        If chk4.Checked Then
            cbof_GroupNew.Visible = True
        Else
            cbof_GroupNew.Visible = False
        End If

    End Sub

    Private Sub dtpBegin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpBegin.ValueChanged
        ' Keeps the end date from being earlier than the begin date.
        dtpEnd.MinDate = dtpBegin.Value
    End Sub

    Private Sub chk5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk5.CheckedChanged
        If chk5.Checked Then
            GroupBox4.Visible = True
            dtpEnd.Visible = True
            Label1.Visible = True
        Else
            GroupBox4.Visible = False
            dtpEnd.Visible = False
            Label1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Ctrl+F or F3 opens the find dialog on the active list or combo box; nothing happens if it is
    ''' already showing.
    ''' </summary>
    Private Sub dfrmConsumerBatchUpdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cbof_Group.KeyDown, cbof_ConsumerName.KeyDown, cbof_GroupNew.KeyDown
        Try
            If (e.Control = True And e.KeyCode = Keys.F) Or e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    If dfrmFind1.Visible = True Then
                        Exit Sub
                    End If
                End If

                If TypeOf Me.ActiveControl Is ListBox Or TypeOf Me.ActiveControl Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                End If
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub
    Private Sub cbof_ConsumerName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.Leave
        ' Runs when focus leaves the combo, so typed text is passed to checkUserValid before OK
        ' can use the combo's text and index.
        checkUserValid(cbof_ConsumerName)
    End Sub

    Private Sub opt2b_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt2b.CheckedChanged
        ' Selecting opt2b unticks and hides the shift option and its panel; otherwise the option's
        ' visibility follows the same flags as on load, and it stays unticked.
        If opt2b.Checked Then
            chk3.Checked = False
            chk3.Visible = False
            GroupBox3.Visible = False
        Else
            chk3.Visible = gbDisplayAttendance And gbShift
            chk3.Checked = False
        End If

    End Sub

End Class
