' Declares the state of a Windows Forms dialog: two public string fields, a dataset with views and
' currency managers, working values, a slow-start thread and timer, a find form and the dialog's
' controls. The constructor builds the controls first and then opens a case-insensitive resource
' manager named after the form. Dispose releases the component container before handing off to the
' base form.
Option Explicit On 

Imports System.Threading

Partial Public Class dfrmMorecards
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Initialized from the integer 0, so the field holds the text "0" until code outside the form,
    ''' which can reach it because it is public, sets it.
    ''' </summary>
    Public DoorID As String = 0
    ''' <summary>
    ''' Also starts as the text "0"; being public, it can be read after the form closes.
    ''' </summary>
    Public strRetValue As String = 0

#Region "defines"

    ''' <summary>
    ''' Assigned only in the constructor, so it is Nothing during any code that runs before that.
    ''' </summary>
    Private resStr As System.Resources.ResourceManager

    Private components As System.ComponentModel.IContainer

    'define a private dataset and consumer's tables for the form
    Private ds As New DataSet()
    ''' <summary>
    ''' Not assigned here; it stays Nothing until other code fills it, so guard reads of it.
    ''' </summary>
    Private dtConsumers As DataTable

    'define dataviews objects to bind to the data from all table.
    Private dvOptionConsumers As DataView
    Private cmOptionConsumers As CurrencyManager
    Private dvGroupedConsumers As DataView
    Private cmGroupedConsumers As CurrencyManager

    'defines variables
    Dim bNeedUpdateDoorMoreCardsUsers As Boolean = False

    ''' <summary>
    ''' The numeric and string IDs start as 0 and "0" respectively.
    ''' </summary>
    Dim controllerID As Long = 0
    Dim controllerSN As String = "0"
    Dim moreCards_GoInOut As Long = 0
    Dim doorNo As Long = 0

    Private Const MoreCardGroupMaxLen As Integer = 9

    Private startSlowThread As Thread

    'define a Find form.
    Private dfrmFind1 As New dfrmFind


#End Region

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses can attach event handlers; the controls
    ''' themselves are created in InitializeComponent.
    ''' </summary>
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents grpOptInOut As System.Windows.Forms.GroupBox
    Friend WithEvents chkReaderIn As System.Windows.Forms.CheckBox
    Friend WithEvents chkReaderOut As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudGrp7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudTotal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudGrp1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudGrp2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudGrp4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nudGrp5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nudGrp6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents nudGrp8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents nudGrp3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lstOptionalUsers As System.Windows.Forms.ListBox
    Friend WithEvents lstSelectedUsers As System.Windows.Forms.ListBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnAddAllUsers As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAllUsers As System.Windows.Forms.Button
    Friend WithEvents btnDeleteOneUser As System.Windows.Forms.Button
    Friend WithEvents btnAddOneUser As System.Windows.Forms.Button
    Friend WithEvents grpNeeded As System.Windows.Forms.GroupBox
    Friend WithEvents grpUsers As System.Windows.Forms.GroupBox
    Friend WithEvents lblControlTimeSeg As System.Windows.Forms.Label
    Friend WithEvents nudGroupToAdd As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpInOut2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblHide As System.Windows.Forms.Label
    Friend WithEvents chkReadByOrder As System.Windows.Forms.CheckBox
    Friend WithEvents nudGrpStartOfSingle As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpOption As System.Windows.Forms.GroupBox
    Friend WithEvents chkSingleGroup As System.Windows.Forms.CheckBox
    Friend WithEvents TimerStartSlow As System.Windows.Forms.Timer

    Public Sub New()
        InitializeComponent()
        ' Me.Name is read after InitializeComponent, so the resource base name uses the form's
        ' name as set by then; a name of dfrmMorecards gives BrinoNix.dfrmMorecardsStr.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit dispose and only when it exists; the base
        ' Dispose runs in every case.
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
