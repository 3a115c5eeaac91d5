' A modal dialog that lets the user pick one shift, or a rest entry, and returns its ID. On load
' it reads t_b_ShiftSet and fills a combo box with "ID-name" strings. It fills arrShiftID in step
' with the combo box, so each item index maps to a shift ID. OK copies the ID at the selected
' index into shiftid and closes with DialogResult.OK.
Option Strict On
Option Explicit On 

Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Color

Partial Public Class dfrmShiftEdit

#Region " windows基本代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' The Load handler reads strRest from this manager, so it must exist before Load runs.
        Me.resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        Me.resStr.IgnoreCase = True
    End Sub

#End Region

    ''' <summary>
    ''' Stays -1 unless OK is clicked; the caller reads it after the dialog closes, and 0 means
    ''' rest.
    ''' </summary>
    Public shiftid As Integer = -1
    Private resStr As System.Resources.ResourceManager
    Private dsSelectedUser As DataSet
    Dim arrGroupID As ArrayList = New ArrayList
    Dim arrConsumerCMIndex As ArrayList = New ArrayList
    Dim da As OleDbDataAdapter
    Dim daConsumers As OleDbDataAdapter
    Dim ds As DataSet
    Dim dsConsumers As DataSet
    Dim dsShift As DataSet
    ' 班次
    Dim dtOptionalShift As DataTable
    ''' <summary>
    ''' Kept in step with cbof_shift.Items; for example, item index 2 holds the ID of the second
    ''' shift row.
    ''' </summary>
    Private arrShiftID As ArrayList = New ArrayList
    Private arrSelectedShiftID As ArrayList = New ArrayList
    Private CM As CurrencyManager
    Private CMConsumers As CurrencyManager
    Private dtConsumers As DataTable
    Private WithEvents dv As DataView
    Private WithEvents dvConsumers As DataView
    Private bStarting As Boolean = True

    Private Sub dfrmShiftEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim OleCn As New OleDbConnection(iCCardGlobal.g_cnStrAcc)
        dsConsumers = New DataSet("Users")
        Try
            Dim OleCm As OleDbCommand
            ' SQL Server needs CONVERT and + to join the ID and name, while Access joins them with
            ' &.
            If wgTools.isSqlServer Then
                OleCm = New OleDbCommand("SELECT CONVERT(nvarchar(50),[f_ShiftID]) + '-" & _
                "' + [f_ShiftName] as f_ShiftFullName, [f_ShiftID] from t_b_ShiftSet order by f_ShiftID ASC", OleCn)
            Else
                OleCm = New OleDbCommand("SELECT [f_ShiftID] & '-" & _
                "' & [f_ShiftName] as f_ShiftFullName, [f_ShiftID] from t_b_ShiftSet order by f_ShiftID ASC", OleCn)
            End If

            Try
                Me.arrShiftID.Clear()
                Me.cbof_shift.Items.Clear()
                ' The rest entry goes in first, so index 0 maps to ID 0 even if the query fails.
                Me.arrShiftID.Add("0")
                Me.cbof_shift.Items.Add("0*-" + Me.resStr.GetString("strRest"))
                Dim OleDa As New OleDbDataAdapter(OleCm)
                OleDa.Fill(dsConsumers, "OptionalShift")
                Me.dtOptionalShift = dsConsumers.Tables("OptionalShift")
                If Me.dtOptionalShift.Rows.Count > 0 Then
                    For i As Integer = 0 To Me.dtOptionalShift.Rows.Count - 1
                        Me.cbof_shift.Items.Add(Me.dtOptionalShift.Rows(i).Item(0))
                        Me.arrShiftID.Add(Me.dtOptionalShift.Rows(i).Item(1))
                    Next
                End If

            Catch ex As Exception
                iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                OleCn.Close()
            End Try
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        ' This runs outside the Try, so index 0 is selected even when loading fails, and btnOK
        ' always has a valid index.
        Me.cbof_shift.SelectedIndex = 0

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'Shift ID
        shiftid = CInt(Me.arrShiftID(Me.cbof_shift.SelectedIndex))
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel leaves shiftid unchanged.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


End Class
