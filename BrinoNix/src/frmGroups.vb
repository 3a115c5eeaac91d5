' Maintains a two-level list of departments and sections in the t_b_Group table, where a section's
' stored name is its department's name, a backslash and the section name. On load a background
' thread only posts startSlow_Invoker to the UI thread, which applies operator privileges, sets up
' the tree and fills it through _dataRefresh. Toolbar and context-menu commands add, rename and
' delete rows through helpers that each open and close their own OleDb connection. Afterwards the
' tree is rebuilt from the table. Renaming or deleting a department also renames or deletes the
' sections currently shown under it in the tree.
Imports System.Threading
Imports System.Globalization
Imports System.Data.OleDb

Public Class frmGroups
    ''' <summary>
    ''' Looks up this form's localized strings from the resource set named after the form plus
    ''' "Str"; set up in the constructor with case-insensitive keys.
    ''' </summary>
    Dim resStr As Resources.ResourceManager
    ''' <summary>
    ''' Started in frmGroups_Load; its only work is posting startSlow_Invoker to the UI thread, so
    ''' it ends almost at once.
    ''' </summary>
    Private startSlowThread As Thread

    Public Sub New()
        MyBase.New()
        '該呼叫是 Windows Form 設計工具所需的。
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定。
        resStr = New Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    '更新數據
    Private Function DataBaseOpr(ByVal strSql As String) As Boolean
        Dim cn As System.Data.OleDb.OleDbConnection
        cn = New System.Data.OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As System.Data.OleDb.OleDbCommand
        cmd = New System.Data.OleDb.OleDbCommand(strSql, cn)

        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Clears and rebuilds the whole tree from t_b_Group sorted by name; column 0 is read as the ID
    ''' and column 1 as the name. Errors are logged, not shown, and the tree keeps whatever was
    ''' added before the failure.
    ''' </summary>
    Private Sub _dataRefresh()
        Dim cn As System.Data.OleDb.OleDbConnection
        cn = New System.Data.OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As System.Data.OleDb.OleDbCommand
        cmd = New System.Data.OleDb.OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cn)
        Dim strGroupName As String
        Dim strGroupID As String
        Dim newNode As wgGroupTreeNode
        Dim topLevelNode As wgGroupTreeNode
        TreeView1.Nodes.Clear()
        Try
            cn.Open()
            Dim dr As System.Data.OleDb.OleDbDataReader
            dr = cmd.ExecuteReader(CommandBehavior.Default)
            While dr.Read
                strGroupName = SetObjToStr(dr(1))
                strGroupID = SetObjToStr(dr(0))
                ' A backslash past the first character marks a section: "Sales\East" has
                ' LastIndexOf 5, giving node text "East" and parent name "Sales". A name such as
                ' "\X" has index 0 and is treated as a department.
                If strGroupName.LastIndexOf("\") > 0 Then
                    newNode = New wgGroupTreeNode
                    newNode.Text = strGroupName.Substring(strGroupName.LastIndexOf("\") + 1)
                    newNode.groupID = strGroupID
                    ' The parent is the department whose name matches the text before the
                    ' backslash; another department can sort between a department and its
                    ' sections. Without a match the last department read is used. A section
                    ' row read before any department fails here, and the exception is logged
                    ' with the tree only partly filled.
                    Dim parentNode As wgGroupTreeNode = topLevelNode
                    Dim strParentName As String = strGroupName.Substring(0, strGroupName.LastIndexOf("\"))
                    For Each tn As wgGroupTreeNode In TreeView1.Nodes
                        If tn.Text = strParentName Then parentNode = tn
                    Next
                    parentNode.Nodes.Add(newNode)
                Else
                    ' A department node is held in topLevelNode and only added when the next
                    ' department arrives, so its sections are attached first; until then it is not
                    ' in TreeView1.Nodes and is reached through the default parent.
                    If Not topLevelNode Is Nothing Then
                        TreeView1.Nodes.Add(topLevelNode)
                    End If
                    topLevelNode = New wgGroupTreeNode
                    topLevelNode.Text = strGroupName
                    topLevelNode.groupID = strGroupID
                End If
            End While
            ' Adds the last department held back by the loop, if any row was a department.
            If Not topLevelNode Is Nothing Then
                TreeView1.Nodes.Add(topLevelNode)
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cn.Close()
        End Try
        ' Runs even after a failed read, so a partial tree is shown expanded.
        TreeView1.ExpandAll()
    End Sub


    '删除数据
    Private Sub _dataDelete(ByVal id As Integer)
        Dim cn As System.Data.OleDb.OleDbConnection
        cn = New System.Data.OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As System.Data.OleDb.OleDbCommand
        cmd = New System.Data.OleDb.OleDbCommand("Delete  from t_b_Group  where f_GroupID=" & id, cn)
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cn.Close()
        End Try
    End Sub
    '插入数据
    Private Sub _dataNew(ByVal groupName As String)
        Dim cn As System.Data.OleDb.OleDbConnection
        cn = New System.Data.OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As System.Data.OleDb.OleDbCommand
        cmd = New System.Data.OleDb.OleDbCommand
        Try
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text  '设置命令的类型为SQL语句
            '打开连接
            cn.Open()
            Dim myCount As Integer
            Dim sqlStr As String
            sqlStr = " SELECT COUNT(*) FROM t_b_Group WHERE [f_GroupName] = " & PrepareStr(groupName, False, "")
            'Returns the count of indicated SQL compound conditions
            '返回指定的SQL复合条件的记录计数
            cmd.CommandText = sqlStr
            myCount = cmd.ExecuteScalar()
            If myCount > 0 Then
                MsgBox(resStr.GetString("strNameUsed"), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MSGTITLE)
                Exit Sub
            End If
            sqlStr = " INSERT INTO [t_b_Group]( "
            sqlStr = sqlStr & " [f_GroupName], [f_Notes]) "
            sqlStr = sqlStr & " VALUES(" & PrepareStr(groupName, False, "")
            sqlStr = sqlStr & "  ," & PrepareStr("", False, "")
            sqlStr = sqlStr & "  )"
            'Executes the indicated SQL statement
            '执行指定的SQL语句
            cmd.CommandText = sqlStr
            myCount = cmd.ExecuteNonQuery()

            ' The connection is closed before _dataRefresh, which opens its own.
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Sub

    '更新数据
    Private Sub _dataUpdate(ByVal groupName As String, ByVal groupID As Integer)
        Dim cn As System.Data.OleDb.OleDbConnection
        cn = New System.Data.OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As System.Data.OleDb.OleDbCommand
        cmd = New System.Data.OleDb.OleDbCommand
        Try
            cmd.Connection = cn
            '设置命令的类型为SQL语句
            cmd.CommandType = CommandType.Text
            cn.Open()
            Dim myCount As Integer
            Dim sqlStr As String
            sqlStr = " SELECT COUNT(*) FROM t_b_Group WHERE [f_GroupName] = " & PrepareStr(groupName, False, "")
            sqlStr = sqlStr & "  AND f_groupID<> " & groupID
            'Returns the count of indicated SQL compound conditions
            '返回指定的SQL复合条件的记录计数
            cmd.CommandText = sqlStr
            myCount = cmd.ExecuteScalar()
            If myCount > 0 Then
                MsgBox(resStr.GetString("strNameUsed"), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MSGTITLE)
                Exit Sub
            End If
            sqlStr = " UPDATE [t_b_Group] "
            sqlStr = sqlStr & " SET [f_GroupName] = " & PrepareStr(groupName, False, "")
            sqlStr = sqlStr & "  where f_groupID=" & groupID
            'Executes the indicated SQL statement
            '执行指定的SQL语句
            cmd.CommandText = sqlStr
            myCount = cmd.ExecuteNonQuery()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The OleDb provider binds ? markers by position, so the parameters must be added in the same
    ''' order as the markers; their names are not used. Exceptions are not caught here and reach the
    ''' caller.
    ''' </summary>
    Private Function _nameUsed(ByVal groupName As String, ByVal groupID As Integer) As Boolean
        Dim cn As New System.Data.OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As New System.Data.OleDb.OleDbCommand(" SELECT COUNT(*) FROM t_b_Group WHERE [f_GroupName] = ?  AND f_groupID<> ?", cn)
        cmd.Parameters.AddWithValue("@groupName", groupName)
        cmd.Parameters.AddWithValue("@groupID", groupID)
        Try
            cn.Open()
            Return CInt(cmd.ExecuteScalar()) > 0
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Called on the background thread; BeginInvoke queues the real work on the thread that owns
    ''' the form, since its controls must be touched from there.
    ''' </summary>
    Public Sub startSlow()
        Dim myInvoker As New MethodInvoker(AddressOf startSlow_Invoker)
        Me.BeginInvoke(myInvoker)
    End Sub

    Public Sub startSlow_Invoker()
        Try
            Application.DoEvents()

            Dim fullControl As Integer
            Dim query As Integer
            Dim modify As Integer
            If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "frmGroups", "") Then
                ' Change commands are hidden only when the privilege lookup succeeds and
                ' reports no full control but a query right. If the lookup returns False,
                ' the commands stay visible.
                If fullControl <= 0 And query > 0 Then
                    cmdDelete.Visible = False
                    cmdEdit.Visible = False
                    cmdNewDept.Visible = False
                    cmdNewSection.Visible = False
                End If
            End If
            Me.Refresh()
            TreeView1.Indent = 60
            TreeView1.HideSelection = False
            TreeView1.ShowPlusMinus = True
            _dataRefresh()
            ' Clears the standard context menu so the C1 menu attached just below is the one shown
            ' on right click.
            TreeView1.ContextMenu = Nothing
            ' Lets the Delete key trigger cmdDelete_Click.
            cmdDelete.Shortcut = Shortcut.Del
            C1CommandHolder1.SetC1ContextMenu(TreeView1, C1CMnuMain)

            replaceStr4Control(Me, True)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Tree node that carries the t_b_Group row ID. The property takes Object but stores an
    ''' Integer, so the string ID set by _dataRefresh is converted on assignment and a non-numeric
    ''' value throws.
    ''' </summary>
    Public Class wgGroupTreeNode
        Inherits TreeNode
        Private m_groupID As Integer
        Public Property groupID() As Object
            Get
                Return Me.m_groupID
            End Get
            Set(ByVal Value As Object)
                Me.m_groupID = Value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Localizes the toolbar and context menu, then starts the thread with the configured UI
    ''' culture; IsBackground keeps it from holding the process open.
    ''' </summary>
    Private Sub frmGroups_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        updateColorOfC1ToolBar(C1ToolBar1)
        replaceStr4Control(Me, True)
        replaceStr4Control(C1CMnuMain, True)

        startSlowThread = New Thread(AddressOf Me.startSlow)
        startSlowThread.CurrentUICulture = New CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()

    End Sub

    ''' <summary>
    ''' On right click, moves the selection to the node under the pointer so menu commands act on
    ''' it; a click on empty space keeps the previous selection.
    ''' </summary>
    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Right Then

            Dim selectedNode As wgGroupTreeNode
            selectedNode = CType(TreeView1.SelectedNode, wgGroupTreeNode)
            Dim currentNode As wgGroupTreeNode
            If TypeOf e Is MouseEventArgs Then
                Dim mea As MouseEventArgs = e
                currentNode = TreeView1.GetNodeAt(mea.X, mea.Y)
            End If
            If Not currentNode Is Nothing Then
                selectedNode = currentNode
                TreeView1.SelectedNode = selectedNode
            End If
        End If
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdRefresh.Click
        _dataRefresh()
    End Sub

    ''' <summary>
    ''' A department rename first checks the new name with _nameUsed, then rewrites each section as
    ''' new name, backslash, section, then the department itself; renaming "Sales" to "Retail" with
    ''' section "East" writes "Retail\East" and "Retail". A section keeps its department prefix.
    ''' Cancel, empty input or the same name changes nothing, but the tree is still refreshed.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEdit.Click
        Dim selectedNode As wgGroupTreeNode
        Dim currentNode As wgGroupTreeNode
        selectedNode = CType(TreeView1.SelectedNode, wgGroupTreeNode)
        If Not currentNode Is Nothing Then
            selectedNode = currentNode
            TreeView1.SelectedNode = selectedNode
        End If
        Dim str As String
        Try
            If Not selectedNode Is Nothing Then
                str = InputBox(resStr.GetString("strNewName") & ":", C1CommandLink4.Text.Replace("&", ""))
                If str <> "" And str <> selectedNode.Text Then
                    If selectedNode.Parent Is Nothing Then
                        If _nameUsed(str, selectedNode.groupID) Then
                            MsgBox(resStr.GetString("strNameUsed"), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MSGTITLE)
                        Else
                            For Each subnode As wgGroupTreeNode In selectedNode.Nodes
                                _dataUpdate(str & "\" & subnode.Text, subnode.groupID)
                            Next
                            _dataUpdate(str, selectedNode.groupID)
                        End If
                    Else
                        _dataUpdate(selectedNode.Parent.Text & "\" & str, selectedNode.groupID)
                    End If
                End If
            End If
            _dataRefresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting either a department or one of its sections adds the new section under that
    ''' department; with "Sales\East" selected and input "West", the stored name is "Sales\West".
    ''' Nothing happens without a selection or with empty input.
    ''' </summary>
    Private Sub cmdNewSection_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdNewSection.Click
        Dim str As String
        Dim selectedNode As wgGroupTreeNode
        Dim parentName As String = ""
        selectedNode = CType(TreeView1.SelectedNode, wgGroupTreeNode)
        If Not selectedNode Is Nothing Then
            If selectedNode.Parent Is Nothing Then
                parentName = selectedNode.Text
            Else
                selectedNode = CType(selectedNode.Parent, wgGroupTreeNode)
                parentName = selectedNode.Text
            End If
            Dim strSection As Object = resStr.GetString("strSection")
            replaceStr4Control(strSection, True)
            str = InputBox(strSection & ":", C1CommandLink3.Text.Replace("&", ""))
            If str <> "" Then
                _dataNew(parentName & "\" & str)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a top-level row with the typed name; the duplicate check and refresh happen in
    ''' _dataNew.
    ''' </summary>
    Private Sub cmdNewDept_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdNewDept.Click
        Dim str As String
        Dim strDepartment As Object = resStr.GetString("strDepartment")
        replaceStr4Control(strDepartment, True)
        str = InputBox(strDepartment & ":", C1CommandLink1.Text.Replace("&", ""))
        If str <> "" Then
            _dataNew(str)
        End If

    End Sub

    ''' <summary>
    ''' After OK, a department's sections are deleted one by one before the department row. A
    ''' section is deleted alone. The tree is refreshed whenever a node was selected, even if the
    ''' user cancelled.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDelete.Click
        Dim selectedNode As wgGroupTreeNode
        selectedNode = CType(TreeView1.SelectedNode, wgGroupTreeNode)
        If Not selectedNode Is Nothing Then
            Dim actionOK As Integer
            actionOK = MsgBox(resStr.GetString("strDelete") & ":" & selectedNode.Text & "?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, C1CommandLink5.Text.Replace("&", ""))
            If actionOK = MsgBoxResult.Ok Then
                If selectedNode.Parent Is Nothing Then
                    TreeView1.SelectedNode = selectedNode
                    For Each subnode As wgGroupTreeNode In selectedNode.Nodes
                        _dataDelete(subnode.groupID)
                    Next
                    _dataDelete(selectedNode.groupID)
                Else
                    _dataDelete(selectedNode.groupID)
                End If
            End If
            _dataRefresh()
        End If
    End Sub
End Class
