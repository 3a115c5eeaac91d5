' Declares the state of a Windows form: three grids, a set of buttons, a combo box and label,
' three OleDb data adapters sharing one dataset, and three data views, each paired with a currency
' manager. The constructor only runs InitializeComponent, and Dispose releases the component
' container before the base form.
Imports System.Data.OleDb
Imports WgDataBase8
Partial Public Class dfrmChangePrivilegeByConsumer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds designer components; Dispose releases it only when it is not Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents C1TDBMain As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdAllowAllConsumerForAllDoors As System.Windows.Forms.Button
    Friend WithEvents cmdForbidAllConsumerForAllDoors As System.Windows.Forms.Button
    Friend WithEvents cmdForbidAllConsumerForSelectedDoors As System.Windows.Forms.Button
    Friend WithEvents cmdAllowAllConsumerForSelectedDoors As System.Windows.Forms.Button
    Friend WithEvents C1TDBConsumer As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdAllowSelectedGroupsForAllDoors As System.Windows.Forms.Button
    Friend WithEvents cmdAllowSelectedGroupsForSelectedDoors As System.Windows.Forms.Button
    Friend WithEvents cmdForbidSelectedGroupsForAllDoors As System.Windows.Forms.Button
    Friend WithEvents cmdForbidSelectedGroupsForSelectedDoors As System.Windows.Forms.Button
    Friend WithEvents cmdAllowSelectedConsumerForAllDoors As System.Windows.Forms.Button
    Friend WithEvents cmdAllowSelectedConsumerForSelectedDoors As System.Windows.Forms.Button
    Friend WithEvents cmdForbidSelectedConsumerForAllDoors As System.Windows.Forms.Button
    Friend WithEvents cmdForbidSelectedConsumerForSelectedDoors As System.Windows.Forms.Button
    Friend WithEvents C1TDBGroup As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents cbof_ControlSegID As System.Windows.Forms.ComboBox
    Friend WithEvents lblControlTimeSeg As System.Windows.Forms.Label

    ''' <summary>
    ''' The three adapters sit beside a single DataSet, ds.
    ''' </summary>
    Dim da, daGroup, daConsumerDoorEnabled As OleDbDataAdapter
    Dim ds As DataSet

#Region "Consumer dataview"
    ''' <summary>
    ''' WithEvents lets methods of this class handle the view's events through Handles clauses.
    ''' </summary>
    Private WithEvents dv As DataView
    'Currency manager for current window form
    Dim dvCM As CurrencyManager
#End Region

#Region "Group dataview"
    Private WithEvents dvGroup As DataView
    Dim dvGroupCM As CurrencyManager
#End Region

#Region "Consumer/door relation dataview"
    Private WithEvents dvConsumerDoorEnabled As DataView
    Dim dvConsumerDoorEnabledCM As CurrencyManager
#End Region
    ''' <summary>
    ''' Starts at 1 and keeps that value until code assigns another.
    ''' </summary>
    Dim curControlSegID As Integer = 1

    ''' <summary>
    ''' WithEvents controls stay Nothing until InitializeComponent assigns them, so it must run
    ''' first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, not during
        ' finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base form is always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
