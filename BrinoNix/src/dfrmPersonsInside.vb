' Partial form class whose constructor builds the designer controls and then opens a resource
' manager for this form's localized strings; Dispose releases the designer's component container
' before the base form. The remaining fields hold the form's working state: OleDb adapters with
' their datasets and currency managers, ArrayLists, threads, arrays of datasets with matching
' loaded flags, card record ID bounds and a count, fixed column positions, inside and outside
' counters, and flags that start True. Field initializers here run right after MyBase.New, so they
' are set before InitializeComponent.
Partial Public Class dfrmPersonsInside
	Inherits System.Windows.Forms.Form

	Dim resStr As System.Resources.ResourceManager
	Private components As System.ComponentModel.IContainer

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		' The resource base name comes from the form's Name as it stands once InitializeComponent
		' has run. For example, a form named dfrmPersonsInside looks up
		' BrinoNix.dfrmPersonsInsideStr in this assembly, so renaming the form changes which
		' resource set is found.
		resStr = New System.Resources.ResourceManager("BrinoNix." & Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
		' Resource names then match regardless of letter case, so a lookup for a key differing
		' only in case from a stored name still finds it.
		resStr.IgnoreCase = True
	End Sub

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' When disposing is False, the call comes from finalization, and the container and its
		' components are left untouched.
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		' The base form is disposed on both paths, whatever the value of disposing.
		MyBase.Dispose(disposing)
	End Sub

	Private arrGroupID As New ArrayList()
	Private arrConsumerCMIndex As New ArrayList()
	Dim da, daConsumers As OleDb.OleDbDataAdapter
	Dim ds, dsConsumers As DataSet
	Dim CM, CMConsumers As CurrencyManager
	Dim dtConsumers As DataTable
	Dim bStarting As Boolean = True
	Dim strDoorStatisticsNote As String = ""
	Dim strDoorStatisticsDefaultName As String = ""
	Dim dvDoorTable2 As DataView
	Dim doorTable As DataTable
	Dim bControlByDoors As Boolean = False

	''' <summary>
	''' The maximum, the minimum and the count all start at zero for each new form instance.
	''' </summary>
	Dim cardRecIDMax As Long = 0
	Dim cardRecIDMin As Long = 0
	Dim cardRecCount As Long = 0
	Dim sqlcmdGetRec As OleDb.OleDbCommand

	Dim loadDataThread As System.Threading.Thread
	''' <summary>
	''' Both arrays are declared without bounds, so they are Nothing until something sizes them;
	''' indexing them first throws.
	''' </summary>
	Dim dsAll() As DataSet
	Dim bDsAllLoaded() As Boolean
	Dim bAllDataLoaded As Boolean
	Dim loadedDsIndex As Long

	''' <summary>
	''' Seven fixed positions, numbered 0 to 6 in order. Renumbering one changes which position
	''' every use of that name refers to.
	''' </summary>
	Const LOC_READERNAME As Integer = 0
	Const LOC_STARTID As Integer = 1
	Const LOC_ENDID As Integer = 2
	Const LOC_STARTDATETIME As Integer = 3
	Const LOC_ENDDATETIME As Integer = 4
	Const LOC_GROUPNAME As Integer = 5
	Const LOC_USERID As Integer = 6

	Dim moreDoorNameFilter As String = ""
	Dim startDealThread As System.Threading.Thread
	Dim bQueryFirst As Boolean = True
	Dim selectDoor As String

	Dim msgNoRec As String = ""

	Dim CountInsideTheDoor As Integer = 0
	Dim CountOutsideTheDoor As Integer = 0
	Dim startSlowThread As System.Threading.Thread
	Dim bDontDisplayMsg As Boolean = True

	''' <summary>
	''' A new find dialog is created with each instance of this form, during construction.
	''' </summary>
	Dim dfrmFind1 As New dfrmFind
	''' <summary>
	''' Holds the moment this form instance was constructed until it is assigned again.
	''' </summary>
	Private lastRefresh As Date = Now

	Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
	Friend WithEvents C1CMnuMain As C1.Win.C1Command.C1ContextMenu
	Friend WithEvents C1CommandLink2 As C1.Win.C1Command.C1CommandLink
	Friend WithEvents cmdAdjustAll As C1.Win.C1Command.C1Command
	Friend WithEvents imgTool As System.Windows.Forms.ImageList
	Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents C1ToolBar1 As C1.Win.C1Command.C1ToolBar
	Friend WithEvents C1TDBMain As C1.Win.C1TrueDBGrid.C1TrueDBGrid
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
	Friend WithEvents cmdQuery As C1.Win.C1Command.C1Command
	Friend WithEvents cmdGetCardRecords As C1.Win.C1Command.C1Command
	Friend WithEvents C1CommandDock2 As C1.Win.C1Command.C1CommandDock
	Friend WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
	Friend WithEvents cmdPrint As C1.Win.C1Command.C1Command
	Friend WithEvents cmdExportToExcel As C1.Win.C1Command.C1Command
	Friend WithEvents cmdSaveLayout As C1.Win.C1Command.C1Command
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
	Friend WithEvents cboStart As System.Windows.Forms.ComboBox
	Friend WithEvents cboEnd As System.Windows.Forms.ComboBox
	Friend WithEvents dtpStartTime As System.Windows.Forms.DateTimePicker
	Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
	Friend WithEvents dtpEndTime As System.Windows.Forms.DateTimePicker
	Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents cbof_ConsumerName As System.Windows.Forms.ComboBox
	Friend WithEvents C1CommandLink5 As C1.Win.C1Command.C1CommandLink
	Friend WithEvents C1CommandLink6 As C1.Win.C1Command.C1CommandLink
	Friend WithEvents C1CommandLink7 As C1.Win.C1Command.C1CommandLink
End Class
