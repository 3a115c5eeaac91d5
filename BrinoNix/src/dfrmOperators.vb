Imports System.Data.OleDb
Imports System.Resources

''' <summary>
''' The operator list (t_s_Operator) for a super manager: add and edit through dfrmOperatorEdit,
''' delete, and the operator's rights, departments and doors through dfrmOperatorMode,
''' dfrmOperatorDepartmentsConfiguration and dfrmOperatorDoorsConfiguration.
''' </summary>
Public Class dfrmOperators
    Inherits System.Windows.Forms.Form

    Private resStr As ResourceManager
    Private WithEvents dv As DataView
    Private CM As CurrencyManager

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    ''' <summary>
    ''' Reloads every operator, ordered by ID, into a new table and view, then rebinds the grid.
    ''' Because the binding is rebuilt, the grid's current row is lost; _showAndRefresh puts it back
    ''' afterwards.
    ''' </summary>
    Private Sub _dataRefresh()
        Dim cn As New OleDbConnection(g_cnStrAcc)
        ' Fill opens and closes the connection itself, so nothing here opens cn.
        Dim da As New OleDbDataAdapter("SELECT f_OperatorID, f_OperatorName, f_Privilege FROM t_s_Operator ORDER BY f_OperatorID ASC", cn)
        Dim ds As New DataSet("Operators")
        Try
            da.Fill(ds, "t_s_Operator")
            Dim tb As DataTable = ds.Tables("t_s_Operator")
            ' The stored privilege stays in f_PrivilegeStored; the grid shows the localized one.
            tb.Columns.Add("f_PrivilegeStored", GetType(String))
            For Each r As DataRow In tb.Rows
                r("f_PrivilegeStored") = wgTools.SetObjToStr(r("f_Privilege"))
                ' The grid column f_Privilege now holds display text, and f_PrivilegeStored keeps
                ' the raw value. btnOperatorMode_Click passes on the raw value, not the display
                ' text.
                r("f_Privilege") = getLocalizedOperatePrivilege(wgTools.SetObjToStr(r("f_Privilege")))
            Next
            ' AcceptChanges marks the rewritten rows as unchanged, so the display-only edits are
            ' not pending changes of the table.
            tb.AcceptChanges()
            dv = New DataView(tb)
            C1TDBMain.DataSource = dv
            CM = CType(C1TDBMain.BindingContext(dv), CurrencyManager)
            With C1TDBMain
                ' Each column's caption comes from the resource "str" plus its field name, for
                ' example "strf_OperatorName". If the lookup gives no text, the column keeps its
                ' default caption.
                For ii As Integer = 0 To .Splits(0).DisplayColumns.Count - 1
                    Dim field As String = .Splits(0).DisplayColumns(ii).DataColumn.DataField
                    If field = "f_PrivilegeStored" Then .Splits(0).DisplayColumns(ii).Visible = False
                    If resStr.GetString("str" & field) <> "" Then .Splits(0).DisplayColumns(ii).DataColumn.Caption = resStr.GetString("str" & field)
                Next
                .AllowUpdate = False
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub dfrmOperators_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _dataRefresh()
        replaceStr4Control(Me, True)
    End Sub

    ' The current row's operator, or 0 when the list is empty.
    Private Function _curOperatorID() As Integer
        If CM Is Nothing OrElse CM.Count <= 0 Then Return 0
        ' CM.Position indexes dv, which follows any sort the grid applies, so the ID is read
        ' through the view and not from the table.
        Return CInt(dv(CM.Position)("f_OperatorID"))
    End Function

    ''' <summary>
    ''' Keeps the row index, not the operator ID. After the reload, the old index is set again only
    ''' if it is still in range. For example, index 3 with 3 rows left is out of range and is not
    ''' restored.
    ''' </summary>
    Private Sub _showAndRefresh(ByVal dlg As Form)
        Dim position As Integer = -1
        If CM IsNot Nothing Then position = CM.Position
        dlg.ShowDialog(Me)
        _dataRefresh()
        If CM IsNot Nothing AndAlso position >= 0 AndAlso position < CM.Count Then CM.Position = position
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' operatorID 0 opens the editor in add mode; it stays open for further operators.
            Dim dlg As New dfrmOperatorEdit
            dlg.operatorID = 0
            _showAndRefresh(dlg)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A double-click on the grid opens the same editor as the Edit button.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, C1TDBMain.DoubleClick
        Try
            If _curOperatorID() = 0 Then Exit Sub
            Dim dlg As New dfrmOperatorEdit
            dlg.operatorID = _curOperatorID()
            _showAndRefresh(dlg)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim id As Integer = _curOperatorID()
        If id = 0 Then Exit Sub
        ' The first operator and the one logged in are kept.
        If id = 1 OrElse id = currentOperatorID Then
            MsgBox(resStr.GetString("strCannotDelete"), MsgBoxStyle.Exclamation, MSGTITLE)
            Exit Sub
        End If
        ' The name is read before the rows go away, because both the prompt and the log entry need
        ' it.
        Dim name As String = wgTools.SetObjToStr(dv(CM.Position)("f_OperatorName"))
        If MsgBox(resStr.GetString("strDelete") & name & "?", MsgBoxStyle.OkCancel, MSGTITLE) = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            ' The operator's rights, departments and doors are removed before the operator row
            ' itself. Each DELETE is a separate command with no transaction. If one fails, the
            ' loop stops there, and the tables already handled stay changed.
            For Each tableName As String In New String() {"t_s_OperatorMode", "t_b_Group4Operator", "t_d_doors4Operator", "t_s_Operator"}
                Dim cmd As New OleDbCommand("DELETE FROM " & tableName & " WHERE f_OperatorID = ?", cn)
                ' OleDb binds "?" parameters by position, so the name given here has no effect.
                cmd.Parameters.AddWithValue("@OperatorID", id)
                cmd.ExecuteNonQuery()
            Next
            ' Reached only when all four deletes succeed.
            wgLog(resStr.GetString("strDelete") & name, EventLogEntryType.Information, Nothing)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            cn.Close()
        End Try
        ' Runs even after a failed delete, so the grid shows whatever rows remain in the database.
        _dataRefresh()
    End Sub

    Private Sub btnOperatorMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOperatorMode.Click
        Try
            If _curOperatorID() = 0 Then Exit Sub
            Dim dlg As New dfrmOperatorMode
            dlg.operatorId = _curOperatorID()
            ' The rights offered follow the chosen operator's privilege level.
            dlg.operatorPrivilege = wgTools.SetObjToStr(dv(CM.Position)("f_PrivilegeStored"))
            _showAndRefresh(dlg)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnDepartments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDepartments.Click
        Try
            If _curOperatorID() = 0 Then Exit Sub
            Dim dlg As New dfrmOperatorDepartmentsConfiguration
            dlg.operatorId = _curOperatorID()
            _showAndRefresh(dlg)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoors.Click
        Try
            If _curOperatorID() = 0 Then Exit Sub
            Dim dlg As New dfrmOperatorDoorsConfiguration
            dlg.operatorId = _curOperatorID()
            _showAndRefresh(dlg)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
