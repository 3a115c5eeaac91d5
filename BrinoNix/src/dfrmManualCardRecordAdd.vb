' Lets the operator pick consumers and insert one manual card record for each of them into
' t_d_ManualCardRecord, stamped with a chosen date, time and note. Load starts a background thread
' that runs startSlow, which fills both user tables in the shared DataSet ds and then posts
' startSlow_Invoker back to the UI thread to bind the two list boxes and load the group combo. The
' move buttons shift rows between dtOptionalUsers and dtSelectedUsers, unbinding the receiving
' list box during the change. The two save buttons build the same INSERT ... SELECT, and OK also
' closes the form on success.
Imports System.Data.OleDb
Public Class dfrmManualCardRecordAdd

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' The base name resolves to "BrinoNix.dfrmManualCardRecordAddStr". IgnoreCase lets keys
        ' such as "strALL" match regardless of case.
        resStr = New Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

#Region "变量定义"
    Private resStr As System.Resources.ResourceManager
    ''' <summary>
    ''' Kept in step with cbof_Group.Items: entry 0 is "" for the "all" item and each later entry is
    ''' the group ID shown at the same combo index.
    ''' </summary>
    Private arrGroupID As New ArrayList

    'Declarations
    Private dtOptionalUsers As DataTable
    Private dtSelectedUsers As DataTable
    Private dvOptionalUsers As DataView
    Private dvSelectedUsers As DataView
    Private ds As DataSet
    Private dsSelectedUser As DataSet
    Private daOptionalUser, daSelectedUser As OleDbDataAdapter
    ''' <summary>
    ''' Row count of every consumer at load time; the save buttons compare the selected count with
    ''' it to decide whether a WHERE clause is needed, and add-all uses it to spot an unfiltered
    ''' list.
    ''' </summary>
    Private usersNum As Integer
    Private curControlSegID As Integer = 1
    Private startSlowThread As System.Threading.Thread
    ''' <summary>
    ''' While True, group SelectedIndexChanged events do nothing, so filling the combo and setting
    ''' its first index during startup does not filter the list early.
    ''' </summary>
    Private bFirstGroupChanged As Boolean = True

    ''' <summary>
    ''' One find window is reused; the key handler recreates it only if it is Nothing.
    ''' </summary>
    Private dfrmFind1 As dfrmFind = New dfrmFind

#End Region

#Region "过程定义"

    ''' <summary>
    ''' Builds both adapters over the same view so the two tables share one schema, fills them into
    ''' ds, and wraps each in a DataView sorted by consumer number; exceptions are only logged,
    ''' leaving the tables possibly unset.
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim sSQL As String
        Dim Cmd As OleDbCommand

        Dim Conn As New OleDbConnection(g_cnStrAcc)

        Try
            ds = New DataSet("Users-Doors")
            dsSelectedUser = New DataSet("SelectedUsers")
            ' SQL Server needs CONVERT and Access needs CStr to turn the number into text; either
            ' way f_UserFullName reads as number, "- ", name, e.g. consumer 12 gives "12- "
            ' followed by the name.
            If isSqlServer Then
                sSQL = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName] " & _
                       " FROM [v_b_ConsumerIDCard] " & _
                       " "
            Else
                sSQL = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName] " & _
                       " FROM [v_b_ConsumerIDCard] " & _
                       " "
            End If

            Cmd = New OleDbCommand(sSQL, Conn)
            daOptionalUser = New OleDbDataAdapter(Cmd)

            sSQL = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName]  " & _
                   " FROM [v_b_ConsumerIDCard] " & _
                   " WHERE (1<0)"
            If isSqlServer Then
                sSQL = " SELECT *, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName]  " & _
                       " FROM [v_b_ConsumerIDCard] " & _
                       " WHERE (1<0)"
            Else
                sSQL = " SELECT *, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName]  " & _
                       " FROM [v_b_ConsumerIDCard] " & _
                       " WHERE (1<0)"
            End If

            ' The selected-users query uses WHERE (1<0), so it returns no rows but the same
            ' columns as the optional table, letting ImportRow copy rows between the two.
            Cmd = New OleDbCommand(sSQL, Conn)
            daSelectedUser = New OleDbDataAdapter(Cmd)

            ds.Clear()
            dsSelectedUser.Clear()

            ' Both adapters fill into ds under fixed table names; add-all and delete-all later
            ' refill these same names, so the names must stay as they are.
            daOptionalUser.Fill(ds, "OptionalUsers")
            daSelectedUser.Fill(ds, "SelectedUsers")

            dtOptionalUsers = ds.Tables("OptionalUsers")
            usersNum = dtOptionalUsers.Rows.Count
            dtSelectedUsers = ds.Tables("SelectedUsers")

            'Customize Optional users ListBox
            dvOptionalUsers = New DataView(dtOptionalUsers)
            dvOptionalUsers.RowFilter = ""
            dvOptionalUsers.Sort = "f_ConsumerNO ASC"
            'ensure primary key is created
            Try
                Dim cols(1) As DataColumn
                cols(0) = dtOptionalUsers.Columns("f_UserFullName")
                dtOptionalUsers.PrimaryKey = cols
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try

            'Customize Selected users ListBox
            dvSelectedUsers = New DataView(dtSelectedUsers)
            dvSelectedUsers.RowFilter = ""
            dvSelectedUsers.Sort = "f_ConsumerNO ASC"

            ' Accepting changes marks the freshly loaded rows unchanged, so later Remove and
            ' Delete calls followed by AcceptChanges drop rows for good.
            dtSelectedUsers.AcceptChanges()
            dtOptionalUsers.AcceptChanges()
        Catch exc As Exception
            wgDebugWrite(exc.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Adds an "all" entry first, then each group by name, pushing the ID into arrGroupID at the
    ''' same time so combo index and list index stay aligned; columns are read by position, 0 as ID
    ''' and 1 as name.
    ''' </summary>
    Private Sub _dataTableGroupLoad()
        Dim drComm As OleDbCommand
        Dim conn As New OleDbConnection(g_cnStrAcc)
        Dim dr As OleDbDataReader
        Dim strOfItemName As String, strItemID As String

        Try
            drComm = New OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", conn)
            Try
                conn.Open()
                dr = drComm.ExecuteReader
                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")
                While dr.Read
                    strOfItemName = SetObjToStr(dr(1))
                    strItemID = SetObjToStr(dr(0))
                    cbof_Group.Items.Add(strOfItemName)
                    arrGroupID.Add(strItemID)
                End While
            Catch exc As Exception
                wgDebugWrite(exc.ToString, EventLogEntryType.Error)
            Finally
                conn.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' Runs after the query even when it failed, passing the combo and the ID list together.
        Call getGroups(cbof_Group, arrGroupID)
    End Sub

    ''' <summary>
    ''' Runs on the background thread started in Load, so the database work here does not block the
    ''' form; controls may only be touched on the UI thread, hence BeginInvoke for the binding step.
    ''' Any exception here is swallowed and the binding step is then not posted.
    ''' </summary>
    Public Sub startSlow()
        Dim myDelegate As New MethodInvoker(AddressOf startSlow_Invoker)
        Dim cur_Cursor As Cursor
        cur_Cursor = Cursor.Current
        Try
            Cursor.Current = Cursors.WaitCursor

            _dataTableLoad()
            Me.BeginInvoke(myDelegate)
        Catch ex As Exception

        End Try
        Cursor.Current = cur_Cursor
    End Sub
    ''' <summary>
    ''' Runs on the UI thread once data is loaded: binds each list to its sorted view, loads the
    ''' groups with filtering suppressed, sets the default date and time, then applies the group
    ''' filter once by calling the handler directly.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Dim cur_Cursor As Cursor
        cur_Cursor = Cursor.Current
        Try
            Cursor.Current = Cursors.WaitCursor
            lstOptionalUsers.DisplayMember = "f_UserFullName"
            lstOptionalUsers.DataSource = dvOptionalUsers
            lstSelectedUsers.DataSource = dvSelectedUsers
            lstSelectedUsers.DisplayMember = "f_UserFullName"
            bFirstGroupChanged = True
            _dataTableGroupLoad()
            Me.cbof_Group.SelectedIndex = 0
            ' Format yields a string that is converted back to a Date, giving today at midnight
            ' for the date picker and today at 08:30:00 for the time picker; only the time part of
            ' the latter is used when saving.
            dtpStartDate.Value = Format(Today, "yyyy-MM-dd 00:00:00")
            dtpStartTime.Value = Format(Today, "yyyy-MM-dd 08:30:00")
            bFirstGroupChanged = False
            Call cbof_Group_SelectedIndexChanged(Nothing, Nothing)
        Catch exc As Exception
            wgDebugWrite(exc.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = cur_Cursor
            ' Disabling the timer ends its tick handler's wait cursor before the default cursor is
            ' restored.
            TimerStartSlow.Enabled = False
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub dfrmManualCardRecordAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Lets the form see Ctrl+F and F3 before the focused control, for the find window.
            Me.KeyPreview = True

            startSlowThread = New System.Threading.Thread(AddressOf startSlow)
            ' The loader thread gets the application's UI culture; IsBackground keeps it from
            ' holding the process open if the form closes mid-load.
            startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
            startSlowThread.IsBackground = True
            startSlowThread.Start()


            Cursor.Current = Cursors.Default
        Catch exc As Exception
            wgDebugWrite(exc.ToString, EventLogEntryType.Error)
        Finally
        End Try
        replaceStr4Control(Me, True)

    End Sub
    ''' <summary>
    ''' Passes the combo, the parallel ID list and the optional list to the shared group handler,
    ''' but only after startup has cleared bFirstGroupChanged.
    ''' </summary>
    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        If Not bFirstGroupChanged Then

            Call Group_SelectedIndexChanged(Me.cbof_Group, Me.arrGroupID, Me.lstOptionalUsers)
        End If
    End Sub

    ''' <summary>
    ''' Moves every visible optional user into the selected table while lstSelectedUsers is unbound;
    ''' the binding is restored afterwards even if the move fails.
    ''' </summary>
    Private Sub btnAddAllUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAllUsers.Click
        Dim dataTableTarget, dataTable4remove As DataTable
        Dim drOneSelectedUser As DataRow
        Dim picker, tmpSource, tmpDataTextField As Object
        Dim nLoopLimit As Integer
        Dim cur_Cursor As Cursor

        Try
            'BackUp picker property and clear picker
            picker = lstSelectedUsers
            tmpSource = picker.DataSource
            tmpDataTextField = picker.DisplayMember
            picker.DisplayMember = Nothing
            picker.DataSource = Nothing
            Try
                cur_Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                dataTable4remove = dtOptionalUsers
                dataTableTarget = dtSelectedUsers
                nLoopLimit = 0
                ' With no row filter, or when the list shows every consumer, it is faster to clear
                ' both tables and refill the selected table straight from the full query than to
                ' move rows one at a time.
                If dvOptionalUsers.RowFilter = "" Or lstOptionalUsers.Items.Count = usersNum Then
                    dataTableTarget.Clear()
                    dataTable4remove.Clear()
                    daOptionalUser.Fill(ds, "SelectedUsers")
                Else
                    ' Removing a row from the table also removes it from the view, so the next
                    ' visible user becomes item 0; e.g. a filter showing 3 of 10 users runs the
                    ' loop 3 times and leaves 7 rows in the optional table. The 50000 cap bounds
                    ' the loop if a row cannot be removed.
                    While lstOptionalUsers.Items.Count > 0
                        'add to target table
                        drOneSelectedUser = dataTable4remove.Rows.Find(lstOptionalUsers.Items(0)("f_UserFullName"))
                        dataTableTarget.ImportRow(drOneSelectedUser)
                        'remove from optional users table
                        dataTable4remove.Rows.Remove(drOneSelectedUser)
                        dataTableTarget.AcceptChanges()
                        dataTable4remove.AcceptChanges()
                        nLoopLimit = nLoopLimit + 1
                        If nLoopLimit > 50000 Then
                            Exit While
                        End If
                    End While
                End If

                lstSelectedUsers.Refresh()
                lstOptionalUsers.Refresh()
                Cursor.Current = cur_Cursor
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try

            'Recover picker property
            picker.DisplayMember = tmpDataTextField
            picker.DataSource = tmpSource

        Catch exc As Exception
            wgDebugWrite(exc.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Moves the highlighted optional user to the selected table; with nothing selected,
    ''' SelectedIndex is -1 and only the unbind and rebind happen.
    ''' </summary>
    Private Sub btnAddOneUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOneUser.Click
        Dim dataTableTarget, dataTable4remove As DataTable
        Dim drOneSelectedUser As DataRow
        Dim picker, tmpSource, tmpDataTextField As Object
        Dim nIndex As Integer
        Dim cur_Cursor As Cursor
        Try
            'BackUp picker property and clear picker
            picker = lstSelectedUsers
            tmpSource = picker.DataSource
            tmpDataTextField = picker.DisplayMember
            picker.DisplayMember = Nothing
            picker.DataSource = Nothing

            Try
                nIndex = lstOptionalUsers.SelectedIndex
                If nIndex >= 0 Then
                    cur_Cursor = Cursor.Current
                    Cursor.Current = Cursors.WaitCursor
                    dataTable4remove = dtOptionalUsers
                    dataTableTarget = dtSelectedUsers

                    'add to target table
                    drOneSelectedUser = dataTable4remove.Rows.Find(lstOptionalUsers.SelectedValue("f_UserFullName"))
                    dataTableTarget.ImportRow(drOneSelectedUser)
                    'remove from optional users table
                    dataTable4remove.Rows.Remove(drOneSelectedUser)
                    dataTableTarget.AcceptChanges()
                    dataTable4remove.AcceptChanges()

                    lstSelectedUsers.Refresh()
                    lstOptionalUsers.Refresh()
                    Cursor.Current = cur_Cursor
                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            'Recover picker property
            picker.DisplayMember = tmpDataTextField
            picker.DataSource = tmpSource

        Catch exc As Exception
            wgDebugWrite(exc.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the highlighted selected user back to the optional table while lstOptionalUsers is
    ''' unbound.
    ''' </summary>
    Private Sub btnDeleteOneUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteOneUser.Click
        Dim dataTableTarget, dataTable4remove As DataTable
        Dim picker, tmpSource, tmpDataTextField As Object
        Dim nIndex As Integer
        Dim i As Integer
        Dim cur_Cursor As Cursor
        Try
            'BackUp picker property and clear picker
            picker = lstOptionalUsers
            tmpSource = picker.DataSource
            tmpDataTextField = picker.DisplayMember
            picker.DisplayMember = Nothing
            picker.DataSource = Nothing
            Try

                nIndex = lstSelectedUsers.SelectedIndex
                If nIndex >= 0 Then
                    cur_Cursor = Cursor.Current
                    Cursor.Current = Cursors.WaitCursor
                    dataTableTarget = dtSelectedUsers
                    dataTable4remove = dtOptionalUsers

                    ' The list shows the view sorted by consumer number, while table rows keep
                    ' insertion order, so the list index may point at a different table row; the
                    ' first column is compared to confirm. E.g. table rows added as consumers 5
                    ' then 2 show in the list as 2, 5; picking index 0 (consumer 2) fails the
                    ' check and the loop finds it at table row 1.
                    If dataTableTarget.Rows(nIndex).Item(0) = lstSelectedUsers.Items(nIndex)(0) Then
                        dataTable4remove.ImportRow(dataTableTarget.Rows(nIndex))
                        dataTableTarget.Rows(nIndex).Delete()
                    Else
                        For i = 0 To dataTableTarget.Rows.Count - 1
                            If dataTableTarget.Rows(i).Item(0) = lstSelectedUsers.Items(nIndex)(0) Then
                                'add to target table

                                dataTable4remove.ImportRow(dataTableTarget.Rows(i))
                                'remove from optional users table

                                dataTableTarget.Rows(i).Delete()
                                Exit For
                            End If
                        Next
                    End If
                    ' AcceptChanges turns the deleted row into a real removal, so it leaves both
                    ' the table and the view.
                    dataTable4remove.AcceptChanges()
                    dataTableTarget.AcceptChanges()

                    lstSelectedUsers.Refresh()
                    lstOptionalUsers.Refresh()

                    Cursor.Current = cur_Cursor
                End If

            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            'Recover picker property
            picker.DisplayMember = tmpDataTextField
            picker.DataSource = tmpSource
        Catch exc As Exception
            wgDebugWrite(exc.ToString, EventLogEntryType.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Double-clicking either list reuses the matching move button's handler.
    ''' </summary>
    Private Sub lstOptionalUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstOptionalUsers.DoubleClick
        btnAddOneUser.PerformClick()
    End Sub
    Private Sub lstSelectedUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelectedUsers.DoubleClick
        btnDeleteOneUser.PerformClick()
    End Sub
    ''' <summary>
    ''' Inserts the records but keeps the form open so more can be added; exits at once if nothing
    ''' is selected.
    ''' </summary>
    Private Sub btnAddAndContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAndContinue.Click
        If lstSelectedUsers.Items.Count <= 0 Then Exit Sub

        Dim cnn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim i, rtn As Integer
        Dim SqlString As String
        Dim WhereString As String
        Dim bAddSuccess As Boolean
        cnn = New OleDbConnection(g_cnStrAcc)
        bAddSuccess = False
        Try
            WhereString = ""

            ' When every consumer is selected the WHERE clause is left out and the insert covers
            ' all of t_b_Consumer. Otherwise the IDs are joined with commas and a closing 0
            ' absorbs the trailing comma, e.g. IDs 3 and 7 give "3,7,0".
            If dtSelectedUsers.Rows.Count <> usersNum Then
                For i = 0 To dtSelectedUsers.Rows.Count - 1
                    WhereString = WhereString & dtSelectedUsers.Rows(i)("f_ConsumerID") & ","
                Next
                WhereString = WhereString + CStr(0)
            End If
            If cnn.State <> ConnectionState.Open Then
                cnn.Open()
            End If
            Try
                If WhereString = "" Then
                    SqlString = "INSERT INTO [t_d_ManualCardRecord] (f_ConsumerID, f_ReadDate,f_Note)"

                    SqlString = SqlString & " SELECT t_b_Consumer.f_ConsumerID "

                    ' The date comes from dtpStartDate and the time from dtpStartTime, joined into
                    ' one "yyyy-MM-dd HH:mm:ss" value, so the two pickers together give one
                    ' timestamp for every inserted row.
                    SqlString = SqlString & ", " & PrepareStr(Format(Me.dtpStartDate.Value, "yyyy-MM-dd") & Format(Me.dtpStartTime.Value, " HH:mm:ss"), True, "yyyy-MM-dd HH:mm:ss") & " AS [f_ReadDate] "
                    SqlString = SqlString & ", " & PrepareStr(Me.txtf_Notes.Text, False, "") & " AS [f_Note] "

                    SqlString = SqlString & " FROM t_b_Consumer"
                Else
                    SqlString = "INSERT INTO [t_d_ManualCardRecord] (f_ConsumerID, f_ReadDate,f_Note)"

                    SqlString = SqlString & " SELECT t_b_Consumer.f_ConsumerID "
                    SqlString = SqlString & ", " & PrepareStr(Format(Me.dtpStartDate.Value, "yyyy-MM-dd") & Format(Me.dtpStartTime.Value, " HH:mm:ss"), True, "yyyy-MM-dd HH:mm:ss") & " AS [f_ReadDate] "
                    SqlString = SqlString & ", " & PrepareStr(Me.txtf_Notes.Text, False, "") & " AS [f_Note] "

                    SqlString = SqlString & " FROM t_b_Consumer"
                    SqlString += " WHERE [f_ConsumerID] IN ("
                    SqlString += WhereString
                    SqlString += " ) "
                End If

                cmd = New OleDbCommand(SqlString, cnn)
                ' The row count returned here is the number shown in the success message.
                rtn = cmd.ExecuteNonQuery
                bAddSuccess = True
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        Catch exc As Exception
            wgDebugWrite(exc.ToString, EventLogEntryType.Error)
            MsgBox(exc.Message, MsgBoxStyle.Critical, iCCardGlobal.MsgTitle)
        Finally
            If cnn.State <> ConnectionState.Closed Then
                cnn.Close()
            End If
        End Try
        If bAddSuccess Then
            MsgBox(resStr.GetString("strAdd") & "  " & rtn & "  " & resStr.GetString("strUnit") & ".", MsgBoxStyle.Information, resStr.GetString("strOperateSuccess"))
        Else
            MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.Critical, iCCardGlobal.MsgTitle)
        End If
    End Sub
    ''' <summary>
    ''' Same insert as btnAddAndContinue_Click, but a success sets DialogResult to OK and closes the
    ''' form; on failure the form stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If lstSelectedUsers.Items.Count <= 0 Then Exit Sub

        Dim cnn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim i, rtn As Integer
        Dim SqlString As String
        Dim WhereString As String
        Dim bAddSuccess As Boolean
        cnn = New OleDbConnection(g_cnStrAcc)
        bAddSuccess = False
        Try
            WhereString = ""

            If dtSelectedUsers.Rows.Count <> usersNum Then
                For i = 0 To dtSelectedUsers.Rows.Count - 1
                    WhereString = WhereString & dtSelectedUsers.Rows(i)("f_ConsumerID") & ","
                Next
                WhereString = WhereString + CStr(0)
            End If
            If cnn.State <> ConnectionState.Open Then
                cnn.Open()
            End If
            Try
                If WhereString = "" Then
                    SqlString = "INSERT INTO [t_d_ManualCardRecord] (f_ConsumerID, f_ReadDate,f_Note)"

                    SqlString = SqlString & " SELECT t_b_Consumer.f_ConsumerID "

                    SqlString = SqlString & ", " & PrepareStr(Format(Me.dtpStartDate.Value, "yyyy-MM-dd") & Format(Me.dtpStartTime.Value, " HH:mm:ss"), True, "yyyy-MM-dd HH:mm:ss") & " AS [f_ReadDate] "
                    SqlString = SqlString & ", " & PrepareStr(Me.txtf_Notes.Text, False, "") & " AS [f_Note] "

                    SqlString = SqlString & " FROM t_b_Consumer"
                Else
                    SqlString = "INSERT INTO [t_d_ManualCardRecord] (f_ConsumerID, f_ReadDate,f_Note)"

                    SqlString = SqlString & " SELECT t_b_Consumer.f_ConsumerID "
                    SqlString = SqlString & ", " & PrepareStr(Format(Me.dtpStartDate.Value, "yyyy-MM-dd") & Format(Me.dtpStartTime.Value, " HH:mm:ss"), True, "yyyy-MM-dd HH:mm:ss") & " AS [f_ReadDate] "
                    SqlString = SqlString & ", " & PrepareStr(Me.txtf_Notes.Text, False, "") & " AS [f_Note] "

                    SqlString = SqlString & " FROM t_b_Consumer"
                    SqlString += " WHERE [f_ConsumerID] IN ("
                    SqlString += WhereString
                    SqlString += " ) "
                End If

                cmd = New OleDbCommand(SqlString, cnn)
                rtn = cmd.ExecuteNonQuery
                bAddSuccess = True
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        Catch exc As Exception
            wgDebugWrite(exc.ToString, EventLogEntryType.Error)
            MsgBox(exc.Message, MsgBoxStyle.Critical, iCCardGlobal.MsgTitle)
        Finally
            If cnn.State <> ConnectionState.Closed Then
                cnn.Close()
            End If
        End Try
        If bAddSuccess Then
            MsgBox(resStr.GetString("strAdd") & "  " & rtn & "  " & resStr.GetString("strUnit") & ".", MsgBoxStyle.Information, resStr.GetString("strOperateSuccess"))
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.Critical, iCCardGlobal.MsgTitle)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
    ''' <summary>
    ''' Returns every user to the optional list by clearing both tables and refilling the optional
    ''' one from the full query, with lstOptionalUsers unbound meanwhile.
    ''' </summary>
    Private Sub btnDeleteAllUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAllUsers.Click
        Dim dataTableTarget, dataTable4remove As DataTable
        Dim picker, tmpSource, tmpDataTextField As Object
        Dim cur_Cursor As Cursor
        Try
            'BackUp picker property and clear picker
            picker = lstOptionalUsers
            tmpSource = picker.DataSource
            tmpDataTextField = picker.DisplayMember
            picker.DisplayMember = Nothing
            picker.DataSource = Nothing

            Try
                cur_Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                dataTableTarget = dtSelectedUsers
                dataTable4remove = dtOptionalUsers

                dataTable4remove.Clear()
                dataTableTarget.Clear()
                daOptionalUser.Fill(ds, "OptionalUsers")

                lstSelectedUsers.Refresh()
                lstOptionalUsers.Refresh()

                Cursor.Current = cur_Cursor
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            'Recover picker property
            picker.DisplayMember = tmpDataTextField
            picker.DataSource = tmpSource
        Catch exc As Exception
            wgDebugWrite(exc.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub dfrmManualCardRecordAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cbof_Group.KeyDown
        Try
            ' Ctrl+F or F3 opens the find window over the focused list box or combo box, or over
            ' the optional list otherwise. With KeyPreview on, a key pressed in the combo reaches
            ' both the form and the combo handler; the Visible check makes the second call do
            ' nothing.
            If (e.Control And e.KeyCode = Asc("F")) OrElse (e.KeyCode = Keys.F3) Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                ElseIf dfrmFind1.Visible Then
                    Exit Sub
                End If

                If TypeOf Me.ActiveControl Is ListBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                ElseIf TypeOf Me.ActiveControl Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(lstOptionalUsers)
                    dfrmFind1.Show()
                End If
            End If
        Catch exc As Exception
            wgDebugWrite(exc.ToString, EventLogEntryType.Error)
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Keeps the wait cursor showing while the timer runs; startSlow_Invoker disables the timer
    ''' once loading ends.
    ''' </summary>
    Private Sub TimerStartSlow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        Cursor.Current = Cursors.WaitCursor
    End Sub
End Class
