Partial Public Class frmMainMj
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainMj))
        Me.C1MainMenu1 = New C1.Win.C1Command.C1MainMenu
        Me.C1mainmenu = New C1.Win.C1Command.C1CommandHolder
        Me.mnu1BasicOpr = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink
        Me.mnuControllers = New C1.Win.C1Command.C1Command
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink
        Me.mnuGroups = New C1.Win.C1Command.C1Command
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink
        Me.mnuConsumers = New C1.Win.C1Command.C1Command
        Me.C1CommandLink19 = New C1.Win.C1Command.C1CommandLink
        Me.mnuCardLost = New C1.Win.C1Command.C1Command
        Me.C1cmdExit = New C1.Win.C1Command.C1CommandLink
        Me.mnuExit = New C1.Win.C1Command.C1Command
        Me.mnuCardRecords = New C1.Win.C1Command.C1Command
        Me.mnuAdjustTime = New C1.Win.C1Command.C1Command
        Me.mnu1DoorControl = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink18 = New C1.Win.C1Command.C1CommandLink
        Me.mnuControlSeg = New C1.Win.C1Command.C1Command
        Me.C1CommandLink9 = New C1.Win.C1Command.C1CommandLink
        Me.mnuPrivilege = New C1.Win.C1Command.C1Command
        Me.C1CommandLink83 = New C1.Win.C1Command.C1CommandLink
        Me.mnuWarn = New C1.Win.C1Command.C1Command
        Me.C1CommandLink84 = New C1.Win.C1Command.C1CommandLink
        Me.mnuControllerPassword = New C1.Win.C1Command.C1Command
        Me.C1CommandLink85 = New C1.Win.C1Command.C1CommandLink
        Me.mnuAntiBack = New C1.Win.C1Command.C1Command
        Me.C1CommandLink86 = New C1.Win.C1Command.C1CommandLink
        Me.mnuInterLock = New C1.Win.C1Command.C1Command
        Me.C1CommandLink87 = New C1.Win.C1Command.C1CommandLink
        Me.mnuMoreCards = New C1.Win.C1Command.C1Command
        Me.C1CommandLink93 = New C1.Win.C1Command.C1CommandLink
        Me.mnuFirstCard = New C1.Win.C1Command.C1Command
        Me.mnuSend = New C1.Win.C1Command.C1Command
        Me.mnuWatch = New C1.Win.C1Command.C1Command
        Me.mnu1Attendence = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink13 = New C1.Win.C1Command.C1CommandLink
        Me.mnuPlan = New C1.Win.C1Command.C1Command
        Me.C1CommandLink89 = New C1.Win.C1Command.C1CommandLink
        Me.mnuShiftRule = New C1.Win.C1Command.C1Command
        Me.C1CommandLink92 = New C1.Win.C1Command.C1CommandLink
        Me.mnuShiftSet = New C1.Win.C1Command.C1Command
        Me.C1CommandLink91 = New C1.Win.C1Command.C1CommandLink
        Me.mnuShiftArrange = New C1.Win.C1Command.C1Command
        Me.C1CommandLink90 = New C1.Win.C1Command.C1CommandLink
        Me.C1Command4 = New C1.Win.C1Command.C1Command
        Me.C1CommandLink29 = New C1.Win.C1Command.C1CommandLink
        Me.mnuHolidaySet = New C1.Win.C1Command.C1Command
        Me.C1CommandLink11 = New C1.Win.C1Command.C1CommandLink
        Me.mnuLeave = New C1.Win.C1Command.C1Command
        Me.C1CommandLink28 = New C1.Win.C1Command.C1CommandLink
        Me.mnuManualCardRecord = New C1.Win.C1Command.C1Command
        Me.C1CommandLink104 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink105 = New C1.Win.C1Command.C1CommandLink
        Me.mnuAttendenceData = New C1.Win.C1Command.C1Command
        Me.mnu1Tool = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink20 = New C1.Win.C1Command.C1CommandLink
        Me.cmdChangePassword = New C1.Win.C1Command.C1Command
        Me.C1CommandLink21 = New C1.Win.C1Command.C1CommandLink
        Me.cmdOperatorManage = New C1.Win.C1Command.C1Command
        Me.C1CommandLink40 = New C1.Win.C1Command.C1CommandLink
        Me.mnuDBCompact = New C1.Win.C1Command.C1Command
        Me.C1CommandLink94 = New C1.Win.C1Command.C1CommandLink
        Me.mnuControllerCommPasswordSet = New C1.Win.C1Command.C1Command
        Me.C1CommandLink41 = New C1.Win.C1Command.C1CommandLink
        Me.mnuExtendedFunction = New C1.Win.C1Command.C1Command
        Me.C1CommandLink46 = New C1.Win.C1Command.C1CommandLink
        Me.mnuOption = New C1.Win.C1Command.C1Command
        Me.C1CommandLink38 = New C1.Win.C1Command.C1CommandLink
        Me.C1Command1 = New C1.Win.C1Command.C1Command
        Me.C1CommandLink7 = New C1.Win.C1Command.C1CommandLink
        Me.mnuPCCheckAccess = New C1.Win.C1Command.C1Command
        Me.C1CommandLink95 = New C1.Win.C1Command.C1CommandLink
        Me.mnuCameraManage = New C1.Win.C1Command.C1Command
        Me.C1CommandLink10 = New C1.Win.C1Command.C1CommandLink
        Me.mnuTaskList = New C1.Win.C1Command.C1Command
        Me.C1CommandLink43 = New C1.Win.C1Command.C1CommandLink
        Me.mnuGetRecordTaskList = New C1.Win.C1Command.C1Command
        Me.C1CommandLink88 = New C1.Win.C1Command.C1CommandLink
        Me.mnuAutoUploadPrivilege = New C1.Win.C1Command.C1Command
        Me.C1CommandLink36 = New C1.Win.C1Command.C1CommandLink
        Me.mnuLogQuery = New C1.Win.C1Command.C1Command
        Me.C1CommandLink45 = New C1.Win.C1Command.C1CommandLink
        Me.mnuLockApplication = New C1.Win.C1Command.C1Command
        Me.C1CommandLink42 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink34 = New C1.Win.C1Command.C1CommandLink
        Me.mnuCommParamSet = New C1.Win.C1Command.C1Command
        Me.C1CommandLink33 = New C1.Win.C1Command.C1CommandLink
        Me.mnuDelCardRecord = New C1.Win.C1Command.C1Command
        Me.C1CommandLink39 = New C1.Win.C1Command.C1CommandLink
        Me.mnuClearLostCards = New C1.Win.C1Command.C1Command
        Me.C1CommandMenu2 = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink17 = New C1.Win.C1Command.C1CommandLink
        Me.mnuAbout = New C1.Win.C1Command.C1Command
        Me.C1CommandLink55 = New C1.Win.C1Command.C1CommandLink
        Me.mnuBeginner = New C1.Win.C1Command.C1Command
        Me.C1CommandLink82 = New C1.Win.C1Command.C1CommandLink
        Me.mnuManual = New C1.Win.C1Command.C1Command
        Me.C1CommandLink12 = New C1.Win.C1Command.C1CommandLink
        Me.C1Command5 = New C1.Win.C1Command.C1Command
        Me.C1CommandLink30 = New C1.Win.C1Command.C1CommandLink
        Me.mnuUpdateOnline = New C1.Win.C1Command.C1Command
        Me.C1CommandLink81 = New C1.Win.C1Command.C1CommandLink
        Me.C1Command2 = New C1.Win.C1Command.C1Command
        Me.C1CommandLink80 = New C1.Win.C1Command.C1CommandLink
        Me.mnuSystemCharacteristic = New C1.Win.C1Command.C1Command
        Me.mnuGetCardRecords = New C1.Win.C1Command.C1Command
        Me.cmdDataManage = New C1.Win.C1Command.C1Command
        Me.mnu1BasicOperate = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink6 = New C1.Win.C1Command.C1CommandLink
        Me.mnuTotalControl = New C1.Win.C1Command.C1Command
        Me.C1CommandLink5 = New C1.Win.C1Command.C1CommandLink
        Me.mnuDoorInfo = New C1.Win.C1Command.C1Command
        Me.C1CommandLink24 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink26 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink27 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink25 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink23 = New C1.Win.C1Command.C1CommandLink
        Me.mnuAttendenceStatistic = New C1.Win.C1Command.C1Command
        Me.mnu1Report = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink31 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink32 = New C1.Win.C1Command.C1CommandLink
        Me.mnuDirectWarnSet = New C1.Win.C1Command.C1Command
        Me.mnuSetWarnOutput = New C1.Win.C1Command.C1Command
        Me.mnuOpenDoorPassword = New C1.Win.C1Command.C1Command
        Me.mnuAutoLoginSet = New C1.Win.C1Command.C1Command
        Me.mnu1Patrol = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink48 = New C1.Win.C1Command.C1CommandLink
        Me.mnuPatrolParamSet = New C1.Win.C1Command.C1Command
        Me.C1CommandLink49 = New C1.Win.C1Command.C1CommandLink
        Me.mnuPatrolUser = New C1.Win.C1Command.C1Command
        Me.C1CommandLink50 = New C1.Win.C1Command.C1CommandLink
        Me.mnuPatrolSpot = New C1.Win.C1Command.C1Command
        Me.C1CommandLink51 = New C1.Win.C1Command.C1CommandLink
        Me.mnuPatrolRoute = New C1.Win.C1Command.C1Command
        Me.C1CommandLink52 = New C1.Win.C1Command.C1CommandLink
        Me.mnuPatrolTask = New C1.Win.C1Command.C1Command
        Me.C1CommandLink53 = New C1.Win.C1Command.C1CommandLink
        Me.mnuPatrolData = New C1.Win.C1Command.C1Command
        Me.C1CommandLink54 = New C1.Win.C1Command.C1CommandLink
        Me.mnuPatrolStatistic = New C1.Win.C1Command.C1Command
        Me.cmdBegin1 = New C1.Win.C1Command.C1Command
        Me.cmdBegin2 = New C1.Win.C1Command.C1Command
        Me.cmdBeginTitle = New C1.Win.C1Command.C1Command
        Me.cmdBegin3 = New C1.Win.C1Command.C1Command
        Me.cmdBegin4 = New C1.Win.C1Command.C1Command
        Me.cmdBegin5 = New C1.Win.C1Command.C1Command
        Me.cmdBegin6 = New C1.Win.C1Command.C1Command
        Me.cmdBegin7 = New C1.Win.C1Command.C1Command
        Me.cmdBegin8 = New C1.Win.C1Command.C1Command
        Me.cmdBeginClose = New C1.Win.C1Command.C1Command
        Me.C1CommandControl1 = New C1.Win.C1Command.C1CommandControl
        Me.chkNextTime = New System.Windows.Forms.CheckBox
        Me.C1CommandControl2 = New C1.Win.C1Command.C1CommandControl
        Me.chkNextTime2 = New System.Windows.Forms.CheckBox
        Me.mnuShiftAttReport = New C1.Win.C1Command.C1Command
        Me.mnuShiftAttStatistic = New C1.Win.C1Command.C1Command
        Me.C1Command3 = New C1.Win.C1Command.C1Command
        Me.mnuLatestSwipe = New C1.Win.C1Command.C1Command
        Me.mnuInOutDetail = New C1.Win.C1Command.C1Command
        Me.mnuMealReport = New C1.Win.C1Command.C1Command
        Me.mnu1ConstMeal = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink100 = New C1.Win.C1Command.C1CommandLink
        Me.mnuMealSetup = New C1.Win.C1Command.C1Command
        Me.C1CommandLink101 = New C1.Win.C1Command.C1CommandLink
        Me.mnuMeetings = New C1.Win.C1Command.C1Command
        Me.mnu1Meeting = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink37 = New C1.Win.C1Command.C1CommandLink
        Me.mnuMeetingSign = New C1.Win.C1Command.C1Command
        Me.mnu1MultiFunc = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink44 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink98 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink102 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink103 = New C1.Win.C1Command.C1CommandLink
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink8 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink22 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink15 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink14 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink16 = New C1.Win.C1Command.C1CommandLink
        Me.stbRunInfo = New System.Windows.Forms.StatusBar
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.grpNeedUpload = New System.Windows.Forms.GroupBox
        Me.lblUpload = New System.Windows.Forms.Label
        Me.btnNeedUpload = New System.Windows.Forms.Button
        Me.C1ToolBar1 = New C1.Win.C1Command.C1ToolBar
        Me.C1CommandLink59 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink56 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink57 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink60 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink61 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink62 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink63 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink64 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink65 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink68 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink66 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink67 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink58 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandDock1 = New C1.Win.C1Command.C1CommandDock
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage
        Me.txtTips = New System.Windows.Forms.TextBox
        Me.C1ToolBar2 = New C1.Win.C1Command.C1ToolBar
        Me.C1CommandLink69 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink70 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink71 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink72 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink73 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink74 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink75 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink76 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink78 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink79 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink77 = New C1.Win.C1Command.C1CommandLink
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.progGlobal = New System.Windows.Forms.ProgressBar
        Me.TimerStartSlow = New System.Windows.Forms.Timer(Me.components)
        CType(Me.C1mainmenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNeedUpload.SuspendLayout()
        Me.C1ToolBar1.SuspendLayout()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1CommandDock1.SuspendLayout()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.C1ToolBar2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        'C1MainMenu1
        Me.C1MainMenu1.AccessibleDescription = resources.GetString("C1MainMenu1.AccessibleDescription")
        Me.C1MainMenu1.AccessibleName = resources.GetString("C1MainMenu1.AccessibleName")
        Me.C1MainMenu1.Anchor = CType(resources.GetObject("C1MainMenu1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1MainMenu1.BackgroundImage = CType(resources.GetObject("C1MainMenu1.BackgroundImage"), System.Drawing.Image)
        Me.C1MainMenu1.CommandHolder = Me.C1mainmenu
        Me.C1MainMenu1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink1, Me.C1CommandLink8, Me.C1CommandLink22, Me.C1CommandLink15, Me.C1CommandLink14, Me.C1CommandLink16})
        Me.C1MainMenu1.Dock = CType(resources.GetObject("C1MainMenu1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1MainMenu1.Enabled = CType(resources.GetObject("C1MainMenu1.Enabled"), Boolean)
        Me.C1MainMenu1.Font = CType(resources.GetObject("C1MainMenu1.Font"), System.Drawing.Font)
        Me.C1MainMenu1.ImeMode = CType(resources.GetObject("C1MainMenu1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1MainMenu1.Location = CType(resources.GetObject("C1MainMenu1.Location"), System.Drawing.Point)
        Me.C1MainMenu1.Name = "C1MainMenu1"
        Me.C1MainMenu1.RightToLeft = CType(resources.GetObject("C1MainMenu1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1MainMenu1.Size = CType(resources.GetObject("C1MainMenu1.Size"), System.Drawing.Size)
        Me.C1MainMenu1.TabIndex = CType(resources.GetObject("C1MainMenu1.TabIndex"), Integer)
        Me.C1MainMenu1.Text = resources.GetString("C1MainMenu1.Text")
        Me.C1MainMenu1.Visible = CType(resources.GetObject("C1MainMenu1.Visible"), Boolean)
        'C1mainmenu
        Me.C1mainmenu.Commands.Add(Me.mnu1BasicOpr)
        Me.C1mainmenu.Commands.Add(Me.mnuControllers)
        Me.C1mainmenu.Commands.Add(Me.mnuGroups)
        Me.C1mainmenu.Commands.Add(Me.mnuConsumers)
        Me.C1mainmenu.Commands.Add(Me.mnuCardRecords)
        Me.C1mainmenu.Commands.Add(Me.mnuAdjustTime)
        Me.C1mainmenu.Commands.Add(Me.mnuExit)
        Me.C1mainmenu.Commands.Add(Me.mnu1DoorControl)
        Me.C1mainmenu.Commands.Add(Me.mnuPrivilege)
        Me.C1mainmenu.Commands.Add(Me.mnuSend)
        Me.C1mainmenu.Commands.Add(Me.mnuWatch)
        Me.C1mainmenu.Commands.Add(Me.mnu1Attendence)
        Me.C1mainmenu.Commands.Add(Me.mnuPlan)
        Me.C1mainmenu.Commands.Add(Me.mnu1Tool)
        Me.C1mainmenu.Commands.Add(Me.C1CommandMenu2)
        Me.C1mainmenu.Commands.Add(Me.mnuAbout)
        Me.C1mainmenu.Commands.Add(Me.mnuGetCardRecords)
        Me.C1mainmenu.Commands.Add(Me.mnuControlSeg)
        Me.C1mainmenu.Commands.Add(Me.cmdDataManage)
        Me.C1mainmenu.Commands.Add(Me.cmdChangePassword)
        Me.C1mainmenu.Commands.Add(Me.cmdOperatorManage)
        Me.C1mainmenu.Commands.Add(Me.mnu1BasicOperate)
        Me.C1mainmenu.Commands.Add(Me.mnuDoorInfo)
        Me.C1mainmenu.Commands.Add(Me.mnuTotalControl)
        Me.C1mainmenu.Commands.Add(Me.mnuAttendenceData)
        Me.C1mainmenu.Commands.Add(Me.mnuAttendenceStatistic)
        Me.C1mainmenu.Commands.Add(Me.mnuLeave)
        Me.C1mainmenu.Commands.Add(Me.mnuManualCardRecord)
        Me.C1mainmenu.Commands.Add(Me.mnuHolidaySet)
        Me.C1mainmenu.Commands.Add(Me.mnu1Report)
        Me.C1mainmenu.Commands.Add(Me.mnuCardLost)
        Me.C1mainmenu.Commands.Add(Me.mnuDelCardRecord)
        Me.C1mainmenu.Commands.Add(Me.mnuCommParamSet)
        Me.C1mainmenu.Commands.Add(Me.mnuDirectWarnSet)
        Me.C1mainmenu.Commands.Add(Me.mnuLogQuery)
        Me.C1mainmenu.Commands.Add(Me.mnuSetWarnOutput)
        Me.C1mainmenu.Commands.Add(Me.mnuTaskList)
        Me.C1mainmenu.Commands.Add(Me.mnuOpenDoorPassword)
        Me.C1mainmenu.Commands.Add(Me.C1Command1)
        Me.C1mainmenu.Commands.Add(Me.mnuDBCompact)
        Me.C1mainmenu.Commands.Add(Me.mnuExtendedFunction)
        Me.C1mainmenu.Commands.Add(Me.mnuClearLostCards)
        Me.C1mainmenu.Commands.Add(Me.mnuGetRecordTaskList)
        Me.C1mainmenu.Commands.Add(Me.mnuAutoLoginSet)
        Me.C1mainmenu.Commands.Add(Me.mnuLockApplication)
        Me.C1mainmenu.Commands.Add(Me.mnuOption)
        Me.C1mainmenu.Commands.Add(Me.mnu1Patrol)
        Me.C1mainmenu.Commands.Add(Me.mnuPatrolParamSet)
        Me.C1mainmenu.Commands.Add(Me.mnuPatrolUser)
        Me.C1mainmenu.Commands.Add(Me.mnuPatrolSpot)
        Me.C1mainmenu.Commands.Add(Me.mnuPatrolRoute)
        Me.C1mainmenu.Commands.Add(Me.mnuPatrolTask)
        Me.C1mainmenu.Commands.Add(Me.mnuPatrolData)
        Me.C1mainmenu.Commands.Add(Me.mnuPatrolStatistic)
        Me.C1mainmenu.Commands.Add(Me.mnuBeginner)
        Me.C1mainmenu.Commands.Add(Me.cmdBegin1)
        Me.C1mainmenu.Commands.Add(Me.cmdBegin2)
        Me.C1mainmenu.Commands.Add(Me.cmdBeginTitle)
        Me.C1mainmenu.Commands.Add(Me.cmdBegin3)
        Me.C1mainmenu.Commands.Add(Me.cmdBegin4)
        Me.C1mainmenu.Commands.Add(Me.cmdBegin5)
        Me.C1mainmenu.Commands.Add(Me.cmdBegin6)
        Me.C1mainmenu.Commands.Add(Me.cmdBegin7)
        Me.C1mainmenu.Commands.Add(Me.cmdBegin8)
        Me.C1mainmenu.Commands.Add(Me.cmdBeginClose)
        Me.C1mainmenu.Commands.Add(Me.C1CommandControl1)
        Me.C1mainmenu.Commands.Add(Me.C1CommandControl2)
        Me.C1mainmenu.Commands.Add(Me.mnuSystemCharacteristic)
        Me.C1mainmenu.Commands.Add(Me.C1Command2)
        Me.C1mainmenu.Commands.Add(Me.mnuShiftSet)
        Me.C1mainmenu.Commands.Add(Me.mnuShiftArrange)
        Me.C1mainmenu.Commands.Add(Me.mnuShiftAttReport)
        Me.C1mainmenu.Commands.Add(Me.mnuShiftAttStatistic)
        Me.C1mainmenu.Commands.Add(Me.mnuShiftRule)
        Me.C1mainmenu.Commands.Add(Me.C1Command3)
        Me.C1mainmenu.Commands.Add(Me.C1Command4)
        Me.C1mainmenu.Commands.Add(Me.mnuManual)
        Me.C1mainmenu.Commands.Add(Me.mnuWarn)
        Me.C1mainmenu.Commands.Add(Me.mnuControllerPassword)
        Me.C1mainmenu.Commands.Add(Me.mnuAntiBack)
        Me.C1mainmenu.Commands.Add(Me.mnuInterLock)
        Me.C1mainmenu.Commands.Add(Me.mnuMoreCards)
        Me.C1mainmenu.Commands.Add(Me.mnuAutoUploadPrivilege)
        Me.C1mainmenu.Commands.Add(Me.mnuFirstCard)
        Me.C1mainmenu.Commands.Add(Me.mnuControllerCommPasswordSet)
        Me.C1mainmenu.Commands.Add(Me.mnuCameraManage)
        Me.C1mainmenu.Commands.Add(Me.mnuLatestSwipe)
        Me.C1mainmenu.Commands.Add(Me.mnuInOutDetail)
        Me.C1mainmenu.Commands.Add(Me.mnuMealReport)
        Me.C1mainmenu.Commands.Add(Me.mnu1ConstMeal)
        Me.C1mainmenu.Commands.Add(Me.mnuMealSetup)
        Me.C1mainmenu.Commands.Add(Me.mnuPCCheckAccess)
        Me.C1mainmenu.Commands.Add(Me.mnuMeetings)
        Me.C1mainmenu.Commands.Add(Me.mnu1Meeting)
        Me.C1mainmenu.Commands.Add(Me.mnuMeetingSign)
        Me.C1mainmenu.Commands.Add(Me.mnu1MultiFunc)
        Me.C1mainmenu.Commands.Add(Me.C1Command5)
        Me.C1mainmenu.Commands.Add(Me.mnuUpdateOnline)
        Me.C1mainmenu.ImageList = Me.imgTool
        Me.C1mainmenu.Owner = Me
        Me.C1mainmenu.UIStrings.Content = CType(resources.GetObject("C1mainmenu.UIStrings.Content"), String())
        'mnu1BasicOpr
        Me.mnu1BasicOpr.Category = resources.GetString("mnu1BasicOpr.Category")
        Me.mnu1BasicOpr.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink2, Me.C1CommandLink3, Me.C1CommandLink4, Me.C1CommandLink19, Me.C1cmdExit})
        Me.mnu1BasicOpr.Name = "mnu1BasicOpr"
        Me.mnu1BasicOpr.Shortcut = CType(resources.GetObject("mnu1BasicOpr.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnu1BasicOpr.Text = resources.GetString("mnu1BasicOpr.Text")
        Me.mnu1BasicOpr.ToolTipText = resources.GetString("mnu1BasicOpr.ToolTipText")
        'C1CommandLink2
        Me.C1CommandLink2.Command = Me.mnuControllers
        Me.C1CommandLink2.Text = resources.GetString("C1CommandLink2.Text")
        'mnuControllers
        Me.mnuControllers.Category = resources.GetString("mnuControllers.Category")
        Me.mnuControllers.ImageIndex = 8
        Me.mnuControllers.Name = "mnuControllers"
        Me.mnuControllers.Shortcut = CType(resources.GetObject("mnuControllers.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuControllers.Text = resources.GetString("mnuControllers.Text")
        Me.mnuControllers.ToolTipText = resources.GetString("mnuControllers.ToolTipText")
        'C1CommandLink3
        Me.C1CommandLink3.Command = Me.mnuGroups
        Me.C1CommandLink3.Text = resources.GetString("C1CommandLink3.Text")
        'mnuGroups
        Me.mnuGroups.Category = resources.GetString("mnuGroups.Category")
        Me.mnuGroups.ImageIndex = 17
        Me.mnuGroups.Name = "mnuGroups"
        Me.mnuGroups.Shortcut = CType(resources.GetObject("mnuGroups.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuGroups.Text = resources.GetString("mnuGroups.Text")
        Me.mnuGroups.ToolTipText = resources.GetString("mnuGroups.ToolTipText")
        'C1CommandLink4
        Me.C1CommandLink4.Command = Me.mnuConsumers
        Me.C1CommandLink4.Text = resources.GetString("C1CommandLink4.Text")
        'mnuConsumers
        Me.mnuConsumers.Category = resources.GetString("mnuConsumers.Category")
        Me.mnuConsumers.ImageIndex = 24
        Me.mnuConsumers.Name = "mnuConsumers"
        Me.mnuConsumers.Shortcut = CType(resources.GetObject("mnuConsumers.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuConsumers.Text = resources.GetString("mnuConsumers.Text")
        Me.mnuConsumers.ToolTipText = resources.GetString("mnuConsumers.ToolTipText")
        'C1CommandLink19
        Me.C1CommandLink19.Command = Me.mnuCardLost
        'mnuCardLost
        Me.mnuCardLost.Category = resources.GetString("mnuCardLost.Category")
        Me.mnuCardLost.Name = "mnuCardLost"
        Me.mnuCardLost.Shortcut = CType(resources.GetObject("mnuCardLost.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuCardLost.Text = resources.GetString("mnuCardLost.Text")
        Me.mnuCardLost.ToolTipText = resources.GetString("mnuCardLost.ToolTipText")
        'C1cmdExit
        Me.C1cmdExit.Command = Me.mnuExit
        Me.C1cmdExit.Delimiter = True
        Me.C1cmdExit.Text = resources.GetString("C1cmdExit.Text")
        'mnuExit
        Me.mnuExit.Category = resources.GetString("mnuExit.Category")
        Me.mnuExit.ImageIndex = 9
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Shortcut = CType(resources.GetObject("mnuExit.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuExit.Text = resources.GetString("mnuExit.Text")
        Me.mnuExit.ToolTipText = resources.GetString("mnuExit.ToolTipText")
        'mnuCardRecords
        Me.mnuCardRecords.Category = resources.GetString("mnuCardRecords.Category")
        Me.mnuCardRecords.ImageIndex = 26
        Me.mnuCardRecords.Name = "mnuCardRecords"
        Me.mnuCardRecords.Shortcut = CType(resources.GetObject("mnuCardRecords.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuCardRecords.Text = resources.GetString("mnuCardRecords.Text")
        Me.mnuCardRecords.ToolTipText = resources.GetString("mnuCardRecords.ToolTipText")
        'mnuAdjustTime
        Me.mnuAdjustTime.Category = resources.GetString("mnuAdjustTime.Category")
        Me.mnuAdjustTime.ImageIndex = 10
        Me.mnuAdjustTime.Name = "mnuAdjustTime"
        Me.mnuAdjustTime.Shortcut = CType(resources.GetObject("mnuAdjustTime.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuAdjustTime.Text = resources.GetString("mnuAdjustTime.Text")
        Me.mnuAdjustTime.ToolTipText = resources.GetString("mnuAdjustTime.ToolTipText")
        'mnu1DoorControl
        Me.mnu1DoorControl.Category = resources.GetString("mnu1DoorControl.Category")
        Me.mnu1DoorControl.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink18, Me.C1CommandLink9, Me.C1CommandLink83, Me.C1CommandLink84, Me.C1CommandLink85, Me.C1CommandLink86, Me.C1CommandLink87, Me.C1CommandLink93})
        Me.mnu1DoorControl.Name = "mnu1DoorControl"
        Me.mnu1DoorControl.Shortcut = CType(resources.GetObject("mnu1DoorControl.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnu1DoorControl.Text = resources.GetString("mnu1DoorControl.Text")
        Me.mnu1DoorControl.ToolTipText = resources.GetString("mnu1DoorControl.ToolTipText")
        'C1CommandLink18
        Me.C1CommandLink18.Command = Me.mnuControlSeg
        Me.C1CommandLink18.Text = resources.GetString("C1CommandLink18.Text")
        'mnuControlSeg
        Me.mnuControlSeg.Category = resources.GetString("mnuControlSeg.Category")
        Me.mnuControlSeg.Name = "mnuControlSeg"
        Me.mnuControlSeg.Shortcut = CType(resources.GetObject("mnuControlSeg.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuControlSeg.Text = resources.GetString("mnuControlSeg.Text")
        Me.mnuControlSeg.ToolTipText = resources.GetString("mnuControlSeg.ToolTipText")
        'C1CommandLink9
        Me.C1CommandLink9.Command = Me.mnuPrivilege
        Me.C1CommandLink9.Text = resources.GetString("C1CommandLink9.Text")
        'mnuPrivilege
        Me.mnuPrivilege.Category = resources.GetString("mnuPrivilege.Category")
        Me.mnuPrivilege.ImageIndex = 12
        Me.mnuPrivilege.Name = "mnuPrivilege"
        Me.mnuPrivilege.Shortcut = CType(resources.GetObject("mnuPrivilege.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPrivilege.Text = resources.GetString("mnuPrivilege.Text")
        Me.mnuPrivilege.ToolTipText = resources.GetString("mnuPrivilege.ToolTipText")
        'C1CommandLink83
        Me.C1CommandLink83.Command = Me.mnuWarn
        Me.C1CommandLink83.Text = resources.GetString("C1CommandLink83.Text")
        'mnuWarn
        Me.mnuWarn.Category = resources.GetString("mnuWarn.Category")
        Me.mnuWarn.Name = "mnuWarn"
        Me.mnuWarn.Shortcut = CType(resources.GetObject("mnuWarn.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuWarn.Text = resources.GetString("mnuWarn.Text")
        Me.mnuWarn.ToolTipText = resources.GetString("mnuWarn.ToolTipText")
        'C1CommandLink84
        Me.C1CommandLink84.Command = Me.mnuControllerPassword
        Me.C1CommandLink84.Text = resources.GetString("C1CommandLink84.Text")
        'mnuControllerPassword
        Me.mnuControllerPassword.Category = resources.GetString("mnuControllerPassword.Category")
        Me.mnuControllerPassword.Name = "mnuControllerPassword"
        Me.mnuControllerPassword.Shortcut = CType(resources.GetObject("mnuControllerPassword.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuControllerPassword.Text = resources.GetString("mnuControllerPassword.Text")
        Me.mnuControllerPassword.ToolTipText = resources.GetString("mnuControllerPassword.ToolTipText")
        'C1CommandLink85
        Me.C1CommandLink85.Command = Me.mnuAntiBack
        Me.C1CommandLink85.Text = resources.GetString("C1CommandLink85.Text")
        'mnuAntiBack
        Me.mnuAntiBack.Category = resources.GetString("mnuAntiBack.Category")
        Me.mnuAntiBack.Name = "mnuAntiBack"
        Me.mnuAntiBack.Shortcut = CType(resources.GetObject("mnuAntiBack.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuAntiBack.Text = resources.GetString("mnuAntiBack.Text")
        Me.mnuAntiBack.ToolTipText = resources.GetString("mnuAntiBack.ToolTipText")
        'C1CommandLink86
        Me.C1CommandLink86.Command = Me.mnuInterLock
        Me.C1CommandLink86.Text = resources.GetString("C1CommandLink86.Text")
        'mnuInterLock
        Me.mnuInterLock.Category = resources.GetString("mnuInterLock.Category")
        Me.mnuInterLock.Name = "mnuInterLock"
        Me.mnuInterLock.Shortcut = CType(resources.GetObject("mnuInterLock.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuInterLock.Text = resources.GetString("mnuInterLock.Text")
        Me.mnuInterLock.ToolTipText = resources.GetString("mnuInterLock.ToolTipText")
        'C1CommandLink87
        Me.C1CommandLink87.Command = Me.mnuMoreCards
        Me.C1CommandLink87.Text = resources.GetString("C1CommandLink87.Text")
        'mnuMoreCards
        Me.mnuMoreCards.Category = resources.GetString("mnuMoreCards.Category")
        Me.mnuMoreCards.Name = "mnuMoreCards"
        Me.mnuMoreCards.Shortcut = CType(resources.GetObject("mnuMoreCards.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuMoreCards.Text = resources.GetString("mnuMoreCards.Text")
        Me.mnuMoreCards.ToolTipText = resources.GetString("mnuMoreCards.ToolTipText")
        'C1CommandLink93
        Me.C1CommandLink93.Command = Me.mnuFirstCard
        Me.C1CommandLink93.Text = resources.GetString("C1CommandLink93.Text")
        'mnuFirstCard
        Me.mnuFirstCard.Category = resources.GetString("mnuFirstCard.Category")
        Me.mnuFirstCard.Name = "mnuFirstCard"
        Me.mnuFirstCard.Shortcut = CType(resources.GetObject("mnuFirstCard.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuFirstCard.Text = resources.GetString("mnuFirstCard.Text")
        Me.mnuFirstCard.ToolTipText = resources.GetString("mnuFirstCard.ToolTipText")
        'mnuSend
        Me.mnuSend.Category = resources.GetString("mnuSend.Category")
        Me.mnuSend.ImageIndex = 16
        Me.mnuSend.Name = "mnuSend"
        Me.mnuSend.Shortcut = CType(resources.GetObject("mnuSend.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuSend.Text = resources.GetString("mnuSend.Text")
        Me.mnuSend.ToolTipText = resources.GetString("mnuSend.ToolTipText")
        'mnuWatch
        Me.mnuWatch.Category = resources.GetString("mnuWatch.Category")
        Me.mnuWatch.ImageIndex = 11
        Me.mnuWatch.Name = "mnuWatch"
        Me.mnuWatch.Shortcut = CType(resources.GetObject("mnuWatch.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuWatch.Text = resources.GetString("mnuWatch.Text")
        Me.mnuWatch.ToolTipText = resources.GetString("mnuWatch.ToolTipText")
        'mnu1Attendence
        Me.mnu1Attendence.Category = resources.GetString("mnu1Attendence.Category")
        Me.mnu1Attendence.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink13, Me.C1CommandLink89, Me.C1CommandLink92, Me.C1CommandLink91, Me.C1CommandLink90, Me.C1CommandLink29, Me.C1CommandLink11, Me.C1CommandLink28, Me.C1CommandLink104, Me.C1CommandLink105})
        Me.mnu1Attendence.Name = "mnu1Attendence"
        Me.mnu1Attendence.Shortcut = CType(resources.GetObject("mnu1Attendence.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnu1Attendence.Text = resources.GetString("mnu1Attendence.Text")
        Me.mnu1Attendence.ToolTipText = resources.GetString("mnu1Attendence.ToolTipText")
        'C1CommandLink13
        Me.C1CommandLink13.Command = Me.mnuPlan
        Me.C1CommandLink13.Text = resources.GetString("C1CommandLink13.Text")
        'mnuPlan
        Me.mnuPlan.Category = resources.GetString("mnuPlan.Category")
        Me.mnuPlan.Name = "mnuPlan"
        Me.mnuPlan.Shortcut = CType(resources.GetObject("mnuPlan.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPlan.Text = resources.GetString("mnuPlan.Text")
        Me.mnuPlan.ToolTipText = resources.GetString("mnuPlan.ToolTipText")
        'C1CommandLink89
        Me.C1CommandLink89.Command = Me.mnuShiftRule
        Me.C1CommandLink89.Text = resources.GetString("C1CommandLink89.Text")
        'mnuShiftRule
        Me.mnuShiftRule.Category = resources.GetString("mnuShiftRule.Category")
        Me.mnuShiftRule.Name = "mnuShiftRule"
        Me.mnuShiftRule.Shortcut = CType(resources.GetObject("mnuShiftRule.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuShiftRule.Text = resources.GetString("mnuShiftRule.Text")
        Me.mnuShiftRule.ToolTipText = resources.GetString("mnuShiftRule.ToolTipText")
        'C1CommandLink92
        Me.C1CommandLink92.Command = Me.mnuShiftSet
        Me.C1CommandLink92.Text = resources.GetString("C1CommandLink92.Text")
        'mnuShiftSet
        Me.mnuShiftSet.Category = resources.GetString("mnuShiftSet.Category")
        Me.mnuShiftSet.Name = "mnuShiftSet"
        Me.mnuShiftSet.Shortcut = CType(resources.GetObject("mnuShiftSet.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuShiftSet.Text = resources.GetString("mnuShiftSet.Text")
        Me.mnuShiftSet.ToolTipText = resources.GetString("mnuShiftSet.ToolTipText")
        'C1CommandLink91
        Me.C1CommandLink91.Command = Me.mnuShiftArrange
        Me.C1CommandLink91.Text = resources.GetString("C1CommandLink91.Text")
        'mnuShiftArrange
        Me.mnuShiftArrange.Category = resources.GetString("mnuShiftArrange.Category")
        Me.mnuShiftArrange.Name = "mnuShiftArrange"
        Me.mnuShiftArrange.Shortcut = CType(resources.GetObject("mnuShiftArrange.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuShiftArrange.Text = resources.GetString("mnuShiftArrange.Text")
        Me.mnuShiftArrange.ToolTipText = resources.GetString("mnuShiftArrange.ToolTipText")
        'C1CommandLink90
        Me.C1CommandLink90.Command = Me.C1Command4
        'C1Command4
        Me.C1Command4.Category = resources.GetString("C1Command4.Category")
        Me.C1Command4.Name = "C1Command4"
        Me.C1Command4.Shortcut = CType(resources.GetObject("C1Command4.Shortcut"), System.Windows.Forms.Shortcut)
        Me.C1Command4.Text = resources.GetString("C1Command4.Text")
        Me.C1Command4.ToolTipText = resources.GetString("C1Command4.ToolTipText")
        'C1CommandLink29
        Me.C1CommandLink29.Command = Me.mnuHolidaySet
        Me.C1CommandLink29.Text = resources.GetString("C1CommandLink29.Text")
        'mnuHolidaySet
        Me.mnuHolidaySet.Category = resources.GetString("mnuHolidaySet.Category")
        Me.mnuHolidaySet.Name = "mnuHolidaySet"
        Me.mnuHolidaySet.Shortcut = CType(resources.GetObject("mnuHolidaySet.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuHolidaySet.Text = resources.GetString("mnuHolidaySet.Text")
        Me.mnuHolidaySet.ToolTipText = resources.GetString("mnuHolidaySet.ToolTipText")
        'C1CommandLink11
        Me.C1CommandLink11.Command = Me.mnuLeave
        Me.C1CommandLink11.Text = resources.GetString("C1CommandLink11.Text")
        'mnuLeave
        Me.mnuLeave.Category = resources.GetString("mnuLeave.Category")
        Me.mnuLeave.Name = "mnuLeave"
        Me.mnuLeave.Shortcut = CType(resources.GetObject("mnuLeave.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuLeave.Text = resources.GetString("mnuLeave.Text")
        Me.mnuLeave.ToolTipText = resources.GetString("mnuLeave.ToolTipText")
        'C1CommandLink28
        Me.C1CommandLink28.Command = Me.mnuManualCardRecord
        Me.C1CommandLink28.Text = resources.GetString("C1CommandLink28.Text")
        'mnuManualCardRecord
        Me.mnuManualCardRecord.Category = resources.GetString("mnuManualCardRecord.Category")
        Me.mnuManualCardRecord.Name = "mnuManualCardRecord"
        Me.mnuManualCardRecord.Shortcut = CType(resources.GetObject("mnuManualCardRecord.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuManualCardRecord.Text = resources.GetString("mnuManualCardRecord.Text")
        Me.mnuManualCardRecord.ToolTipText = resources.GetString("mnuManualCardRecord.ToolTipText")
        'C1CommandLink104
        Me.C1CommandLink104.Text = resources.GetString("C1CommandLink104.Text")
        'C1CommandLink105
        Me.C1CommandLink105.Command = Me.mnuAttendenceData
        'mnuAttendenceData
        Me.mnuAttendenceData.Category = resources.GetString("mnuAttendenceData.Category")
        Me.mnuAttendenceData.Name = "mnuAttendenceData"
        Me.mnuAttendenceData.Shortcut = CType(resources.GetObject("mnuAttendenceData.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuAttendenceData.Text = resources.GetString("mnuAttendenceData.Text")
        Me.mnuAttendenceData.ToolTipText = resources.GetString("mnuAttendenceData.ToolTipText")
        'mnu1Tool
        Me.mnu1Tool.Category = resources.GetString("mnu1Tool.Category")
        Me.mnu1Tool.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink20, Me.C1CommandLink21, Me.C1CommandLink40, Me.C1CommandLink94, Me.C1CommandLink41, Me.C1CommandLink46, Me.C1CommandLink38, Me.C1CommandLink7, Me.C1CommandLink95, Me.C1CommandLink10, Me.C1CommandLink43, Me.C1CommandLink88, Me.C1CommandLink36, Me.C1CommandLink45, Me.C1CommandLink42, Me.C1CommandLink34, Me.C1CommandLink33, Me.C1CommandLink39})
        Me.mnu1Tool.Name = "mnu1Tool"
        Me.mnu1Tool.Shortcut = CType(resources.GetObject("mnu1Tool.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnu1Tool.Text = resources.GetString("mnu1Tool.Text")
        Me.mnu1Tool.ToolTipText = resources.GetString("mnu1Tool.ToolTipText")
        'C1CommandLink20
        Me.C1CommandLink20.Command = Me.cmdChangePassword
        Me.C1CommandLink20.Text = resources.GetString("C1CommandLink20.Text")
        'cmdChangePassword
        Me.cmdChangePassword.Category = resources.GetString("cmdChangePassword.Category")
        Me.cmdChangePassword.Name = "cmdChangePassword"
        Me.cmdChangePassword.Shortcut = CType(resources.GetObject("cmdChangePassword.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdChangePassword.Text = resources.GetString("cmdChangePassword.Text")
        Me.cmdChangePassword.ToolTipText = resources.GetString("cmdChangePassword.ToolTipText")
        'C1CommandLink21
        Me.C1CommandLink21.Command = Me.cmdOperatorManage
        Me.C1CommandLink21.Text = resources.GetString("C1CommandLink21.Text")
        'cmdOperatorManage
        Me.cmdOperatorManage.Category = resources.GetString("cmdOperatorManage.Category")
        Me.cmdOperatorManage.Name = "cmdOperatorManage"
        Me.cmdOperatorManage.Shortcut = CType(resources.GetObject("cmdOperatorManage.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdOperatorManage.Text = resources.GetString("cmdOperatorManage.Text")
        Me.cmdOperatorManage.ToolTipText = resources.GetString("cmdOperatorManage.ToolTipText")
        'C1CommandLink40
        Me.C1CommandLink40.Command = Me.mnuDBCompact
        Me.C1CommandLink40.Text = resources.GetString("C1CommandLink40.Text")
        'mnuDBCompact
        Me.mnuDBCompact.Category = resources.GetString("mnuDBCompact.Category")
        Me.mnuDBCompact.Name = "mnuDBCompact"
        Me.mnuDBCompact.Shortcut = CType(resources.GetObject("mnuDBCompact.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuDBCompact.Text = resources.GetString("mnuDBCompact.Text")
        Me.mnuDBCompact.ToolTipText = resources.GetString("mnuDBCompact.ToolTipText")
        'C1CommandLink94
        Me.C1CommandLink94.Command = Me.mnuControllerCommPasswordSet
        Me.C1CommandLink94.Text = resources.GetString("C1CommandLink94.Text")
        'mnuControllerCommPasswordSet
        Me.mnuControllerCommPasswordSet.Category = resources.GetString("mnuControllerCommPasswordSet.Category")
        Me.mnuControllerCommPasswordSet.Name = "mnuControllerCommPasswordSet"
        Me.mnuControllerCommPasswordSet.Shortcut = CType(resources.GetObject("mnuControllerCommPasswordSet.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuControllerCommPasswordSet.Text = resources.GetString("mnuControllerCommPasswordSet.Text")
        Me.mnuControllerCommPasswordSet.ToolTipText = resources.GetString("mnuControllerCommPasswordSet.ToolTipText")
        'C1CommandLink41
        Me.C1CommandLink41.Command = Me.mnuExtendedFunction
        Me.C1CommandLink41.Text = resources.GetString("C1CommandLink41.Text")
        'mnuExtendedFunction
        Me.mnuExtendedFunction.Category = resources.GetString("mnuExtendedFunction.Category")
        Me.mnuExtendedFunction.Name = "mnuExtendedFunction"
        Me.mnuExtendedFunction.Shortcut = CType(resources.GetObject("mnuExtendedFunction.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuExtendedFunction.Text = resources.GetString("mnuExtendedFunction.Text")
        Me.mnuExtendedFunction.ToolTipText = resources.GetString("mnuExtendedFunction.ToolTipText")
        'C1CommandLink46
        Me.C1CommandLink46.Command = Me.mnuOption
        Me.C1CommandLink46.Text = resources.GetString("C1CommandLink46.Text")
        'mnuOption
        Me.mnuOption.Category = resources.GetString("mnuOption.Category")
        Me.mnuOption.Name = "mnuOption"
        Me.mnuOption.Shortcut = CType(resources.GetObject("mnuOption.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuOption.Text = resources.GetString("mnuOption.Text")
        Me.mnuOption.ToolTipText = resources.GetString("mnuOption.ToolTipText")
        'C1CommandLink38
        Me.C1CommandLink38.Command = Me.C1Command1
        Me.C1CommandLink38.Text = resources.GetString("C1CommandLink38.Text")
        'C1Command1
        Me.C1Command1.Category = resources.GetString("C1Command1.Category")
        Me.C1Command1.Name = "C1Command1"
        Me.C1Command1.Shortcut = CType(resources.GetObject("C1Command1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.C1Command1.Text = resources.GetString("C1Command1.Text")
        Me.C1Command1.ToolTipText = resources.GetString("C1Command1.ToolTipText")
        'C1CommandLink7
        Me.C1CommandLink7.Command = Me.mnuPCCheckAccess
        Me.C1CommandLink7.Text = resources.GetString("C1CommandLink7.Text")
        'mnuPCCheckAccess
        Me.mnuPCCheckAccess.Category = resources.GetString("mnuPCCheckAccess.Category")
        Me.mnuPCCheckAccess.Name = "mnuPCCheckAccess"
        Me.mnuPCCheckAccess.Shortcut = CType(resources.GetObject("mnuPCCheckAccess.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPCCheckAccess.Text = resources.GetString("mnuPCCheckAccess.Text")
        Me.mnuPCCheckAccess.ToolTipText = resources.GetString("mnuPCCheckAccess.ToolTipText")
        'C1CommandLink95
        Me.C1CommandLink95.Command = Me.mnuCameraManage
        Me.C1CommandLink95.Text = resources.GetString("C1CommandLink95.Text")
        'mnuCameraManage
        Me.mnuCameraManage.Category = resources.GetString("mnuCameraManage.Category")
        Me.mnuCameraManage.Name = "mnuCameraManage"
        Me.mnuCameraManage.Shortcut = CType(resources.GetObject("mnuCameraManage.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuCameraManage.Text = resources.GetString("mnuCameraManage.Text")
        Me.mnuCameraManage.ToolTipText = resources.GetString("mnuCameraManage.ToolTipText")
        'C1CommandLink10
        Me.C1CommandLink10.Command = Me.mnuTaskList
        Me.C1CommandLink10.Text = resources.GetString("C1CommandLink10.Text")
        'mnuTaskList
        Me.mnuTaskList.Category = resources.GetString("mnuTaskList.Category")
        Me.mnuTaskList.Name = "mnuTaskList"
        Me.mnuTaskList.Shortcut = CType(resources.GetObject("mnuTaskList.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuTaskList.Text = resources.GetString("mnuTaskList.Text")
        Me.mnuTaskList.ToolTipText = resources.GetString("mnuTaskList.ToolTipText")
        Me.mnuTaskList.Visible = False
        'C1CommandLink43
        Me.C1CommandLink43.Command = Me.mnuGetRecordTaskList
        Me.C1CommandLink43.Text = resources.GetString("C1CommandLink43.Text")
        'mnuGetRecordTaskList
        Me.mnuGetRecordTaskList.Category = resources.GetString("mnuGetRecordTaskList.Category")
        Me.mnuGetRecordTaskList.Name = "mnuGetRecordTaskList"
        Me.mnuGetRecordTaskList.Shortcut = CType(resources.GetObject("mnuGetRecordTaskList.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuGetRecordTaskList.Text = resources.GetString("mnuGetRecordTaskList.Text")
        Me.mnuGetRecordTaskList.ToolTipText = resources.GetString("mnuGetRecordTaskList.ToolTipText")
        'C1CommandLink88
        Me.C1CommandLink88.Command = Me.mnuAutoUploadPrivilege
        Me.C1CommandLink88.Text = resources.GetString("C1CommandLink88.Text")
        'mnuAutoUploadPrivilege
        Me.mnuAutoUploadPrivilege.Category = resources.GetString("mnuAutoUploadPrivilege.Category")
        Me.mnuAutoUploadPrivilege.Name = "mnuAutoUploadPrivilege"
        Me.mnuAutoUploadPrivilege.Shortcut = CType(resources.GetObject("mnuAutoUploadPrivilege.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuAutoUploadPrivilege.Text = resources.GetString("mnuAutoUploadPrivilege.Text")
        Me.mnuAutoUploadPrivilege.ToolTipText = resources.GetString("mnuAutoUploadPrivilege.ToolTipText")
        Me.mnuAutoUploadPrivilege.Visible = False
        'C1CommandLink36
        Me.C1CommandLink36.Command = Me.mnuLogQuery
        Me.C1CommandLink36.Text = resources.GetString("C1CommandLink36.Text")
        'mnuLogQuery
        Me.mnuLogQuery.Category = resources.GetString("mnuLogQuery.Category")
        Me.mnuLogQuery.Name = "mnuLogQuery"
        Me.mnuLogQuery.Shortcut = CType(resources.GetObject("mnuLogQuery.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuLogQuery.Text = resources.GetString("mnuLogQuery.Text")
        Me.mnuLogQuery.ToolTipText = resources.GetString("mnuLogQuery.ToolTipText")
        Me.mnuLogQuery.Visible = False
        'C1CommandLink45
        Me.C1CommandLink45.Command = Me.mnuLockApplication
        Me.C1CommandLink45.Text = resources.GetString("C1CommandLink45.Text")
        'mnuLockApplication
        Me.mnuLockApplication.Category = resources.GetString("mnuLockApplication.Category")
        Me.mnuLockApplication.Name = "mnuLockApplication"
        Me.mnuLockApplication.Shortcut = CType(resources.GetObject("mnuLockApplication.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuLockApplication.Text = resources.GetString("mnuLockApplication.Text")
        Me.mnuLockApplication.ToolTipText = resources.GetString("mnuLockApplication.ToolTipText")
        'C1CommandLink42
        Me.C1CommandLink42.Text = resources.GetString("C1CommandLink42.Text")
        'C1CommandLink34
        Me.C1CommandLink34.Command = Me.mnuCommParamSet
        Me.C1CommandLink34.Text = resources.GetString("C1CommandLink34.Text")
        'mnuCommParamSet
        Me.mnuCommParamSet.Category = resources.GetString("mnuCommParamSet.Category")
        Me.mnuCommParamSet.Name = "mnuCommParamSet"
        Me.mnuCommParamSet.Shortcut = CType(resources.GetObject("mnuCommParamSet.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuCommParamSet.Text = resources.GetString("mnuCommParamSet.Text")
        Me.mnuCommParamSet.ToolTipText = resources.GetString("mnuCommParamSet.ToolTipText")
        Me.mnuCommParamSet.Visible = False
        'C1CommandLink33
        Me.C1CommandLink33.Command = Me.mnuDelCardRecord
        Me.C1CommandLink33.Text = resources.GetString("C1CommandLink33.Text")
        'mnuDelCardRecord
        Me.mnuDelCardRecord.Category = resources.GetString("mnuDelCardRecord.Category")
        Me.mnuDelCardRecord.Name = "mnuDelCardRecord"
        Me.mnuDelCardRecord.Shortcut = CType(resources.GetObject("mnuDelCardRecord.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuDelCardRecord.Text = resources.GetString("mnuDelCardRecord.Text")
        Me.mnuDelCardRecord.ToolTipText = resources.GetString("mnuDelCardRecord.ToolTipText")
        Me.mnuDelCardRecord.Visible = False
        'C1CommandLink39
        Me.C1CommandLink39.Command = Me.mnuClearLostCards
        Me.C1CommandLink39.Text = resources.GetString("C1CommandLink39.Text")
        'mnuClearLostCards
        Me.mnuClearLostCards.Category = resources.GetString("mnuClearLostCards.Category")
        Me.mnuClearLostCards.Name = "mnuClearLostCards"
        Me.mnuClearLostCards.Shortcut = CType(resources.GetObject("mnuClearLostCards.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuClearLostCards.Text = resources.GetString("mnuClearLostCards.Text")
        Me.mnuClearLostCards.ToolTipText = resources.GetString("mnuClearLostCards.ToolTipText")
        Me.mnuClearLostCards.Visible = False
        'C1CommandMenu2
        Me.C1CommandMenu2.Category = resources.GetString("C1CommandMenu2.Category")
        Me.C1CommandMenu2.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink17, Me.C1CommandLink55, Me.C1CommandLink82, Me.C1CommandLink12, Me.C1CommandLink30, Me.C1CommandLink81, Me.C1CommandLink80})
        Me.C1CommandMenu2.Name = "C1CommandMenu2"
        Me.C1CommandMenu2.Shortcut = CType(resources.GetObject("C1CommandMenu2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.C1CommandMenu2.Text = resources.GetString("C1CommandMenu2.Text")
        Me.C1CommandMenu2.ToolTipText = resources.GetString("C1CommandMenu2.ToolTipText")
        'C1CommandLink17
        Me.C1CommandLink17.Command = Me.mnuAbout
        Me.C1CommandLink17.Text = resources.GetString("C1CommandLink17.Text")
        'mnuAbout
        Me.mnuAbout.Category = resources.GetString("mnuAbout.Category")
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Shortcut = CType(resources.GetObject("mnuAbout.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuAbout.Text = resources.GetString("mnuAbout.Text")
        Me.mnuAbout.ToolTipText = resources.GetString("mnuAbout.ToolTipText")
        'C1CommandLink55
        Me.C1CommandLink55.Command = Me.mnuBeginner
        Me.C1CommandLink55.Text = resources.GetString("C1CommandLink55.Text")
        'mnuBeginner
        Me.mnuBeginner.Category = resources.GetString("mnuBeginner.Category")
        Me.mnuBeginner.Name = "mnuBeginner"
        Me.mnuBeginner.Shortcut = CType(resources.GetObject("mnuBeginner.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuBeginner.Text = resources.GetString("mnuBeginner.Text")
        Me.mnuBeginner.ToolTipText = resources.GetString("mnuBeginner.ToolTipText")
        'C1CommandLink82
        Me.C1CommandLink82.Command = Me.mnuManual
        Me.C1CommandLink82.Text = resources.GetString("C1CommandLink82.Text")
        'mnuManual
        Me.mnuManual.Category = resources.GetString("mnuManual.Category")
        Me.mnuManual.Name = "mnuManual"
        Me.mnuManual.Shortcut = CType(resources.GetObject("mnuManual.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuManual.Text = resources.GetString("mnuManual.Text")
        Me.mnuManual.ToolTipText = resources.GetString("mnuManual.ToolTipText")
        'C1CommandLink12
        Me.C1CommandLink12.Command = Me.C1Command5
        'C1Command5
        Me.C1Command5.Category = resources.GetString("C1Command5.Category")
        Me.C1Command5.Name = "C1Command5"
        Me.C1Command5.Shortcut = CType(resources.GetObject("C1Command5.Shortcut"), System.Windows.Forms.Shortcut)
        Me.C1Command5.Text = resources.GetString("C1Command5.Text")
        Me.C1Command5.ToolTipText = resources.GetString("C1Command5.ToolTipText")
        Me.C1Command5.Visible = False
        'C1CommandLink30
        Me.C1CommandLink30.Command = Me.mnuUpdateOnline
        Me.C1CommandLink30.Text = resources.GetString("C1CommandLink30.Text")
        'mnuUpdateOnline
        Me.mnuUpdateOnline.Category = resources.GetString("mnuUpdateOnline.Category")
        Me.mnuUpdateOnline.Name = "mnuUpdateOnline"
        Me.mnuUpdateOnline.Shortcut = CType(resources.GetObject("mnuUpdateOnline.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuUpdateOnline.Text = resources.GetString("mnuUpdateOnline.Text")
        Me.mnuUpdateOnline.ToolTipText = resources.GetString("mnuUpdateOnline.ToolTipText")
        Me.mnuUpdateOnline.Visible = False
        'C1CommandLink81
        Me.C1CommandLink81.Command = Me.C1Command2
        'C1Command2
        Me.C1Command2.Category = resources.GetString("C1Command2.Category")
        Me.C1Command2.Name = "C1Command2"
        Me.C1Command2.Shortcut = CType(resources.GetObject("C1Command2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.C1Command2.Text = resources.GetString("C1Command2.Text")
        Me.C1Command2.ToolTipText = resources.GetString("C1Command2.ToolTipText")
        'C1CommandLink80
        Me.C1CommandLink80.Command = Me.mnuSystemCharacteristic
        Me.C1CommandLink80.Text = resources.GetString("C1CommandLink80.Text")
        'mnuSystemCharacteristic
        Me.mnuSystemCharacteristic.Category = resources.GetString("mnuSystemCharacteristic.Category")
        Me.mnuSystemCharacteristic.Name = "mnuSystemCharacteristic"
        Me.mnuSystemCharacteristic.Shortcut = CType(resources.GetObject("mnuSystemCharacteristic.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuSystemCharacteristic.Text = resources.GetString("mnuSystemCharacteristic.Text")
        Me.mnuSystemCharacteristic.ToolTipText = resources.GetString("mnuSystemCharacteristic.ToolTipText")
        'mnuGetCardRecords
        Me.mnuGetCardRecords.Category = resources.GetString("mnuGetCardRecords.Category")
        Me.mnuGetCardRecords.ImageIndex = 18
        Me.mnuGetCardRecords.Name = "mnuGetCardRecords"
        Me.mnuGetCardRecords.Shortcut = CType(resources.GetObject("mnuGetCardRecords.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuGetCardRecords.Text = resources.GetString("mnuGetCardRecords.Text")
        Me.mnuGetCardRecords.ToolTipText = resources.GetString("mnuGetCardRecords.ToolTipText")
        'cmdDataManage
        Me.cmdDataManage.Category = resources.GetString("cmdDataManage.Category")
        Me.cmdDataManage.ImageIndex = 23
        Me.cmdDataManage.Name = "cmdDataManage"
        Me.cmdDataManage.Shortcut = CType(resources.GetObject("cmdDataManage.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdDataManage.Text = resources.GetString("cmdDataManage.Text")
        Me.cmdDataManage.ToolTipText = resources.GetString("cmdDataManage.ToolTipText")
        'mnu1BasicOperate
        Me.mnu1BasicOperate.Category = resources.GetString("mnu1BasicOperate.Category")
        Me.mnu1BasicOperate.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink6, Me.C1CommandLink5, Me.C1CommandLink24, Me.C1CommandLink26, Me.C1CommandLink27, Me.C1CommandLink25, Me.C1CommandLink23})
        Me.mnu1BasicOperate.Name = "mnu1BasicOperate"
        Me.mnu1BasicOperate.Shortcut = CType(resources.GetObject("mnu1BasicOperate.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnu1BasicOperate.Text = resources.GetString("mnu1BasicOperate.Text")
        Me.mnu1BasicOperate.ToolTipText = resources.GetString("mnu1BasicOperate.ToolTipText")
        'C1CommandLink6
        Me.C1CommandLink6.Command = Me.mnuTotalControl
        Me.C1CommandLink6.Text = resources.GetString("C1CommandLink6.Text")
        'mnuTotalControl
        Me.mnuTotalControl.Category = resources.GetString("mnuTotalControl.Category")
        Me.mnuTotalControl.ImageIndex = 35
        Me.mnuTotalControl.Name = "mnuTotalControl"
        Me.mnuTotalControl.Shortcut = CType(resources.GetObject("mnuTotalControl.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuTotalControl.Text = resources.GetString("mnuTotalControl.Text")
        Me.mnuTotalControl.ToolTipText = resources.GetString("mnuTotalControl.ToolTipText")
        'C1CommandLink5
        Me.C1CommandLink5.Command = Me.mnuDoorInfo
        Me.C1CommandLink5.Text = resources.GetString("C1CommandLink5.Text")
        'mnuDoorInfo
        Me.mnuDoorInfo.Category = resources.GetString("mnuDoorInfo.Category")
        Me.mnuDoorInfo.ImageIndex = 14
        Me.mnuDoorInfo.Name = "mnuDoorInfo"
        Me.mnuDoorInfo.Shortcut = CType(resources.GetObject("mnuDoorInfo.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuDoorInfo.Text = resources.GetString("mnuDoorInfo.Text")
        Me.mnuDoorInfo.ToolTipText = resources.GetString("mnuDoorInfo.ToolTipText")
        'C1CommandLink24
        Me.C1CommandLink24.Command = Me.mnuAdjustTime
        Me.C1CommandLink24.Text = resources.GetString("C1CommandLink24.Text")
        'C1CommandLink26
        Me.C1CommandLink26.Command = Me.mnuSend
        Me.C1CommandLink26.Text = resources.GetString("C1CommandLink26.Text")
        'C1CommandLink27
        Me.C1CommandLink27.Command = Me.mnuWatch
        Me.C1CommandLink27.Text = resources.GetString("C1CommandLink27.Text")
        'C1CommandLink25
        Me.C1CommandLink25.Command = Me.mnuGetCardRecords
        Me.C1CommandLink25.Text = resources.GetString("C1CommandLink25.Text")
        'C1CommandLink23
        Me.C1CommandLink23.Command = Me.mnuCardRecords
        Me.C1CommandLink23.Text = resources.GetString("C1CommandLink23.Text")
        'mnuAttendenceStatistic
        Me.mnuAttendenceStatistic.Category = resources.GetString("mnuAttendenceStatistic.Category")
        Me.mnuAttendenceStatistic.Name = "mnuAttendenceStatistic"
        Me.mnuAttendenceStatistic.Shortcut = CType(resources.GetObject("mnuAttendenceStatistic.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuAttendenceStatistic.Text = resources.GetString("mnuAttendenceStatistic.Text")
        Me.mnuAttendenceStatistic.ToolTipText = resources.GetString("mnuAttendenceStatistic.ToolTipText")
        'mnu1Report
        Me.mnu1Report.Category = resources.GetString("mnu1Report.Category")
        Me.mnu1Report.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink31, Me.C1CommandLink32})
        Me.mnu1Report.Name = "mnu1Report"
        Me.mnu1Report.Shortcut = CType(resources.GetObject("mnu1Report.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnu1Report.Text = resources.GetString("mnu1Report.Text")
        Me.mnu1Report.ToolTipText = resources.GetString("mnu1Report.ToolTipText")
        'C1CommandLink31
        Me.C1CommandLink31.Command = Me.mnuAttendenceData
        Me.C1CommandLink31.Text = resources.GetString("C1CommandLink31.Text")
        'C1CommandLink32
        Me.C1CommandLink32.Command = Me.mnuAttendenceStatistic
        Me.C1CommandLink32.Text = resources.GetString("C1CommandLink32.Text")
        'mnuDirectWarnSet
        Me.mnuDirectWarnSet.Category = resources.GetString("mnuDirectWarnSet.Category")
        Me.mnuDirectWarnSet.Name = "mnuDirectWarnSet"
        Me.mnuDirectWarnSet.Shortcut = CType(resources.GetObject("mnuDirectWarnSet.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuDirectWarnSet.Text = resources.GetString("mnuDirectWarnSet.Text")
        Me.mnuDirectWarnSet.ToolTipText = resources.GetString("mnuDirectWarnSet.ToolTipText")
        Me.mnuDirectWarnSet.Visible = False
        'mnuSetWarnOutput
        Me.mnuSetWarnOutput.Category = resources.GetString("mnuSetWarnOutput.Category")
        Me.mnuSetWarnOutput.Name = "mnuSetWarnOutput"
        Me.mnuSetWarnOutput.Shortcut = CType(resources.GetObject("mnuSetWarnOutput.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuSetWarnOutput.Text = resources.GetString("mnuSetWarnOutput.Text")
        Me.mnuSetWarnOutput.ToolTipText = resources.GetString("mnuSetWarnOutput.ToolTipText")
        Me.mnuSetWarnOutput.Visible = False
        'mnuOpenDoorPassword
        Me.mnuOpenDoorPassword.Category = resources.GetString("mnuOpenDoorPassword.Category")
        Me.mnuOpenDoorPassword.Name = "mnuOpenDoorPassword"
        Me.mnuOpenDoorPassword.Shortcut = CType(resources.GetObject("mnuOpenDoorPassword.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuOpenDoorPassword.Text = resources.GetString("mnuOpenDoorPassword.Text")
        Me.mnuOpenDoorPassword.ToolTipText = resources.GetString("mnuOpenDoorPassword.ToolTipText")
        Me.mnuOpenDoorPassword.Visible = False
        'mnuAutoLoginSet
        Me.mnuAutoLoginSet.Category = resources.GetString("mnuAutoLoginSet.Category")
        Me.mnuAutoLoginSet.Name = "mnuAutoLoginSet"
        Me.mnuAutoLoginSet.Shortcut = CType(resources.GetObject("mnuAutoLoginSet.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuAutoLoginSet.Text = resources.GetString("mnuAutoLoginSet.Text")
        Me.mnuAutoLoginSet.ToolTipText = resources.GetString("mnuAutoLoginSet.ToolTipText")
        Me.mnuAutoLoginSet.Visible = False
        'mnu1Patrol
        Me.mnu1Patrol.Category = resources.GetString("mnu1Patrol.Category")
        Me.mnu1Patrol.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink48, Me.C1CommandLink49, Me.C1CommandLink50, Me.C1CommandLink51, Me.C1CommandLink52, Me.C1CommandLink53, Me.C1CommandLink54})
        Me.mnu1Patrol.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.mnu1Patrol.Name = "mnu1Patrol"
        Me.mnu1Patrol.Shortcut = CType(resources.GetObject("mnu1Patrol.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnu1Patrol.Text = resources.GetString("mnu1Patrol.Text")
        Me.mnu1Patrol.ToolTipText = resources.GetString("mnu1Patrol.ToolTipText")
        Me.mnu1Patrol.Visible = False
        'C1CommandLink48
        Me.C1CommandLink48.Command = Me.mnuPatrolParamSet
        Me.C1CommandLink48.Text = resources.GetString("C1CommandLink48.Text")
        'mnuPatrolParamSet
        Me.mnuPatrolParamSet.Category = resources.GetString("mnuPatrolParamSet.Category")
        Me.mnuPatrolParamSet.Name = "mnuPatrolParamSet"
        Me.mnuPatrolParamSet.Shortcut = CType(resources.GetObject("mnuPatrolParamSet.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPatrolParamSet.Text = resources.GetString("mnuPatrolParamSet.Text")
        Me.mnuPatrolParamSet.ToolTipText = resources.GetString("mnuPatrolParamSet.ToolTipText")
        'C1CommandLink49
        Me.C1CommandLink49.Command = Me.mnuPatrolUser
        Me.C1CommandLink49.Text = resources.GetString("C1CommandLink49.Text")
        'mnuPatrolUser
        Me.mnuPatrolUser.Category = resources.GetString("mnuPatrolUser.Category")
        Me.mnuPatrolUser.Name = "mnuPatrolUser"
        Me.mnuPatrolUser.Shortcut = CType(resources.GetObject("mnuPatrolUser.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPatrolUser.Text = resources.GetString("mnuPatrolUser.Text")
        Me.mnuPatrolUser.ToolTipText = resources.GetString("mnuPatrolUser.ToolTipText")
        'C1CommandLink50
        Me.C1CommandLink50.Command = Me.mnuPatrolSpot
        Me.C1CommandLink50.Text = resources.GetString("C1CommandLink50.Text")
        'mnuPatrolSpot
        Me.mnuPatrolSpot.Category = resources.GetString("mnuPatrolSpot.Category")
        Me.mnuPatrolSpot.Name = "mnuPatrolSpot"
        Me.mnuPatrolSpot.Shortcut = CType(resources.GetObject("mnuPatrolSpot.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPatrolSpot.Text = resources.GetString("mnuPatrolSpot.Text")
        Me.mnuPatrolSpot.ToolTipText = resources.GetString("mnuPatrolSpot.ToolTipText")
        'C1CommandLink51
        Me.C1CommandLink51.Command = Me.mnuPatrolRoute
        Me.C1CommandLink51.Text = resources.GetString("C1CommandLink51.Text")
        'mnuPatrolRoute
        Me.mnuPatrolRoute.Category = resources.GetString("mnuPatrolRoute.Category")
        Me.mnuPatrolRoute.Name = "mnuPatrolRoute"
        Me.mnuPatrolRoute.Shortcut = CType(resources.GetObject("mnuPatrolRoute.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPatrolRoute.Text = resources.GetString("mnuPatrolRoute.Text")
        Me.mnuPatrolRoute.ToolTipText = resources.GetString("mnuPatrolRoute.ToolTipText")
        'C1CommandLink52
        Me.C1CommandLink52.Command = Me.mnuPatrolTask
        Me.C1CommandLink52.Text = resources.GetString("C1CommandLink52.Text")
        'mnuPatrolTask
        Me.mnuPatrolTask.Category = resources.GetString("mnuPatrolTask.Category")
        Me.mnuPatrolTask.Name = "mnuPatrolTask"
        Me.mnuPatrolTask.Shortcut = CType(resources.GetObject("mnuPatrolTask.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPatrolTask.Text = resources.GetString("mnuPatrolTask.Text")
        Me.mnuPatrolTask.ToolTipText = resources.GetString("mnuPatrolTask.ToolTipText")
        'C1CommandLink53
        Me.C1CommandLink53.Command = Me.mnuPatrolData
        Me.C1CommandLink53.Text = resources.GetString("C1CommandLink53.Text")
        'mnuPatrolData
        Me.mnuPatrolData.Category = resources.GetString("mnuPatrolData.Category")
        Me.mnuPatrolData.Name = "mnuPatrolData"
        Me.mnuPatrolData.Shortcut = CType(resources.GetObject("mnuPatrolData.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPatrolData.Text = resources.GetString("mnuPatrolData.Text")
        Me.mnuPatrolData.ToolTipText = resources.GetString("mnuPatrolData.ToolTipText")
        'C1CommandLink54
        Me.C1CommandLink54.Command = Me.mnuPatrolStatistic
        Me.C1CommandLink54.Text = resources.GetString("C1CommandLink54.Text")
        'mnuPatrolStatistic
        Me.mnuPatrolStatistic.Category = resources.GetString("mnuPatrolStatistic.Category")
        Me.mnuPatrolStatistic.Name = "mnuPatrolStatistic"
        Me.mnuPatrolStatistic.Shortcut = CType(resources.GetObject("mnuPatrolStatistic.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPatrolStatistic.Text = resources.GetString("mnuPatrolStatistic.Text")
        Me.mnuPatrolStatistic.ToolTipText = resources.GetString("mnuPatrolStatistic.ToolTipText")
        'cmdBegin1
        Me.cmdBegin1.Category = resources.GetString("cmdBegin1.Category")
        Me.cmdBegin1.ImageIndex = 1
        Me.cmdBegin1.Name = "cmdBegin1"
        Me.cmdBegin1.Shortcut = CType(resources.GetObject("cmdBegin1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdBegin1.ShowTextAsToolTip = False
        Me.cmdBegin1.Text = resources.GetString("cmdBegin1.Text")
        Me.cmdBegin1.ToolTipText = resources.GetString("cmdBegin1.ToolTipText")
        'cmdBegin2
        Me.cmdBegin2.Category = resources.GetString("cmdBegin2.Category")
        Me.cmdBegin2.ImageIndex = 14
        Me.cmdBegin2.Name = "cmdBegin2"
        Me.cmdBegin2.Shortcut = CType(resources.GetObject("cmdBegin2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdBegin2.ShowTextAsToolTip = False
        Me.cmdBegin2.Text = resources.GetString("cmdBegin2.Text")
        Me.cmdBegin2.ToolTipText = resources.GetString("cmdBegin2.ToolTipText")
        'cmdBeginTitle
        Me.cmdBeginTitle.Category = resources.GetString("cmdBeginTitle.Category")
        Me.cmdBeginTitle.Name = "cmdBeginTitle"
        Me.cmdBeginTitle.Shortcut = CType(resources.GetObject("cmdBeginTitle.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdBeginTitle.ShowTextAsToolTip = False
        Me.cmdBeginTitle.Text = resources.GetString("cmdBeginTitle.Text")
        Me.cmdBeginTitle.ToolTipText = resources.GetString("cmdBeginTitle.ToolTipText")
        'cmdBegin3
        Me.cmdBegin3.Category = resources.GetString("cmdBegin3.Category")
        Me.cmdBegin3.ImageIndex = 25
        Me.cmdBegin3.Name = "cmdBegin3"
        Me.cmdBegin3.Shortcut = CType(resources.GetObject("cmdBegin3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdBegin3.ShowTextAsToolTip = False
        Me.cmdBegin3.Text = resources.GetString("cmdBegin3.Text")
        Me.cmdBegin3.ToolTipText = resources.GetString("cmdBegin3.ToolTipText")
        'cmdBegin4
        Me.cmdBegin4.Category = resources.GetString("cmdBegin4.Category")
        Me.cmdBegin4.ImageIndex = 15
        Me.cmdBegin4.Name = "cmdBegin4"
        Me.cmdBegin4.Shortcut = CType(resources.GetObject("cmdBegin4.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdBegin4.ShowTextAsToolTip = False
        Me.cmdBegin4.Text = resources.GetString("cmdBegin4.Text")
        Me.cmdBegin4.ToolTipText = resources.GetString("cmdBegin4.ToolTipText")
        'cmdBegin5
        Me.cmdBegin5.Category = resources.GetString("cmdBegin5.Category")
        Me.cmdBegin5.ImageIndex = 16
        Me.cmdBegin5.Name = "cmdBegin5"
        Me.cmdBegin5.Shortcut = CType(resources.GetObject("cmdBegin5.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdBegin5.ShowTextAsToolTip = False
        Me.cmdBegin5.Text = resources.GetString("cmdBegin5.Text")
        Me.cmdBegin5.ToolTipText = resources.GetString("cmdBegin5.ToolTipText")
        'cmdBegin6
        Me.cmdBegin6.Category = resources.GetString("cmdBegin6.Category")
        Me.cmdBegin6.ImageIndex = 11
        Me.cmdBegin6.Name = "cmdBegin6"
        Me.cmdBegin6.Shortcut = CType(resources.GetObject("cmdBegin6.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdBegin6.ShowTextAsToolTip = False
        Me.cmdBegin6.Text = resources.GetString("cmdBegin6.Text")
        Me.cmdBegin6.ToolTipText = resources.GetString("cmdBegin6.ToolTipText")
        'cmdBegin7
        Me.cmdBegin7.Category = resources.GetString("cmdBegin7.Category")
        Me.cmdBegin7.ImageIndex = 18
        Me.cmdBegin7.Name = "cmdBegin7"
        Me.cmdBegin7.Shortcut = CType(resources.GetObject("cmdBegin7.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdBegin7.ShowTextAsToolTip = False
        Me.cmdBegin7.Text = resources.GetString("cmdBegin7.Text")
        Me.cmdBegin7.ToolTipText = resources.GetString("cmdBegin7.ToolTipText")
        'cmdBegin8
        Me.cmdBegin8.Category = resources.GetString("cmdBegin8.Category")
        Me.cmdBegin8.ImageIndex = 7
        Me.cmdBegin8.Name = "cmdBegin8"
        Me.cmdBegin8.Shortcut = CType(resources.GetObject("cmdBegin8.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdBegin8.ShowTextAsToolTip = False
        Me.cmdBegin8.Text = resources.GetString("cmdBegin8.Text")
        Me.cmdBegin8.ToolTipText = resources.GetString("cmdBegin8.ToolTipText")
        'cmdBeginClose
        Me.cmdBeginClose.Category = resources.GetString("cmdBeginClose.Category")
        Me.cmdBeginClose.ImageIndex = 37
        Me.cmdBeginClose.Name = "cmdBeginClose"
        Me.cmdBeginClose.Shortcut = CType(resources.GetObject("cmdBeginClose.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdBeginClose.ShowTextAsToolTip = False
        Me.cmdBeginClose.Text = resources.GetString("cmdBeginClose.Text")
        Me.cmdBeginClose.ToolTipText = resources.GetString("cmdBeginClose.ToolTipText")
        'C1CommandControl1
        Me.C1CommandControl1.Category = resources.GetString("C1CommandControl1.Category")
        Me.C1CommandControl1.Control = Me.chkNextTime
        Me.C1CommandControl1.Name = "C1CommandControl1"
        Me.C1CommandControl1.Shortcut = CType(resources.GetObject("C1CommandControl1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.C1CommandControl1.Text = resources.GetString("C1CommandControl1.Text")
        Me.C1CommandControl1.ToolTipText = resources.GetString("C1CommandControl1.ToolTipText")
        'chkNextTime
        Me.chkNextTime.AccessibleDescription = resources.GetString("chkNextTime.AccessibleDescription")
        Me.chkNextTime.AccessibleName = resources.GetString("chkNextTime.AccessibleName")
        Me.chkNextTime.Anchor = CType(resources.GetObject("chkNextTime.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkNextTime.Appearance = CType(resources.GetObject("chkNextTime.Appearance"), System.Windows.Forms.Appearance)
        Me.chkNextTime.BackColor = System.Drawing.SystemColors.Control
        Me.chkNextTime.BackgroundImage = CType(resources.GetObject("chkNextTime.BackgroundImage"), System.Drawing.Image)
        Me.chkNextTime.CheckAlign = CType(resources.GetObject("chkNextTime.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkNextTime.Dock = CType(resources.GetObject("chkNextTime.Dock"), System.Windows.Forms.DockStyle)
        Me.chkNextTime.Enabled = CType(resources.GetObject("chkNextTime.Enabled"), Boolean)
        Me.chkNextTime.FlatStyle = CType(resources.GetObject("chkNextTime.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkNextTime.Font = CType(resources.GetObject("chkNextTime.Font"), System.Drawing.Font)
        Me.chkNextTime.Image = CType(resources.GetObject("chkNextTime.Image"), System.Drawing.Image)
        Me.chkNextTime.ImageAlign = CType(resources.GetObject("chkNextTime.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkNextTime.ImageIndex = CType(resources.GetObject("chkNextTime.ImageIndex"), Integer)
        Me.chkNextTime.ImeMode = CType(resources.GetObject("chkNextTime.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkNextTime.Location = CType(resources.GetObject("chkNextTime.Location"), System.Drawing.Point)
        Me.chkNextTime.Name = "chkNextTime"
        Me.chkNextTime.RightToLeft = CType(resources.GetObject("chkNextTime.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkNextTime.Size = CType(resources.GetObject("chkNextTime.Size"), System.Drawing.Size)
        Me.chkNextTime.TabIndex = CType(resources.GetObject("chkNextTime.TabIndex"), Integer)
        Me.chkNextTime.TabStop = False
        Me.chkNextTime.Text = resources.GetString("chkNextTime.Text")
        Me.chkNextTime.TextAlign = CType(resources.GetObject("chkNextTime.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkNextTime.Visible = CType(resources.GetObject("chkNextTime.Visible"), Boolean)
        'C1CommandControl2
        Me.C1CommandControl2.Category = resources.GetString("C1CommandControl2.Category")
        Me.C1CommandControl2.Control = Me.chkNextTime2
        Me.C1CommandControl2.Name = "C1CommandControl2"
        Me.C1CommandControl2.Shortcut = CType(resources.GetObject("C1CommandControl2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.C1CommandControl2.Text = resources.GetString("C1CommandControl2.Text")
        Me.C1CommandControl2.ToolTipText = resources.GetString("C1CommandControl2.ToolTipText")
        'chkNextTime2
        Me.chkNextTime2.AccessibleDescription = resources.GetString("chkNextTime2.AccessibleDescription")
        Me.chkNextTime2.AccessibleName = resources.GetString("chkNextTime2.AccessibleName")
        Me.chkNextTime2.Anchor = CType(resources.GetObject("chkNextTime2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkNextTime2.Appearance = CType(resources.GetObject("chkNextTime2.Appearance"), System.Windows.Forms.Appearance)
        Me.chkNextTime2.BackColor = System.Drawing.SystemColors.Control
        Me.chkNextTime2.BackgroundImage = CType(resources.GetObject("chkNextTime2.BackgroundImage"), System.Drawing.Image)
        Me.chkNextTime2.CheckAlign = CType(resources.GetObject("chkNextTime2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkNextTime2.Dock = CType(resources.GetObject("chkNextTime2.Dock"), System.Windows.Forms.DockStyle)
        Me.chkNextTime2.Enabled = CType(resources.GetObject("chkNextTime2.Enabled"), Boolean)
        Me.chkNextTime2.FlatStyle = CType(resources.GetObject("chkNextTime2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkNextTime2.Font = CType(resources.GetObject("chkNextTime2.Font"), System.Drawing.Font)
        Me.chkNextTime2.Image = CType(resources.GetObject("chkNextTime2.Image"), System.Drawing.Image)
        Me.chkNextTime2.ImageAlign = CType(resources.GetObject("chkNextTime2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkNextTime2.ImageIndex = CType(resources.GetObject("chkNextTime2.ImageIndex"), Integer)
        Me.chkNextTime2.ImeMode = CType(resources.GetObject("chkNextTime2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkNextTime2.Location = CType(resources.GetObject("chkNextTime2.Location"), System.Drawing.Point)
        Me.chkNextTime2.Name = "chkNextTime2"
        Me.chkNextTime2.RightToLeft = CType(resources.GetObject("chkNextTime2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkNextTime2.Size = CType(resources.GetObject("chkNextTime2.Size"), System.Drawing.Size)
        Me.chkNextTime2.TabIndex = CType(resources.GetObject("chkNextTime2.TabIndex"), Integer)
        Me.chkNextTime2.TabStop = False
        Me.chkNextTime2.Text = resources.GetString("chkNextTime2.Text")
        Me.chkNextTime2.TextAlign = CType(resources.GetObject("chkNextTime2.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkNextTime2.Visible = CType(resources.GetObject("chkNextTime2.Visible"), Boolean)
        'mnuShiftAttReport
        Me.mnuShiftAttReport.Category = resources.GetString("mnuShiftAttReport.Category")
        Me.mnuShiftAttReport.Name = "mnuShiftAttReport"
        Me.mnuShiftAttReport.Shortcut = CType(resources.GetObject("mnuShiftAttReport.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuShiftAttReport.Text = resources.GetString("mnuShiftAttReport.Text")
        Me.mnuShiftAttReport.ToolTipText = resources.GetString("mnuShiftAttReport.ToolTipText")
        'mnuShiftAttStatistic
        Me.mnuShiftAttStatistic.Category = resources.GetString("mnuShiftAttStatistic.Category")
        Me.mnuShiftAttStatistic.Name = "mnuShiftAttStatistic"
        Me.mnuShiftAttStatistic.Shortcut = CType(resources.GetObject("mnuShiftAttStatistic.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuShiftAttStatistic.Text = resources.GetString("mnuShiftAttStatistic.Text")
        Me.mnuShiftAttStatistic.ToolTipText = resources.GetString("mnuShiftAttStatistic.ToolTipText")
        'C1Command3
        Me.C1Command3.Category = resources.GetString("C1Command3.Category")
        Me.C1Command3.Name = "C1Command3"
        Me.C1Command3.Shortcut = CType(resources.GetObject("C1Command3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.C1Command3.Text = resources.GetString("C1Command3.Text")
        Me.C1Command3.ToolTipText = resources.GetString("C1Command3.ToolTipText")
        'mnuLatestSwipe
        Me.mnuLatestSwipe.Category = resources.GetString("mnuLatestSwipe.Category")
        Me.mnuLatestSwipe.Name = "mnuLatestSwipe"
        Me.mnuLatestSwipe.Shortcut = CType(resources.GetObject("mnuLatestSwipe.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuLatestSwipe.Text = resources.GetString("mnuLatestSwipe.Text")
        Me.mnuLatestSwipe.ToolTipText = resources.GetString("mnuLatestSwipe.ToolTipText")
        'mnuInOutDetail
        Me.mnuInOutDetail.Category = resources.GetString("mnuInOutDetail.Category")
        Me.mnuInOutDetail.Name = "mnuInOutDetail"
        Me.mnuInOutDetail.Shortcut = CType(resources.GetObject("mnuInOutDetail.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuInOutDetail.Text = resources.GetString("mnuInOutDetail.Text")
        Me.mnuInOutDetail.ToolTipText = resources.GetString("mnuInOutDetail.ToolTipText")
        'mnuMealReport
        Me.mnuMealReport.Category = resources.GetString("mnuMealReport.Category")
        Me.mnuMealReport.Name = "mnuMealReport"
        Me.mnuMealReport.Shortcut = CType(resources.GetObject("mnuMealReport.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuMealReport.Text = resources.GetString("mnuMealReport.Text")
        Me.mnuMealReport.ToolTipText = resources.GetString("mnuMealReport.ToolTipText")
        'mnu1ConstMeal
        Me.mnu1ConstMeal.Category = resources.GetString("mnu1ConstMeal.Category")
        Me.mnu1ConstMeal.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink100, Me.C1CommandLink101})
        Me.mnu1ConstMeal.Name = "mnu1ConstMeal"
        Me.mnu1ConstMeal.Shortcut = CType(resources.GetObject("mnu1ConstMeal.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnu1ConstMeal.Text = resources.GetString("mnu1ConstMeal.Text")
        Me.mnu1ConstMeal.ToolTipText = resources.GetString("mnu1ConstMeal.ToolTipText")
        Me.mnu1ConstMeal.Visible = False
        'C1CommandLink100
        Me.C1CommandLink100.Command = Me.mnuMealSetup
        'mnuMealSetup
        Me.mnuMealSetup.Category = resources.GetString("mnuMealSetup.Category")
        Me.mnuMealSetup.Name = "mnuMealSetup"
        Me.mnuMealSetup.Shortcut = CType(resources.GetObject("mnuMealSetup.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuMealSetup.Text = resources.GetString("mnuMealSetup.Text")
        Me.mnuMealSetup.ToolTipText = resources.GetString("mnuMealSetup.ToolTipText")
        'C1CommandLink101
        Me.C1CommandLink101.Command = Me.mnuMealReport
        'mnuMeetings
        Me.mnuMeetings.Category = resources.GetString("mnuMeetings.Category")
        Me.mnuMeetings.Name = "mnuMeetings"
        Me.mnuMeetings.Shortcut = CType(resources.GetObject("mnuMeetings.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuMeetings.Text = resources.GetString("mnuMeetings.Text")
        Me.mnuMeetings.ToolTipText = resources.GetString("mnuMeetings.ToolTipText")
        'mnu1Meeting
        Me.mnu1Meeting.Category = resources.GetString("mnu1Meeting.Category")
        Me.mnu1Meeting.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink37})
        Me.mnu1Meeting.Name = "mnu1Meeting"
        Me.mnu1Meeting.Shortcut = CType(resources.GetObject("mnu1Meeting.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnu1Meeting.Text = resources.GetString("mnu1Meeting.Text")
        Me.mnu1Meeting.ToolTipText = resources.GetString("mnu1Meeting.ToolTipText")
        'C1CommandLink37
        Me.C1CommandLink37.Command = Me.mnuMeetingSign
        Me.C1CommandLink37.Text = resources.GetString("C1CommandLink37.Text")
        'mnuMeetingSign
        Me.mnuMeetingSign.Category = resources.GetString("mnuMeetingSign.Category")
        Me.mnuMeetingSign.Name = "mnuMeetingSign"
        Me.mnuMeetingSign.Shortcut = CType(resources.GetObject("mnuMeetingSign.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuMeetingSign.Text = resources.GetString("mnuMeetingSign.Text")
        Me.mnuMeetingSign.ToolTipText = resources.GetString("mnuMeetingSign.ToolTipText")
        'mnu1MultiFunc
        Me.mnu1MultiFunc.Category = resources.GetString("mnu1MultiFunc.Category")
        Me.mnu1MultiFunc.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink44, Me.C1CommandLink98, Me.C1CommandLink102, Me.C1CommandLink103})
        Me.mnu1MultiFunc.Name = "mnu1MultiFunc"
        Me.mnu1MultiFunc.Shortcut = CType(resources.GetObject("mnu1MultiFunc.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnu1MultiFunc.Text = resources.GetString("mnu1MultiFunc.Text")
        Me.mnu1MultiFunc.ToolTipText = resources.GetString("mnu1MultiFunc.ToolTipText")
        'C1CommandLink44
        Me.C1CommandLink44.Command = Me.mnu1Attendence
        'C1CommandLink98
        Me.C1CommandLink98.Command = Me.mnu1ConstMeal
        'C1CommandLink102
        Me.C1CommandLink102.Command = Me.mnu1Patrol
        'C1CommandLink103
        Me.C1CommandLink103.Command = Me.mnu1Meeting
        'imgTool
        Me.imgTool.ImageSize = CType(resources.GetObject("imgTool.ImageSize"), System.Drawing.Size)
        Me.imgTool.ImageStream = CType(resources.GetObject("imgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTool.TransparentColor = System.Drawing.Color.Transparent
        'C1CommandLink1
        Me.C1CommandLink1.Command = Me.mnu1BasicOpr
        Me.C1CommandLink1.Text = resources.GetString("C1CommandLink1.Text")
        'C1CommandLink8
        Me.C1CommandLink8.Command = Me.mnu1DoorControl
        Me.C1CommandLink8.Text = resources.GetString("C1CommandLink8.Text")
        'C1CommandLink22
        Me.C1CommandLink22.Command = Me.mnu1BasicOperate
        Me.C1CommandLink22.Text = resources.GetString("C1CommandLink22.Text")
        'C1CommandLink15
        Me.C1CommandLink15.Command = Me.mnu1MultiFunc
        'C1CommandLink14
        Me.C1CommandLink14.Command = Me.mnu1Tool
        Me.C1CommandLink14.Text = resources.GetString("C1CommandLink14.Text")
        'C1CommandLink16
        Me.C1CommandLink16.Command = Me.C1CommandMenu2
        Me.C1CommandLink16.Text = resources.GetString("C1CommandLink16.Text")
        'stbRunInfo
        Me.stbRunInfo.AccessibleDescription = resources.GetString("stbRunInfo.AccessibleDescription")
        Me.stbRunInfo.AccessibleName = resources.GetString("stbRunInfo.AccessibleName")
        Me.stbRunInfo.Anchor = CType(resources.GetObject("stbRunInfo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.stbRunInfo.BackgroundImage = CType(resources.GetObject("stbRunInfo.BackgroundImage"), System.Drawing.Image)
        Me.stbRunInfo.Dock = CType(resources.GetObject("stbRunInfo.Dock"), System.Windows.Forms.DockStyle)
        Me.stbRunInfo.Enabled = CType(resources.GetObject("stbRunInfo.Enabled"), Boolean)
        Me.stbRunInfo.Font = CType(resources.GetObject("stbRunInfo.Font"), System.Drawing.Font)
        Me.stbRunInfo.ImeMode = CType(resources.GetObject("stbRunInfo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.stbRunInfo.Location = CType(resources.GetObject("stbRunInfo.Location"), System.Drawing.Point)
        Me.stbRunInfo.Name = "stbRunInfo"
        Me.stbRunInfo.RightToLeft = CType(resources.GetObject("stbRunInfo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.stbRunInfo.Size = CType(resources.GetObject("stbRunInfo.Size"), System.Drawing.Size)
        Me.stbRunInfo.SizingGrip = False
        Me.stbRunInfo.TabIndex = CType(resources.GetObject("stbRunInfo.TabIndex"), Integer)
        Me.stbRunInfo.Text = resources.GetString("stbRunInfo.Text")
        Me.stbRunInfo.Visible = CType(resources.GetObject("stbRunInfo.Visible"), Boolean)
        'TreeView1
        Me.TreeView1.AccessibleDescription = resources.GetString("TreeView1.AccessibleDescription")
        Me.TreeView1.AccessibleName = resources.GetString("TreeView1.AccessibleName")
        Me.TreeView1.Anchor = CType(resources.GetObject("TreeView1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TreeView1.BackgroundImage = CType(resources.GetObject("TreeView1.BackgroundImage"), System.Drawing.Image)
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeView1.Dock = CType(resources.GetObject("TreeView1.Dock"), System.Windows.Forms.DockStyle)
        Me.TreeView1.Enabled = CType(resources.GetObject("TreeView1.Enabled"), Boolean)
        Me.TreeView1.Font = CType(resources.GetObject("TreeView1.Font"), System.Drawing.Font)
        Me.TreeView1.ImageIndex = CType(resources.GetObject("TreeView1.ImageIndex"), Integer)
        Me.TreeView1.ImageList = Me.imgTool
        Me.TreeView1.ImeMode = CType(resources.GetObject("TreeView1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TreeView1.Indent = CType(resources.GetObject("TreeView1.Indent"), Integer)
        Me.TreeView1.ItemHeight = CType(resources.GetObject("TreeView1.ItemHeight"), Integer)
        Me.TreeView1.Location = CType(resources.GetObject("TreeView1.Location"), System.Drawing.Point)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.RightToLeft = CType(resources.GetObject("TreeView1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TreeView1.SelectedImageIndex = CType(resources.GetObject("TreeView1.SelectedImageIndex"), Integer)
        Me.TreeView1.Size = CType(resources.GetObject("TreeView1.Size"), System.Drawing.Size)
        Me.TreeView1.TabIndex = CType(resources.GetObject("TreeView1.TabIndex"), Integer)
        Me.TreeView1.Text = resources.GetString("TreeView1.Text")
        Me.TreeView1.Visible = CType(resources.GetObject("TreeView1.Visible"), Boolean)
        'grpNeedUpload
        Me.grpNeedUpload.AccessibleDescription = resources.GetString("grpNeedUpload.AccessibleDescription")
        Me.grpNeedUpload.AccessibleName = resources.GetString("grpNeedUpload.AccessibleName")
        Me.grpNeedUpload.Anchor = CType(resources.GetObject("grpNeedUpload.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpNeedUpload.BackgroundImage = CType(resources.GetObject("grpNeedUpload.BackgroundImage"), System.Drawing.Image)
        Me.grpNeedUpload.Controls.Add(Me.lblUpload)
        Me.grpNeedUpload.Controls.Add(Me.btnNeedUpload)
        Me.grpNeedUpload.Dock = CType(resources.GetObject("grpNeedUpload.Dock"), System.Windows.Forms.DockStyle)
        Me.grpNeedUpload.Enabled = CType(resources.GetObject("grpNeedUpload.Enabled"), Boolean)
        Me.grpNeedUpload.Font = CType(resources.GetObject("grpNeedUpload.Font"), System.Drawing.Font)
        Me.grpNeedUpload.ImeMode = CType(resources.GetObject("grpNeedUpload.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpNeedUpload.Location = CType(resources.GetObject("grpNeedUpload.Location"), System.Drawing.Point)
        Me.grpNeedUpload.Name = "grpNeedUpload"
        Me.grpNeedUpload.RightToLeft = CType(resources.GetObject("grpNeedUpload.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpNeedUpload.Size = CType(resources.GetObject("grpNeedUpload.Size"), System.Drawing.Size)
        Me.grpNeedUpload.TabIndex = CType(resources.GetObject("grpNeedUpload.TabIndex"), Integer)
        Me.grpNeedUpload.TabStop = False
        Me.grpNeedUpload.Text = resources.GetString("grpNeedUpload.Text")
        Me.grpNeedUpload.Visible = CType(resources.GetObject("grpNeedUpload.Visible"), Boolean)
        'lblUpload
        Me.lblUpload.AccessibleDescription = resources.GetString("lblUpload.AccessibleDescription")
        Me.lblUpload.AccessibleName = resources.GetString("lblUpload.AccessibleName")
        Me.lblUpload.Anchor = CType(resources.GetObject("lblUpload.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblUpload.AutoSize = CType(resources.GetObject("lblUpload.AutoSize"), Boolean)
        Me.lblUpload.Dock = CType(resources.GetObject("lblUpload.Dock"), System.Windows.Forms.DockStyle)
        Me.lblUpload.Enabled = CType(resources.GetObject("lblUpload.Enabled"), Boolean)
        Me.lblUpload.Font = CType(resources.GetObject("lblUpload.Font"), System.Drawing.Font)
        Me.lblUpload.Image = CType(resources.GetObject("lblUpload.Image"), System.Drawing.Image)
        Me.lblUpload.ImageAlign = CType(resources.GetObject("lblUpload.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblUpload.ImageIndex = CType(resources.GetObject("lblUpload.ImageIndex"), Integer)
        Me.lblUpload.ImeMode = CType(resources.GetObject("lblUpload.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblUpload.Location = CType(resources.GetObject("lblUpload.Location"), System.Drawing.Point)
        Me.lblUpload.Name = "lblUpload"
        Me.lblUpload.RightToLeft = CType(resources.GetObject("lblUpload.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblUpload.Size = CType(resources.GetObject("lblUpload.Size"), System.Drawing.Size)
        Me.lblUpload.TabIndex = CType(resources.GetObject("lblUpload.TabIndex"), Integer)
        Me.lblUpload.Text = resources.GetString("lblUpload.Text")
        Me.lblUpload.TextAlign = CType(resources.GetObject("lblUpload.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblUpload.Visible = CType(resources.GetObject("lblUpload.Visible"), Boolean)
        'btnNeedUpload
        Me.btnNeedUpload.AccessibleDescription = resources.GetString("btnNeedUpload.AccessibleDescription")
        Me.btnNeedUpload.AccessibleName = resources.GetString("btnNeedUpload.AccessibleName")
        Me.btnNeedUpload.Anchor = CType(resources.GetObject("btnNeedUpload.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnNeedUpload.BackColor = System.Drawing.Color.Red
        Me.btnNeedUpload.BackgroundImage = CType(resources.GetObject("btnNeedUpload.BackgroundImage"), System.Drawing.Image)
        Me.btnNeedUpload.Dock = CType(resources.GetObject("btnNeedUpload.Dock"), System.Windows.Forms.DockStyle)
        Me.btnNeedUpload.Enabled = CType(resources.GetObject("btnNeedUpload.Enabled"), Boolean)
        Me.btnNeedUpload.FlatStyle = CType(resources.GetObject("btnNeedUpload.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnNeedUpload.Font = CType(resources.GetObject("btnNeedUpload.Font"), System.Drawing.Font)
        Me.btnNeedUpload.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnNeedUpload.Image = CType(resources.GetObject("btnNeedUpload.Image"), System.Drawing.Image)
        Me.btnNeedUpload.ImageAlign = CType(resources.GetObject("btnNeedUpload.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnNeedUpload.ImageIndex = CType(resources.GetObject("btnNeedUpload.ImageIndex"), Integer)
        Me.btnNeedUpload.ImeMode = CType(resources.GetObject("btnNeedUpload.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnNeedUpload.Location = CType(resources.GetObject("btnNeedUpload.Location"), System.Drawing.Point)
        Me.btnNeedUpload.Name = "btnNeedUpload"
        Me.btnNeedUpload.RightToLeft = CType(resources.GetObject("btnNeedUpload.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnNeedUpload.Size = CType(resources.GetObject("btnNeedUpload.Size"), System.Drawing.Size)
        Me.btnNeedUpload.TabIndex = CType(resources.GetObject("btnNeedUpload.TabIndex"), Integer)
        Me.btnNeedUpload.Text = resources.GetString("btnNeedUpload.Text")
        Me.btnNeedUpload.TextAlign = CType(resources.GetObject("btnNeedUpload.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnNeedUpload.Visible = CType(resources.GetObject("btnNeedUpload.Visible"), Boolean)
        'C1ToolBar1
        Me.C1ToolBar1.AccessibleDescription = resources.GetString("C1ToolBar1.AccessibleDescription")
        Me.C1ToolBar1.AccessibleName = resources.GetString("C1ToolBar1.AccessibleName")
        Me.C1ToolBar1.Anchor = CType(resources.GetObject("C1ToolBar1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1ToolBar1.AutoSize = False
        Me.C1ToolBar1.BackgroundImage = CType(resources.GetObject("C1ToolBar1.BackgroundImage"), System.Drawing.Image)
        Me.C1ToolBar1.Border.Style = C1.Win.C1Command.BorderStyleEnum.None
        Me.C1ToolBar1.ButtonLayoutHorz = C1.Win.C1Command.ButtonLayoutEnum.TextBelow
        Me.C1ToolBar1.ButtonLayoutVert = C1.Win.C1Command.ButtonLayoutEnum.TextOnRight
        Me.C1ToolBar1.ButtonLookHorz = C1.Win.C1Command.ButtonLookFlags.TextAndImage
        Me.C1ToolBar1.ButtonLookVert = C1.Win.C1Command.ButtonLookFlags.TextAndImage
        Me.C1ToolBar1.CommandHolder = Me.C1mainmenu
        Me.C1ToolBar1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink59, Me.C1CommandLink56, Me.C1CommandLink57, Me.C1CommandLink60, Me.C1CommandLink61, Me.C1CommandLink62, Me.C1CommandLink63, Me.C1CommandLink64, Me.C1CommandLink65, Me.C1CommandLink68, Me.C1CommandLink66})
        Me.C1ToolBar1.Controls.Add(Me.chkNextTime)
        Me.C1ToolBar1.CustomizeOptions = CType(resources.GetObject("C1ToolBar1.CustomizeOptions"), C1.Win.C1Command.CustomizeOptionsFlags)
        Me.C1ToolBar1.Dock = CType(resources.GetObject("C1ToolBar1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1ToolBar1.Enabled = CType(resources.GetObject("C1ToolBar1.Enabled"), Boolean)
        Me.C1ToolBar1.Font = CType(resources.GetObject("C1ToolBar1.Font"), System.Drawing.Font)
        Me.C1ToolBar1.Horizontal = False
        Me.C1ToolBar1.ImeMode = CType(resources.GetObject("C1ToolBar1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1ToolBar1.Location = CType(resources.GetObject("C1ToolBar1.Location"), System.Drawing.Point)
        Me.C1ToolBar1.Movable = False
        Me.C1ToolBar1.Name = "C1ToolBar1"
        Me.C1ToolBar1.RightToLeft = CType(resources.GetObject("C1ToolBar1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1ToolBar1.Size = CType(resources.GetObject("C1ToolBar1.Size"), System.Drawing.Size)
        Me.C1ToolBar1.TabIndex = CType(resources.GetObject("C1ToolBar1.TabIndex"), Integer)
        Me.C1ToolBar1.Text = resources.GetString("C1ToolBar1.Text")
        Me.C1ToolBar1.Visible = CType(resources.GetObject("C1ToolBar1.Visible"), Boolean)
        'C1CommandLink59
        Me.C1CommandLink59.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink59.Command = Me.cmdBeginTitle
        Me.C1CommandLink59.Text = resources.GetString("C1CommandLink59.Text")
        'C1CommandLink56
        Me.C1CommandLink56.Command = Me.cmdBegin1
        Me.C1CommandLink56.Delimiter = True
        Me.C1CommandLink56.NewColumn = True
        Me.C1CommandLink56.Text = resources.GetString("C1CommandLink56.Text")
        'C1CommandLink57
        Me.C1CommandLink57.Command = Me.cmdBegin2
        Me.C1CommandLink57.Text = resources.GetString("C1CommandLink57.Text")
        'C1CommandLink60
        Me.C1CommandLink60.Command = Me.cmdBegin3
        Me.C1CommandLink60.Text = resources.GetString("C1CommandLink60.Text")
        'C1CommandLink61
        Me.C1CommandLink61.Command = Me.cmdBegin4
        Me.C1CommandLink61.Text = resources.GetString("C1CommandLink61.Text")
        'C1CommandLink62
        Me.C1CommandLink62.Command = Me.cmdBegin5
        Me.C1CommandLink62.Text = resources.GetString("C1CommandLink62.Text")
        'C1CommandLink63
        Me.C1CommandLink63.Command = Me.cmdBegin6
        Me.C1CommandLink63.Text = resources.GetString("C1CommandLink63.Text")
        'C1CommandLink64
        Me.C1CommandLink64.Command = Me.cmdBegin7
        Me.C1CommandLink64.Text = resources.GetString("C1CommandLink64.Text")
        'C1CommandLink65
        Me.C1CommandLink65.Command = Me.cmdBegin8
        Me.C1CommandLink65.Text = resources.GetString("C1CommandLink65.Text")
        'C1CommandLink68
        Me.C1CommandLink68.Command = Me.C1CommandControl1
        'C1CommandLink66
        Me.C1CommandLink66.Command = Me.cmdBeginClose
        Me.C1CommandLink66.Delimiter = True
        Me.C1CommandLink66.Text = resources.GetString("C1CommandLink66.Text")
        'C1CommandDock1
        Me.C1CommandDock1.AccessibleDescription = resources.GetString("C1CommandDock1.AccessibleDescription")
        Me.C1CommandDock1.AccessibleName = resources.GetString("C1CommandDock1.AccessibleName")
        Me.C1CommandDock1.AllowFloat = False
        Me.C1CommandDock1.Anchor = CType(resources.GetObject("C1CommandDock1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1CommandDock1.BackgroundImage = CType(resources.GetObject("C1CommandDock1.BackgroundImage"), System.Drawing.Image)
        Me.C1CommandDock1.Controls.Add(Me.C1DockingTab1)
        Me.C1CommandDock1.Dock = CType(resources.GetObject("C1CommandDock1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1CommandDock1.Enabled = CType(resources.GetObject("C1CommandDock1.Enabled"), Boolean)
        Me.C1CommandDock1.Font = CType(resources.GetObject("C1CommandDock1.Font"), System.Drawing.Font)
        Me.C1CommandDock1.Id = 1
        Me.C1CommandDock1.ImeMode = CType(resources.GetObject("C1CommandDock1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1CommandDock1.Location = CType(resources.GetObject("C1CommandDock1.Location"), System.Drawing.Point)
        Me.C1CommandDock1.Name = "C1CommandDock1"
        Me.C1CommandDock1.RightToLeft = CType(resources.GetObject("C1CommandDock1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1CommandDock1.Size = CType(resources.GetObject("C1CommandDock1.Size"), System.Drawing.Size)
        Me.C1CommandDock1.TabIndex = CType(resources.GetObject("C1CommandDock1.TabIndex"), Integer)
        Me.C1CommandDock1.Text = resources.GetString("C1CommandDock1.Text")
        Me.C1CommandDock1.Visible = CType(resources.GetObject("C1CommandDock1.Visible"), Boolean)
        'C1DockingTab1
        Me.C1DockingTab1.AccessibleDescription = resources.GetString("C1DockingTab1.AccessibleDescription")
        Me.C1DockingTab1.AccessibleName = resources.GetString("C1DockingTab1.AccessibleName")
        Me.C1DockingTab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.C1DockingTab1.Anchor = CType(resources.GetObject("C1DockingTab1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTab1.BackgroundImage = CType(resources.GetObject("C1DockingTab1.BackgroundImage"), System.Drawing.Image)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage1)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage2)
        Me.C1DockingTab1.Dock = CType(resources.GetObject("C1DockingTab1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1DockingTab1.Enabled = CType(resources.GetObject("C1DockingTab1.Enabled"), Boolean)
        Me.C1DockingTab1.Font = CType(resources.GetObject("C1DockingTab1.Font"), System.Drawing.Font)
        Me.C1DockingTab1.ImeMode = CType(resources.GetObject("C1DockingTab1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1DockingTab1.Location = CType(resources.GetObject("C1DockingTab1.Location"), System.Drawing.Point)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.RightToLeft = CType(resources.GetObject("C1DockingTab1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1DockingTab1.SelectedIndex = 0
        Me.C1DockingTab1.Size = CType(resources.GetObject("C1DockingTab1.Size"), System.Drawing.Size)
        Me.C1DockingTab1.TabIndex = CType(resources.GetObject("C1DockingTab1.TabIndex"), Integer)
        Me.C1DockingTab1.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.FillToRight
        Me.C1DockingTab1.UIStrings.Content = CType(resources.GetObject("C1DockingTab1.UIStrings.Content"), String())
        Me.C1DockingTab1.Visible = CType(resources.GetObject("C1DockingTab1.Visible"), Boolean)
        'C1DockingTabPage1
        Me.C1DockingTabPage1.AccessibleDescription = resources.GetString("C1DockingTabPage1.AccessibleDescription")
        Me.C1DockingTabPage1.AccessibleName = resources.GetString("C1DockingTabPage1.AccessibleName")
        Me.C1DockingTabPage1.Anchor = CType(resources.GetObject("C1DockingTabPage1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTabPage1.BackgroundImage = CType(resources.GetObject("C1DockingTabPage1.BackgroundImage"), System.Drawing.Image)
        Me.C1DockingTabPage1.CaptionText = resources.GetString("C1DockingTabPage1.CaptionText")
        Me.C1DockingTabPage1.Controls.Add(Me.C1ToolBar1)
        Me.C1DockingTabPage1.Controls.Add(Me.grpNeedUpload)
        Me.C1DockingTabPage1.Controls.Add(Me.TreeView1)
        Me.C1DockingTabPage1.Dock = CType(resources.GetObject("C1DockingTabPage1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1DockingTabPage1.Enabled = CType(resources.GetObject("C1DockingTabPage1.Enabled"), Boolean)
        Me.C1DockingTabPage1.Font = CType(resources.GetObject("C1DockingTabPage1.Font"), System.Drawing.Font)
        Me.C1DockingTabPage1.ImageIndex = -1
        Me.C1DockingTabPage1.ImeMode = CType(resources.GetObject("C1DockingTabPage1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1DockingTabPage1.Location = CType(resources.GetObject("C1DockingTabPage1.Location"), System.Drawing.Point)
        Me.C1DockingTabPage1.Name = "C1DockingTabPage1"
        Me.C1DockingTabPage1.RightToLeft = CType(resources.GetObject("C1DockingTabPage1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1DockingTabPage1.Size = CType(resources.GetObject("C1DockingTabPage1.Size"), System.Drawing.Size)
        Me.C1DockingTabPage1.TabIndex = CType(resources.GetObject("C1DockingTabPage1.TabIndex"), Integer)
        Me.C1DockingTabPage1.Text = resources.GetString("C1DockingTabPage1.Text")
        Me.C1DockingTabPage1.ToolTipText = resources.GetString("C1DockingTabPage1.ToolTipText")
        Me.C1DockingTabPage1.Visible = CType(resources.GetObject("C1DockingTabPage1.Visible"), Boolean)
        'C1DockingTabPage2
        Me.C1DockingTabPage2.AccessibleDescription = resources.GetString("C1DockingTabPage2.AccessibleDescription")
        Me.C1DockingTabPage2.AccessibleName = resources.GetString("C1DockingTabPage2.AccessibleName")
        Me.C1DockingTabPage2.Anchor = CType(resources.GetObject("C1DockingTabPage2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTabPage2.BackgroundImage = CType(resources.GetObject("C1DockingTabPage2.BackgroundImage"), System.Drawing.Image)
        Me.C1DockingTabPage2.CaptionText = resources.GetString("C1DockingTabPage2.CaptionText")
        Me.C1DockingTabPage2.Controls.Add(Me.txtTips)
        Me.C1DockingTabPage2.Controls.Add(Me.C1ToolBar2)
        Me.C1DockingTabPage2.Dock = CType(resources.GetObject("C1DockingTabPage2.Dock"), System.Windows.Forms.DockStyle)
        Me.C1DockingTabPage2.Enabled = CType(resources.GetObject("C1DockingTabPage2.Enabled"), Boolean)
        Me.C1DockingTabPage2.Font = CType(resources.GetObject("C1DockingTabPage2.Font"), System.Drawing.Font)
        Me.C1DockingTabPage2.ImageIndex = -1
        Me.C1DockingTabPage2.ImeMode = CType(resources.GetObject("C1DockingTabPage2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1DockingTabPage2.Location = CType(resources.GetObject("C1DockingTabPage2.Location"), System.Drawing.Point)
        Me.C1DockingTabPage2.Name = "C1DockingTabPage2"
        Me.C1DockingTabPage2.RightToLeft = CType(resources.GetObject("C1DockingTabPage2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1DockingTabPage2.Size = CType(resources.GetObject("C1DockingTabPage2.Size"), System.Drawing.Size)
        Me.C1DockingTabPage2.TabIndex = CType(resources.GetObject("C1DockingTabPage2.TabIndex"), Integer)
        Me.C1DockingTabPage2.Text = resources.GetString("C1DockingTabPage2.Text")
        Me.C1DockingTabPage2.ToolTipText = resources.GetString("C1DockingTabPage2.ToolTipText")
        Me.C1DockingTabPage2.Visible = CType(resources.GetObject("C1DockingTabPage2.Visible"), Boolean)
        'txtTips
        Me.txtTips.AccessibleDescription = resources.GetString("txtTips.AccessibleDescription")
        Me.txtTips.AccessibleName = resources.GetString("txtTips.AccessibleName")
        Me.txtTips.Anchor = CType(resources.GetObject("txtTips.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtTips.AutoSize = CType(resources.GetObject("txtTips.AutoSize"), Boolean)
        Me.txtTips.BackColor = System.Drawing.Color.White
        Me.txtTips.BackgroundImage = CType(resources.GetObject("txtTips.BackgroundImage"), System.Drawing.Image)
        Me.txtTips.Dock = CType(resources.GetObject("txtTips.Dock"), System.Windows.Forms.DockStyle)
        Me.txtTips.Enabled = CType(resources.GetObject("txtTips.Enabled"), Boolean)
        Me.txtTips.Font = CType(resources.GetObject("txtTips.Font"), System.Drawing.Font)
        Me.txtTips.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtTips.ImeMode = CType(resources.GetObject("txtTips.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtTips.Location = CType(resources.GetObject("txtTips.Location"), System.Drawing.Point)
        Me.txtTips.MaxLength = CType(resources.GetObject("txtTips.MaxLength"), Integer)
        Me.txtTips.Multiline = CType(resources.GetObject("txtTips.Multiline"), Boolean)
        Me.txtTips.Name = "txtTips"
        Me.txtTips.PasswordChar = CType(resources.GetObject("txtTips.PasswordChar"), Char)
        Me.txtTips.ReadOnly = True
        Me.txtTips.RightToLeft = CType(resources.GetObject("txtTips.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtTips.ScrollBars = CType(resources.GetObject("txtTips.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtTips.Size = CType(resources.GetObject("txtTips.Size"), System.Drawing.Size)
        Me.txtTips.TabIndex = CType(resources.GetObject("txtTips.TabIndex"), Integer)
        Me.txtTips.Text = resources.GetString("txtTips.Text")
        Me.txtTips.TextAlign = CType(resources.GetObject("txtTips.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtTips.Visible = CType(resources.GetObject("txtTips.Visible"), Boolean)
        Me.txtTips.WordWrap = CType(resources.GetObject("txtTips.WordWrap"), Boolean)
        'C1ToolBar2
        Me.C1ToolBar2.AccessibleDescription = resources.GetString("C1ToolBar2.AccessibleDescription")
        Me.C1ToolBar2.AccessibleName = resources.GetString("C1ToolBar2.AccessibleName")
        Me.C1ToolBar2.Anchor = CType(resources.GetObject("C1ToolBar2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1ToolBar2.AutoSize = False
        Me.C1ToolBar2.BackgroundImage = CType(resources.GetObject("C1ToolBar2.BackgroundImage"), System.Drawing.Image)
        Me.C1ToolBar2.ButtonAlign = System.Drawing.StringAlignment.Near
        Me.C1ToolBar2.ButtonLayoutVert = C1.Win.C1Command.ButtonLayoutEnum.TextOnRight
        Me.C1ToolBar2.ButtonLookVert = C1.Win.C1Command.ButtonLookFlags.TextAndImage
        Me.C1ToolBar2.CommandHolder = Me.C1mainmenu
        Me.C1ToolBar2.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink69, Me.C1CommandLink70, Me.C1CommandLink71, Me.C1CommandLink72, Me.C1CommandLink73, Me.C1CommandLink74, Me.C1CommandLink75, Me.C1CommandLink76, Me.C1CommandLink78, Me.C1CommandLink79})
        Me.C1ToolBar2.Controls.Add(Me.chkNextTime2)
        Me.C1ToolBar2.CustomizeOptions = CType(resources.GetObject("C1ToolBar2.CustomizeOptions"), C1.Win.C1Command.CustomizeOptionsFlags)
        Me.C1ToolBar2.Dock = CType(resources.GetObject("C1ToolBar2.Dock"), System.Windows.Forms.DockStyle)
        Me.C1ToolBar2.Enabled = CType(resources.GetObject("C1ToolBar2.Enabled"), Boolean)
        Me.C1ToolBar2.Font = CType(resources.GetObject("C1ToolBar2.Font"), System.Drawing.Font)
        Me.C1ToolBar2.Horizontal = False
        Me.C1ToolBar2.ImeMode = CType(resources.GetObject("C1ToolBar2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1ToolBar2.Location = CType(resources.GetObject("C1ToolBar2.Location"), System.Drawing.Point)
        Me.C1ToolBar2.Movable = False
        Me.C1ToolBar2.Name = "C1ToolBar2"
        Me.C1ToolBar2.RightToLeft = CType(resources.GetObject("C1ToolBar2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1ToolBar2.Size = CType(resources.GetObject("C1ToolBar2.Size"), System.Drawing.Size)
        Me.C1ToolBar2.TabIndex = CType(resources.GetObject("C1ToolBar2.TabIndex"), Integer)
        Me.C1ToolBar2.Text = resources.GetString("C1ToolBar2.Text")
        Me.C1ToolBar2.Visible = CType(resources.GetObject("C1ToolBar2.Visible"), Boolean)
        'C1CommandLink69
        Me.C1CommandLink69.ButtonLook = C1.Win.C1Command.ButtonLookFlags.TextAndImage
        Me.C1CommandLink69.Command = Me.cmdBegin1
        Me.C1CommandLink69.Text = resources.GetString("C1CommandLink69.Text")
        'C1CommandLink70
        Me.C1CommandLink70.Command = Me.cmdBegin2
        Me.C1CommandLink70.Text = resources.GetString("C1CommandLink70.Text")
        'C1CommandLink71
        Me.C1CommandLink71.Command = Me.cmdBegin3
        Me.C1CommandLink71.Text = resources.GetString("C1CommandLink71.Text")
        'C1CommandLink72
        Me.C1CommandLink72.Command = Me.cmdBegin4
        Me.C1CommandLink72.Text = resources.GetString("C1CommandLink72.Text")
        'C1CommandLink73
        Me.C1CommandLink73.Command = Me.cmdBegin5
        Me.C1CommandLink73.Text = resources.GetString("C1CommandLink73.Text")
        'C1CommandLink74
        Me.C1CommandLink74.Command = Me.cmdBegin6
        Me.C1CommandLink74.Text = resources.GetString("C1CommandLink74.Text")
        'C1CommandLink75
        Me.C1CommandLink75.Command = Me.cmdBegin7
        Me.C1CommandLink75.Text = resources.GetString("C1CommandLink75.Text")
        'C1CommandLink76
        Me.C1CommandLink76.Command = Me.cmdBegin8
        Me.C1CommandLink76.Text = resources.GetString("C1CommandLink76.Text")
        'C1CommandLink78
        Me.C1CommandLink78.Command = Me.C1CommandControl2
        'C1CommandLink79
        Me.C1CommandLink79.Command = Me.cmdBeginClose
        Me.C1CommandLink79.Delimiter = True
        Me.C1CommandLink79.Text = resources.GetString("C1CommandLink79.Text")
        'Panel1
        Me.Panel1.AccessibleDescription = resources.GetString("Panel1.AccessibleDescription")
        Me.Panel1.AccessibleName = resources.GetString("Panel1.AccessibleName")
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.progGlobal)
        Me.Panel1.Controls.Add(Me.stbRunInfo)
        Me.Panel1.Dock = CType(resources.GetObject("Panel1.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel1.Enabled = CType(resources.GetObject("Panel1.Enabled"), Boolean)
        Me.Panel1.Font = CType(resources.GetObject("Panel1.Font"), System.Drawing.Font)
        Me.Panel1.ImeMode = CType(resources.GetObject("Panel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel1.Location = CType(resources.GetObject("Panel1.Location"), System.Drawing.Point)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = CType(resources.GetObject("Panel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
        Me.Panel1.TabIndex = CType(resources.GetObject("Panel1.TabIndex"), Integer)
        Me.Panel1.Text = resources.GetString("Panel1.Text")
        Me.Panel1.Visible = CType(resources.GetObject("Panel1.Visible"), Boolean)
        'progGlobal
        Me.progGlobal.AccessibleDescription = resources.GetString("progGlobal.AccessibleDescription")
        Me.progGlobal.AccessibleName = resources.GetString("progGlobal.AccessibleName")
        Me.progGlobal.Anchor = CType(resources.GetObject("progGlobal.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.progGlobal.BackgroundImage = CType(resources.GetObject("progGlobal.BackgroundImage"), System.Drawing.Image)
        Me.progGlobal.Dock = CType(resources.GetObject("progGlobal.Dock"), System.Windows.Forms.DockStyle)
        Me.progGlobal.Enabled = CType(resources.GetObject("progGlobal.Enabled"), Boolean)
        Me.progGlobal.Font = CType(resources.GetObject("progGlobal.Font"), System.Drawing.Font)
        Me.progGlobal.ImeMode = CType(resources.GetObject("progGlobal.ImeMode"), System.Windows.Forms.ImeMode)
        Me.progGlobal.Location = CType(resources.GetObject("progGlobal.Location"), System.Drawing.Point)
        Me.progGlobal.Name = "progGlobal"
        Me.progGlobal.RightToLeft = CType(resources.GetObject("progGlobal.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.progGlobal.Size = CType(resources.GetObject("progGlobal.Size"), System.Drawing.Size)
        Me.progGlobal.TabIndex = CType(resources.GetObject("progGlobal.TabIndex"), Integer)
        Me.progGlobal.Text = resources.GetString("progGlobal.Text")
        Me.progGlobal.Visible = CType(resources.GetObject("progGlobal.Visible"), Boolean)
        'TimerStartSlow
        Me.TimerStartSlow.Enabled = True
        Me.TimerStartSlow.Interval = 300
        'frmMainMj
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.C1CommandDock1)
        Me.Controls.Add(Me.C1MainMenu1)
        Me.Controls.Add(Me.Panel1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmMainMj"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        CType(Me.C1mainmenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNeedUpload.ResumeLayout(False)
        Me.C1ToolBar1.ResumeLayout(False)
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1CommandDock1.ResumeLayout(False)
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.C1ToolBar2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
