' A filter dialog collects a group, a consumer and a door, then hands a consumer condition and a
' door name to the frmPrivilege instance stored in curObjtoQuery through QueryWithCondition. On
' Load, a background thread fills the consumer table, then marshals back to the UI thread to fill
' the group and door combos and select their first entries. Choosing a group refilters the
' consumer view and rebuilds the consumer combo, whose item index minus one is the row in that
' view. Closing only hides the form, so the loaded lists survive until it is shown again.
Imports System.Data.OleDb
Imports System.Globalization
Imports System.Resources
Imports System.Threading
Public Class dfrmPrivilegeQueryCreate
    ''' <summary>
    ''' Supplies localized texts; the "strALL" text is both the first combo entry and the value
    ''' btnQuery compares against.
    ''' </summary>
    Dim resStr As System.Resources.ResourceManager

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Me.Name is only set inside InitializeComponent, so this must run after it to build the
        ' base name "BrinoNix.dfrmPrivilegeQueryCreateStr" for the per-form strings.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    ''' <summary>
    ''' Hiding instead of closing keeps the loaded lists and current selections for the next time
    ''' the form is shown.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click


        Me.Hide()

    End Sub

    ''' <summary>
    ''' Cancelling the close and hiding keeps this instance alive, so the owner can show it again
    ''' without reloading.
    ''' </summary>
    Private Sub dfrmPrivilegeQueryCreate_Closing(ByVal sender As Object, _
           ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            Me.Hide()
            e.Cancel = True
        Catch ex As Exception

        End Try
    End Sub
    Private prevObjtofind As Object
    ''' <summary>
    ''' Set by the opener; btnQuery forwards the query only when this is a frmPrivilege, otherwise
    ''' the click does nothing.
    ''' </summary>
    Public curObjtoQuery As Object
    Private prevTexttofind As String = ""
    Private curTexttofind As String = ""

    Private WithEvents dv As System.Data.DataView
    ''' <summary>
    ''' Filtered by the group combo; its row order defines the consumer combo, where item i (i &gt;=
    ''' 1) is view row i-1.
    ''' </summary>
    Private WithEvents dvConsumers As DataView
    Dim startRow, startCol, curRow, curCol As Long
    Dim directionDown As Boolean = True
    Dim cntFound As Long
    Private startSlowThread As System.Threading.Thread
    Dim bDontDisplayMsg As Boolean = True
    ''' <summary>
    ''' Parallel to cbof_Group items; index 0 holds "" for the All entry, then one group ID per
    ''' group name.
    ''' </summary>
    Private arrGroupID As New ArrayList
    ''' <summary>
    ''' Parallel to cbof_ConsumerName items: "" for All, then the view positions 0, 1, 2 and so on.
    ''' </summary>
    Private arrConsumerCMIndex As New ArrayList
    Private da As System.Data.OleDb.OleDbDataAdapter
    Private daConsumers As System.Data.OleDb.OleDbDataAdapter
    Private ds As DataSet


    Private dsConsumers As DataSet
    Public CM As System.Windows.Forms.CurrencyManager
    Private CMConsumers As System.Windows.Forms.CurrencyManager
    Private dtConsumers As DataTable

    ''' <summary>
    ''' Stays True until startSlow_Invoker finishes, in its Finally block, whether or not it failed.
    ''' </summary>
    Private bStarting As Boolean = True
    Private doorTable As System.Data.DataTable
    Private dvDoorTable As System.Data.DataView
    Private doorTable2 As System.Data.DataTable
    Private dvDoorTable2 As System.Data.DataView
    ''' <summary>
    ''' When True, the door combo holds only a given door list without an All entry, so btnQuery
    ''' passes its text even at index 0.
    ''' </summary>
    Private bControlByDoors As Boolean = False
    ''' <summary>
    ''' Builds one display string per consumer: number, tab, name, an extra tab when the name is
    ''' under 8 bytes, then tab, "-", card number, " -", work number, with eight spaces for a null
    ''' card or work number. E.g. number 12, name "Li" (4 bytes), no card, work number 7 gives "12",
    ''' tab, "Li", two tabs, "-", nine spaces, "-7".
    ''' </summary>
    Private Sub _dataTableLoad()
        Dim cn As New OleDbConnection(g_cnStrAcc)

        dsConsumers = New DataSet("Users")


        Dim sqlstr As String
        ' Both branches produce the same string, written in SQL Server syntax (CONVERT, CASE,
        ' char) or Access syntax (CStr, IIF, chr).
        If wgTools.isSqlServer Then
            sqlstr &= " SELECT f_ConsumerID, f_GroupName, " & _
            " CONVERT(nvarchar(50),([f_ConsumerNo])) + char(9) + [f_ConsumerName] " & _
             " + CASE WHEN Datalength([f_ConsumerName])<8 THEN char(9) ELSE '' END"

            sqlstr &= " +  char(9) + '-'  + CASE WHEN [f_CardNO]  IS NULL THEN '        ' ELSE  [f_CardNO]   END  "
            sqlstr &= " + ' -'  + CASE WHEN [f_WorkNo]  IS NULL THEN '        ' ELSE  CONVERT(nvarchar(50),[f_WorkNo])   END  "
            sqlstr &= " as [f_UserFullName] " & _
                " FROM [v_b_ConsumerIDCard]  "
        Else
            sqlstr &= " SELECT f_ConsumerID, f_GroupName, " & _
            " CStr([f_ConsumerNo]) + chr(9) + [f_ConsumerName]" & _
            " + IIF(LENB([f_ConsumerName]) < 8, chr(9),'')  "

            sqlstr &= " + chr(9) + '-'  +  IIF(ISNULL([f_CardNO]),'        ',([f_CardNO]))   "
            sqlstr &= " + ' -'  +  IIF(ISNULL([f_WorkNo]),'        ',[f_WorkNo])   "
            sqlstr &= " as [f_UserFullName] " & _
                " FROM [v_b_ConsumerIDCard]  "
        End If

        Dim cmdConsumers As New OleDbCommand( _
               sqlstr, cn)
        daConsumers = New OleDbDataAdapter(cmdConsumers)
        Try
            dsConsumers.Clear()
            ' Fill opens and closes the connection itself, so no explicit Open or Close is needed
            ' here.
            daConsumers.Fill(dsConsumers, "Consumers")
            dtConsumers = dsConsumers.Tables("Consumers")
            dvConsumers = New DataView(dtConsumers)
            dvConsumers.RowFilter = ""

            Try
                ' Using the display string as key needs it to be unique; if setting the key fails,
                ' the error is only logged and the table is used without a key.
                Dim pk(1) As Data.DataColumn
                pk(0) = dtConsumers.Columns("f_UserFullName")
                dtConsumers.PrimaryKey = pk
                dtConsumers.AcceptChanges()
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Fills the group combo with All followed by group names in name order, keeping arrGroupID in
    ''' step; rdr(0) and rdr(1) are read by position, so t_b_Group must list the ID before the name.
    ''' </summary>
    Private Sub _dataTableGroupLoad()
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Dim rdr As OleDbDataReader
        Dim strGroupName, strGroupID As String
        Try
            Dim cmd As New OleDbCommand("SELECT * from t_b_Group order by f_GroupName ASC", cn)
            Try
                cn.Open()
                rdr = cmd.ExecuteReader()
                cbof_Group.Items.Add(resStr.GetString("strALL"))
                arrGroupID.Add("")
                While rdr.Read()
                    strGroupName = wgTools.SetObjToStr(rdr(1))
                    strGroupID = wgTools.SetObjToStr(rdr(0))
                    cbof_Group.Items.Add(strGroupName)
                    arrGroupID.Add(strGroupID)
                End While
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                cn.Close()
            End Try
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' Runs even if the read failed, so it may receive only the All entry.
        getGroups(cbof_Group, arrGroupID)
    End Sub

    ''' <summary>
    ''' Rebuilds the door combo from doors that are enabled and whose controller is enabled, ordered
    ''' by controller number and then door number.
    ''' </summary>
    Private Sub _allDoordataRefresh()
        Dim str1, str2 As String
        Try

            cboDoor.Items.Clear()
            cboDoor.Items.Add(resStr.GetString("strAll"))
            Dim cn As New OleDbConnection(g_cnStrAcc)
            Dim cmd As New OleDbCommand("Select * from v_b_door where f_doorEnabled=1 and f_ControllerEnabled=1", cn)
            If str2 = "" Then
                str1 = "Select * from v_b_door where f_doorEnabled=1 and f_ControllerEnabled=1 "
            Else
                ' With an explicit door ID list, the All entry is dropped and bControlByDoors
                ' makes btnQuery treat every entry as a real door.
                Me.cboDoor.Items.Clear()
                bControlByDoors = True
                str1 = "Select * from v_b_door where f_doorEnabled=1 and f_ControllerEnabled=1 and  " & _
                        "f_DoorID IN " & str2
            End If

            ' Null controller numbers sort as 0; in Access, "0 &" prepends a zero before CLNG, so
            ' a null gives "0" and 5 gives "05", which is 5.
            If wgTools.isSqlServer Then
                str1 = str1 & " ORDER BY  CONVERT(Integer , ISNULL(f_ControllerNO,0)), f_DoorNO"
            Else 'Access
                str1 = str1 & " ORDER BY CLNG(0 & [f_ControllerNO]), f_DoorNO"
            End If


            cmd.CommandText = str1
            Dim rdr As OleDbDataReader
            Dim strGroupName, strGroupID As String
            Try
                cn.Open()
                rdr = cmd.ExecuteReader()
                Do While rdr.Read()
                    strGroupID = wgTools.SetObjToStr(rdr("f_DoorFullName"))
                    Me.cboDoor.Items.Add(strGroupID)
                Loop
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                cn.Close()
            End Try
            ' Selecting the first entry makes the default query cover all doors when All is
            ' present.
            If cboDoor.Items.Count > 0 Then
                cboDoor.SelectedIndex = 0
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the background thread started in Load, so the consumer query does not block the UI;
    ''' BeginInvoke then queues the control work on the form's own thread. The data load must come
    ''' first, because the group handler triggered later reads dvConsumers.
    ''' </summary>
    Public Sub startSlow()
        Dim delegateSlow As New System.Windows.Forms.MethodInvoker(AddressOf startSlow_Invoker)

        Dim oldc As Windows.Forms.Cursor
        oldc = Windows.Forms.Cursor.Current
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            _dataTableLoad()
            Me.BeginInvoke(delegateSlow)
        Catch ex As Exception

        End Try
        Windows.Forms.Cursor.Current = oldc
    End Sub
    ''' <summary>
    ''' Runs on the UI thread: groups first, then doors, then the default selections.
    ''' </summary>
    Public Sub startSlow_Invoker()
        Dim oldc As Windows.Forms.Cursor
        oldc = Windows.Forms.Cursor.Current
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            ' Lets pending paint and input messages run before the blocking database reads that
            ' follow.
            Application.DoEvents()
            _dataTableGroupLoad()
            cboDoor.Items.Clear()
            cboDoor.Items.Add(resStr.GetString("strAll"))
            Dim cn As New OleDbConnection(g_cnStrAcc)
            Dim cmd As New OleDbCommand("Select * from v_b_door where f_doorEnabled=1 and f_ControllerEnabled=1", cn)

            _allDoordataRefresh()

            ' Moving from the initial -1 to 0 raises SelectedIndexChanged, which fills the
            ' consumer combo, so the next line has an index 0 to select.
            cbof_Group.SelectedIndex = 0
            cbof_ConsumerName.SelectedIndex = 0
            replaceStr4Control(Me, True)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Windows.Forms.Cursor.Current = oldc
            ' The cursor always ends as Default, whatever was saved in oldc.
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            bStarting = False
        End Try

    End Sub

    Private Sub dfrmPrivilegeQueryCreate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' IsBackground lets the process exit even if this thread is still loading; its UI culture
        ' follows g_CultureInfoStr.
        startSlowThread = New System.Threading.Thread(AddressOf startSlow)
        startSlowThread.CurrentUICulture = New System.Globalization.CultureInfo(g_CultureInfoStr, False)
        startSlowThread.IsBackground = True
        startSlowThread.Start()
    End Sub

    Private Sub cbof_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbof_Group.SelectedIndexChanged
        Try
            Dim i As Integer
            ' Index 0 with an empty ID is the All entry and clears the filter. Any other group
            ' matches its own name or names starting with it plus a backslash, so "Sales" also
            ' matches "Sales\East"; quotes are doubled for the filter literal.
            If cbof_Group.SelectedIndex = 0 AndAlso arrGroupID(0) = "" Then
                dvConsumers.RowFilter = ""
            Else
                Dim groupText As String = cbof_Group.Text.Replace("'", "''")
                dvConsumers.RowFilter = " (f_GroupName = '" + groupText & "' ) OR (f_GroupName like '" + groupText & "\%')"
            End If

            cbof_ConsumerName.Items.Clear()
            arrConsumerCMIndex.Clear()
            cbof_ConsumerName.Items.Add(resStr.GetString("strALL"))
            arrConsumerCMIndex.Add("")
            ' Keeps combo item i+1 tied to view row i, which btnQuery relies on.
            For i = 0 To dvConsumers.Count - 1
                cbof_ConsumerName.Items.Add(dvConsumers(i)("f_UserFullName"))
                arrConsumerCMIndex.Add(i)
            Next
            cbof_ConsumerName.SelectedIndex = 0
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The same check runs again in btnQuery before any query is built.
    ''' </summary>
    Private Sub cbof_ConsumerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbof_ConsumerName.Leave
        checkUserValid(Me.cbof_ConsumerName)
    End Sub
    Private dfrmFind1 As New dfrmFind
    ''' <summary>
    ''' Ctrl+F or F3 opens the shared find dialog on the focused list or combo, or on the consumer
    ''' combo when the form itself raised the key; a visible dialog is left alone. Enter runs the
    ''' query.
    ''' </summary>
    Private Sub dfrmPrivilegeQueryCreate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cbof_Group.KeyDown, cbof_ConsumerName.KeyDown
        Try
            If e.Control And e.KeyCode = Asc("F") OrElse e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                ElseIf dfrmFind1.Visible Then
                    Exit Sub
                End If
                If TypeOf Me.ActiveControl Is ListBox OrElse TypeOf Me.ActiveControl Is ComboBox Then

                    dfrmFind1.setObjtoFind(Me.ActiveControl) 'find the control being handled
                    dfrmFind1.Show()

                ElseIf sender Is Me Then
                    dfrmFind1.setObjtoFind(cbof_ConsumerName)
                    dfrmFind1.Show()

                Else
                    dfrmFind1.setObjtoFind(sender)
                    dfrmFind1.Show()
                End If
            End If
            If e.KeyCode = Keys.Enter Then
                btnQuery.PerformClick()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub clbReader_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Turns the current selections into a consumer condition and a door name, and passes both to
    ''' the frmPrivilege owner.
    ''' </summary>
    Private Sub btnQuery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQuery.Click
        bDontDisplayMsg = False


        btnQuery.Enabled = False
        Dim objCursor As System.Windows.Forms.Cursor
        objCursor = Windows.Forms.Cursor.Current
        Dim ConsumerNameStr, GroupNameStr, DoorNameStr, ConsumerGroupStr, ConsumerNoStr, DoorNOstr As String


        Dim RtruID As String = "000"
        ConsumerNoStr = "000"
        Dim ConsumerID As String = "000"
        ConsumerGroupStr = "000"
        DoorNOstr = "000"
        ConsumerNameStr = ""
        GroupNameStr = ""
        DoorNameStr = ""

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        btnQuery.Enabled = False
        Try

            If checkUserValid(cbof_ConsumerName) = False Then
                btnQuery.Enabled = True
                Exit Sub
            End If
            Dim ConditionConsumerIDstr As String

            If cbof_ConsumerName.Text <> resStr.GetString("strALL") Then

                ' Subtracts one because combo index 0 is All; e.g. item 3 reads view row 2, so
                ' view and combo must still match the last group change.
                ConditionConsumerIDstr = " AND ([f_ConsumerID]= " & dvConsumers.Item(cbof_ConsumerName.SelectedIndex - 1).Item("f_ConsumerID") & ")  "

            Else
                ' With neither a consumer nor a real group selected, ConditionConsumerIDstr is
                ' left as Nothing.
                If (Not cbof_Group.Text = resStr.GetString("strALL")) And (Not cbof_Group.Text = "") Then
                    Dim groupText As String = cbof_Group.Text.Replace("'", "''")
                    ConditionConsumerIDstr = " AND ((f_GroupName = '" + groupText & "' ) OR (f_GroupName like '" + groupText & "\%'))"
                End If
            End If

            Dim doorname As String = ""
            If bControlByDoors Then
                doorname = cboDoor.Text
            Else
                ' Index 0 is the All entry here, sent as an empty door name.
                If cboDoor.SelectedIndex = 0 Then
                    doorname = ""
                Else
                    doorname = cboDoor.Text
                End If

            End If

            If TypeOf curObjtoQuery Is frmPrivilege Then
                CType(curObjtoQuery, frmPrivilege).QueryWithCondition(doorname, ConditionConsumerIDstr)
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
        End Try
        ' Errors above are caught and reported, so the button is always re-enabled here.
        btnQuery.Enabled = True
    End Sub

End Class
