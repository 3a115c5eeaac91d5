''' <summary>
''' A dialog that lists consumer card rows from v_b_ConsumerIDCard in a grid, lets the user set each
''' row's f_PatrolEnabled flag one at a time or all at once, and on OK writes the flags back to
''' t_b_Consumer. Loading is deferred: Load starts a background thread that only BeginInvokes
''' startSlow_Invoker back onto the UI thread, which fills the dataset, applies the grid layout and
''' fills the group combo. The DataView dv ties the work together: the group combo filters it, the
''' enable and disable buttons edit it, and cmdOK reads it. arrGroupID is kept index-aligned with
''' the combo items, with an empty entry at index 0 for the "all" item.
''' </summary>
Public Class dfrmPatrolConsumerSet
    Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
        ' The resource base name is the form's Name with "Str" appended, so each form reads its
        ' own string set; IgnoreCase lets keys such as "strALL" match regardless of case.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Dim resStr As System.Resources.ResourceManager

    ''' <summary>
    ''' da and ds are created on the first refresh and reused on later calls; CM is the grid's
    ''' currency manager for dv.
    ''' </summary>
    Dim da As System.Data.OleDb.OleDbDataAdapter
    Dim ds As DataSet
    Dim CM As CurrencyManager

    Private WithEvents dv As DataView
    Private Sub _dataRefresh()
        Dim wgcnAcc As OleDb.OleDbConnection = New OleDb.OleDbConnection(g_cnStrAcc)
        Dim wgcmdAcc As OleDb.OleDbCommand = New OleDb.OleDbCommand("SELECT * from v_b_ConsumerIDCard", wgcnAcc)
        ' Fill opens and closes the adapter's connection itself, so no explicit Open is needed for
        ' this query.
        If da Is Nothing Then
            ds = New DataSet("v_b_ConsumerIDCard")
            da = New OleDb.OleDbDataAdapter(wgcmdAcc)
        End If
        Try
            ' The grid is unbound while the dataset is cleared and refilled, then bound to a fresh
            ' view.
            Me.C1TDBMain.DataSource = Nothing

            Me.ds.Clear()
            da.Fill(ds, "v_b_ConsumerIDCard")

            ' A new view has no RowFilter, so any group filter is lost until the combo selection
            ' is applied again.
            Me.dv = New DataView(ds.Tables("v_b_ConsumerIDCard"))
            Me.C1TDBMain.DataSource = Me.dv
            CM = Me.C1TDBMain.BindingContext(Me.dv)

        Catch ex As Exception
            wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        Finally
        End Try
        ' Runs even when the fill failed, because its own errors are caught and logged.
        _tdbStyle()
        If dv.Count > 0 Then
        End If
        Try
            ' The reader needs an open connection, so this query opens it explicitly and the
            ' Finally block closes it, which also ends the reader.
            wgcmdAcc = New OleDb.OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", wgcnAcc)

            Try
                wgcnAcc.Open()

                Dim wgrdAcc As OleDb.OleDbDataReader = wgcmdAcc.ExecuteReader
                ' Index 0 is the "all" entry; its empty ID keeps combo index n matched to
                ' arrGroupID(n).
                Me.cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")

                Dim strTemp1, strTmp2 As String
                While wgrdAcc.Read
                    ' Columns are read by position: column 1 is shown as the group name and column
                    ' 0 is stored as its ID.
                    strTmp2 = wgTools.SetObjToStr(wgrdAcc(1))
                    strTemp1 = wgTools.SetObjToStr(wgrdAcc(0))
                    Me.cbof_Group.Items.Add(strTmp2)
                    arrGroupID.Add(strTemp1)
                End While
            Catch ex As Exception
                wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
            Finally
                wgcnAcc.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Prefers a culture-specific layout, e.g. with g_CultureInfoStr "fr" it loads
    ''' Style\lfPatrolConsumerSet.fr.xml if present, else Style\lfPatrolConsumerSet.xml; the first
    ''' four display columns are then locked and shaded, so only later columns take edits. If a
    ''' column is missing, the exception is logged and the rest of the block is skipped.
    ''' </summary>
    Private Sub _tdbStyle()
        Try
            With Me.C1TDBMain
                Dim strFilename As String = "lfPatrolConsumerSet"
                If FileIsExisted("Style\" & strFilename & "." & g_CultureInfoStr & ".xml") Then
                    .LoadLayout("Style\" & strFilename & "." & g_CultureInfoStr & ".xml")
                Else
                    .LoadLayout("Style\" & strFilename & ".xml")
                End If

                .Splits(0).HScrollBar.Height = 19
                .Splits(0).ExtendRightColumn = True
                .Splits(0).DisplayColumns(0).Locked = True
                .Splits(0).DisplayColumns(0).Style.BackColor = Color.LightBlue
                .Splits(0).DisplayColumns(1).Locked = True
                .Splits(0).DisplayColumns(1).Style.BackColor = Color.LightBlue
                .Splits(0).DisplayColumns(2).Locked = True
                .Splits(0).DisplayColumns(2).Style.BackColor = Color.LightBlue
                .Splits(0).DisplayColumns(3).Locked = True
                .Splits(0).DisplayColumns(3).Style.BackColor = Color.LightBlue
                .AllowUpdate = True
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        End Try
    End Sub

    Dim startSlowThread As Threading.Thread
    ''' <summary>
    ''' Runs on the background thread; BeginInvoke only queues startSlow_Invoker on the UI thread
    ''' and returns, so all control access happens on the UI thread.
    ''' </summary>
    Public Sub startSlow()
        Dim myThreadDelegate As New System.Windows.Forms.MethodInvoker(AddressOf startSlow_Invoker)
        Me.BeginInvoke(myThreadDelegate)
    End Sub
    Public Sub startSlow_Invoker()
        Try
            Application.DoEvents()
            _dataRefresh()

            ' Selecting index 0 raises SelectedIndexChanged, which clears the filter so every row
            ' shows; if the combo is still empty, this throws and is logged.
            Me.cbof_Group.SelectedIndex = 0
            replaceStr4Control(Me, True)
        Catch ex As Exception
            wgDebugWrite(ex.Message, System.Diagnostics.EventLogEntryType.Error)
        End Try

    End Sub
    Private Sub dfrmPatrolConsumerSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form's KeyDown handler see Ctrl+F and F3 before the focused control does.
        Me.KeyPreview = True
        replaceStr4Control(Me, True)
        startSlowThread = New Threading.Thread(AddressOf Me.startSlow)
        startSlowThread.CurrentUICulture = New Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
    End Sub

    Private Sub cmdEnableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnableAll.Click
        Try

            Dim i As Integer
            ' Only rows passing the current group filter are changed, and only in memory until OK
            ' saves them.
            For i = 0 To dv.Count - 1
                dv(i)("f_PatrolEnabled") = 1
            Next
            Me.Refresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdDisableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisableAll.Click
        Try
            Dim i As Integer
            For i = 0 To dv.Count - 1
                dv(i)("f_PatrolEnabled") = 0
            Next
            Me.Refresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim cnAcc As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmdAcc As OleDb.OleDbCommand
        Try

            Dim drv1 As DataRowView
            Dim i As Integer
            Dim strTmp As String

            ' One UPDATE per row in the filtered view, changed or not; OleDb binds the ?
            ' placeholders by position, so the parameters must be added in the order they appear.
            For i = 0 To dv.Count - 1
                drv1 = dv(i)
                strTmp = " Update t_b_Consumer "
                strTmp = strTmp & " SET [f_PatrolEnabled]= ? "
                strTmp = strTmp & " WHERE [f_ConsumerID]= ? "
                If cnAcc.State = ConnectionState.Closed Then
                    cnAcc.Open()
                End If
                cmdAcc = New System.Data.OleDb.OleDbCommand(strTmp, cnAcc)
                cmdAcc.Parameters.AddWithValue("@f_PatrolEnabled", drv1("f_PatrolEnabled"))
                cmdAcc.Parameters.AddWithValue("@f_ConsumerID", drv1("f_ConsumerID"))
                cmdAcc.ExecuteNonQuery()

            Next i
            ' Reached only if every update succeeded; on an error the form stays open and rows
            ' already updated remain written.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, , MSGTITLE)
            wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        Finally
            If cnAcc.State <> ConnectionState.Closed Then
                cnAcc.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Parallel to cbof_Group.Items, filled in _dataRefresh.
    ''' </summary>
    Dim arrGroupID As New ArrayList

    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Try
            If Me.cbof_Group.SelectedIndex = 0 Then
                Me.dv.RowFilter = ""
            Else
                ' Quotes are doubled for the filter literal; the filter matches the group and its
                ' subgroups, e.g. "Sales" matches "Sales" and "Sales\East".
                Dim strGroupName As String = Replace(Me.cbof_Group.Text, "'", "''")
                Me.dv.RowFilter = " (f_GroupName = '" & strGroupName _
                & "' ) OR (f_GroupName like '" & strGroupName & "\%')"
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        End Try
    End Sub


    ''' <summary>
    ''' One find dialog is kept and reused; if it is already visible, the key is ignored.
    ''' </summary>
    Dim dfrmFind1 As New dfrmFind
    ''' <summary>
    ''' With KeyPreview on, a key in the combo can reach this handler twice; the Visible check stops
    ''' the second call from showing the dialog again.
    ''' </summary>
    Private Sub dfrmPatrolConsumerSet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cbof_Group.KeyDown
        Try

            If (e.Control And e.KeyCode = Keys.F) Or e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    If dfrmFind1.Visible Then Exit Sub
                End If
                ' The search target is the focused list or combo if there is one, otherwise the
                ' grid.
                If TypeOf Me.ActiveControl Is ListBox _
                Or TypeOf Me.ActiveControl Is ComboBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(Me.C1TDBMain)
                    dfrmFind1.Show()
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        End Try
    End Sub

End Class
