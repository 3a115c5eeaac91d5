' A Windows Forms dialog that pairs lists of optional and selected doors with lists of optional
' and selected users, alongside group and control-segment combo boxes. The constructor builds the
' controls, opens a case-insensitive resource table named after the form, and then calls
' getIntervalComport4SingleClient. The fields hold OleDb adapters, DataTables and DataViews for
' both door and user lists, communication timing values, per-controller access state, and a find
' dialog. Dispose releases the designer component container before the base form is disposed.
Imports System.Data.OleDb
Imports System.Threading

Partial Public Class dfrmPrivilegeUpdate
    Inherits System.Windows.Forms.Form
    Dim resStr As System.Resources.ResourceManager

    #Region " Windows Form "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' This runs after InitializeComponent, so the base name uses the form's Name at that
        ' moment; a form named X resolves to "BrinoNix.XStr" in the executing assembly.
        Me.resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        ' Resource keys requested from resStr then match regardless of letter case.
        Me.resStr.IgnoreCase = True

        ' This is called last, once InitializeComponent has run and resStr is set.
        getIntervalComport4SingleClient()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose; on the finalizer path only the base
        ' class is called.
        If disposing Then
            ' The container stays Nothing when the designer added no components, so this guard
            ' avoids a null call.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnAddAllDoors As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lstSelectedDoors As System.Windows.Forms.ListBox
    Friend WithEvents lstOptionalDoors As System.Windows.Forms.ListBox
    Friend WithEvents btnAddOneDoor As System.Windows.Forms.Button
    Friend WithEvents btnDeleteOneDoor As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAllDoors As System.Windows.Forms.Button
    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents lstOptionalUsers As System.Windows.Forms.ListBox
    Friend WithEvents lstSelectedUsers As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAddAllUsers As System.Windows.Forms.Button
    Friend WithEvents btnAddOneUser As System.Windows.Forms.Button
    Friend WithEvents btnDeleteOneUser As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAllUsers As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnAddPass As System.Windows.Forms.Button
    Friend WithEvents cbof_ControlSegID As System.Windows.Forms.ComboBox
    Friend WithEvents btnDeletePass As System.Windows.Forms.Button
    Friend WithEvents imgTool As System.Windows.Forms.ImageList
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents btnClearPrivilege As System.Windows.Forms.Button
    Friend WithEvents lblControlTimeSeg As System.Windows.Forms.Label
    Friend WithEvents btnAddPassAndUpload As System.Windows.Forms.Button
    Friend WithEvents btnDeletePassAndUpload As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCopyPrivilege As System.Windows.Forms.Button
    Friend WithEvents TimerStartSlow As System.Windows.Forms.Timer
    Friend WithEvents lblFind As System.Windows.Forms.Label

#End Region

#Region " Private Variable Definitions "
    Dim dtOptionalDoors As DataTable
    Dim dtSelectedDoors As DataTable

    Dim arrGroupID As ArrayList = New ArrayList
    Dim dtOptionalUsers As DataTable
    Dim dtSelectedUsers As DataTable
    Dim dvOptionalUsers As DataView
    Dim dvSelectedUsers As DataView
    Dim dvSelectedUsers4upload As DataView
    '
    Dim ds As DataSet
    Dim dsSelectedUser As DataSet
    Dim daOptionalDoor As OleDbDataAdapter
    Dim daSelectedDoor As OleDbDataAdapter
    Dim daOptionalUser As OleDbDataAdapter
    Dim daSelectedUser As OleDbDataAdapter
    Dim usersNum As Integer
    ''' <summary>
    ''' Starts at 1 rather than 0.
    ''' </summary>
    Dim curControlSegID As Integer = 1
    ''' <summary>
    ''' In VB the bound is the upper index, so this array holds 257 entries, 0 through 256.
    ''' </summary>
    Dim controlSegIDList(256) As Integer
    ''' <summary>
    ''' This is DataView RowFilter syntax that keeps only rows whose bSelected column equals 0.
    ''' </summary>
    Dim optionalUserRowfilter As String = " bSelected = 0"

    Dim startSlowThread As Thread
    Dim bFirstGroupChanged As Boolean = True
    Dim iFirmwareVersion As Long = 0

    Dim arrControlSN As ArrayList = New ArrayList
    ''' <summary>
    ''' A bound of 0 gives a one-element array; its values are meant to be the ALLOWACCESS constants
    ''' below.
    ''' </summary>
    Dim arrControlAllowAccess(0) As Integer
    Dim arrControlAllowAccessStartTime(0) As DateTime

    ''' <summary>
    ''' These give three states: -1 when not connected, 0 for false and 1 for true.
    ''' </summary>
    Private Const ALLOWACCESS_NOT_CONNECTED As Integer = -1
    Private Const ALLOWACCESS_FALSE As Integer = 0
    Private Const ALLOWACCESS_TRUE As Integer = 1

#End Region

#Region " Specific Method Definitions "

    Private newInfo As String = ""
    Dim runerror As Long

    Private Const ITEMSEPARATOR As String = ";"
    Private DefaultComPort As String = "-1"

    Private bDataServer As Boolean = False
    ''' <summary>
    ''' The plain communication settings are a timeout of 1000, 3 tries and a 300 interval.
    ''' </summary>
    Dim commTimeOut As Integer = 1000
    Dim triesMax As Integer = 3
    Dim tryInterval As Integer = 300

    ''' <summary>
    ''' The watch settings are lighter: a timeout of 300, 2 tries and a 100 interval.
    ''' </summary>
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

    Private bHaveErrorID As Boolean = False
#End Region

    ''' <summary>
    ''' Field initializers such as this one and wgCommOp run right after MyBase.New, before
    ''' InitializeComponent.
    ''' </summary>
    Dim dfrmFind1 As New dfrmFind

End Class
