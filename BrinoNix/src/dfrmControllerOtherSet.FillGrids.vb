' Loads controller and door settings into four grids on a tabbed dialog and writes interlock edits
' back to t_b_Controller. Each _fill method builds a SELECT, which may be narrowed to the
' operator's controllers or doors, and fills a DataTable through an OleDbDataAdapter. It keeps a
' working table and a separate backup copy in form fields, binds the working data to its grid, and
' then captions, locks and formats the columns by position. The Load handler runs all four fills,
' resizes the grids twice and shows only the selected tab. btnOK compares the working interlock
' table with its backup cell by cell and updates each changed controller inside one SQL
' transaction.
Imports System.Data.OleDb
Imports System.Resources
Imports C1.Win.C1TrueDBGrid

Partial Public Class dfrmControllerOtherSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills C1TDBAntiBack with one row per controller showing its anti-back flag, with every
    ''' column locked in the grid, and enables btnEditAntiBack only when at least one row is loaded.
    ''' </summary>
    Private Sub _fillAntibackGrid()
        ' The connection is never opened here; OleDbDataAdapter.Fill opens a closed connection for
        ' the fill and closes it again afterwards.
        Dim cnt As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDbCommand = New OleDbCommand
        Dim daSource As OleDbDataAdapter
        Dim ds As DataSet
        Dim i As Integer

        Dim iDefault As Integer = 5
        Dim Strexe As String
        Try
            Strexe = " SELECT "
            Strexe = Strexe & " f_ControllerNO " '控制器编号
            Strexe = Strexe & ", f_ControllerSN " '控制器SN
            Strexe = Strexe & ", f_AntiBack " '反潜回设置
            Strexe = Strexe & ", f_Note " '控制器的说明

            ' An empty string means no restriction. Otherwise the returned text is pasted straight
            ' after IN, so it must already be a parenthesised list.
            Dim ControllersStr As String = getControllers4OperatorStr()
            If ControllersStr = "" Then
                ' Both branches sort numerically by controller number. On Access, CLNG(0 &
                ' [f_ControllerNO]) puts a zero in front before converting, so Null becomes "0" →
                ' 0 and 12 becomes "012" → 12. On SQL Server, ISNULL maps Null to 0 before
                ' CONVERT.
                If wgTools.isSqlServer Then
                    Strexe = Strexe & " from t_b_Controller ORDER BY CONVERT(Integer , ISNULL(f_ControllerNO,0)) "
                Else
                    Strexe = Strexe & " from t_b_Controller ORDER BY CLNG(0 & [f_ControllerNO])"
                End If
            Else
                If wgTools.isSqlServer Then
                    Strexe = Strexe & " from t_b_Controller WHERE f_ControllerID IN " & ControllersStr & " ORDER BY CONVERT(Integer , ISNULL(f_ControllerNO,0))"
                Else
                    Strexe = Strexe & " from t_b_Controller WHERE f_ControllerID IN " & ControllersStr & "  ORDER BY CLNG(0 & [f_ControllerNO])"
                End If

            End If
            ds = New DataSet("Info")
            cmd.CommandType = CommandType.Text
            cmd.CommandText = Strexe
            cmd.Connection = cnt
            daSource = New OleDbDataAdapter(cmd)
            daSource.Fill(ds, "t_b_Controller")
            ' dtAntiback and dtAntibackBackup end up as two independent tables with identical
            ' rows, and neither is the DataSet's own table, so edits to the working table leave
            ' the backup untouched.
            dtAntibackBackup = ds.Tables("t_b_Controller")
            dtAntiback = dtAntibackBackup.Copy()
            dtAntibackBackup = dtAntiback.Copy()
            dvAntiback = New DataView(dtAntiback)
            C1TDBAntiBack.DataSource = dvAntiback

            ' The CurrencyManager for the view tracks the grid's current row. The edit button is
            ' enabled only when the view has rows.
            cmAntiback = C1TDBAntiBack.BindingContext(dvAntiback)
            If dvAntiback.Count > 0 Then
                btnEditAntiBack.Enabled = True
            Else
                btnEditAntiBack.Enabled = False
            End If

            Dim i2 As Integer
            ' DisplayColumns follow the SELECT order: 0 number, 1 SN, 2 anti-back flag, 3 note.
            ' Reordering the SELECT would mislabel and misformat them.
            For i2 = 0 To C1TDBAntiBack.Splits(0).DisplayColumns.Count - 1
                C1TDBAntiBack.Splits(0).DisplayColumns(i2).Width = 75
            Next
            C1TDBAntiBack.Splits(0).DisplayColumns(0).DataColumn.Caption = resStr.GetString("strControllerNo")
            C1TDBAntiBack.Splits(0).DisplayColumns(1).DataColumn.Caption = resStr.GetString("strControllerSN")
            C1TDBAntiBack.Splits(0).DisplayColumns(2).DataColumn.Caption = resStr.GetString("strAntiBack")
            C1TDBAntiBack.Splits(0).DisplayColumns(2).Width = 100
            C1TDBAntiBack.Splits(0).DisplayColumns(3).DataColumn.Caption = resStr.GetString("strNote")
            C1TDBAntiBack.Splits(0).DisplayColumns(0).Locked = True
            C1TDBAntiBack.Splits(0).DisplayColumns(0).Style.BackColor = Color.LightGray
            C1TDBAntiBack.Splits(0).DisplayColumns(1).Locked = True
            C1TDBAntiBack.Splits(0).DisplayColumns(1).Style.BackColor = Color.LightGray
            ' The flag column is locked like the others but keeps its default background instead
            ' of the grey used for the rest.
            C1TDBAntiBack.Splits(0).DisplayColumns(2).Locked = True

            C1TDBAntiBack.Splits(0).DisplayColumns(3).Locked = True
            C1TDBAntiBack.Splits(0).DisplayColumns(3).Style.BackColor = Color.LightGray

            ' Shows the 0/1 value as a checkbox. Translate maps a stored 0 to the False item and a
            ' stored 1 to the True item.
            For i = 2 To 2
                C1TDBAntiBack.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Presentation = PresentationEnum.CheckBox
                C1TDBAntiBack.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Translate = True
                C1TDBAntiBack.Splits(0).DisplayColumns(i).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                C1TDBAntiBack.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Values.Add(New ValueItem(0, "False"))
                C1TDBAntiBack.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Values.Add(New ValueItem(1, "True"))
            Next
            C1TDBAntiBack.Splits(0).ExtendRightColumn = True

            ' Disabling sorting and column moves keeps the controller-number order from the query
            ' and the positional column layout set above.
            C1TDBAntiBack.AllowSort = False
            C1TDBAntiBack.AllowColMove = False
            Label1.Text = resStr.GetString("strAntibackDesc")

        Catch ex As Exception
            ' Errors are only logged. The form keeps loading with whatever part of the grid setup
            ' had completed.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try

    End Sub
    ''' <summary>
    ''' Fills C1TDBInterLock with the two-door pair flags and the multi-door interlock decoded into
    ''' two 0/1 columns. It drops one-door controllers and leaves the flag columns editable in
    ''' place, and btnOK later saves this table.
    ''' </summary>
    Private Sub _fillInterLockGrid()
        Dim cnt As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDbCommand = New OleDbCommand
        Dim daSource As OleDbDataAdapter
        Dim ds As DataSet
        Dim i As Integer

        Dim iDefault As Integer = 5
        Dim Strexe As String
        Try
            Dim aGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid
            aGrid = C1TDBInterLock

            Strexe = " SELECT "
            Strexe = Strexe & " f_ControllerNO " '控制器编号
            Strexe = Strexe & ", f_ControllerSN " '控制器SN
            Strexe = Strexe & ", f_InterLock12  " '互锁设置
            Strexe = Strexe & ", f_InterLock34  " '互锁设置
            ' f_MoreDoorsInterlock is stored as one number. Exactly 7*16 = 112 gives
            ' f_InterLock123 = 1, exactly 15*16 = 240 gives f_InterLock1234 = 1, and any other
            ' value gives 0 in both. The SQL Server branch uses CASE and the Access branch uses
            ' IIF, with the same meaning.
            If wgTools.isSqlServer Then
                Strexe = Strexe & ", CASE WHEN [f_MoreDoorsInterlock]=(7*16) THEN 1 ELSE 0 END AS f_InterLock123 " '互锁设置
                Strexe = Strexe & ", CASE WHEN [f_MoreDoorsInterlock]=(15*16) THEN 1 ELSE 0 END AS f_InterLock1234 " '互锁设置
                Strexe = Strexe & ", f_Note " '控制器的说明

            Else


                Strexe = Strexe & ", IIF([f_MoreDoorsInterlock]=(7*16),1,0) AS f_InterLock123 " '互锁设置
                Strexe = Strexe & ", IIF([f_MoreDoorsInterlock]=(15*16),1,0) AS f_InterLock1234 " '互锁设置
                Strexe = Strexe & ", f_Note " '控制器的说明
            End If

            Dim ControllersStr As String = getControllers4OperatorStr()
            If ControllersStr = "" Then
                If wgTools.isSqlServer Then
                    Strexe = Strexe & " from t_b_Controller ORDER BY CONVERT(Integer , ISNULL(f_ControllerNO,0)) "
                Else
                    Strexe = Strexe & " from t_b_Controller ORDER BY CLNG(0 & [f_ControllerNO])"
                End If
            Else
                If wgTools.isSqlServer Then
                    Strexe = Strexe & " from t_b_Controller WHERE f_ControllerID IN " & ControllersStr & " ORDER BY CONVERT(Integer , ISNULL(f_ControllerNO,0))"
                Else
                    Strexe = Strexe & " from t_b_Controller WHERE f_ControllerID IN " & ControllersStr & "  ORDER BY CLNG(0 & [f_ControllerNO])"
                End If

            End If
            ds = New DataSet("Info")
            cmd.CommandType = CommandType.Text
            cmd.CommandText = Strexe
            cmd.Connection = cnt
            daSource = New OleDbDataAdapter(cmd)
            daSource.Fill(ds, "t_b_Controller")
            ' dtInterLock is the working copy the grid edits. The backup is rebuilt after the
            ' pruning below, so both tables end with the same rows in the same order.
            dtInterLockBackUp = ds.Tables("t_b_Controller")
            dtInterLock = dtInterLockBackUp.Copy()
            'delete doorinterlock when controller is 1doors
            Dim RowAdjust As Integer = 0
            ' Walks the unchanged backup by index while deleting from the working copy.
            ' AcceptChanges after each Delete removes the row physically and shifts later rows up,
            ' so RowAdjust counts removals to keep the target index right. Example with rows 0-3
            ' where rows 1 and 2 are one-door: i=1 deletes working row 1 (RowAdjust 1), i=2
            ' deletes working row 1 again, originally row 2 (RowAdjust 2), and row 3 is kept.
            For i = 0 To dtInterLockBackUp.Rows.Count - 1
                ' Column 1 holds f_ControllerSN, which is the value given to GetDoorNumberBySN. A
                ' result of 1 removes the row.
                If wgTools.GetDoorNumberBySN(dtInterLockBackUp.Rows(i)(1)) = 1 Then
                    dtInterLock.Rows(i - RowAdjust).Delete()
                    dtInterLock.AcceptChanges()
                    RowAdjust += 1
                End If
            Next
            ' Re-copying after pruning is required. btnOK pairs rows of dtInterLock and
            ' dtInterLockBackUp by index, and these would misalign if the backup still held the
            ' deleted rows.
            dtInterLockBackUp = dtInterLock.Copy()
            ' Bound to the DataTable directly, with no DataView or CurrencyManager as the other
            ' three grids use.
            aGrid.DataSource = dtInterLock


            aGrid.Splits(0).ColumnCaptionHeight = 36

            Dim i2 As Integer
            For i2 = 0 To aGrid.Splits(0).DisplayColumns.Count - 1
                aGrid.Splits(0).DisplayColumns(i2).Width = 75
            Next

            ' Column positions follow the SELECT: 0 number, 1 SN, 2 and 3 the two-door pairs, 4
            ' and 5 the multi-door flags, 6 note.
            aGrid.Splits(0).DisplayColumns(0).DataColumn.Caption = resStr.GetString("strControllerNo") ' "控制器编号"
            aGrid.Splits(0).DisplayColumns(1).DataColumn.Caption = resStr.GetString("strControllerSN")  ' "SN"
            aGrid.Splits(0).DisplayColumns(2).DataColumn.Caption = resStr.GetString("strInterLock12") ' "互锁1-2"
            aGrid.Splits(0).DisplayColumns(3).DataColumn.Caption = resStr.GetString("strInterLock34")  ' "互锁3-4"
            aGrid.Splits(0).DisplayColumns(4).DataColumn.Caption = resStr.GetString("strInterLock123") ' "互锁1-2-3"
            aGrid.Splits(0).DisplayColumns(5).DataColumn.Caption = resStr.GetString("strInterLock1234")  ' "互锁1-2-3-4"
            aGrid.Splits(0).DisplayColumns(6).DataColumn.Caption = resStr.GetString("strNote")  ' "备注"

            ' Only number, SN and note are locked and greyed. Columns 2 to 5 stay editable, and
            ' edits there are what btnOK detects and saves.
            aGrid.Splits(0).DisplayColumns(0).Locked = True
            aGrid.Splits(0).DisplayColumns(0).Style.BackColor = Color.LightGray
            aGrid.Splits(0).DisplayColumns(1).Locked = True
            aGrid.Splits(0).DisplayColumns(1).Style.BackColor = Color.LightGray
            aGrid.Splits(0).DisplayColumns(6).Locked = True
            aGrid.Splits(0).DisplayColumns(6).Style.BackColor = Color.LightGray

            ' Maps the stored 0 and 1 to checkbox states for all four flag columns, the same
            ' integers btnOK reads when rebuilding f_MoreDoorsInterlock.
            For i = 2 To 5
                aGrid.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Presentation = PresentationEnum.CheckBox
                aGrid.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Translate = True
                aGrid.Splits(0).DisplayColumns(i).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                aGrid.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Values.Add(New ValueItem(0, "False"))
                aGrid.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Values.Add(New ValueItem(1, "True"))
            Next
            aGrid.Splits(0).ExtendRightColumn = True

            aGrid.AllowSort = False
            aGrid.AllowColMove = False
            Label2.Text = resStr.GetString("strInterLockDesc")


        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Fills C1TDBMoreCard with one row per door, joined to its controller's SN, and shows
    ''' f_MoreCards_Total. Every column is locked, and btnEditMoreCards is enabled only when rows
    ''' exist.
    ''' </summary>
    Private Sub _fillMoreCardGrid()
        Dim aGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Dim cnt As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDbCommand = New OleDbCommand
        Try
            Dim daSource As OleDbDataAdapter
            Dim ds As DataSet

            Dim Strexe As String

            aGrid = C1TDBMoreCard

            Strexe = " SELECT "
            Strexe = Strexe & " t_b_Door.f_DoorID "
            Strexe = Strexe & ", t_b_Controller.f_ControllerSN " '控制器SN
            Strexe = Strexe & ", t_b_Door.f_DoorNO "
            Strexe = Strexe & ", t_b_Door.f_DoorName "
            Strexe = Strexe & ", t_b_Door.f_MoreCards_Total "

            ' The join on f_ControllerID leaves out doors without a matching controller. A
            ' non-empty getDoors4OperatorStr result is appended after IN to limit the doors.
            Strexe = Strexe & " from t_b_Controller,t_b_Door WHERE t_b_Controller.f_ControllerID=t_b_Door.f_ControllerID "
            Dim DoorsStr As String = getDoors4OperatorStr()
            If Not DoorsStr = "" Then
                Strexe = Strexe & "  And  t_b_Door.f_DoorID IN " & DoorsStr
            End If
            Strexe = Strexe & " ORDER BY [f_DoorID] "

            ds = New DataSet("Info")
            cmd.CommandType = CommandType.Text
            cmd.CommandText = Strexe
            cmd.Connection = cnt
            daSource = New OleDbDataAdapter(cmd)
            daSource.Fill(ds, "t_b_Door")
            ' The working and backup tables are separate copies. The grid and cmMoreCard use a
            ' DataView over the working copy.
            dtMoreCardBackUp = ds.Tables("t_b_Door")
            dtMoreCard = dtMoreCardBackUp.Copy()
            dvMoreCard = New DataView(dtMoreCard)
            aGrid.DataSource = dvMoreCard

            cmMoreCard = aGrid.BindingContext(dvMoreCard)
            If dvMoreCard.Count > 0 Then
                btnEditMoreCards.Enabled = True
            Else
                btnEditMoreCards.Enabled = False
            End If
            aGrid.Splits(0).ColumnCaptionHeight = 36

            Dim i2 As Integer
            For i2 = 0 To aGrid.Splits(0).DisplayColumns.Count - 1
                aGrid.Splits(0).DisplayColumns(i2).Width = 75
            Next

            aGrid.Splits(0).DisplayColumns(0).DataColumn.Caption = resStr.GetString("strDoorID")
            aGrid.Splits(0).DisplayColumns(1).DataColumn.Caption = resStr.GetString("strDoor_ControllerSN")
            aGrid.Splits(0).DisplayColumns(2).DataColumn.Caption = resStr.GetString("strDoorNO")
            aGrid.Splits(0).DisplayColumns(3).DataColumn.Caption = resStr.GetString("strDoorName")
            aGrid.Splits(0).DisplayColumns(4).DataColumn.Caption = resStr.GetString("strMoreCard")

            ' Locks and greys every column, then whitens column 4 (f_MoreCards_Total). It stays
            ' locked, so its value cannot be typed into the grid.
            For i2 = 0 To aGrid.Splits(0).DisplayColumns.Count - 1
                aGrid.Splits(0).DisplayColumns(i2).Locked = True
                aGrid.Splits(0).DisplayColumns(i2).Style.BackColor = Color.LightGray
            Next

            aGrid.Splits(0).DisplayColumns(4).Style.BackColor = Color.White


            aGrid.AllowSort = False
            aGrid.AllowColMove = False
            Label3.Text = resStr.GetString("strMoreCardDesc")

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Fills C1TDBFirstCard with one row per door and its first-card enabled flag. It also loads
    ''' begin and end time and control columns, which stay in the table but are hidden in the grid.
    ''' </summary>
    Private Sub _fillFirstCardGrid()
        Dim aGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Dim cnt As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDbCommand = New OleDbCommand
        Try
            Dim daSource As OleDbDataAdapter
            Dim ds As DataSet
            Dim i As Integer

            Dim Strexe As String

            aGrid = C1TDBFirstCard

            Strexe = " SELECT "
            Strexe = Strexe & " t_b_Door.f_DoorID "
            Strexe = Strexe & ", t_b_Controller.f_ControllerSN " '控制器SN
            Strexe = Strexe & ", t_b_Door.f_DoorNO "
            Strexe = Strexe & ", t_b_Door.f_DoorName "
            Strexe = Strexe & ", t_b_Door.f_FirstCard_Enabled "
            Strexe = Strexe & ", t_b_Door.f_FirstCard_BeginHMS "
            Strexe = Strexe & ", t_b_Door.f_FirstCard_BeginControl "
            Strexe = Strexe & ", t_b_Door.f_FirstCard_EndHMS "
            Strexe = Strexe & ", t_b_Door.f_FirstCard_EndControl "

            ' Uses the same join and door filter as _fillMoreCardGrid but has no ORDER BY, so rows
            ' come in whatever order the database returns.
            Strexe = Strexe & " from t_b_Controller,t_b_Door WHERE t_b_Controller.f_ControllerID=t_b_Door.f_ControllerID "
            Dim DoorsStr As String = getDoors4OperatorStr()
            If Not DoorsStr = "" Then
                Strexe = Strexe & "  And  t_b_Door.f_DoorID IN " & DoorsStr
            End If
            ds = New DataSet("Info")
            cmd.CommandType = CommandType.Text
            cmd.CommandText = Strexe
            cmd.Connection = cnt
            daSource = New OleDbDataAdapter(cmd)
            ' The table is named t_b_Door2 in its own DataSet. dtFirstCard and dtFirstCardBackUp
            ' are independent copies of it.
            daSource.Fill(ds, "t_b_Door2")
            dtFirstCardBackUp = ds.Tables("t_b_Door2")
            dtFirstCard = dtFirstCardBackUp.Copy()
            dvFirstCard = New DataView(dtFirstCard)
            aGrid.DataSource = dvFirstCard

            cmFirstCard = aGrid.BindingContext(dvFirstCard)
            If dvFirstCard.Count > 0 Then
                btnEditFirstCard.Enabled = True
            Else
                btnEditFirstCard.Enabled = False
            End If
            aGrid.Splits(0).ColumnCaptionHeight = 36

            Dim i2 As Integer
            For i2 = 0 To aGrid.Splits(0).DisplayColumns.Count - 1
                aGrid.Splits(0).DisplayColumns(i2).Width = 75
            Next

            aGrid.Splits(0).DisplayColumns(0).DataColumn.Caption = resStr.GetString("strDoorID")
            aGrid.Splits(0).DisplayColumns(1).DataColumn.Caption = resStr.GetString("strDoor_ControllerSN")
            aGrid.Splits(0).DisplayColumns(2).DataColumn.Caption = resStr.GetString("strDoorNO")
            aGrid.Splits(0).DisplayColumns(3).DataColumn.Caption = resStr.GetString("strDoorName")
            aGrid.Splits(0).DisplayColumns(4).DataColumn.Caption = resStr.GetString("strFirstCard")

            aGrid.Splits(0).DisplayColumns(5).DataColumn.Caption = resStr.GetString("strBeginHMS")
            aGrid.Splits(0).DisplayColumns(6).DataColumn.Caption = resStr.GetString("strBeginControl")
            aGrid.Splits(0).DisplayColumns(7).DataColumn.Caption = resStr.GetString("strEndHMS")
            aGrid.Splits(0).DisplayColumns(8).DataColumn.Caption = resStr.GetString("strEndControl")
            ' Columns 5 to 8 remain in the DataTable and DataView but are not displayed.
            aGrid.Splits(0).DisplayColumns(5).Visible = False
            aGrid.Splits(0).DisplayColumns(6).Visible = False
            aGrid.Splits(0).DisplayColumns(7).Visible = False
            aGrid.Splits(0).DisplayColumns(8).Visible = False
            ' The whole grid is locked. Column 4 is whitened and shown as a 0/1 checkbox like the
            ' flag columns of the other grids.
            For i2 = 0 To aGrid.Splits(0).DisplayColumns.Count - 1
                aGrid.Splits(0).DisplayColumns(i2).Locked = True
                aGrid.Splits(0).DisplayColumns(i2).Style.BackColor = Color.LightGray
            Next

            aGrid.Splits(0).DisplayColumns(4).Style.BackColor = Color.White
            For i = 4 To 4
                aGrid.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Presentation = PresentationEnum.CheckBox
                aGrid.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Translate = True
                aGrid.Splits(0).DisplayColumns(i).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                aGrid.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Values.Add(New ValueItem(0, "False"))
                aGrid.Splits(0).DisplayColumns(i).DataColumn.ValueItems.Values.Add(New ValueItem(1, "True"))
            Next

            aGrid.AllowSort = False
            aGrid.AllowColMove = False
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Fills all four grids first, so the resizing and tab handling below work on grids that
    ''' already hold data and formatting.
    ''' </summary>
    Private Sub dfrmControllerOtherSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _fillAntibackGrid()
        _fillInterLockGrid()
        _fillMoreCardGrid()
        _fillFirstCardGrid()
        Dim i As Integer
        Dim tbh As Integer

        ' Each grid is halved, the form is repainted with Me.Refresh, and then each height is
        ' doubled, so every grid is resized twice with a repaint in between. Height / 2 is a
        ' Double rounded back to Integer, so an odd height such as 301 becomes 150 and then 300.
        tbh = C1TDBAntiBack.Height / 2
        C1TDBAntiBack.Height = tbh

        tbh = C1TDBFirstCard.Height / 2
        C1TDBFirstCard.Height = tbh


        tbh = C1TDBInterLock.Height / 2
        C1TDBInterLock.Height = tbh


        tbh = C1TDBMoreCard.Height / 2
        C1TDBMoreCard.Height = tbh

        Me.Refresh()
        tbh = C1TDBAntiBack.Height * 2
        C1TDBAntiBack.Height = tbh
        tbh = C1TDBFirstCard.Height * 2
        C1TDBFirstCard.Height = tbh
        tbh = C1TDBInterLock.Height * 2
        C1TDBInterLock.Height = tbh
        tbh = C1TDBMoreCard.Height * 2
        C1TDBMoreCard.Height = tbh

        ' Hides every page except the selected one. The selected page's TabIndex property is
        ' compared with each page's position in TabPages.
        Dim TabIndex1 As Integer = C1DockingTab1.SelectedTab.TabIndex
        For i = 0 To C1DockingTab1.TabPages.Count - 1
            If i <> TabIndex1 Then C1DockingTab1.TabPages(i).TabVisible = False
        Next
        ' OK and Cancel are shown only when that TabIndex is 1. On any other page only Exit is
        ' visible, so btnOK, the only save path here, can be reached only then.
        If TabIndex1 = 1 Then
            btnCancel.Visible = True
            btnOK.Visible = True
            btnExit.Visible = False
        Else
            btnCancel.Visible = False
            btnOK.Visible = False
            btnExit.Visible = True
        End If
        ' KeyPreview lets the form receive key events before the focused control does.
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Saves interlock edits. In each row of dtInterLock, the first cell that differs from the same
    ''' row and column of dtInterLockBackUp triggers one UPDATE of that controller's three interlock
    ''' fields, and then the inner loop exits. All updates run between BEGIN and COMMIT TRANSACTION,
    ''' sent as SQL on one open connection.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim cntD As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim cmdD As OleDbCommand
        Dim iRet, i2, ix2 As Integer
        Dim strExecD As String
        Dim bCntNeedUpload As Boolean = False

        Try
            ' The transaction is started with SQL text rather than an OleDbTransaction, so every
            ' command until commit or rollback must use this same cntD.
            If cntD.State <> ConnectionState.Open Then cntD.Open()
            strExecD = "BEGIN TRANSACTION"
            cmdD = New OleDbCommand(strExecD, cntD)
            cmdD.ExecuteNonQuery()
            Dim retVal As Integer

            Try
                retVal = 2
                For i2 = 0 To dtInterLock.Rows.Count - 1
                    For ix2 = 0 To dtInterLock.Columns.Count - 1
                        ' Object.Equals compares the boxed cell values, so an unchanged row
                        ' produces no UPDATE. Both tables must have the same row count and order
                        ' for the index pairing to hold.
                        If Not Object.Equals(dtInterLock.Rows(i2)(ix2), dtInterLockBackUp.Rows(i2)(ix2)) Then
                            strExecD = " UPDATE t_b_Controller SET "
                            strExecD &= " f_InterLock12 = " & dtInterLock.Rows(i2)("f_InterLock12")
                            strExecD &= ", f_InterLock34 = " & dtInterLock.Rows(i2)("f_InterLock34")
                            ' Rebuilds the packed value from the two flags. f_InterLock123 = 1
                            ' with f_InterLock1234 = 0 gives (7 + 0) * 16 = 112, and the reverse
                            ' gives (0 + 15) * 16 = 240, the two values the load query decodes.
                            strExecD &= ", f_MoreDoorsInterlock = " & (dtInterLock.Rows(i2)("f_InterLock123") * 7 + dtInterLock.Rows(i2)("f_InterLock1234") * 15) * 16
                            ' The controller is matched by its number from column 0 of the row.
                            strExecD &= " WHERE f_ControllerNO = " & wgTools.PrepareStr(dtInterLock.Rows(i2).Item(0), False, "")
                            cmdD = New OleDbCommand(strExecD, cntD)
                            iRet = cmdD.ExecuteNonQuery
                            ' Records that at least one controller changed. enableNeedUpload is
                            ' called only after a successful commit.
                            bCntNeedUpload = True
                            Exit For
                        End If
                    Next
                Next
                retVal = 3
                strExecD = "COMMIT TRANSACTION"
                cmdD = New OleDbCommand(strExecD, cntD)
                cmdD.ExecuteNonQuery()

                If bCntNeedUpload Then enableNeedUpload()

                ' On success the dialog returns OK and closes.
                MsgBox(resStr.GetString("strSuccess"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MSGTITLE)
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Catch exceptPass As Exception
                wgDebugWrite(exceptPass.ToString, EventLogEntryType.Error)
                strExecD = "ROLLBACK TRANSACTION"
                cmdD = New OleDbCommand(strExecD, cntD)
                cmdD.ExecuteNonQuery()
                MsgBox(exceptPass.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MSGTITLE)
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MSGTITLE)
        Finally
            ' The connection is closed on every path, after a commit, a rollback or an error.
            If cntD.State <> ConnectionState.Closed Then cntD.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Closes without writing anything, so edits in the working tables are discarded with the form.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
