' Declares the controller settings form. It has tabbed grids with edit buttons for antiback,
' interlock, multi-card and first-card settings. Each setting keeps a working DataTable and a
' backup DataTable, and some also have a DataView and a CurrencyManager. The constructor builds
' the controls and then loads a case-insensitive string resource set named after the form.
Imports System.Resources
Imports System.ComponentModel
Imports C1.Win.C1TrueDBGrid

Partial Public Class dfrmControllerOtherSet
    Inherits System.Windows.Forms.Form

    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage4 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1DockingTabPage3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents C1TDBAntiBack As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents C1TDBInterLock As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents C1TDBMoreCard As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnEditAntiBack As System.Windows.Forms.Button
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents btnEditMoreCards As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnEditFirstCard As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents C1TDBFirstCard As C1.Win.C1TrueDBGrid.C1TrueDBGrid

    ''' <summary>
    ''' Holds the localized strings for this form; it is created in the constructor once the
    ''' controls exist.
    ''' </summary>
    Private resStr As ResourceManager
    Dim components As IContainer
#Region "其余属性"
    '防潜回
    Private dtAntiback As DataTable
    Private dtAntibackBackup As DataTable 'antiback 的备份
    '互锁
    Private dtInterLock As DataTable
    Private dtInterLockBackUp As DataTable 'interlock的备份
    '多人开门
    Private dtMoreCard As DataTable
    Private dtMoreCardBackUp As DataTable
    ''' <summary>
    ''' Multi-card and antiback each pair a DataView with a CurrencyManager, unlike interlock.
    ''' </summary>
    Private cmMoreCard As CurrencyManager
    Private dvMoreCard As DataView
    Private cmAntiback As CurrencyManager
    Private dvAntiback As DataView
    '首卡开门
    Private dtFirstCard As DataTable
    Private dtFirstCardBackUp As DataTable
    Private cmFirstCard As CurrencyManager
    Private dvFirstCard As DataView
#End Region
    ''' <summary>
    ''' A new find dialog is created with each instance of this form.
    ''' </summary>
    Private dfrmFind1 As New dfrmFind()

    Public Sub New()
        InitializeComponent()
        ' The base name is built from the form's current Name, so dfrmControllerOtherSet gives
        ' BrinoNix.dfrmControllerOtherSetStr; renaming the form changes which resources load.
        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips the container when it was never created, so disposal cannot fail on
        ' Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in every case, whether or not the container exists.
        MyBase.Dispose(disposing)
    End Sub

End Class
