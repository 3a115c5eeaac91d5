''' <summary>
''' Lets the user choose which readers take part in patrol and edit their names. On load, the form's
''' captions are localised and a background thread posts startSlow_Invoker back to the UI thread.
''' That call fills a DataSet from v_b_Reader4Patrol, keeping only readers whose controller still
''' exists in t_b_Controller, binds a DataView to the grid and applies a saved layout. The
''' enable/disable buttons change f_Patrol on each row of that shared DataView in memory only. OK
''' writes every row back to t_b_Reader and closes with DialogResult.OK.
''' </summary>
Public Class dfrmPatrolSpotSet

    Private resStr As System.Resources.ResourceManager
    Private da As OleDb.OleDbDataAdapter
    Private ds As DataSet
    Private CM As CurrencyManager
    Private arrGroupID As New ArrayList
    Private WithEvents dv As DataView

    Public Sub New()
        MyBase.New()
        'Windows 窗体设计器支持所必需的
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
        resStr = New Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

#Region " 数据操作处理 "
    Dim startSlowThread As System.Threading.Thread

    Private Sub _dataRefresh()
        Dim cnAcc As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As New OleDb.OleDbCommand("SELECT * from v_b_Reader4Patrol " _
            & "WHERE f_ControllerID  IN (SELECT f_ControllerID FROM t_b_Controller )", cnAcc)

        ' The adapter and DataSet are created on the first refresh only. Later refreshes reuse
        ' them and the first command, clearing the DataSet before each Fill.
        If da Is Nothing Then
            ds = New DataSet("v_b_Reader4Patrol")
            da = New OleDb.OleDbDataAdapter(cmd)
        End If
        Try
            ' The grid is unbound before the table is cleared and refilled, then rebound to a new
            ' DataView over the refreshed table.
            C1TDBMain.DataSource = Nothing
            ds.Clear()
            da.Fill(ds, "v_b_Reader4Patrol")
            dv = New DataView(ds.Tables("v_b_Reader4Patrol"))
            C1TDBMain.DataSource = dv
            CM = CType(BindingContext(dv), CurrencyManager)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try

        '================== GUI setting ======================
        _tdbStyle()
    End Sub

    Private Sub _tdbStyle()
        Try
            With Me.C1TDBMain
                Dim strLayoutFile As String
                strLayoutFile = "lfPatrolSpotSet"
                ' A culture-specific layout is preferred. With g_CultureInfoStr "en-US" it loads
                ' Style\lfPatrolSpotSet.en-US.xml if present, otherwise Style\lfPatrolSpotSet.xml.
                If FileIsExisted("Style\" & strLayoutFile & "." & g_CultureInfoStr & ".xml") Then
                    .LoadLayout("Style\" & strLayoutFile & "." & g_CultureInfoStr & ".xml")
                Else
                    .LoadLayout("Style\" & strLayoutFile & ".xml")
                End If
                ' These settings come after LoadLayout so they override whatever the layout file
                ' set, keeping the first column locked and highlighted.
                .Splits(0).HScrollBar.Height = 19
                .Splits(0).ExtendRightColumn = True
                .Splits(0).DisplayColumns(0).Locked = True
                .Splits(0).DisplayColumns(0).Style.BackColor = Color.LightBlue
                .AllowUpdate = True

            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

#End Region

    Public Sub startSlow()
        ' BeginInvoke queues the work onto the thread that owns the form, so data access and grid
        ' binding run there while the background thread returns at once.
        Dim deleStart As New System.Windows.Forms.MethodInvoker(AddressOf startSlow_Invoker)
        Me.BeginInvoke(deleStart)
    End Sub

    Public Sub startSlow_Invoker()
        Try
            ' Lets pending messages, such as painting the just-shown form, be handled before the
            ' slow fill.
            Application.DoEvents()
            _dataRefresh()
            replaceStr4Control(Me, True)
        Catch ex As Exception
            wgDebugWrite(ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub dfrmPatrolSpotSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        replaceStr4Control(Me, True)
        startSlowThread = New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf Me.startSlow))
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
    End Sub

    Private Sub cmdEnableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnableAll.Click
        Try
            ' Edits go through each DataRowView into the DataTable only; nothing reaches the
            ' database until OK is clicked.
            For i As Integer = 0 To dv.Count - 1
                dv.Item(i).Item("f_Patrol") = 1
            Next
            Me.Refresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdDisableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisableAll.Click
        Try
            For i As Integer = 0 To dv.Count - 1
                dv.Item(i).Item("f_Patrol") = 0
            Next
            Me.Refresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim cnAcc As New OleDb.OleDbConnection(g_cnStrAcc)
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim cmdX As OleDb.OleDbCommand
            Dim dvCur As DataRowView
            ' Every row in the view gets its own UPDATE, changed or not. The connection is opened
            ' on the first pass and stays open for the rest.
            For i As Integer = 0 To dv.Count - 1
                dvCur = dv.Item(i)
                Dim strSQLUpdate As String = ""
                strSQLUpdate = " Update t_b_Reader "
                strSQLUpdate &= " SET [f_Patrol]= ?"
                strSQLUpdate &= ", [f_ReaderName]= ?"
                strSQLUpdate &= " WHERE [f_ReaderID]= ?"
                If cnAcc.State = ConnectionState.Closed Then
                    cnAcc.Open()
                End If

                cmdX = New OleDb.OleDbCommand(strSQLUpdate, cnAcc)
                ' OleDb binds "?" placeholders by position, not name, so these must be added in
                ' the same order as SET f_Patrol, f_ReaderName, then WHERE f_ReaderID.
                cmdX.Parameters.AddWithValue("@f_Patrol", dvCur.Item("f_Patrol"))
                cmdX.Parameters.AddWithValue("@f_ReaderName", dvCur.Item("f_ReaderName"))
                cmdX.Parameters.AddWithValue("@f_ReaderID", dvCur.Item("f_ReaderID"))
                cmdX.ExecuteNonQuery()
            Next
            ' Reached only after all rows are updated. An exception skips this, shows the message
            ' and leaves the form open.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, MSGTITLE)
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' Runs on success or failure, so the connection is closed and the cursor restored
            ' either way.
            If cnAcc.State <> ConnectionState.Closed Then cnAcc.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
