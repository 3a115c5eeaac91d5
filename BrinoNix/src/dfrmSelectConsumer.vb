' A dialog for picking consumers: a background thread loads every consumer with attendance enabled
' and a non-null name, and the form shows them in two list boxes, optional and selected. Both
' lists are DataViews over one table, split by the f_FirstCard_Enabled column. The add and remove
' buttons only flip that column, so rows move between the lists without being copied. Load starts
' startSlow, which fills the data and then posts startSlow_Invoker to the UI thread to bind the
' lists. The OK button then returns the IDs of the selected rows as a comma-separated string.
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Diagnostics
Imports System.Net.Dns
Imports System.Globalization
Imports System.Threading
Public Class dfrmSelectConsumer
    Inherits System.Windows.Forms.Form


    Public DoorID As String = 0
    ''' <summary>
    ''' Filled by OK with each selected f_ConsumerID followed by a comma, ending in "0"; for
    ''' example, IDs 3 and 7 give "3,7,0".
    ''' </summary>
    Public strRetValue As String = ""

    Private resStr As System.Resources.ResourceManager


    Public Sub New()
        MyBase.New()

        'Windows 窗体设计器所必需的
        InitializeComponent()

        ' The resource name is built from the form's Name plus "Str" under the BrinoNix namespace,
        ' so renaming the form changes which resources are looked up.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub
    Private ds As New DataSet
    Private dtConsumers As DataTable
    Private dvOptionConsumers As DataView
    Private cmOptionConsumers As System.Windows.Forms.CurrencyManager
    Private dvGroupedConsumers As DataView
    Private cmGroupedConsumers As System.Windows.Forms.CurrencyManager
    ''' <summary>
    ''' Set to True by each add or remove action once the selection changes.
    ''' </summary>
    Private bNeedUpdateDoorFirstCardsUsers As Boolean = False
    Private controllerID As Long = 0
    Private controllerSN As String = "0"
    Private moreCards_GoInOut As Long = 0
    Private doorNo As Long = 0
    Private startSlowThread As System.Threading.Thread
    ''' <summary>
    ''' Created with the form; KeyDown creates it again if it has been set to Nothing.
    ''' </summary>
    Dim dfrmFind1 As New dfrmFind

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub startSlow()

        'object of MethodInvoker delegate
        Dim myInvoker As New MethodInvoker(AddressOf Me.startSlow_Invoker)

        Cursor.Current = Cursors.WaitCursor
        Dim x As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Dim cn As OleDb.OleDbConnection = Nothing
        Try
            Dim cmd As OleDb.OleDbCommand
            cn = New OleDb.OleDbConnection(g_cnStrAcc)
            If cn.State = ConnectionState.Closed Then cn.Open()

            Dim cmdText As String
            ' SQL Server needs CONVERT and Access needs CStr, but both branches build the same
            ' "No- Name" display text. Both also return a constant 0 flag, so every loaded row
            ' starts in the optional list.
            If wgTools.isSqlServer Then
                cmdText = " SELECT v_b_ConsumerIDCard.f_ConsumerID,v_b_ConsumerIDCard.f_ConsumerNo,  CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName], 0 as f_FirstCard_Enabled "
            Else
                cmdText = " SELECT v_b_ConsumerIDCard.f_ConsumerID,v_b_ConsumerIDCard.f_ConsumerNo, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName], 0 as f_FirstCard_Enabled "

            End If
            cmdText = cmdText & "    FROM [v_b_ConsumerIDCard]  WHERE ((v_b_ConsumerIDCard.f_AttendEnabled)=1) and  [f_ConsumerName] is not null"
            cmd = New OleDb.OleDbCommand(cmdText, cn)
            Dim da As New OleDb.OleDbDataAdapter(cmd)
            da.Fill(ds, "Consumers")

            dtConsumers = ds.Tables("Consumers")
            dvOptionConsumers = New DataView(dtConsumers)
            dvGroupedConsumers = New DataView(dtConsumers)
            ' Both views filter the same table, so a row with flag 0 appears only on the left and
            ' a row above 0 appears only on the right.
            dvOptionConsumers.RowFilter = "f_FirstCard_Enabled = 0 "
            dvGroupedConsumers.RowFilter = "f_FirstCard_Enabled > 0 "

            If cn.State = ConnectionState.Open Then cn.Close()

            ' List controls must be bound on the UI thread, so the binding is posted to the UI
            ' thread without waiting. This happens only after both views exist.
            Me.BeginInvoke(myInvoker)

        Catch ex As Exception
            ' On failure the views are never built and the invoker is not posted, so both lists
            ' stay empty.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            If cn IsNot Nothing AndAlso cn.State = ConnectionState.Open Then cn.Close()
        End Try
        Cursor.Current = Cursors.Default
    End Sub


    Sub startSlow_Invoker()
        Try
            lstOptionalUsers.DisplayMember = "f_UserFullName"
            lstOptionalUsers.DataSource = dvOptionConsumers
            ' The CurrencyManager tracks the highlighted row of each list; the single add and
            ' remove handlers read its Position.
            cmOptionConsumers = CType(lstOptionalUsers.BindingContext.Item(dvOptionConsumers), System.Windows.Forms.CurrencyManager)

            lstSelectedUsers.DisplayMember = "f_UserFullName"
            lstSelectedUsers.DataSource = dvGroupedConsumers
            cmGroupedConsumers = CType(lstSelectedUsers.BindingContext.Item(dvGroupedConsumers), System.Windows.Forms.CurrencyManager)

            ' The timer only keeps the wait cursor on; it is stopped once binding has finished.
            Me.TimerStartSlow.Enabled = False
            ' Use the default cursor whose shape is an arrow.
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub dfrmSelectConsumer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim x As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Me.KeyPreview = True
        Try
            ' Loading runs off the UI thread so the form can show at once. The thread gets the
            ' application culture, and IsBackground lets the process exit while the query is still
            ' running.
            Me.startSlowThread = New Threading.Thread(AddressOf startSlow)
            Me.startSlowThread.CurrentUICulture = New CultureInfo(g_CultureInfoStr, False)
            Me.startSlowThread.IsBackground = True
            Me.startSlowThread.Start()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' Restored right away because Load returns before the thread has finished.
        Cursor.Current = x

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim x As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Dim rowCount As Long = 0
        Try
            Dim i As Long
            Dim strTemp As String = ""
            ' With no selected rows, strRetValue keeps its earlier value and the dialog returns No
            ' instead of Yes.
            If dvGroupedConsumers.Count > 0 Then
                For i = 0 To dvGroupedConsumers.Count - 1
                    strTemp = strTemp & (dvGroupedConsumers(CInt(i)).Item("f_ConsumerID") & ",")
                Next
                strTemp = strTemp & CStr(0)
                rowCount = 1
            End If
            If rowCount > 0 Then
                Me.strRetValue = strTemp
                Me.DialogResult = DialogResult.Yes
            Else
                Me.DialogResult = DialogResult.No
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            ' Any error while building the string returns Cancel, but the form still closes below.
            Me.DialogResult = DialogResult.Cancel
        End Try
        Cursor.Current = x
        Me.Close()
    End Sub

    Private Sub lstOptionalUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstOptionalUsers.DoubleClick
        btnAddOneUser.PerformClick()
    End Sub

    Private Sub btnAddOneUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOneUser.Click
        ' Double-clicking the list calls PerformClick, so this check stops the action when the
        ' button is disabled.
        If Not Me.btnAddOneUser.Enabled Then Exit Sub
        Try
            ' Position is -1 when the optional list is empty, which leaves nothing to move.
            If cmOptionConsumers.Position >= 0 Then
                ' Setting the flag to 1 makes the row fail the optional view's filter and pass the
                ' selected view's filter. AcceptChanges commits the edit in the table.
                dvOptionConsumers(cmOptionConsumers.Position).Item("f_FirstCard_Enabled") = 1
                dtConsumers.AcceptChanges()
                bNeedUpdateDoorFirstCardsUsers = True
                Me.Refresh()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnAddAllUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAllUsers.Click
        If Not Me.btnAddAllUsers.Enabled Then Exit Sub
        Try

            Dim i As Long

            ' Loops over the table rather than the view, so every row with flag 0 moves to the
            ' selected list in one pass.
            For i = 0 To dtConsumers.Rows.Count - 1
                If dtConsumers.Rows(CInt(i)).Item("f_FirstCard_Enabled") = 0 Then
                    dtConsumers.Rows(CInt(i)).Item("f_FirstCard_Enabled") = 1
                End If
            Next

            dtConsumers.AcceptChanges()

            bNeedUpdateDoorFirstCardsUsers = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub btnDeleteOneUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteOneUser.Click
        If Not Me.btnDeleteOneUser.Enabled Then Exit Sub
        Try
            ' Position is -1 when the selected list is empty.
            If cmGroupedConsumers.Position >= 0 Then
                ' Setting the flag back to 0 returns the row to the optional list.
                dvGroupedConsumers(cmGroupedConsumers.Position).Item("f_FirstCard_Enabled") = 0
                dtConsumers.AcceptChanges()
                bNeedUpdateDoorFirstCardsUsers = True
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub btnDeleteAllUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAllUsers.Click
        If Not Me.btnDeleteAllUsers.Enabled Then Exit Sub
        Try
            Dim i As Long

            For i = 0 To dtConsumers.Rows.Count - 1
                ' Flags are only ever 0 or 1 in this form, so resetting the rows that hold 1
                ' clears the whole selection.
                If dtConsumers.Rows(CInt(i)).Item("f_FirstCard_Enabled") = 1 Then
                    dtConsumers.Rows(CInt(i)).Item("f_FirstCard_Enabled") = 0
                End If
            Next
            dtConsumers.AcceptChanges()
            bNeedUpdateDoorFirstCardsUsers = True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub lstSelectedUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelectedUsers.DoubleClick
        btnDeleteOneUser.PerformClick()
    End Sub

    Private Sub dfrmSelectConsumer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Ctrl+F or F3 opens the find window. A window that is already visible is left alone
            ' rather than being retargeted.
            If (e.Control And e.KeyCode = Keys.F) OrElse e.KeyCode = Keys.F3 Then
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind
                ElseIf dfrmFind1.Visible Then
                    Exit Sub
                End If

                ' The focused list box is searched if there is one; otherwise the optional list is
                ' searched.
                If TypeOf (Me.ActiveControl) Is ListBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    dfrmFind1.setObjtoFind(Me.lstOptionalUsers)
                    dfrmFind1.Show()
                End If
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub TimerStartSlow_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerStartSlow.Tick
        ' Fires while loading is in progress and re-applies the wait cursor until
        ' startSlow_Invoker stops the timer.
        Cursor.Current = Cursors.WaitCursor
    End Sub

End Class
