' Maintains the list of attendance types stored in t_a_HolidayType, shown read-only in a grid and
' changed only through toolbar commands. _loadData fills a fresh DataTable and sets which commands
' are enabled. The Load handler binds the grid to that table and hides the commands for query-only
' operators. New, edit and delete each run their SQL first and touch the grid only when runSql
' returns "1". New and delete then reload and rebind, while edit changes the bound row in place;
' the six names in arrDefaultList can't be added, renamed or deleted.
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1Command
Public Class dfrmHolidayType
    Inherits System.Windows.Forms.Form
    Dim resStr As Resources.ResourceManager
    Private ds As DataSet
    Private da As System.Data.OleDb.OleDbDataAdapter
    Private dt As DataTable
    ''' <summary>
    ''' Built-in type names, checked by exact, case-sensitive string match, so "sick leave" would
    ''' not match "Sick Leave".
    ''' </summary>
    Private arrDefaultList As New ArrayList
    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

        resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())

        resStr.IgnoreCase = True
    End Sub

    ''' <summary>
    ''' Each call replaces ds, da and dt with new objects, so a grid bound to the old dt keeps
    ''' showing it until SetDataBinding is called again, as every caller does right after.
    ''' </summary>
    Private Sub _loadData()
        Dim cnMain As New System.Data.OleDb.OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Try
            ds = New DataSet
            da = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM t_a_HolidayType ORDER BY f_NO ", cnMain)

            ds.Clear()
            da.Fill(ds, "t_a_HolidayType")

            dt = ds.Tables("t_a_HolidayType")

            ' Runs after Fill and before any binding, so whatever it changes in dt is what the
            ' grid shows.
            iCCardGlobal.localizedHolidayType(dt)

            ' Cleared first because _loadData runs after every add and delete; without it the list
            ' would grow by six entries each time.
            arrDefaultList.Clear()
            arrDefaultList.Add("出差")
            arrDefaultList.Add("Business Trip")
            arrDefaultList.Add("病假")
            arrDefaultList.Add("Sick Leave")
            arrDefaultList.Add("事假")
            arrDefaultList.Add("Private Leave")

            cmdNew.Enabled = True
            ' Edit and delete act on the current grid row, so they are enabled only when at least
            ' one row exists.
            If dt.Rows.Count > 0 Then
                cmdDelete.Enabled = True
                cmdEdit.Enabled = True
            Else
                cmdDelete.Enabled = False
                cmdEdit.Enabled = False
            End If
        Catch ex As Exception
            ' Errors are logged and shown, and the commands are disabled. dt may still hold the
            ' previous load, or Nothing on the first load.
            iCCardGlobal.wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
            cmdNew.Enabled = False
            cmdDelete.Enabled = False
            cmdEdit.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, iCCardGlobal.MSGTITLE)
        End Try
    End Sub


    Private Sub dfrmHolidayType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '根据时令改变畅显工具栏的颜色
        iCCardGlobal.updateColorOfC1ToolBar(C1ToolBar2)

        _loadData()
        C1TDBMain.SetDataBinding(dt, "", True)
        ' The grid is read-only; every change goes through the commands below.
        C1TDBMain.AllowUpdate = False

        C1TDBMain.Columns(0).Caption = resStr.GetString("strAttendanceType")
        C1TDBMain.Splits(0).ExtendRightColumn = True


        '权限设置
        Dim fullControl As Integer
        Dim query As Integer
        Dim modify As Integer

        If iCCardGlobal.getOperatorPrivilege(fullControl, query, modify, iCCardGlobal.currentOperatorID, "dfrmHolidayType", "") Then
            ' Only an operator with no full control but some query right loses the commands; if
            ' the privilege lookup returns False, all commands stay visible.
            If fullControl <= 0 AndAlso query > 0 Then
                cmdDelete.Visible = False
                cmdEdit.Visible = False
                cmdNew.Visible = False
            End If
        End If
        iCCardGlobal.replaceStr4Control(Me, True)
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdNew.Click

        Try
            Dim sSql As String
            ' Input is trimmed, so a blank or all-space entry is treated as cancelled.
            Dim NewName As String = Trim(InputBox(resStr.GetString("strAttendanceType") & ":", iCCardGlobal.MSGTITLE))

            If NewName = "" Then
                Exit Sub
            End If
            If (arrDefaultList.IndexOf(NewName) >= 0) Then
                MsgBox(resStr.GetString("strDefaultType"), MsgBoxStyle.Exclamation, iCCardGlobal.MSGTITLE)
                Exit Sub

            End If
            '限32个
            sSql = "SELECT COUNT(*) FROM t_a_HolidayType"
            ' Prefixing "0" turns an empty result into 0 and a count such as "12" into "012", that
            ' is 12. With 31 rows the insert goes ahead and reaches 32; at 32 it is refused.
            Dim typeCount As Integer = CInt(CLng("0" & wgTools.SetObjToStr(iCCardGlobal.getValBySql(sSql))))
            If typeCount >= 32 Then
                MsgBox(resStr.GetString("strAttendenceNameNum"), MsgBoxStyle.Exclamation, iCCardGlobal.MSGTITLE)
                Exit Sub
            End If

            sSql = " Insert Into t_a_HolidayType (f_HolidayType) Values(" & wgTools.PrepareStr(NewName, False, "") & ")"

            ' Any result other than "1" is reported with the name-must-be-unique message, and the
            ' local table is left unchanged.
            If iCCardGlobal.runSql(sSql) = "1" Then

                Dim dRow As DataRow
                ' This row is replaced at once by the _loadData below, which rereads the whole
                ' table including its f_NO values.
                dRow = dt.NewRow
                dRow.Item("f_HolidayType") = NewName
                dt.Rows.Add(dRow)
                dt.AcceptChanges()

                If dt.Rows.Count > 0 Then
                    cmdDelete.Enabled = True
                    cmdEdit.Enabled = True
                Else
                    cmdDelete.Enabled = False
                    cmdEdit.Enabled = False
                End If
                _loadData()
                C1TDBMain.SetDataBinding(dt, "", True)
                C1TDBMain.Refresh()
            Else
                MsgBox(resStr.GetString("strNameUnique"), MsgBoxStyle.Exclamation, iCCardGlobal.MSGTITLE)
            End If
            Exit Sub
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        End Try
    End Sub


    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEdit.Click
        Try
            ' C1TDBMain.Row is used directly as an index into dt.Rows, which relies on the grid
            ' showing dt in its own row order.
            If (arrDefaultList.IndexOf(dt.Rows(C1TDBMain.Row).Item("f_HolidayType")) >= 0) Then
                MsgBox(resStr.GetString("strDefaultType"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, iCCardGlobal.MSGTITLE)
                Exit Sub

            End If

            Dim OldState As String = dt.Rows(C1TDBMain.Row).Item("f_HolidayType")
            Dim sSql As String
            Dim NewName As String = Trim(InputBox(resStr.GetString("strNewName"), iCCardGlobal.MSGTITLE))

            ' Nothing happens when the new name is empty or the same as the current one.
            If NewName <> "" And NewName <> dt.Rows(C1TDBMain.Row).Item("f_HolidayType") Then
                sSql = " Update t_a_HolidayType SET f_HolidayType =" & wgTools.PrepareStr(NewName, False, "")
                sSql &= " WHERE f_No = " & dt.Rows(C1TDBMain.Row).Item("f_No")

                '如果数据库成功则修改Grid
                If iCCardGlobal.runSql(sSql) = "1" Then

                    ' Leave records that refer to the type by name are renamed too. This must run
                    ' before the row is overwritten below, because its WHERE clause reads the old
                    ' name from that row; its result is not checked.
                    sSql = " Update t_d_Leave SET f_HolidayType =" & wgTools.PrepareStr(NewName, False, "")
                    sSql &= " WHERE f_HolidayType = " & wgTools.PrepareStr(dt.Rows(C1TDBMain.Row).Item("f_HolidayType"), False, "")
                    iCCardGlobal.runSql(sSql)

                    dt.Rows(C1TDBMain.Row).Item("f_HolidayType") = NewName
                    dt.AcceptChanges()

                    ' Edit does not call _loadData: the row is changed in place, and AcceptChanges
                    ' keeps it from counting as a pending change.
                    C1TDBMain.SetDataBinding(dt, "", True)
                    C1TDBMain.Refresh()

                Else
                    MsgBox(resStr.GetString("strNameUnique"), MsgBoxStyle.Exclamation, iCCardGlobal.MSGTITLE)
                End If
            End If
            Exit Sub
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdDelete.Click

        Try
            If (arrDefaultList.IndexOf(dt.Rows(C1TDBMain.Row).Item("f_HolidayType")) >= 0) Then
                MsgBox(resStr.GetString("strDefaultType"), MsgBoxStyle.Exclamation, iCCardGlobal.MSGTITLE)
                Exit Sub

            End If
            Dim OldState As String = dt.Rows(C1TDBMain.Row).Item("f_HolidayType")
            ' The delete runs only after the operator answers Yes to a prompt that names the type.
            If (MsgBox(resStr.GetString("strDelete") & ": " & dt.Rows(C1TDBMain.Row).Item("f_HolidayType") & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, iCCardGlobal.MSGTITLE) = MsgBoxResult.Yes) Then

                Dim sSql As String
                sSql = " DELETE FROM t_a_HolidayType "
                ' The row is matched by f_NO, not by name.
                sSql &= " WHERE f_NO = " & dt.Rows(C1TDBMain.Row).Item("f_NO")

                If iCCardGlobal.runSql(sSql) = "1" Then

                    ' The local delete and the reload below happen only after the database delete
                    ' reports "1".
                    dt.Rows(C1TDBMain.Row).Delete()
                    dt.AcceptChanges()

                    If dt.Rows.Count > 0 Then
                        cmdDelete.Enabled = True
                        cmdEdit.Enabled = True
                    Else
                        cmdDelete.Enabled = False
                        cmdEdit.Enabled = False
                    End If
                    _loadData()
                    C1TDBMain.SetDataBinding(dt, "", True)
                    C1TDBMain.Refresh()
                Else
                    MsgBox(resStr.GetString("strNameUnique"), MsgBoxStyle.Exclamation, iCCardGlobal.MSGTITLE)
                End If

            End If
            Exit Sub
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        End Try
    End Sub

End Class
