Partial Class dfrmCardLostRegister
#Region "Windows 窗体设计器生成的代码 "

    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Friend WithEvents lstOptionalUsers As System.Windows.Forms.ListBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtNewCardNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents imgTool As System.Windows.Forms.ImageList
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TimerStartSlow As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private resStr As System.Resources.ResourceManager
    Private arrGroupID As New System.Collections.ArrayList
    Private dtOptionalUsers As System.Data.DataTable
    Private dvOptionalUsers As System.Data.DataView
    Private ds As System.Data.DataSet
    Private dsSelectedUser As System.Data.DataSet
    Private daOptionalUser As System.Data.OleDb.OleDbDataAdapter
    Private usersNum As Integer
    Private curControlSegID As Integer = 1
    Private btnNextVisible As Boolean = True
    Private btnUploadVisible As Boolean = True
    Private startSlowThread As System.Threading.Thread
    Private bFirstGroupChanged As Boolean = True
    Private dfrmFind1 As New dfrmFind
    Private retVal As Long
    Private dtSelectedDoors As System.Data.DataTable
    Private dtSelectedUsers As System.Data.DataTable
    Private dvSelectedUsers As System.Data.DataView
    Private dvSelectedUsers4upload As System.Data.DataView
    Private iFirmwareVersion As Long = 0
    Private arrControlSN As New System.Collections.ArrayList
    Private arrControlAllowAccess(0) As Integer
    Private arrControlAllowAccessStartTime(0) As Date
    Private Const ALLOWACCESS_NOT_CONNECTED As Integer = -1
    Private Const ALLOWACCESS_FALSE As Integer = 0
    Private Const ALLOWACCESS_TRUE As Integer = 1
    Private newInfo As String = ""
    Private runerror As Long
    Private Const ITEMSEPARATOR As String = ";"
    Private DefaultComPort As String = "-1"
    Private bDataServer As Boolean = False
    Private commTimeOut As Integer = 1000
    Private triesMax As Integer = 3
    Private tryInterval As Integer = 300
    Private watchTimeout As Integer = 300
    Private watchTries As Integer = 2
    Private watchTryInterval As Integer = 100
    Private wgCommOp As New wgCommOperate
    Private clockTime As String
    Private cardRecordNum As Integer
    Private newCardRecord As String
    Private registerCardNum As Integer
    Private time4upload As Long
    Private dfrmProc As dfrmProcess
    Private recNum As Long = 0
    Private totalUploaded As Long

    Public Sub New()
        MyBase.New()

        'Windows 窗体设计器所必需的
        InitializeComponent()

        '添加任何初始化代码
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True

        getIntervalComport4SingleClient()
    End Sub

    '窗体重写 Dispose，以清理组件列表
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents txtLostCardNO As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
#End Region

End Class
