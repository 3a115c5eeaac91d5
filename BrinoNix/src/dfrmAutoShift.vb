''' <summary>
''' A form that assigns a rotation of shifts to one consumer, or to every consumer in a group, over
''' a date range. On load, _dataTableLoad fills the consumer view, the group combo and the list of
''' optional shifts. Choosing a group sets a filter on dvConsumers and rebuilds the consumer combo.
''' The add and remove buttons keep lstSelectedShifts and arrSelectedShiftID in step by index.
''' btnOK_Click then has comShift check the ordered shift list once, and arranges it for each chosen
''' consumer in turn, stopping at the first error.
''' </summary>
Public Class dfrmAutoShift
    Inherits System.Windows.Forms.Form
    Dim dsSelectedUser As DataSet
    ''' <summary>
    ''' Holds one group ID for each item in cbof_Group at the same index. Item 0 is "" so that the
    ''' leading "ALL" entry means no filter.
    ''' </summary>
    Dim arrGroupID As New ArrayList
    Dim arrConsumerCMIndex As New ArrayList
    ''' <summary>
    ''' Holds one shift ID for each item in lstOptionalShifts at the same index. Entry 0 is "0", the
    ''' rest entry.
    ''' </summary>
    Dim arrShiftID As New ArrayList
    ''' <summary>
    ''' Holds one shift ID for each item in lstSelectedShifts at the same index. Its order is the
    ''' rotation order passed to comShift.
    ''' </summary>
    Dim arrSelectedShiftID As New ArrayList

    Dim da As OleDb.OleDbDataAdapter
    Dim daConsumers As OleDb.OleDbDataAdapter
    Dim ds As DataSet
    Dim dsConsumers As DataSet

    Dim dsShift As DataSet
    Dim dtOptionalShift As DataTable
    Private WithEvents dv As DataView
    ''' <summary>
    ''' The filtered view of dtConsumers. Combo item n (n ≥ 1) in cbof_ConsumerName is row n-1 of
    ''' this view, and btnOK_Click reads f_ConsumerID values from it.
    ''' </summary>
    Private WithEvents dvConsumers As DataView

    Private CM As CurrencyManager
    Private CMConsumers As CurrencyManager

    Dim dtConsumers As DataTable 'one table load all of users

    Dim bStarting As Boolean = True
    ''' <summary>
    ''' A single find dialog, reused by the KeyDown handler and recreated only if the field is
    ''' Nothing.
    ''' </summary>
    Dim dfrmFind1 As New dfrmFind
    Sub New()
        MyBase.New()
        InitializeComponent()
        ' Localized strings come from a resource named after the form plus "Str". IgnoreCase lets
        ' keys such as "strALL" match in any case.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    ''' <summary>
    ''' Loads three data sources in sequence: consumers into dsConsumers/dvConsumers, groups into
    ''' cbof_Group and arrGroupID, and shifts into lstOptionalShifts and arrShiftID. Each step logs
    ''' its own errors, so a failure in one does not stop the others.
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim cn As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmdSelect As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        'Fill ds 
        dsConsumers = New DataSet("Users")
        Dim sql As String
        ' SQL Server and Access need different number-to-text and concatenation syntax. Both
        ' branches build f_UserFullName as number, "- ", then name; consumer number 12 gives "12-
        ' " followed by the name.
        If isSqlServer Then
            sql = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName]  FROM [v_b_ConsumerIDCard] WHERE f_AttendEnabled = 1 "
        Else
            sql = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName]  FROM [v_b_ConsumerIDCard] WHERE f_AttendEnabled = 1 "
        End If
        ' Only consumers with attendance enabled and a positive f_bShift are loaded, so only they
        ' can be given shifts here.
        sql = sql & " AND f_bShift > 0 "
        cmdSelect = New OleDb.OleDbCommand(sql, cn)
        daConsumers = New OleDb.OleDbDataAdapter(cmdSelect)
        Try
            dsConsumers.Clear()
            daConsumers.Fill(dsConsumers, "Consumers")
            dtConsumers = dsConsumers.Tables("Consumers")

            dvConsumers = New DataView(dtConsumers)
            dvConsumers.RowFilter = ""
            Try
                ' Making f_UserFullName the primary key requires its values to be unique. If
                ' setting the key fails, the error is logged and the table stays loaded without a
                ' key.
                Dim keys(1) As DataColumn
                keys(0) = dtConsumers.Columns("f_UserFullName")
                dtConsumers.PrimaryKey = keys
            Catch exp1 As Exception
                wgDebugWrite(exp1.ToString, EventLogEntryType.Error)
            End Try

            dtConsumers.AcceptChanges()
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally

        End Try

        'get base data and fill into combobox
        Try
            Dim drID As String
            Dim drName As String
            ' Columns are read by position: item 0 is the group ID and item 1 is the group name.
            ' The "ALL" entry is added first so it always sits at index 0.
            cmdSelect = New OleDb.OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cn)
            Try
                cn.Open()
                dr = cmdSelect.ExecuteReader
                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")
                While dr.Read
                    drName = SetObjToStr(dr.Item(1))
                    drID = SetObjToStr(dr.Item(0))
                    cbof_Group.Items.Add(drName)
                    arrGroupID.Add(drID)
                End While
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            Finally
                cn.Close()
            End Try
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try


        getGroups(cbof_Group, arrGroupID)
        'get base data and fill into combobox
        Try
            Dim da As OleDb.OleDbDataAdapter
            Dim iItem As Integer
            If isSqlServer Then
                cmdSelect = New OleDb.OleDbCommand("SELECT CONVERT(nvarchar(50),[f_ShiftID]) + '-' + [f_ShiftName] as f_ShiftFullName, [f_ShiftID] from t_b_ShiftSet order by f_ShiftID ASC", cn)
            Else
                cmdSelect = New OleDb.OleDbCommand("SELECT [f_ShiftID] & '-' & [f_ShiftName] as f_ShiftFullName, [f_ShiftID] from t_b_ShiftSet order by f_ShiftID ASC", cn)
            End If
            Try
                da = New OleDb.OleDbDataAdapter(cmdSelect)
                ' The shift table goes into the same dsConsumers DataSet as a second table named
                ' "OptionalShift".
                da.Fill(dsConsumers, "OptionalShift")
                dtOptionalShift = dsConsumers.Tables("OptionalShift")
                arrShiftID.Clear()
                lstOptionalShifts.Items.Clear()
                ' The rest entry ("0*-" plus the localized rest text, ID "0") is added only when
                ' at least one shift exists. With no shifts the list stays empty, and the Load
                ' handler warns about it.
                If dtOptionalShift.Rows.Count > 0 Then
                    arrShiftID.Add("0")
                    lstOptionalShifts.Items.Add("0*-" & resStr.GetString("strRest"))
                    For iItem = 0 To dtOptionalShift.Rows.Count - 1
                        lstOptionalShifts.Items.Add(dtOptionalShift.Rows(iItem)(0))
                        arrShiftID.Add(dtOptionalShift.Rows(iItem)(1))
                    Next
                End If
            Catch exp As Exception
                wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            Finally
                cn.Close()
            End Try
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the label and the list with 12 consecutive weekday names, starting at weekdayStart and
    ''' wrapping after 6 back to 0. For example, a start of 5 gives 5, 6, 0, 1, … Any start of 7 or
    ''' more is treated as 0.
    ''' </summary>
    Private Sub lblShiftWeekday_update(ByVal weekdayStart As Integer)
        Try
            Dim i As Integer
            Dim tpWeekday As Integer = weekdayStart
            If tpWeekday >= 7 Then
                tpWeekday = 0
            End If
            Me.lblShiftWeekday.Text = ""
            Me.lstShiftWeekday.Items.Clear()
            For i = 1 To 12
                Me.lblShiftWeekday.Text = Me.lblShiftWeekday.Text & weekdayToChsName(tpWeekday) & vbCrLf
                Me.lstShiftWeekday.Items.Add(weekdayToChsName(tpWeekday))
                tpWeekday = tpWeekday + 1
                If tpWeekday >= 7 Then
                    tpWeekday = 0
                End If
            Next
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub dfrmAutoShift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.KeyPreview = True

            _dataTableLoad()

            ' Both pickers start at today's midnight. The formatted string is implicitly converted
            ' back to a Date.
            Me.dtpStartDate.Value = Format(Today(), "yyyy-MM-dd 00:00:00")
            Me.dtpEndDate.Value = Format(Today(), "yyyy-MM-dd 00:00:00")

            ' Setting index 0 raises SelectedIndexChanged, which fills cbof_ConsumerName before
            ' the next line selects its first item.
            Me.cbof_Group.SelectedIndex = 0
            Me.cbof_ConsumerName.SelectedIndex = 0

            ' OK stays disabled until a shift is added. When no shifts exist, Exit Sub also skips
            ' the replaceStr4Control call below.
            Me.btnOK.Enabled = False
            If Me.lstOptionalShifts.Items.Count = 0 Then
                MsgBox(resStr.GetString("strNeedShift"), MsgBoxStyle.OKOnly, MSGTITLE)
                Exit Sub
            End If
            Cursor.Current = Cursors.Default

        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally

        End Try
        replaceStr4Control(Me, True)
    End Sub

    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Try
            Dim i As Integer
            ' Index 0 with an empty ID is the "ALL" entry, so the filter is cleared and every
            ' loaded consumer shows.
            If (cbof_Group.SelectedIndex = 0) AndAlso (arrGroupID.Item(0) = "") Then
                dvConsumers.RowFilter = ""
            Else
                ' Single quotes are doubled so a group name cannot break the filter string. The
                ' filter matches the group itself or any name that begins with it plus a
                ' backslash. For example, group A matches "A" and "A\B".
                Dim groupName As String = Replace(cbof_Group.Text, "'", "''")
                dvConsumers.RowFilter = " (f_GroupName = '" & groupName & "' ) OR (f_GroupName like '" & groupName & "\%')"
            End If
            Me.cbof_ConsumerName.Items.Clear()
            Me.arrConsumerCMIndex.Clear()
            Me.cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))
            Me.arrConsumerCMIndex.Add("")
            ' After the "ALL" item at index 0, each combo item maps to its position in the
            ' filtered view.
            For i = 0 To (dvConsumers.Count - 1)
                Me.cbof_ConsumerName.Items.Add(dvConsumers.Item(i)("f_UserFullName"))
                Me.arrConsumerCMIndex.Add(i)
            Next
            Me.cbof_ConsumerName.SelectedIndex = 0

            If dvConsumers.Count <= 0 Then
                Me.btnOK.Enabled = False
            End If

        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub dtpStartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        Try
            ' The end date cannot be set earlier than the start date.
            Me.dtpEndDate.MinDate = Me.dtpStartDate.Value

            ' ValueChanged can fire while InitializeComponent sets the picker, before the
            ' constructor assigns resStr. In that case the weekday is shown without the localized
            ' prefix.
            If resStr Is Nothing Then
                Me.lblStartWeekday.Text = weekdayToChsName(Me.dtpStartDate.Value.DayOfWeek)
            Else
                Me.lblStartWeekday.Text = resStr.GetString("strWeekday") & weekdayToChsName(Me.dtpStartDate.Value.DayOfWeek)
            End If
            ' DayOfWeek runs from 0 (Sunday) to 6, which is the range lblShiftWeekday_update wraps
            ' within.
            Me.lblShiftWeekday_update(Me.dtpStartDate.Value.DayOfWeek)
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnAddOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOne.Click
        Dim i As Integer
        i = Me.lstOptionalShifts.SelectedIndex
        If i >= 0 Then
            ' The selected shift is appended with the ID at the same index. The same shift may be
            ' added more than once, and each addition extends the rotation.
            Me.lstSelectedShifts.Items.Add(Me.lstOptionalShifts.Items(i))
            Me.arrSelectedShiftID.Add(Me.arrShiftID(i))
            If Me.lstSelectedShifts.Items.Count = 0 Then
                Me.btnOK.Enabled = False
            Else
                Me.btnOK.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnDeleteOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteOne.Click
        Dim i As Integer
        i = Me.lstSelectedShifts.SelectedIndex
        If i >= 0 Then
            Me.lstSelectedShifts.Items.RemoveAt(i)
            ' The ID is removed at the same index as the list item, so both lists stay aligned.
            Me.arrSelectedShiftID.RemoveAt(i)
            If Me.lstSelectedShifts.Items.Count = 0 Then
                Me.btnOK.Enabled = False
            Else
                Me.btnOK.Enabled = True
            End If
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub lstOptionalShifts_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstOptionalShifts.DoubleClick
        Me.btnAddOne.PerformClick()
    End Sub

    Private Sub lstSelectedShifts_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSelectedShifts.DoubleClick
        Me.btnDeleteOne.PerformClick()
    End Sub

    Private Sub btnDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAll.Click
        Me.lstSelectedShifts.Items.Clear()
        Me.arrSelectedShiftID.Clear()
        If Me.lstSelectedShifts.Items.Count = 0 Then
            Me.btnOK.Enabled = False
        Else
            Me.btnOK.Enabled = True
        End If

    End Sub

    Private Sub dtpEndDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpEndDate.ValueChanged
        Try
            If resStr Is Nothing Then
            Else
                Me.lblEndWeekday.Text = resStr.GetString("strWeekday") & weekdayToChsName(Me.dtpEndDate.Value.DayOfWeek)
            End If


        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim shift As New comShift
        Dim iErr As Long
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim iItem As Integer
            Dim arr_consumerNo() As Long
            Dim arr_ShiftList() As Integer
            Dim dt_startDate As Date
            Dim dt_endDate As Date

            If Me.arrSelectedShiftID.Count > 0 Then
                ReDim arr_ShiftList(Me.arrSelectedShiftID.Count - 1)
                ' A combo showing the "ALL" text means every consumer in the current filtered
                ' view. Otherwise SelectedIndex - 1 picks the view row; for example, index 3 is
                ' row 2.
                If Me.cbof_ConsumerName.Text = resStr.GetString("strALL") Then
                    If Me.dvConsumers.Count > 0 Then
                        ReDim arr_consumerNo(Me.dvConsumers.Count - 1)
                        For iItem = 0 To Me.dvConsumers.Count - 1
                            arr_consumerNo(iItem) = Me.dvConsumers.Item(iItem).Item("f_ConsumerID")
                        Next
                    Else
                        MsgBox(resStr.GetString("strSelectUser"), MsgBoxStyle.Exclamation, MSGTITLE)
                        GoTo EndOfFunc
                    End If
                Else
                    ReDim arr_consumerNo(0)
                    arr_consumerNo(0) = Me.dvConsumers.Item(Me.cbof_ConsumerName.SelectedIndex - 1).Item("f_ConsumerID")
                End If
                dt_startDate = Me.dtpStartDate.Value
                dt_endDate = Me.dtpEndDate.Value

                For iItem = 0 To Me.arrSelectedShiftID.Count - 1
                    ' ArrayList items are converted to Integer implicitly, so the rest ID "0" (a
                    ' string) becomes 0.
                    arr_ShiftList(iItem) = Me.arrSelectedShiftID(iItem)
                Next
                ' The shift list is validated once, before any consumer is changed. A nonzero code
                ' is shown with errDesc and errInfo and nothing is arranged.
                iErr = shift.shift_rule_checkValid(arr_ShiftList.Length, arr_ShiftList)

                If iErr = 0 Then 'pass check
                    'call comShift.dll::shift_arrangeByRule loop users

                    Me.ProgressBar1.Maximum = arr_consumerNo.Length
                    For iItem = 0 To arr_consumerNo.Length - 1
                        Me.ProgressBar1.Value = iItem
                        ' Consumers are handled one at a time. On the first nonzero code the loop
                        ' stops, so earlier consumers keep their new arrangement and later ones
                        ' are left unchanged.
                        iErr = shift.shift_arrangeByRule(arr_consumerNo(iItem), dt_startDate, dt_endDate, arr_ShiftList.Length, arr_ShiftList)
                        If iErr <> 0 Then
                            MsgBox(shift.errDesc(iErr), MsgBoxStyle.Exclamation, MSGTITLE)
                            Exit For
                        End If
                    Next
                    If iErr = 0 Then
                        Me.ProgressBar1.Value = Me.ProgressBar1.Maximum
                        MsgBox("OK!", MsgBoxStyle.Information, MSGTITLE)
                    End If
                Else
                    MsgBox(shift.errDesc(iErr) & vbCrLf & shift.errInfo, MsgBoxStyle.Exclamation, MSGTITLE)
                End If
            End If
EndOfFunc:
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally

        End Try

        ' The progress bar and cursor are reset on every path, including errors and the early jump
        ' to EndOfFunc.
        Me.ProgressBar1.Value = 0
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub dfrmAutoShift_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cbof_ConsumerName.KeyDown, cbof_Group.KeyDown
        Try
            ' Ctrl+F or F3 opens the find dialog for the focused list or combo, or for
            ' lstOptionalShifts otherwise. When the dialog is already visible, the key press does
            ' nothing.
            If (e.Control And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                ElseIf dfrmFind1.Visible Then
                    Exit Sub
                End If
                If TypeOf Me.ActiveControl Is ListBox OrElse TypeOf Me.ActiveControl Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(lstOptionalShifts)
                    dfrmFind1.Show()
                End If
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cbof_ConsumerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.Leave
        checkUserValid(Me.cbof_ConsumerName)
    End Sub
End Class
