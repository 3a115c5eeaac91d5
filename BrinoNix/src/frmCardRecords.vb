' Holds the state of a Windows Forms window that reads card records through OleDb: adapters,
' datasets and currency managers for the records and for a consumer list, fields for a background
' loading thread, and an array of datasets paired with an array of loaded flags. It also holds the
' designer's toolbar commands, grid and filter controls. The constructor builds the designer
' controls first and only then creates the resource manager for localized strings. Dispose
' releases the designer's component container before the base form cleans up.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Threading
Imports WgInfoProc.WgSql.WgSqlAdo
Imports WgInfoProc.WgSql.WgSqlCss
Imports WgInfoProc.WgSql.OldCSSFunc
Imports WgInfoProc.WgStr
Imports C1.C1Excel
Partial Public Class frmCardRecords
    Inherits System.Windows.Forms.Form

#Region " initialize "
    ''' <summary>
    ''' In Visual Basic, field initializers run after MyBase.New and before the rest of the
    ''' constructor body, so both lists already exist, empty, when InitializeComponent runs.
    ''' </summary>
    Dim arrGroupID As New ArrayList
    Dim arrConsumerCMIndex As New ArrayList
    Private da As OleDbDataAdapter
    Private daConsumers As OleDbDataAdapter
    Private ds As DataSet
    Private dsConsumers As DataSet
    Public CM As CurrencyManager
    Private CMConsumers As CurrencyManager
    Private dtConsumers As DataTable
    ''' <summary>
    ''' Starts True, so the form counts as still starting until some code sets it to False.
    ''' </summary>
    Private bStarting As Boolean = True
    Private dvDoorTable2 As DataView
    Private doorTable As DataTable
    Private bControlByDoors As Boolean = False

    Private cardRecIDMax As Long = 0
    Private cardRecIDMin As Long = 0
    Private cardRecCount As Long = 0
    Private sqlcmdGetRec As OleDb.OleDbCommand
    Private loadDataThread As Threading.Thread
    ''' <summary>
    ''' These arrays are declared without bounds, so they are Nothing until they are sized or
    ''' assigned, and indexing them before that throws a NullReferenceException.
    ''' </summary>
    Private dsAll() As DataSet
    Private bDsAllLoaded() As Boolean
    Private bAllDataLoaded As Boolean
    Private loadedDsIndex As Long
    ''' <summary>
    ''' These are consecutive indices 0 through 6, giving seven positions, and each constant must
    ''' keep a distinct value so that no two share a slot.
    ''' </summary>
    Const LOC_READERNAME As Integer = 0
    Const LOC_STARTID As Integer = 1
    Const LOC_ENDID As Integer = 2
    Const LOC_STARTDATETIME As Integer = 3
    Const LOC_ENDDATETIME As Integer = 4
    Const LOC_GROUPNAME As Integer = 5
    Const LOC_USERID As Integer = 6
    Private moreReaderNameFilter As String = ""
    Private startSlowThread As Threading.Thread
    Private bDontDisplayMsg As Boolean = True
    ''' <summary>
    ''' Created by the field initializer along with the form, so this field holds one dialog
    ''' instance for the whole life of the form.
    ''' </summary>
    Private dfrmFind1 As New dfrmFind

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' Me.Name is read only after InitializeComponent, so the resource base name follows the
        ' form's Name at that point. With the name frmCardRecords it becomes
        ' "BrinoNix.frmCardRecordsStr", and renaming the form changes which resource set is looked
        ' up.
        resStr = New Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        ' With IgnoreCase set, GetString matches resource keys regardless of letter case, so
        ' "Title" and "TITLE" find the same entry.
        resStr.IgnoreCase = True
        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub
#End Region

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call and not during finalization, so
        ' managed components are released only in that case.
        If disposing Then
            ' components stays Nothing when the designer added no components, so this check avoids
            ' calling Dispose on Nothing.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Dispose runs on both paths so that the form's own handle and resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    Friend WithEvents C1CMnuMain As C1.Win.C1Command.C1ContextMenu
    Friend WithEvents C1CommandLink2 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdAdjustAll As C1.Win.C1Command.C1Command
    ''' <summary>
    ''' resStr stays Nothing until the constructor assigns it after InitializeComponent, so no
    ''' handler that fires during InitializeComponent can use it.
    ''' </summary>
    Private resStr As System.Resources.ResourceManager
    Friend WithEvents imgTool As System.Windows.Forms.ImageList
    Friend WithEvents C1ToolBar1 As C1.Win.C1Command.C1ToolBar
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdQuery As C1.Win.C1Command.C1Command
    Friend WithEvents cmdGetCardRecords As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdPrint As C1.Win.C1Command.C1Command
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents C1CommandDock2 As C1.Win.C1Command.C1CommandDock
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents C1TDBMain As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboStart As System.Windows.Forms.ComboBox
    Friend WithEvents cboEnd As System.Windows.Forms.ComboBox
    Friend WithEvents dtpStartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEndTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbof_ConsumerName As System.Windows.Forms.ComboBox
    Friend WithEvents C1CommandLink5 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdExportToExcel As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink6 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdSaveLayout As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink7 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdRestoreDefaultLayout As C1.Win.C1Command.C1Command
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboReader As System.Windows.Forms.ComboBox
    Friend WithEvents clbReader As System.Windows.Forms.CheckedListBox
    Friend WithEvents C1CommandLink8 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdCameraView As C1.Win.C1Command.C1Command
    Friend WithEvents TimerStartSlow As System.Windows.Forms.Timer
#End Region
End Class
