' Declares part of the main window form: command and link fields for a C1Command menu, a status
' bar, tree view, timer and upload group box, plus private state for resources, an embedded child
' form, a background thread, the window title and photo bytes. Every control field is WithEvents,
' so handlers declared with Handles on them attach automatically, and assigning a new object to
' one of these fields moves those handlers to it. Option Strict Off lets this class use late
' binding and implicit narrowing conversions, which fail only at run time, while Option Explicit
' On still requires every variable to be declared.
Option Strict Off
Option Explicit On
Imports BrinoNix.DBUtility
Imports BrinoNix.frmMessageOne
Imports BrinoNix.IniFile
Imports C1.Win.C1Command
Imports BrinoNix.WinFormBase
Imports BrinoNix.WgFunction
Imports C1.Win.C1Input
Imports C1.Win.C1TrueDBGrid
Imports System.Threading
Imports System.Drawing.Printing
Imports System.Math
Imports System.IO

Partial Public Class frmMainMj
    Inherits System.Windows.Forms.Form

#Region "菜单栏"
    ''' <summary>
    ''' Each C1Command holds one action; the C1CommandLink fields further down place commands into
    ''' menus, so a single command can appear in more than one menu.
    ''' </summary>
    Friend WithEvents mnuCardRecords As C1.Win.C1Command.C1Command
    Friend WithEvents mnuGroups As C1.Win.C1Command.C1Command
    Friend WithEvents mnuAdjustTime As C1.Win.C1Command.C1Command
    Friend WithEvents mnuExit As C1.Win.C1Command.C1Command
    Friend WithEvents mnuControllers As C1.Win.C1Command.C1Command
    Friend WithEvents mnu1DoorControl As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents mnu1BasicOpr As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents mnuPrivilege As C1.Win.C1Command.C1Command
    ''' <summary>
    ''' The C1CommandHolder owns the command objects that the C1MainMenu and C1CommandMenu fields
    ''' display.
    ''' </summary>
    Friend WithEvents C1mainmenu As C1.Win.C1Command.C1CommandHolder
    Friend WithEvents C1MainMenu1 As C1.Win.C1Command.C1MainMenu
    Friend WithEvents mnuSend As C1.Win.C1Command.C1Command
    Friend WithEvents mnuWatch As C1.Win.C1Command.C1Command
    Friend WithEvents mnu1Attendence As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandMenu2 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents mnuAbout As C1.Win.C1Command.C1Command
    Friend WithEvents mnuPlan As C1.Win.C1Command.C1Command
    Friend WithEvents C1cmdExit As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnuConsumers As C1.Win.C1Command.C1Command
    Friend WithEvents mnuGetCardRecords As C1.Win.C1Command.C1Command
    Friend WithEvents mnuControlSeg As C1.Win.C1Command.C1Command
    Friend WithEvents cmdDataManage As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink20 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdChangePassword As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink21 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdOperatorManage As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink22 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnu1BasicOperate As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink23 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnuDoorInfo As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink24 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink25 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink26 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink27 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnuTotalControl As C1.Win.C1Command.C1Command
    ''' <summary>
    ''' The label, group box and button form one grouped area, so hiding or disabling the group box
    ''' also affects the label and button it contains.
    ''' </summary>
    Friend WithEvents lblUpload As System.Windows.Forms.Label
    Friend WithEvents grpNeedUpload As System.Windows.Forms.GroupBox
    Friend WithEvents btnNeedUpload As System.Windows.Forms.Button
    Friend WithEvents mnuAttendenceData As C1.Win.C1Command.C1Command
    Friend WithEvents mnuAttendenceStatistic As C1.Win.C1Command.C1Command
    Friend WithEvents mnuLeave As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink28 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink11 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink13 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink9 As C1.Win.C1Command.C1CommandLink
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may touch these controls
    ''' directly but blocks the window while it runs.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents stbRunInfo As System.Windows.Forms.StatusBar
    Friend WithEvents C1CommandLink2 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents imgTool As System.Windows.Forms.ImageList
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink14 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink16 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink17 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnuNew As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLinkNew As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink18 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink8 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink6 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink5 As C1.Win.C1Command.C1CommandLink
#End Region

    ''' <summary>
    ''' Dim at class level makes this field Private, and it stays Nothing until something assigns
    ''' it.
    ''' </summary>
    Dim resStr As System.Resources.ResourceManager

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public, so any code holding a reference to this form can read or replace the child form it
    ''' points to.
    ''' </summary>
    Public childForm As System.Windows.Forms.Form

#Region "嵌入窗体"

    ''' <summary>
    ''' A thread field rather than a local keeps the reference after the starting method returns, so
    ''' its state can still be checked or joined.
    ''' </summary>
    Dim startSlowThread As System.Threading.Thread
    Private registeredCompanyName As String

#End Region

#Region "发卡相关函数"
    ''' <summary>
    ''' A Private string field, Nothing until assigned.
    ''' </summary>
    Private oldTitle As String

    ''' <summary>
    ''' MemoryStream is IDisposable; keeping it in a field lets it outlive a single method.
    ''' </summary>
    Private photoMemoryStream As MemoryStream
    ''' <summary>
    ''' Byte array stored alongside the stream; it stays Nothing until assigned.
    ''' </summary>
    Private photoImageData() As Byte

#End Region


End Class
