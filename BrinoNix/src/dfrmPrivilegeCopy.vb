' Declares part of a Windows form that keeps user and door lists in DataTables, DataViews and
' OleDb adapters, with separate selected-user tables for copying. It also holds communication
' retry settings and per-controller access state. The constructor builds the designer layout,
' creates a resource manager named after the form, and then calls getIntervalComport4SingleClient.
Imports System.Data.OleDb
Imports System.Threading
Imports wgFirmwareUpgrade.wgFirmwareUpgradeInterface
Imports wgFirmwareUpgrade.wgFirmwareUpgrade
Imports Microsoft.VisualBasic.FileIO

Partial Public Class dfrmPrivilegeCopy
    Inherits System.Windows.Forms.Form
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents btnDeleteOneUser4Copy As System.Windows.Forms.Button
    Friend WithEvents btnCopyPass As System.Windows.Forms.Button
    Friend WithEvents btnAddOneUser4Copy As System.Windows.Forms.Button
    Friend WithEvents btnCopyPassAndUpload As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
#Region " Windows 窗体设计器生成的代码 "

    ''' <summary>
    ''' Me.Name is read only after InitializeComponent has run, so the resource base name uses the
    ''' form name left by that call, for example "BrinoNix.dfrmPrivilegeCopyStr".
    ''' </summary>
    Public Sub New()

        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())

        ' Case-insensitive lookup lets resource keys match however their capitalisation is
        ' written.
        resStr.IgnoreCase = True

        ' Runs last, once both the layout and the resource manager exist.
        getIntervalComport4SingleClient()


    End Sub

    '窗体重写 dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Contained components are released only on an explicit dispose; the base class is called
        ' in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '为 Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer


#End Region

    Dim resStr As System.Resources.ResourceManager
    Dim dtOptionalDoors As DataTable
    Dim dtSelectedDoors As DataTable
    Dim arrGroupID As New ArrayList
    Dim dtOptionalUsers As DataTable

    Dim dtSelectedUsers As DataTable
    Dim dtSelectedUsers4Copy As DataTable

    Dim dvOptionalUsers As DataView
    Dim dvSelectedUsers As DataView
    Dim dvSelectedUsers4Copy As DataView

    Dim ds As DataSet
    Dim dsSelectedUser As DataSet
    Dim daOptionalDoor As OleDbDataAdapter
    Dim daSelectedDoor As OleDbDataAdapter
    Dim daOptionalUser As OleDbDataAdapter
    Dim daSelectedUser As OleDbDataAdapter
    Dim usersNum As Integer

    Dim curControlSegID As Integer = 1
    ''' <summary>
    ''' A VB upper bound of 256 gives 257 slots, indices 0 through 256.
    ''' </summary>
    Dim controlSegIDList(256) As Integer
    ''' <summary>
    ''' Row filter that keeps only rows whose bSelected column equals 0.
    ''' </summary>
    Dim optionalUserRowfilter As String = " bSelected = 0"

    Dim startSlowThread As Thread

    Dim bFirstGroupChanged As Boolean = True
    Dim m_groupFilter As String = ""

    Dim iFirmwareVersion As Long = 0
    Dim arrControlSN As New ArrayList
    ''' <summary>
    ''' Both access arrays start with one element at index 0 and are indexed alongside arrControlSN.
    ''' </summary>
    Dim arrControlAllowAccess(0) As Integer
    Dim arrControlAllowAccessStartTime(0) As Date
    ''' <summary>
    ''' The access states are -1, 0 and 1, so a plain Integer compare tells not connected, denied
    ''' and allowed apart.
    ''' </summary>
    Const ALLOWACCESS_NOT_CONNECTED As Integer = -1
    Const ALLOWACCESS_FALSE As Integer = 0
    Const ALLOWACCESS_TRUE As Integer = 1
    Dim newInfo As String = ""
    Dim runerror As Long
    ''' <summary>
    ''' Separator used to join several items into one string.
    ''' </summary>
    Const ITEMSEPARATOR As String = ";"
    ''' <summary>
    ''' Kept as the string "-1" rather than a number.
    ''' </summary>
    Dim DefaultComPort As String = "-1"
    Dim bDataServer As Boolean = False
    Dim commTimeOut As Integer = 1000
    Dim triesMax As Integer = 3
    Dim tryInterval As Integer = 300
    Dim watchTimeout As Integer = 300
    Dim watchTries As Integer = 2
    Dim watchTryInterval As Integer = 100
    Dim wgCommOp As New wgCommOperate
    Dim clockTime As String
    Dim cardRecordNum As Integer
    Dim newCardRecord As String
    Dim registerCardNum As Integer
    Dim time4upload As Long
    Dim dfrmProc As dfrmProcess
    Dim recNum As Long = 0
    Dim totalUploaded As Long
    ''' <summary>
    ''' Created once with the form, so the same find dialog is reused.
    ''' </summary>
    Dim dfrmFind1 As New dfrmFind

    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstSelectedUsers4Copy As System.Windows.Forms.ListBox
    Friend WithEvents TimerStartSlow As System.Windows.Forms.Timer
    Friend WithEvents lstOptionalUsers As System.Windows.Forms.ListBox

    Friend WithEvents lstSelectedUsers As System.Windows.Forms.ListBox
    Friend WithEvents btnAddAllUsers As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnAddOneUser As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteOneUser As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteAllUsers As System.Windows.Forms.Button
    Friend WithEvents imgTool As System.Windows.Forms.ImageList

End Class
