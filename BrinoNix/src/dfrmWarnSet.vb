' Lets the operator edit alarm settings for controllers and doors, then saves every change in one
' database transaction. On load, three grids are filled: one lists controllers with four alarm
' flags, and two list the rows of t_b_door except door number '1', one for f_DoorWarn4 and one for
' f_DoorWarn3. Each grid is bound to an editable copy of its table, and a second copy is kept
' unchanged as a baseline. On OK, each edited table is compared with its baseline row by row, and
' only changed rows get an UPDATE; the transaction then commits or rolls back as a whole. The
' threat password and open-door timeout are saved at once by their own buttons, outside that
' transaction.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Public Class dfrmWarnSet
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reads localized captions and messages from a resource set whose name is built from the
    ''' form's Name. Lookups ignore case.
    ''' </summary>
    Private resStr As System.Resources.ResourceManager
    ''' <summary>
    ''' dtActiveWarn is the grid-bound copy the user edits, and dtActiveWarnOld is the table as
    ''' loaded. btnOK matches them by row and column index, so both must keep the same rows in the
    ''' same order. That holds because one is a Copy of the other and the grid has sorting turned
    ''' off.
    ''' </summary>
    Private dtActiveWarn As DataTable
    Private dtActiveWarnOld As DataTable
    ''' <summary>
    ''' Same edited/baseline pairing for the warn-output door grid. Rows are matched by index at
    ''' save time.
    ''' </summary>
    Private dtWarnOutput As DataTable
    Private dtWarnOutputBackUp As DataTable

    ''' <summary>
    ''' Same edited/baseline pairing for the interlink door grid. This pair holds its own copy of
    ''' the door rows, separate from the warn-output pair.
    ''' </summary>
    Private dtInterLinkWarn As DataTable
    Private dtInterLinkWarnBackUp As DataTable
    ''' <summary>
    ''' Created up front and reused by the find shortcut in KeyDown. A new one is made only if this
    ''' reference is Nothing.
    ''' </summary>
    Private dfrmFind1 As New dfrmFind

	Public Sub New()
		MyBase.New()

		'窗体的设计器支持所必需的
		InitializeComponent()
        ' Name is read after InitializeComponent, so the resource base name follows the Name the
        ' designer code gives the form.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
	End Sub

    ''' <summary>
    ''' Loads the controllers this operator may access into the editable and baseline tables, then
    ''' sets captions, widths, locks and checkbox display by column index. Those indexes follow the
    ''' SELECT order below: 0 number, 1 SN, 2–5 the four flags, 6 note. Load calls this, and so does
    ''' btnExtension after its dialog returns OK. Reloading replaces both tables, so unsaved flag
    ''' edits in this grid are lost.
    ''' </summary>
    Private Sub _fillActiveWarnGrid()
        Dim sqlstr As String
        Dim cn As New OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Dim cmdNew As New OleDbCommand
        Dim dta As OleDbDataAdapter
        Dim dts As DataSet
        Dim i As Integer
        Dim controllers4OperStr As String
        ' Used as the last column index of the checkbox loop, so columns 2 through 5 become
        ' checkboxes.
        Const rowsPerRecord As Integer = 5
        Try
            'Set the command text.
            sqlstr = " SELECT "
            sqlstr = sqlstr & " f_ControllerNO "
            sqlstr = sqlstr & ", f_ControllerSN "
            sqlstr = sqlstr & ", f_DoorInvalidOpen "
            sqlstr = sqlstr & ", f_DoorOpenTooLong "
            sqlstr = sqlstr & ", f_ForceWarn "
            sqlstr = sqlstr & ", f_InvalidCardWarn "
            sqlstr = sqlstr & ", f_Note "
            'Set The conditional SQL string, fetch controllers which allowed current Operator accessing.
            controllers4OperStr = mdlGroupsManager.getControllers4OperatorStr()
            If controllers4OperStr = "" Then
                ' Both branches sort numerically rather than as text, so "10" comes after "9". SQL
                ' Server turns a null number into 0 with ISNULL before converting.
                If wgTools.isSqlServer Then
                    sqlstr = sqlstr & " from t_b_Controller ORDER BY CONVERT(Integer , ISNULL(f_ControllerNO,0)) "
                Else
                    ' Access puts "0" in front before CLng, so "12" becomes "012" and then 12. A
                    ' null becomes "0" and then 0, so rows with no number sort first instead of
                    ' failing.
                    sqlstr = sqlstr & " from t_b_Controller ORDER BY CLNG(0 & [f_ControllerNO])"
                End If
            Else
                If wgTools.isSqlServer Then
                    sqlstr = sqlstr & " from t_b_Controller WHERE f_ControllerID IN " & controllers4OperStr & " ORDER BY CONVERT(Integer , ISNULL(f_ControllerNO,0))"
                Else
                    sqlstr = sqlstr & " from t_b_Controller WHERE f_ControllerID IN " & controllers4OperStr & "  ORDER BY CLNG(0 & [f_ControllerNO])"
                End If
            End If
            dts = New DataSet("Info")
            cmdNew.CommandType = CommandType.Text
            cmdNew.CommandText = sqlstr
            cmdNew.Connection = cn
            dta = New OleDbDataAdapter(cmdNew)
            ' The connection is still closed here, so Fill opens it for the query and closes it
            ' again afterwards.
            dta.Fill(dts, "t_b_Controller")
            dtActiveWarnOld = dts.Tables("t_b_Controller")
            ' Copy makes an independent table with the same rows and order, so grid edits never
            ' touch the baseline used for comparison at save time.
            dtActiveWarn = dtActiveWarnOld.Copy
            C1TDBActiveWarn.DataSource = dtActiveWarn
            C1TDBActiveWarn.Caption = resStr.GetString("strTitleWarnSet")
            ' Every column starts at width 70; column 5 is then widened to 85 for its longer
            ' caption.
            For i = 0 To C1TDBActiveWarn.Splits(0).DisplayColumns.Count - 1
                C1TDBActiveWarn.Splits(0).DisplayColumns(i).Width = 70
            Next i

            C1TDBActiveWarn.Splits(0).DisplayColumns(0).DataColumn.Caption = resStr.GetString("strControllerNo")
            C1TDBActiveWarn.Splits(0).DisplayColumns(1).DataColumn.Caption = resStr.GetString("strControllerSN")
            C1TDBActiveWarn.Splits(0).DisplayColumns(2).DataColumn.Caption = resStr.GetString("strDoorInvalidOpen")
            C1TDBActiveWarn.Splits(0).DisplayColumns(3).DataColumn.Caption = resStr.GetString("strDoorOpenTooLong")
            C1TDBActiveWarn.Splits(0).DisplayColumns(4).DataColumn.Caption = resStr.GetString("strForceWarn")
            C1TDBActiveWarn.Splits(0).DisplayColumns(5).DataColumn.Caption = resStr.GetString("strInvalidCardWarn")
            C1TDBActiveWarn.Splits(0).DisplayColumns(5).Width = 85
            C1TDBActiveWarn.Splits(0).DisplayColumns(6).DataColumn.Caption = resStr.GetString("strNote")

            ' Number, SN and note are locked and greyed, so only the four flags can be edited.
            ' btnOK writes only those flags and finds the row by column 0, so keeping column 0
            ' fixed keeps its WHERE key equal to the stored value.
            C1TDBActiveWarn.Splits(0).DisplayColumns(0).Locked = True
            C1TDBActiveWarn.Splits(0).DisplayColumns(0).Style.BackColor = System.Drawing.Color.LightGray
            C1TDBActiveWarn.Splits(0).DisplayColumns(1).Locked = True
            C1TDBActiveWarn.Splits(0).DisplayColumns(1).Style.BackColor = System.Drawing.Color.LightGray
            C1TDBActiveWarn.Splits(0).DisplayColumns(6).Locked = True
            C1TDBActiveWarn.Splits(0).DisplayColumns(6).Style.BackColor = System.Drawing.Color.LightGray

            ' The flag columns store 0 or 1. With Translate on, the value items show 0 as an
            ' unchecked box and 1 as a checked box, and write the same numbers back.
            For i = 2 To rowsPerRecord
                C1TDBActiveWarn.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Presentation = C1.Win.C1TrueDBGrid.PresentationEnum.CheckBox
                C1TDBActiveWarn.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Translate = True
                C1TDBActiveWarn.Splits(0).DisplayColumns(i).Style.HorizontalAlignment = 2
                C1TDBActiveWarn.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Values.Add(New C1.Win.C1TrueDBGrid.ValueItem("0", "False"))
                C1TDBActiveWarn.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Values.Add(New C1.Win.C1TrueDBGrid.ValueItem("1", "True"))
            Next i
            C1TDBActiveWarn.Splits(0).ExtendRightColumn = True
            C1TDBActiveWarn.AllowSort = False
            C1TDBActiveWarn.AllowColMove = False
            Label1.Text = resStr.GetString("strOtherNote1")
        Catch ex As Exception
            ' A failure here is only logged. The grid keeps whatever had been set up before the
            ' error.
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads every door except number '1' (compared as text) into an editable copy and a baseline
    ''' copy. Binding happens before _tdbWarnOutputStyle loads the saved layout onto the grid.
    ''' </summary>
    Private Sub _fillWarnOutputGrid()
        Dim cn As OleDbConnection = New OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Dim sqlstr As String
        Dim dta As OleDbDataAdapter
        Dim dts As DataSet

        Dim iControllerId As Long = 1

        Try
            'Set the command text.
            sqlstr = "select * from t_b_door Where f_DoorNO<>'1'"
            dta = New OleDbDataAdapter(sqlstr, cn)
            dts = New DataSet("WarnOutputdoor")
            dta.Fill(dts, "WarnOutputdoors")
            dtWarnOutput = dts.Tables("WarnOutputdoors").Copy
            dtWarnOutputBackUp = dts.Tables("WarnOutputdoors").Copy
            ' The True argument keeps the grid's existing columns instead of rebuilding them from
            ' the table, so the layout loaded afterwards applies to them.
            C1TDBWarnOutput.SetDataBinding(dtWarnOutput, "", True)
            Label2.Text = resStr.GetString("strWarnOutDesc")
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' Closes the connection only if it is still open, for example after a failure partway
            ' through.
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Applies a saved grid layout from the relative Style folder. It first tries the
    ''' culture-specific file "lfWarnOutputSet.&lt;culture&gt;.xml" and falls back to
    ''' "lfWarnOutputSet.xml". A missing or broken file is only logged.
    ''' </summary>
    Private Sub _tdbWarnOutputStyle()
        Dim tempDBGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Dim SetStr As String
        Try
            tempDBGrid = C1TDBWarnOutput
            SetStr = "lfWarnOutputSet"
            If iCCardGlobal.FileIsExisted("Style\" & SetStr & "." & iCCardGlobal.g_CultureInfoStr & ".xml") Then
                tempDBGrid.LoadLayout("Style\" & SetStr & "." & iCCardGlobal.g_CultureInfoStr & ".xml")
            Else
                tempDBGrid.LoadLayout("Style\" & SetStr & ".xml")
            End If
            tempDBGrid.AllowSort = False
            tempDBGrid.Splits(0).HScrollBar.Height = 19
            tempDBGrid.Splits(0).ExtendRightColumn = True
            tempDBGrid.AllowSort = False
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors _fillWarnOutputGrid with its own table pair. Save runs the interlink stage after the
    ''' warn-output stage, so if both tabs change the same door's name, the name from this tab is
    ''' the one that stays.
    ''' </summary>
    Private Sub _fillInterLinkWarnGrid()
        Dim cn As OleDbConnection = New OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Dim sqlstr As String
        Dim dta As OleDbDataAdapter
        Dim dts As DataSet

        Dim iControllerId As Long = 1
        Try
            'Set the command text.
            sqlstr = "select * from t_b_door Where f_DoorNO<>'1'"
            dta = New OleDbDataAdapter(sqlstr, cn)
            dts = New DataSet("InterLinkWarn")
            dta.Fill(dts, "InterLinkWarns")
            dtInterLinkWarn = dts.Tables("InterLinkWarns").Copy
            dtInterLinkWarnBackUp = dts.Tables("InterLinkWarns").Copy
            C1TDBInterLinkWarn.SetDataBinding(dtInterLinkWarn, "", True)
            Label3.Text = resStr.GetString("strInterLinkDesc")
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same layout lookup as _tdbWarnOutputStyle, but uses the lfDirectWarnSet files on the
    ''' interlink grid.
    ''' </summary>
    Private Sub _tdbInterLinkWarnStyle()
        Dim tempDBGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Dim SetStr As String
        Try
            tempDBGrid = C1TDBInterLinkWarn
            SetStr = "lfDirectWarnSet"
            If iCCardGlobal.FileIsExisted("Style\" & SetStr & "." & iCCardGlobal.g_CultureInfoStr & ".xml") Then
                tempDBGrid.LoadLayout("Style\" & SetStr & "." & iCCardGlobal.g_CultureInfoStr & ".xml")
            Else
                tempDBGrid.LoadLayout("Style\" & SetStr & ".xml")
            End If
            tempDBGrid.AllowSort = False
            tempDBGrid.Splits(0).HScrollBar.Height = 19
            tempDBGrid.Splits(0).ExtendRightColumn = True
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The door grids are filled before their layouts are loaded, because the layout is applied to
    ''' a grid that is already bound.
    ''' </summary>
    Private Sub dfrmWarnSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        C1DockingTab1.SelectedTab = C1DockingTabPage1
        _fillActiveWarnGrid()
        _fillWarnOutputGrid()
        _tdbWarnOutputStyle()
        _fillInterLinkWarnGrid()
        _tdbInterLinkWarnStyle()
        ' With no accessible controllers, the extension dialog has no row to open, so its button
        ' is disabled.
        If dtActiveWarn.Rows.Count <= 0 Then
            btnExtension.Enabled = False
        End If
        ' Both door tabs are hidden but still loaded. Their tables stay equal to their baselines
        ' unless changed in code, so OK issues no door updates for them.
        C1DockingTabPage2.TabVisible = False
        C1DockingTabPage3.TabVisible = False
        ' Shows the stored values, with an empty string as the default when a parameter is not
        ' set.
        lblThreatPassword.Text = iCCardGlobal.getSystemParam(iCCardGlobal.wgParamTypes.ThreatPassword, "")
        lblOpenDoorTimeout.Text = iCCardGlobal.getSystemParam(iCCardGlobal.wgParamTypes.OpenDoorTimeout, "")
        ' Lets the form see key presses before the focused control, which the Ctrl+F and F3 find
        ' shortcut in KeyDown needs.
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Saves all three grids on one open connection inside a transaction started with SQL text, so
    ''' every UPDATE below commits or rolls back together. The outer Try handles failures in opening
    ''' or beginning; the inner Try handles the writes and the rollback.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim cn As New OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Dim iDoorWarn As Integer
        Dim irow As Integer
        Dim icol As Integer
        Dim iRowsAffected As Integer
        Dim strCmd As String
        Dim cmd As OleDbCommand
        Dim bNeedUpload As Boolean = False
        Try
            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If
            strCmd = "BEGIN TRANSACTION"
            cmd = New OleDbCommand(strCmd, cn)
            cmd.ExecuteNonQuery()
            Dim iStage As Integer
            iStage = 0
            Try
                ' iStage records the current stage. The Catch shows the door-name message for
                ' stages 2 and 3 and the raw error for stage 1.
                iStage = 1
                ' The first differing column in a row triggers one UPDATE that writes all four
                ' flags. Exit For then leaves only the column loop, so each changed row is written
                ' once. Example: if row 3's f_ForceWarn went from 0 to 1, column 4 differs, all
                ' four flags of row 3 are written, and the loop moves on to row 4.
                For irow = 0 To dtActiveWarn.Rows.Count - 1
                    For icol = 0 To dtActiveWarn.Columns.Count - 1
                        If Not Object.Equals(dtActiveWarn.Rows(irow).Item(icol), dtActiveWarnOld.Rows(irow).Item(icol)) Then
                            strCmd = " UPDATE t_b_Controller SET "
                            strCmd = strCmd & " f_DoorInvalidOpen = " & dtActiveWarn.Rows(irow).Item("f_DoorInvalidOpen")
                            strCmd = strCmd & ", f_DoorOpenTooLong = " & dtActiveWarn.Rows(irow).Item("f_DoorOpenTooLong")
                            strCmd = strCmd & ", f_ForceWarn  =" & dtActiveWarn.Rows(irow).Item("f_ForceWarn")
                            strCmd = strCmd & ", f_InvalidCardWarn =" & dtActiveWarn.Rows(irow).Item("f_InvalidCardWarn")
                            ' The row is found by controller number, which is locked in the grid
                            ' and so still equals the stored value.
                            strCmd = strCmd & " WHERE f_ControllerNo = " & wgTools.PrepareStr(dtActiveWarn.Rows(irow).Item(0), False, "")
                            cmd = New OleDbCommand(strCmd, cn)
                            iRowsAffected = cmd.ExecuteNonQuery()
                            Exit For
                        End If
                    Next icol
                Next irow
                iStage = 2
                For irow = 0 To dtWarnOutput.Rows.Count - 1
                    ' Names are trimmed on both sides, so a change made only of spaces at the ends
                    ' does not count. With Option Strict Off, the warn values are compared
                    ' late-bound.
                    If ((Trim(wgTools.SetObjToStr(dtWarnOutput.Rows(irow).Item("f_DoorName"))) <> Trim(wgTools.SetObjToStr(dtWarnOutputBackUp.Rows(irow).Item("f_DoorName"))))) OrElse (dtWarnOutput.Rows(irow).Item("f_DoorWarn4") <> dtWarnOutputBackUp.Rows(irow).Item("f_DoorWarn4")) Then
                        ' When the warn value changes, f_DoorEnabled is set to the opposite state:
                        ' 1→0 sets enabled to 1, 0→1 sets it to 0. This path also marks that an
                        ' upload is needed. A change to the name alone leaves f_DoorEnabled
                        ' untouched and does not set bNeedUpload.
                        If (dtWarnOutput.Rows(irow).Item("f_DoorWarn4") <> dtWarnOutputBackUp.Rows(irow).Item("f_DoorWarn4")) Then
                            Dim iEnabled As Integer
                            bNeedUpload = True
                            iDoorWarn = CType(dtWarnOutput.Rows(irow).Item("f_DoorWarn4"), Integer)
                            iEnabled = 0
                            If iDoorWarn = 0 Then iEnabled = 1
                            strCmd = " update [t_b_Door] "
                            strCmd = strCmd & "set " & " [f_DoorName]= " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtWarnOutput.Rows(irow).Item("f_DoorName"))), False, "")
                            strCmd = strCmd & ", [f_DoorWarn4]= " & wgTools.PrepareStr(dtWarnOutput.Rows(irow).Item("f_DoorWarn4"), False, "")
                            strCmd = strCmd & ", [f_DoorEnabled]= " & wgTools.PrepareStr(iEnabled, False, "")
                            strCmd = strCmd & " WHERE [f_DoorID]=" & dtWarnOutput.Rows(irow).Item("f_DoorID")
                            cmd = New OleDbCommand(strCmd, cn)
                            iRowsAffected = cmd.ExecuteNonQuery()
                        Else
                            strCmd = " update [t_b_Door] "
                            strCmd = strCmd & "set " & " [f_DoorName]= " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtWarnOutput.Rows(irow).Item("f_DoorName"))), False, "")
                            strCmd = strCmd & ", [f_DoorWarn4]= " & wgTools.PrepareStr(dtWarnOutput.Rows(irow).Item("f_DoorWarn4"), False, "")
                            strCmd = strCmd & " WHERE [f_DoorID]=" & dtWarnOutput.Rows(irow).Item("f_DoorID")
                            cmd = New OleDbCommand(strCmd, cn)
                            iRowsAffected = cmd.ExecuteNonQuery()
                        End If
                    End If
                Next irow
                ' Same rule as stage 2, applied to the interlink table and f_DoorWarn3.
                iStage = 3
                For irow = 0 To dtInterLinkWarn.Rows.Count - 1
                    If (Trim(wgTools.SetObjToStr(dtInterLinkWarn.Rows(irow).Item("f_DoorName"))) <> Trim(wgTools.SetObjToStr(dtInterLinkWarnBackUp.Rows(irow).Item("f_DoorName")))) OrElse (dtInterLinkWarn.Rows(irow).Item("f_DoorWarn3") <> dtInterLinkWarnBackUp.Rows(irow).Item("f_DoorWarn3")) Then
                        If (dtInterLinkWarn.Rows(irow).Item("f_DoorWarn3") <> dtInterLinkWarnBackUp.Rows(irow).Item("f_DoorWarn3")) Then
                            Dim iEnabled As Integer
                            bNeedUpload = True
                            iDoorWarn = CType(dtInterLinkWarn.Rows(irow).Item("f_DoorWarn3"), Integer)
                            iEnabled = 0
                            If iDoorWarn = 0 Then iEnabled = 1
                            strCmd = " update [t_b_Door] "
                            strCmd = strCmd & "set " & " [f_DoorName]= " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtInterLinkWarn.Rows(irow).Item("f_DoorName"))), False, "")
                            strCmd = strCmd & ", [f_DoorWarn3]= " & wgTools.PrepareStr(dtInterLinkWarn.Rows(irow).Item("f_DoorWarn3"), False, "")
                            strCmd = strCmd & ", [f_DoorEnabled]= " & wgTools.PrepareStr(iEnabled, False, "")
                            strCmd = strCmd & " WHERE [f_DoorID]=" & dtInterLinkWarn.Rows(irow).Item("f_DoorID")
                            cmd = New OleDbCommand(strCmd, cn)
                            iRowsAffected = cmd.ExecuteNonQuery()
                        Else
                            strCmd = " update [t_b_Door] "
                            strCmd = strCmd & "set " & " [f_DoorName]= " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtInterLinkWarn.Rows(irow).Item("f_DoorName"))), False, "")
                            strCmd = strCmd & ", [f_DoorWarn3]= " & wgTools.PrepareStr(dtInterLinkWarn.Rows(irow).Item("f_DoorWarn3"), False, "")
                            strCmd = strCmd & " WHERE [f_DoorID]=" & dtInterLinkWarn.Rows(irow).Item("f_DoorID")
                            cmd = New OleDbCommand(strCmd, cn)
                            iRowsAffected = cmd.ExecuteNonQuery()
                        End If
                    End If
                Next irow
                ' Commit runs only after all three stages succeed. enableNeedUpload is called
                ' after the commit, so it follows only writes that were actually saved.
                strCmd = "COMMIT TRANSACTION"
                cmd = New OleDbCommand(strCmd, cn)
                cmd.ExecuteNonQuery()
                If bNeedUpload Then
                    iCCardGlobal.enableNeedUpload()
                End If
                ' Setting DialogResult before Close lets the caller see OK. The Finally block
                ' still closes the connection afterwards.
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Catch ex As Exception
                iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                strCmd = "ROLLBACK TRANSACTION"
                cmd = New OleDbCommand(strCmd, cn)
                cmd.ExecuteNonQuery()
                If (iStage = 2) Or (iStage = 3) Then
                    MsgBox(resStr.GetString("strRequireName"), MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
                Else
                    MsgBox(ex.Message, MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
                End If
            End Try
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
        Finally
            ' Runs on every path, including success, the rolled-back path and a failure to open.
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Edits live only in the table copies, so closing here leaves the database as it was.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps at most one door per controller with f_DoorWarn4 above 0. When the edited row's value
    ''' is positive, every other row with the same f_ControllerID is set to 0. Example: doors A and
    ''' B are on controller 5 and A holds 1; checking B sets A to 0. The grid's Row is used as a
    ''' table index, which works because sorting is off.
    ''' </summary>
    Private Sub C1TDBWarnOutput_AfterColUpdate(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles C1TDBWarnOutput.AfterColUpdate
        Dim iCol As Integer
        Dim iRow As Integer
        Dim tCurRow As Integer     ' Holds the current row

        Try
            tCurRow = C1TDBWarnOutput.Row
            iCol = e.ColIndex
            If dtWarnOutput.Rows(tCurRow).Item("f_DoorWarn4") > 0 Then
                For iRow = 0 To dtWarnOutput.Rows.Count - 1
                    If iRow <> tCurRow Then
                        If dtWarnOutput.Rows(iRow).Item("f_ControllerID") = dtWarnOutput.Rows(tCurRow).Item("f_ControllerID") Then
                            dtWarnOutput.Rows(iRow).Item("f_DoorWarn4") = 0
                        End If
                    End If
                Next iRow
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Opens dfrmExtBoard for the selected controller, passing its SN and number. After OK it
    ''' reloads the controller grid, which replaces both tables and drops any flag edits not yet
    ''' saved.
    ''' </summary>
    Private Sub btnExtension_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnExtension.Click
        Try
            ' A Row below 0 means no current row, so there is no controller to pass.
            If C1TDBActiveWarn.Row < 0 Then
                Exit Sub
            End If
            Dim dlg As dfrmExtBoard
            dlg = New dfrmExtBoard
            ' Both values are converted to Long. A value that cannot be converted throws, and the
            ' error is only logged.
            dlg.ControllerSN = CType(dtActiveWarn.Rows(C1TDBActiveWarn.Row).Item("f_ControllerSN"), Long)
            dlg.ControllerNO = CType(dtActiveWarn.Rows(C1TDBActiveWarn.Row).Item("f_ControllerNO"), Long)
            If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                _fillActiveWarnGrid()
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Double-click reuses the button handler. PerformClick does not fire while the button is
    ''' disabled, so when there are no controllers a double-click does nothing.
    ''' </summary>
    Private Sub C1TDBActiveWarn_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBActiveWarn.DoubleClick
        btnExtension.PerformClick()
    End Sub

    ''' <summary>
    ''' Ctrl+F or F3 points the single find window at the focused list box or grid. If neither has
    ''' focus and the form itself raised the event, it uses the first True DBGrid on the selected
    ''' tab. When the find window is already visible, nothing happens, so only one is open at a
    ''' time.
    ''' </summary>
    Private Sub dfrmWarnSet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If ((e.Control = True) And (e.KeyCode = Keys.F)) OrElse e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                Else
                    If dfrmFind1.Visible Then
                        Exit Sub
                    End If
                End If
                If TypeOf Me.ActiveControl Is ListBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                ElseIf TypeOf Me.ActiveControl Is C1.Win.C1TrueDBGrid.C1TrueDBGrid Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                ElseIf sender Is Me Then
                    If C1DockingTab1.SelectedTab Is Nothing = False Then
                        For Each vCtrl As Object In C1DockingTab1.SelectedTab.Controls
                            If TypeOf vCtrl Is C1.Win.C1TrueDBGrid.C1TrueDBGrid Then
                                dfrmFind1.setObjtoFind(CType(vCtrl, C1.Win.C1TrueDBGrid.C1TrueDBGrid))
                                dfrmFind1.Show()
                                Exit Sub
                            End If
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        If iCCardGlobal.isSuperManager(iCCardGlobal.currentOperatorPriority) = False Then Exit Sub
        If e.Shift And e.Control And e.KeyCode = Keys.Q Then Exit Sub
    End Sub

    ''' <summary>
    ''' Saves a new threat password at once, outside the OK transaction. Only values from 1 to
    ''' 999998 are accepted: 123456 passes, 999999 and 0 are rejected. A value that is not a number
    ''' makes CLng throw, and that error is only logged. setSystemParam returning "1" is treated as
    ''' success, and only then is the label updated.
    ''' </summary>
    Private Sub btnChangeThreatPassword_Click( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs _
) Handles btnChangeThreatPassword.Click
        Try
            If btnChangeThreatPassword.Enabled = True Then
                Dim dlg As New dfrmSetPassword
                dlg.operatorID = 0
                dlg.Text = btnChangeThreatPassword.Text
                If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    If CLng(dlg.newPassword) >= 999999 OrElse CLng(dlg.newPassword) <= 0 Then
                        MsgBox(resStr.GetString("strFailedNumeric999999"), MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
                        Exit Sub
                    End If
                    If iCCardGlobal.setSystemParam(iCCardGlobal.wgParamTypes.ThreatPassword, dlg.newPassword, "") = "1" Then
                        lblThreatPassword.Text = dlg.newPassword
                        MsgBox("OK", MsgBoxStyle.Information, iCCardGlobal.MSGTITLE)
                    Else
                        MsgBox(resStr.GetString("strFailed"), MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
                    End If
                End If
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the open-door timeout at once, outside the OK transaction. Cancel or an empty entry
    ''' returns "" and ends quietly. A blank of spaces passes the first check but trims to "", fails
    ''' IsNumeric, and shows the numeric error.
    ''' </summary>
    Private Sub btnChangeOpenDoorTimeout_Click( _
      ByVal sender As System.Object, _
      ByVal e As System.EventArgs _
      ) Handles btnChangeOpenDoorTimeout.Click
        Try
            Dim strUserInput As String
            strUserInput = InputBox( _
            btnChangeOpenDoorTimeout.Text, _
            iCCardGlobal.MSGTITLE, "", -1, -1)
            If IsDBNull(strUserInput) = False AndAlso strUserInput <> "" Then
                strUserInput = strUserInput.Trim
                ' AndAlso runs CLng only after IsNumeric passes. Values from 1 to 6552 are
                ' accepted: "30" is saved, "6553" and "0" are rejected.
                If IsNumeric(strUserInput) AndAlso CLng(strUserInput) < 6553 AndAlso CLng(strUserInput) > 0 Then
                    If iCCardGlobal.setSystemParam(iCCardGlobal.wgParamTypes.OpenDoorTimeout, strUserInput, "") = "1" Then
                        lblOpenDoorTimeout.Text = strUserInput
                        MsgBox("OK", MsgBoxStyle.Information, iCCardGlobal.MSGTITLE)
                    Else
                        MsgBox(resStr.GetString("strFailed"), MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
                    End If
                Else
                    MsgBox(resStr.GetString("strFailedNumeric"), MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
                End If
            End If
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
End Class
