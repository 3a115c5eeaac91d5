' Loads per-function permission rows over OLE DB, swaps each function's display name for a
' localized string, and shows the rows in a grid through a DataView. Load runs dataRefresh, which
' builds the view with a filter that hides every row, then narrows the filter to one operator and
' to the function types the caller's privilege allows. The four bulk buttons change one flag on
' every visible row in memory only. OK writes each visible row's two flags back with one UPDATE
' per row. Callers set operatorId and operatorPrivilege before the form loads.
Imports System.Resources
Imports System.Reflection

Public Class dfrmOperatorMode

    ''' <summary>
    ''' The query loads only rows with f_OperatorID above zero, so if this stays 0 the Load filter
    ''' matches nothing.
    ''' </summary>
    Public operatorId As Integer = 0
    Public operatorPrivilege As String
    ''' <summary>
    ''' Resolves localized text from a resource set named after the form plus "Str", with
    ''' case-insensitive keys.
    ''' </summary>
    Private resStr As ResourceManager

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        'Create an instance of the ResourceManager class
        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str", Assembly.GetExecutingAssembly())
        'Tell the Resource Manager to ignore case
        resStr.IgnoreCase = True
    End Sub

#Region "控件变量定义"
    Private WithEvents dvOperatorMode As DataView
    Private ds As DataSet
    Private dtOperatorMode As DataTable
#End Region

    Private Sub dataRefresh()
        Dim cn As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As New OleDb.OleDbCommand("SELECT * from t_s_Operator", cn)
        ' Operator 0 and the dfrmDbmanage function are never loaded, so they can never be shown or
        ' updated here.
        Dim da As New OleDb.OleDbDataAdapter("SELECT * from t_s_OperatorMode WHERE f_OperatorID>0 AND f_FunctionEName<>" & wgTools.PrepareStr("dfrmDbmanage", False, ""), cn)
        ds = New DataSet("OperatorManager")
        Try
            ds.Clear()
            da.Fill(ds, "OperatorMode")

            '将f_FunctionName转换为帮助语言
            Dim tb As DataTable = ds.Tables("OperatorMode")
            Dim i As Integer
            For i = 0 To tb.Rows.Count - 1
                ' A lookup that throws is swallowed, so that row keeps the name stored in the
                ' table.
                Try
                    tb.Rows(i)("f_FunctionName") = resStr.GetString("strPrivilege_" & tb.Rows(i)("f_FunctionEName"))
                Catch ex As Exception

                End Try
            Next
            ' Committing marks the renamed rows unchanged, so the localized names never count as
            ' pending edits.
            tb.AcceptChanges()

            dtOperatorMode = ds.Tables("OperatorMode")
            dvOperatorMode = New DataView(ds.Tables("OperatorMode"))
            '默认在管理员模式查看下不能设置自己的具体权限
            dvOperatorMode.RowFilter = "1<0"
            dvOperatorMode.Sort = " f_SerialNo ASC "
            Me.C1TDBMain2.DataSource = dvOperatorMode
            Call _tdb2Style()
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub

    Private Sub _tdb2Style()
        Try
            With Me.C1TDBMain2
                Dim al_Name As String = "lfOperatorMode"
                ' A culture-specific layout such as Style\lfOperatorMode.<culture>.xml wins;
                ' otherwise the neutral file is used.
                If FileIsExisted("Style\" & al_Name & "." & g_CultureInfoStr & ".xml") Then
                    .LoadLayout("Style\" & al_Name & "." & g_CultureInfoStr & ".xml")
                Else
                    .LoadLayout("Style\" & al_Name & ".xml")
                End If
                .AllowSort = False
                .Splits(0).HScrollBar.Height = 19
                .Splits(0).DisplayColumns(0).Locked = True
                .Splits(0).DisplayColumns(0).Style.BackColor = Color.White
                .Splits(0).DisplayColumns(0).Style.ForeColor = Color.Blue
                .BackColor = Color.White
                .Splits(0).ExtendRightColumn = True
            End With
        Catch exp As Exception
            wgDebugWrite(exp.Message & exp.StackTrace, EventLogEntryType.Error)
        Finally

        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            Dim i As Integer
            Dim sqlStr As String
            ' Only rows passing the current filter are written. For example, f_Read 1,
            ' f_FullControl 0 and f_RecID 17 give " UPDATE t_s_OperatorMode  SET f_Read= 1 ,
            ' f_FullControl= 0 WHERE f_RecID= 17".
            For i = 0 To dvOperatorMode.Count - 1 Step 1
                sqlStr = " UPDATE t_s_OperatorMode "
                sqlStr = sqlStr & " SET f_Read= " & dvOperatorMode(i).Item("f_Read")
                sqlStr = sqlStr & " ,  f_FullControl= " & dvOperatorMode(i).Item("f_FullControl")
                sqlStr = sqlStr & " WHERE f_RecID= " & dvOperatorMode(i).Item("f_RecID")
                ' A "0" result stops the loop, and rows already written keep their new values.
                If runSql(sqlStr) = "0" Then
                    MsgBox(resStr.GetString("strUpdateFailed"), vbOKOnly + vbExclamation, MSGTITLE)
                    Exit Sub
                End If
            Next i

            MsgBox(resStr.GetString("strUpdateSuccessfully"), vbOKOnly, MSGTITLE)

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub dfrmOperatorMode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call dataRefresh()
        Call _tdb2Style()

        If dvOperatorMode Is Nothing Then
            ' Loading failed and was logged; there is no view to filter.
        ElseIf isSuperManager(operatorPrivilege) Then
            ' Super managers see every function type for the operator. Managers see f_Type up to
            ' 1, and everyone else sees only f_Type 0 or below. A row with f_Type 1 is therefore
            ' hidden from a plain operator.
            dvOperatorMode.RowFilter = " f_OperatorID = " & operatorId
        ElseIf isManager(operatorPrivilege) Then
            dvOperatorMode.RowFilter = " f_OperatorID = " & operatorId & " AND f_Type <=1 "
        Else
            dvOperatorMode.RowFilter = " f_OperatorID = " & operatorId & " AND f_Type <=0 "
        End If

        replaceStr4Control(Me, True)

    End Sub

    Private Sub btnReadAllOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadAllOff.Click
        Try
            Dim i As Integer
            For i = 0 To dvOperatorMode.Count - 1 Step 1
                ' Only the currently visible rows change, and only in memory. AcceptChanges
                ' commits locally, so the database is touched only when OK is clicked.
                dvOperatorMode(i).Item("f_Read") = 0
            Next i
            dtOperatorMode.AcceptChanges()
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnFullControOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFullControOff.Click
        Try
            Dim i As Integer
            For i = 0 To dvOperatorMode.Count - 1 Step 1
                ' This clears full control on the visible rows without touching f_Read.
                dvOperatorMode(i).Item("f_FullControl") = 0
            Next i
            dtOperatorMode.AcceptChanges()
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnReadOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadOn.Click
        Try
            Dim i As Integer
            For i = 0 To dvOperatorMode.Count - 1 Step 1
                ' This grants read on the visible rows without touching f_FullControl.
                dvOperatorMode(i).Item("f_Read") = 1
            Next i
            dtOperatorMode.AcceptChanges()
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnFullControlOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFullControlOn.Click
        Try
            Dim i As Integer
            For i = 0 To dvOperatorMode.Count - 1 Step 1
                ' This grants full control on the visible rows, leaving f_Read as it is.
                dvOperatorMode(i).Item("f_FullControl") = 1
            Next i
            dtOperatorMode.AcceptChanges()
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing here leaves the table unchanged, so any bulk or grid edits are dropped.
        Me.Close()
    End Sub
End Class
