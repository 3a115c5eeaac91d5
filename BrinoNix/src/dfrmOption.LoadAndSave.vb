' Loads the option settings into two DataTables, shows them in grids and writes the user's edits
' back to the database. _LoadData, or _LoadData4Specail after Ctrl+Shift+Q, fills dsOption with a
' Comm table from t_a_SystemParam and a Function table from t_s_FunctionOption, puts a localized
' string into each f_Name, and flips f_Value for f_No 21, 22 and 23 so the grids show the inverse
' of the stored bit. The Load handler binds both tables to grids and applies saved layouts, and
' when C1TDBFunction is visible it also splits dtFunction into five filtered DataViews on tabs.
' btnOK_Click flips the three values back, writes the rows, clears related data for options
' switched to 0, then flips them again so the in-memory table stays in display form.
Option Strict Off
Option Explicit On 
Imports C1.Win.C1Input
Partial Public Class dfrmOption
    Inherits System.Windows.Forms.Form
#Region "←初始代码"
#End Region

    ''' <summary>
    ''' Builds a new dsOption on each call and replaces dtComm and dtFunction, so any grid or
    ''' DataView bound to the old tables must be rebound afterwards, as the Load and KeyDown
    ''' handlers do.
    ''' </summary>
    Private Sub _LoadData()
        Try
            '/****************************************************
            '		Function:		_LoadData
            '		Description:	设置数据-给数据加载数据并适配界面
            '***************************************************

            Dim oConnection As New OleDb.OleDbConnection(g_cnStrAcc)
            ' A fresh DataSet is needed because Fill into existing "Comm" and "Function" tables
            ' would merge rows into them.
            dsOption = New DataSet
            Dim strSql As String
            strSql = "SELECT * FROM t_a_SystemParam WHERE f_No IN (10,13,14,15,16,17,19,20,21,22,23) or f_No>23 ORDER BY f_No "
            Dim oDataAdapter As New OleDb.OleDbDataAdapter(strSql, oConnection)
            oDataAdapter.Fill(dsOption, "Comm")
            dtComm = dsOption.Tables("Comm")

            Dim i As Integer
            ' A row with no matching resource key keeps the f_Name read from the database, because
            ' the per-row Catch swallows the lookup failure.
            For i = 0 To dtComm.Rows.Count - 1
                Try
                    dtComm.Rows(i)("f_Name") = resStr.GetString("str" & dtComm.Rows(i)("f_No"))
                Catch ex As Exception
                End Try
            Next
            ' AcceptChanges marks the localized names as unchanged, so they count as loaded data
            ' rather than user edits.
            dtComm.AcceptChanges()

            '20070719 去掉f_NO NOT IN (4,3,1,25,26) 如果是超大型系统，将参数开为1，在这里再显示出来
            strSql = "SELECT * FROM t_s_FunctionOption WHERE ((f_No IN (1,3,4,6,7,8,9,13,14) or f_No >14 ) and (f_No NOT IN(25,26,7,9,37)) ) ORDER BY f_No "
            oDataAdapter = New OleDb.OleDbDataAdapter(strSql, oConnection)
            oDataAdapter.Fill(dsOption, "Function")
            dtFunction = dsOption.Tables("Function")
            For i = 0 To dtFunction.Rows.Count - 1

                Try
                    ' Function rows use the resource key "strFunc" plus f_No, for example
                    ' "strFunc13", which is a separate key space from the "str" keys used for Comm
                    ' rows.
                    dtFunction.Rows(i)("f_Name") = resStr.GetString("strFunc" & dtFunction.Rows(i)("f_No"))
                Catch ex As Exception
                End Try
            Next
            Dim objFNo As Object
            ' The stored value and the displayed value of f_No 21, 22 and 23 are inverses of each
            ' other: Xor 1 turns 0 into 1 and 1 into 0. btnOK_Click applies the same flip before
            ' writing, so the stored bit is restored.
            For i = 0 To dtFunction.Rows.Count - 1
                Try
                    objFNo = dtFunction.Rows(i)("f_No")
                    If objFNo = 21 Or objFNo = 22 Or objFNo = 23 Then
                        dtFunction.Rows(i)("f_Value") = dtFunction.Rows(i)("f_Value") Xor 1
                        ' The jump only skips to the next row. A row whose value cannot be Xor'ed
                        ' is left unchanged because the exception is swallowed.
                        GoTo nextRow1
                    End If
                Catch ex As Exception
                End Try
nextRow1:
            Next

            ' Looks for the single f_No 18 row and deletes it while its value is 0, which hides
            ' that option from every grid. The loop stops at the first match because Delete
            ' changes the row's state.
            For i = 0 To dtFunction.Rows.Count - 1
                Try
                    If dtFunction.Rows(i)("f_No") = 18 Then
                        If dtFunction.Rows(i)("f_Value") = 0 Then
                            dtFunction.Rows(i).Delete()
                        End If
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next
            ' AcceptChanges physically removes the deleted row. Otherwise it would stay in Rows in
            ' the Deleted state, the later loops and btnOK_Click would throw when they read its
            ' fields, and the indexes would not match the rows the user sees.
            dtFunction.AcceptChanges()

            For i = 0 To dtFunction.Rows.Count - 1
                Try
                    If dtFunction.Rows(i)("f_No") = 37 Then
                        If dtFunction.Rows(i)("f_Value") = 0 Then
                            dtFunction.Rows(i).Delete()
                        End If
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next
            dtFunction.AcceptChanges()

            ' Applies the same rule to f_No 40: the row is deleted only when its stored value is
            ' 0, and AcceptChanges below removes it before binding.
            For i = 0 To dtFunction.Rows.Count - 1
                Try
                    If dtFunction.Rows(i)("f_No") = 40 Then
                        If dtFunction.Rows(i)("f_Value") = 0 Then
                            dtFunction.Rows(i).Delete()
                        End If
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next
            dtFunction.AcceptChanges()

        Catch ex As Exception
            ' Any failure, such as an unreachable database, is logged and the form still opens.
            ' dtComm and dtFunction may then be Nothing or only partly filled.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same loading as _LoadData without the pruning of the f_No 18, 37 and 40 rows, so options
    ''' that _LoadData hides while their value is 0 are shown and can be switched on.
    ''' </summary>
    Private Sub _LoadData4Specail()
        Try
            '/****************************************************
            '		Function:		_LoadData4Specail
            '		Description:	设置数据-给数据加载数据并适配界面
            '***************************************************

            Dim oConnection As New OleDb.OleDbConnection(g_cnStrAcc)
            dsOption = New DataSet
            Dim strSql As String
            strSql = "SELECT * FROM t_a_SystemParam WHERE f_No IN (10,13,14,15,16,17,19,20,21,22,23) or f_No>23 ORDER BY f_No "
            Dim oDataAdapter As New OleDb.OleDbDataAdapter(strSql, oConnection)
            oDataAdapter.Fill(dsOption, "Comm")
            dtComm = dsOption.Tables("Comm")

            Dim i As Integer
            For i = 0 To dtComm.Rows.Count - 1
                Try
                    dtComm.Rows(i)("f_Name") = resStr.GetString("str" & dtComm.Rows(i)("f_No"))
                Catch ex As Exception
                End Try
            Next
            dtComm.AcceptChanges()

            '20070719 去掉f_NO NOT IN (4,3,1,25,26) 如果是超大型系统，将参数开为1，在这里再显示出来
            strSql = "SELECT * FROM t_s_FunctionOption WHERE ((f_No IN (1,3,4,6,7,8,9,13,14) or f_No >14 ) and (f_No NOT IN(25,26,7,9,37 )) ) ORDER BY f_No "
            oDataAdapter = New OleDb.OleDbDataAdapter(strSql, oConnection)
            oDataAdapter.Fill(dsOption, "Function")
            dtFunction = dsOption.Tables("Function")
            For i = 0 To dtFunction.Rows.Count - 1

                Try
                    dtFunction.Rows(i)("f_Name") = resStr.GetString("strFunc" & dtFunction.Rows(i)("f_No"))
                Catch ex As Exception
                End Try
            Next
            Dim objFNo As Object
            For i = 0 To dtFunction.Rows.Count - 1
                Try
                    objFNo = dtFunction.Rows(i)("f_No")
                    ' The flip must match _LoadData, because btnOK_Click inverts these rows
                    ' whichever loader filled the table.
                    If objFNo = 21 Or objFNo = 22 Or objFNo = 23 Then
                        dtFunction.Rows(i)("f_Value") = dtFunction.Rows(i)("f_Value") Xor 1
                        GoTo nextRow1
                    End If
                Catch ex As Exception
                End Try
nextRow1:
            Next
            ' One AcceptChanges after both passes makes the localized names and flipped values the
            ' baseline for later edits.
            dtFunction.AcceptChanges()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Uses the culture-specific layout file, for example Style\lfOptionComm.&lt;culture&gt;.xml,
    ''' when it exists, and otherwise falls back to Style\lfOptionComm.xml.
    ''' </summary>
    Private Sub _tdbCommStyle()
        Try
            With C1TDBComm
                Dim strStyleName As String = "lfOptionComm"
                If FileIsExisted("Style\" & strStyleName & "." & g_CultureInfoStr & ".xml") Then
                    .LoadLayout("Style\" & strStyleName & "." & g_CultureInfoStr & ".xml")
                Else
                    .LoadLayout("Style\" & strStyleName & ".xml")
                End If

                .Splits(0).ExtendRightColumn = True
                ' Display column 0 is locked after the layout loads, so a layout file cannot make
                ' it editable.
                .Splits(0).DisplayColumns(0).Locked = True
                .Splits(0).HScrollBar.Height = 19
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared Function layout to any of the six function grids. The argument is cast to
    ''' C1TrueDBGrid, so passing any other control raises an exception, which is logged and leaves
    ''' that grid unstyled.
    ''' </summary>
    Private Sub _tdbFunctionStyle(ByRef obj As Object)
        Try
            Dim tdb As C1.Win.C1TrueDBGrid.C1TrueDBGrid
            tdb = obj
            With tdb
                Dim strStyleName As String = "lfOptionFunction"
                If FileIsExisted("Style\" & strStyleName & "." & g_CultureInfoStr & ".xml") Then
                    .LoadLayout("Style\" & strStyleName & "." & g_CultureInfoStr & ".xml")
                Else
                    .LoadLayout("Style\" & strStyleName & ".xml")
                End If

                .Splits(0).ExtendRightColumn = True
                ' Here display column 1 is locked instead of column 0 as in the Comm grid.
                .Splits(0).DisplayColumns(1).Locked = True
                .Splits(0).HScrollBar.Height = 19
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds five DataViews over the same dtFunction. An edit in any tab changes the shared row
    ''' that btnOK_Click saves, and a row pruned during loading simply does not appear. An f_No in
    ''' none of the filters appears only in C1TDBFunction.
    ''' </summary>
    Private Sub partTabPage()
        '    事件设置
        dvEvent = New DataView(dtFunction)
        ' The IN list picks rows by f_No, and order in the list has no effect: rows keep the
        ' table's f_No order.
        dvEvent.RowFilter = "f_No IN (13,14,36,17)"

        C1DockingTabPage1.Text = resStr.GetString("strEvent")
        C1TrueDBGrid1.DataSource = dvEvent
        _tdbFunctionStyle(C1TrueDBGrid1)

        '    外部接口
        dvInterface = New DataView(dtFunction)
        dvInterface.RowFilter = "f_No IN (43, 41, 35,38,19,22,23,27,8)"

        C1DockingTabPage2.Text = resStr.GetString("strInterface")
        C1TrueDBGrid2.DataSource = dvInterface
        _tdbFunctionStyle(C1TrueDBGrid2)

        '    普通功能
        dvNormal = New DataView(dtFunction)
        dvNormal.RowFilter = "f_No IN (3,1,4,6,16,30)"

        C1DockingTabPage3.Text = resStr.GetString("strNormal")
        C1TrueDBGrid3.DataSource = dvNormal
        _tdbFunctionStyle(C1TrueDBGrid3)
        '    高级功能
        dvAdvanced = New DataView(dtFunction)
        dvAdvanced.RowFilter = "f_No IN (28,29,33,31,15,42)"

        C1DockingTabPage4.Text = resStr.GetString("strAdvanced")
        C1TrueDBGrid4.DataSource = dvAdvanced
        _tdbFunctionStyle(C1TrueDBGrid4)

        '    其它
        dvOthers = New DataView(dtFunction)
        dvOthers.RowFilter = "f_No IN (21,20,24,32,34,18,37,37,39,40,44) "

        C1DockingTabPage5.Text = resStr.GetString("strOthers")
        C1TrueDBGrid5.DataSource = dvOthers
        _tdbFunctionStyle(C1TrueDBGrid5)

        ' Opens the dialog on the first tab, whichever tab was selected before a reload.
        C1DockingTab1.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Order matters: data is loaded before any DataSource is set, and each grid gets its
    ''' DataSource before its layout is applied. Tab views are built only after dtFunction exists.
    ''' </summary>
    Private Sub dfrmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' KeyPreview lets the form see Ctrl+Shift+Q even while a grid has focus.
        KeyPreview = True
        _LoadData()
        C1TDBComm.DataSource = dtComm
        _tdbCommStyle()

        C1TDBFunction.DataSource = dtFunction
        _tdbFunctionStyle(C1TDBFunction)
        ' Tabs are built only when C1TDBFunction is visible. Otherwise the tab control is hidden
        ' and the function options are not shown.
        If C1TDBFunction.Visible Then
            partTabPage()
        Else
            C1DockingTab1.Visible = False
        End If
        ' Called last, after every grid and tab caption has been set.
        replaceStr4Control(Me, True)
    End Sub

    Private Sub dfrmOptionalNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Fires on Shift+Control with KeyCode 81 (Keys.Q). Shift and Control are Booleans, so And
        ' works here as a logical test.
        If e.Shift And e.Control And e.KeyCode = 81 Then
            '加载特殊选项
            _LoadData4Specail()
            ' Rebinding is needed because the loader replaced dtComm and dtFunction, while the
            ' grids and DataViews still point at the old tables.
            C1TDBComm.DataSource = dtComm
            _tdbCommStyle()
            C1TDBFunction.DataSource = dtFunction
            _tdbFunctionStyle(C1TDBFunction)
            If C1TDBFunction.Visible Then
                partTabPage()
            Else
                C1DockingTab1.Visible = False
            End If
            replaceStr4Control(Me, True)
        End If
    End Sub

    ''' <summary>
    ''' Writes Comm rows, then Function rows, through separate runSql calls with no surrounding
    ''' transaction. A failure partway leaves the earlier statements applied.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim i As Integer
        Dim strSql As String
        Dim bStoredSense As Boolean = False
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim objFNo As Object
            ' Comm rows are written only when their grid is visible. Each value is trimmed, passed
            ' through PrepareStr and matched by f_NO.
            If C1TDBComm.Visible Then
                For i = 0 To dtComm.Rows.Count - 1
                    strSql = " UPDATE t_a_SystemParam SET [f_Value]= " & PrepareStr(Trim(SetObjToStr(dtComm.Rows(i)("f_Value"))), False, "")
                    strSql = strSql & " WHERE [f_NO]= " & dtComm.Rows(i)("f_NO")
                    runSql(strSql)
                Next
            End If


            ' Function rows are saved only when C1TDBFunction is visible. Otherwise dtFunction is
            ' not touched.
            If C1TDBFunction.Visible Then
                For i = 0 To dtFunction.Rows.Count - 1
                    Try
                        objFNo = dtFunction.Rows(i)("f_No")
                        If objFNo = 21 Or objFNo = 22 Or objFNo = 23 Then
                            ' Converts f_No 21, 22 and 23 back to stored form. For example, a box
                            ' the user ticks to 1 is written as 0, and the pass after the writes
                            ' turns it back to 1 for display.
                            dtFunction.Rows(i)("f_Value") = dtFunction.Rows(i)("f_Value") Xor 1

                            GoTo nextRow1
                        End If
                    Catch ex As Exception

                    End Try
nextRow1:
                Next

                ' From here until the flag is cleared, rows 21 to 23 hold stored values. The Catch
                ' block uses the flag to flip them back if a write fails.
                bStoredSense = True
                For i = 0 To dtFunction.Rows.Count - 1
                    ' Rows whose f_Value is not numeric are skipped, so an empty or null value
                    ' never reaches the UPDATE text.
                    If IsNumeric(dtFunction.Rows(i)("f_Value")) Then
                        strSql = " UPDATE t_s_FunctionOption SET [f_Value]= " & dtFunction.Rows(i)("f_Value")
                        strSql = strSql & " WHERE [f_NO]= " & dtFunction.Rows(i)("f_NO")
                        runSql(strSql)
                    End If

                    '20090317
                    '取消了记录方式为按密码方式记录时，数据库中的口令就要失效；应用程序赋一个字符串。
                    If dtFunction.Rows(i)("f_NO") = 6 Then
                        ' When this option is saved as 0, password use is turned off on every
                        ' reader, because the UPDATE has no WHERE clause.
                        If dtFunction.Rows(i)("f_Value") = 0 Then
                            strSql = "UPDATE t_b_Reader SET f_PasswordEnabled=0 "
                            runSql(strSql)
                        End If
                    End If
                    '20090316按卡进退对同一个控制器所连接的所有读卡器生效
                    If dtFunction.Rows(i)("f_NO") = 28 Then
                        ' The cleanup statements run on every save where the value is 0, not only
                        ' when it changes. Each one affects all rows of its table, so running it
                        ' again has no further effect.
                        If dtFunction.Rows(i)("f_Value") = 0 Then
                            strSql = " update [t_b_Controller] "
                            strSql = strSql & "set [f_AntiBack]=0"
                            strSql = strSql & "  ,[f_AntiBackOption4Reader]=0"
                            runSql(strSql)


                        End If
                    End If

                    If dtFunction.Rows(i)("f_NO") = 29 Then
                        If dtFunction.Rows(i)("f_Value") = 0 Then
                            strSql = " update [t_b_Controller] "
                            strSql = strSql & "set [f_MoreDoorsInterlock]=0"
                            strSql = strSql & "  ,[f_InterLock12]=0"
                            strSql = strSql & "  ,[f_InterLock34]=0"
                            runSql(strSql)

                        End If
                    End If

                    If dtFunction.Rows(i)("f_NO") = 30 Then
                        If dtFunction.Rows(i)("f_Value") = 0 Then
                            strSql = " update [t_b_Controller] "
                            strSql = strSql & "set [f_InvalidCardWarn]=0"
                            strSql = strSql & "  ,[f_DoorInvalidOpen]=0"
                            strSql = strSql & "  ,[f_DoorOpenTooLong]=0"
                            strSql = strSql & "  ,[f_ForceWarn]=0"
                            runSql(strSql)

                            strSql = " update [t_b_door] "
                            strSql = strSql & "set [f_DoorWarn4]=0"
                            runSql(strSql)

                            ' Besides clearing flags, this step deletes extension-board rows whose
                            ' board number is 1.
                            strSql = " DELETE From t_b_ControllerExtensionBoard  WHERE f_ExtensionBoardNo = 1"
                            runSql(strSql)

                        End If
                    End If

                    If dtFunction.Rows(i)("f_NO") = 31 Then
                        If dtFunction.Rows(i)("f_Value") = 0 Then
                            '多卡开门
                            strSql = " update [t_b_Controller] "
                            strSql = strSql & "set [f_MoreCards]=0"

                            runSql(strSql)
                            ' Clears the multi-card user list as well as the controller and door
                            ' fields, so a later re-enable starts from empty settings.
                            strSql = " DELETE FROM [t_d_doorMoreCardsUsers] "
                            runSql(strSql)

                            '多卡开门 人员
                            strSql = " update [t_b_door] "
                            strSql = strSql & "set [f_MoreCards_Total]=0"
                            strSql = strSql & "  ,[f_MoreCards_Grp1]=0"
                            strSql = strSql & "  ,[f_MoreCards_Grp2]=0"
                            strSql = strSql & "  ,[f_MoreCards_Grp3]=0"
                            strSql = strSql & "  ,[f_MoreCards_Grp4]=0"
                            strSql = strSql & "  ,[f_MoreCards_Grp5]=0"
                            strSql = strSql & "  ,[f_MoreCards_Grp6]=0"
                            strSql = strSql & "  ,[f_MoreCards_Grp7]=0"
                            strSql = strSql & "  ,[f_MoreCards_Grp8]=0"

                            runSql(strSql)

                        End If
                    End If

                    '首卡开门
                    If dtFunction.Rows(i)("f_NO") = 33 Then 'f_FirstCard_Enabled BOOL
                        If dtFunction.Rows(i)("f_Value") = 0 Then
                            strSql = " DELETE FROM [t_d_doorFirstCardUsers] "
                            runSql(strSql)

                            strSql = " update [t_b_door] "
                            strSql = strSql & "set [f_FirstCard_Enabled]=0"
                            strSql = strSql & "  ,[f_FirstCard_BeginControl]=3" '恢复默认时段
                            strSql = strSql & "  ,[f_FirstCard_EndControl]=0"
                            runSql(strSql)

                        End If
                    End If

                    '指纹输入卡号
                    If dtFunction.Rows(i)("f_NO") = 34 Then 'f_InputCardno_Enabled BOOL
                        If dtFunction.Rows(i)("f_Value") = 0 Then
                            strSql = " update [t_b_reader] "
                            strSql = strSql & "set [f_InputCardno_Enabled]=0"
                            runSql(strSql)

                        End If
                    End If

                    '地图模块
                    If dtFunction.Rows(i)("f_NO") = 35 Then
                        If dtFunction.Rows(i)("f_Value") = 0 Then
                            strSql = " DELETE FROM [t_d_mapdoors] "
                            runSql(strSql)

                            strSql = " DELETE FROM [t_d_maps] "
                            runSql(strSql)
                        End If
                    End If

                    If dtFunction.Rows(i)("f_NO") = 36 Then
                        If dtFunction.Rows(i)("f_Value") = 0 Then

                        End If
                    End If

                    If dtFunction.Rows(i)("f_NO") = 40 Then
                        If dtFunction.Rows(i)("f_Value") = 0 Then
                            strSql = " DELETE FROM [t_d_doors4switch] "
                            runSql(strSql)
                        End If
                    End If

                Next
                ' Called after all writes and before the display flip, so it runs against the
                ' newly stored values.
                getFunctionOption()
                ' Restores display form for f_No 21 to 23, so the table matches what the grids
                ' show if the form stays open.
                For i = 0 To dtFunction.Rows.Count - 1
                    Try


                        objFNo = dtFunction.Rows(i)("f_No")
                        If objFNo = 21 Or objFNo = 22 Or objFNo = 23 Then
                            dtFunction.Rows(i)("f_Value") = dtFunction.Rows(i)("f_Value") Xor 1
                            GoTo nextRow
                        End If
                    Catch ex As Exception

                    End Try
nextRow:
                Next
                ' Cleared only after the flip back, so an exception before this line still gets
                ' the rows restored by the Catch block.
                bStoredSense = False


            End If


            ' Yes closes the dialog with OK and No closes it with Ignore. Either way the data has
            ' already been written.
            If MsgBox(resStr.GetString("strUpdateSuccessfully"), MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.Yes Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Ignore
            End If
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            ' The rows are flipped back only while they are in stored form. An error in the Comm
            ' writes happens before the flag is set and so triggers no flip.
            If bStoredSense Then
                For i = 0 To dtFunction.Rows.Count - 1
                    Try
                        Dim objNo As Object = dtFunction.Rows(i)("f_No")
                        If objNo = 21 Or objNo = 22 Or objNo = 23 Then
                            dtFunction.Rows(i)("f_Value") = dtFunction.Rows(i)("f_Value") Xor 1
                        End If
                    Catch ex2 As Exception
                    End Try
                Next
            End If
        Finally
            ' The wait cursor is reset even when the save fails.
            Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closes without writing. Edits exist only in dtComm and dtFunction and are not saved.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
