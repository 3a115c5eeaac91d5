' Shows the holiday records of type '4' from t_a_Holiday in a read-only grid. The operator can
' open an add dialog or delete rows from the grid. Load, add and delete all repeat the same
' sequence: reload dtHoliday through _dataTableLoad, bind it to C1TDBMain, then re-apply the
' layout with _tdbStyle. Operators with read-only privilege see neither the add nor the delete
' button.
Imports System.Resources
Imports System.Xml
Imports System.Data.OleDb
Imports System.Windows.Forms.CurrencyManager
Imports C1.Win.C1TrueDBGrid

Public Class dfrmHolidayControlSet
    Inherits System.Windows.Forms.Form

    Private resStr As ResourceManager

    Private WithEvents dv As DataView

    Private WithEvents dvConsumers As DataView

    Private arrGroupID As New ArrayList
    Private arrConsumerCMIndex As New ArrayList
    Private ds As DataSet
    Private daConsumers As OleDbDataAdapter
    Private dsConsumers As DataSet
    Private dtHoliday As DataTable
    Private dtNeedWork As DataTable
    Private CM As CurrencyManager
    Private CMConsumers As CurrencyManager
    Private dtConsumers As DataTable

    Public Sub New()
        MyBase.New()

        '该调用是设计器所必需的。
        InitializeComponent()
        ' Supplies the localized delete confirmation and failure messages; IgnoreCase makes key
        ' lookups case-insensitive.
        resStr = New ResourceManager("BrinoNix.dfrmHolidaySetStr", _
                   System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True


        '在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    ''' <summary>
    ''' Builds a new DataSet on each call and fills the table "Holiday2", sorted by f_Value, with
    ''' f_Value and f_Value2 repeated under the aliases f_from and f_to. If the query throws, the
    ''' error is logged and dtHoliday keeps the table from the previous successful load.
    ''' </summary>
    Private Sub _dataTableLoad()

        Dim myConnection As New OleDbConnection(g_cnStrAcc)
        ds = New DataSet("Holiday")
        Try
            ds.Clear()
            Dim sSQL As String
            sSQL = _
                " SELECT t_a_Holiday.*, f_Value as f_from, f_Value2 as f_to " & _
                " FROM [t_a_Holiday]" & _
                " WHERE [f_Type]='4'" & _
                " ORDER BY [f_Value] ASC "
            Dim myCommand As New OleDbCommand(sSQL, myConnection)
            Dim myDataAdapter As New OleDbDataAdapter(myCommand)
            ' The adapter opens and closes the connection itself, because the connection is handed
            ' to it closed.
            myDataAdapter.Fill(ds, "Holiday2")
            dtHoliday = ds.Tables("Holiday2")
            localizedHoliday(dtHoliday)
        Catch eS As Exception
            wgDebugWrite(eS.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Picks a culture-specific grid layout when one exists. For example, a culture string of
    ''' "zh-CN" loads Style\lfHoliday.zh-CN.xml, and without that file it falls back to
    ''' Style\lfHoliday.xml.
    ''' </summary>
    Private Sub _tdbStyle()
        Dim objT1 As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Dim tableName As String

        Try
            Dim fileName As String

            objT1 = C1TDBMain
            tableName = "lfHoliday"
            fileName = "Style\" & tableName & "." & g_CultureInfoStr & ".xml"
            If FileIsExisted(fileName) Then
                objT1.LoadLayout("Style\" & tableName & "." & g_CultureInfoStr & ".xml")
            Else
                objT1.LoadLayout("Style\" & tableName & ".xml")
            End If
            ' Stretches the last column to fill the grid width and gives the horizontal scrollbar
            ' a fixed height.
            objT1.Splits(0).ExtendRightColumn = True
            objT1.Splits(0).HScrollBar.Height = 19
        Catch eS As Exception
            wgDebugWrite(eS.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub dfrmHolidayControlSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            _dataTableLoad()
            C1TDBMain.DataSource = dtHoliday
            _tdbStyle()
            ' The grid never edits rows directly; changes go through the add dialog or the delete
            ' SQL.
            C1TDBMain.AllowUpdate = False
            Dim fullControl, query, modify As Integer
            If getOperatorPrivilege(fullControl, query, modify, _
                currentOperatorID, "dfrmHolidaySet", "") Then
                ' Both buttons are hidden only when the privilege lookup succeeds and the operator
                ' has no full control but may read. If the lookup fails, the buttons keep their
                ' designer visibility.
                If fullControl <= 0 And query > 0 Then
                    btnAddHoliday.Visible = False
                    btnDelHoliday.Visible = False
                End If
            End If
            Cursor.Current = Cursors.Default
        Catch eS As Exception
            wgDebugWrite(eS.ToString, EventLogEntryType.Error)
        End Try
        ' Sits outside the Try block, so control text is replaced even when loading or the
        ' privilege lookup throws.
        replaceStr4Control(Me, True)
    End Sub

    Private Sub btnAddHoliday_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles btnAddHoliday.Click
        Try
            ' The dialog is modal, so the reload below runs only after it closes, whatever result
            ' it returned.
            Dim dlg As New dfrmHolidayControlAdd
            dlg.ShowDialog(Me)
            dlg.Dispose()
            dlg = Nothing

            _dataTableLoad()
            C1TDBMain.DataSource = dtHoliday
            _tdbStyle()

        Catch eS As Exception
            wgDebugWrite(eS.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub btnDelHoliday_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles btnDelHoliday.Click
        Dim ii As Integer
        Dim sSQL As String

        Try

            If dtHoliday.Rows.Count <= 0 Then Exit Sub
            ' Nothing is deleted unless the operator confirms with OK.
            If MsgBox(resStr.GetString("strCheckDelete"), _
                      MsgBoxStyle.OKCancel Or MsgBoxStyle.Exclamation, _
                  MSGTITLE) = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            ' With a multi-row selection, each selected row's f_NO goes into its own DELETE. A
            ' result other than "1" from runSql shows one message and stops the loop, and rows
            ' deleted before that stay deleted. Without a selection, only the current row is
            ' deleted, provided one is positioned.
            If C1TDBMain.SelectedRows.Count > 0 Then
                For ii = 0 To C1TDBMain.SelectedRows.Count - 1
                    sSQL = " DELETE FROM t_a_Holiday WHERE [f_NO]= " & _
                        C1TDBMain(C1TDBMain.SelectedRows(ii), "f_NO")
                    If runSql(sSQL) <> "1" Then
                        MsgBox(resStr.GetString("strDeleteFailed"), _
                            MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, _
                            MSGTITLE)
                        Exit For
                    End If
                Next
            ElseIf C1TDBMain.Row >= 0 Then
                sSQL = " DELETE FROM t_a_Holiday WHERE [f_NO]= " & _
                    C1TDBMain(C1TDBMain.Row, "f_NO")
                If runSql(sSQL) <> "1" Then
                    MsgBox(resStr.GetString("strDeleteFailed"), _
                        MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, _
                        MSGTITLE)
                End If
            End If
            ' Reloads after any outcome, so the grid shows exactly the rows that remain, including
            ' after a partial failure.
            _dataTableLoad()
            C1TDBMain.DataSource = dtHoliday
            _tdbStyle()

        Catch eS As Exception
            wgDebugWrite(eS.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, _
               ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Sets Cancel before closing so a caller using ShowDialog receives that result.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
