Partial Public Class dfrmPersonsInside
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmPersonsInside))
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder
        Me.C1CMnuMain = New C1.Win.C1Command.C1ContextMenu
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink
        Me.cmdQuery = New C1.Win.C1Command.C1Command
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink
        Me.cmdPrint = New C1.Win.C1Command.C1Command
        Me.cmdGetCardRecords = New C1.Win.C1Command.C1Command
        Me.cmdAdjustAll = New C1.Win.C1Command.C1Command
        Me.cmdExportToExcel = New C1.Win.C1Command.C1Command
        Me.cmdSaveLayout = New C1.Win.C1Command.C1Command
        Me.cmdRestoreDefaultLayout = New C1.Win.C1Command.C1Command
        Me.cmdCameraView = New C1.Win.C1Command.C1Command
        Me.cmdCreateLatestSwipe = New C1.Win.C1Command.C1Command
        Me.cmdClose = New C1.Win.C1Command.C1Command
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.C1ToolBar1 = New C1.Win.C1Command.C1ToolBar
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink5 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink6 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink7 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink8 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandDock2 = New C1.Win.C1Command.C1CommandDock
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cbof_Group = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbof_ConsumerName = New System.Windows.Forms.ComboBox
        Me.cboReader = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboStart = New System.Windows.Forms.ComboBox
        Me.cboEnd = New System.Windows.Forms.ComboBox
        Me.dtpStartTime = New System.Windows.Forms.DateTimePicker
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpEndTime = New System.Windows.Forms.DateTimePicker
        Me.txtPersons = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.clbReader = New System.Windows.Forms.CheckedListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.C1TDBMain = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.nudCycle = New System.Windows.Forms.NumericUpDown
        Me.chkAutoRefresh = New System.Windows.Forms.CheckBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.txtPersonsOutSide = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.C1DockingTab2 = New C1.Win.C1Command.C1DockingTab
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage
        Me.C1DockingTabPage3 = New C1.Win.C1Command.C1DockingTabPage
        Me.C1TDBOutside = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.TimerStartSlow = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandDock2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1CommandDock2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TDBMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudCycle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DockingTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab2.SuspendLayout()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.C1DockingTabPage3.SuspendLayout()
        CType(Me.C1TDBOutside, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.C1CMnuMain)
        Me.C1CommandHolder1.Commands.Add(Me.cmdQuery)
        Me.C1CommandHolder1.Commands.Add(Me.cmdGetCardRecords)
        Me.C1CommandHolder1.Commands.Add(Me.cmdAdjustAll)
        Me.C1CommandHolder1.Commands.Add(Me.cmdPrint)
        Me.C1CommandHolder1.Commands.Add(Me.cmdExportToExcel)
        Me.C1CommandHolder1.Commands.Add(Me.cmdSaveLayout)
        Me.C1CommandHolder1.Commands.Add(Me.cmdRestoreDefaultLayout)
        Me.C1CommandHolder1.Commands.Add(Me.cmdCameraView)
        Me.C1CommandHolder1.Commands.Add(Me.cmdCreateLatestSwipe)
        Me.C1CommandHolder1.Commands.Add(Me.cmdClose)
        Me.C1CommandHolder1.ImageList = Me.imgTool
        Me.C1CommandHolder1.Owner = Me
        Me.C1CommandHolder1.UIStrings.Content = CType(resources.GetObject("C1CommandHolder1.UIStrings.Content"), String())
        '
        'C1CMnuMain
        '
        Me.C1CMnuMain.Category = resources.GetString("C1CMnuMain.Category")
        Me.C1CMnuMain.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink2, Me.C1CommandLink3})
        Me.C1CMnuMain.Name = "C1CMnuMain"
        Me.C1CMnuMain.Shortcut = CType(resources.GetObject("C1CMnuMain.Shortcut"), System.Windows.Forms.Shortcut)
        Me.C1CMnuMain.Text = resources.GetString("C1CMnuMain.Text")
        Me.C1CMnuMain.ToolTipText = resources.GetString("C1CMnuMain.ToolTipText")
        '
        'C1CommandLink2
        '
        Me.C1CommandLink2.Command = Me.cmdQuery
        Me.C1CommandLink2.Text = resources.GetString("C1CommandLink2.Text")
        '
        'cmdQuery
        '
        Me.cmdQuery.Category = resources.GetString("cmdQuery.Category")
        Me.cmdQuery.ImageIndex = 0
        Me.cmdQuery.Name = "cmdQuery"
        Me.cmdQuery.Shortcut = CType(resources.GetObject("cmdQuery.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdQuery.Text = resources.GetString("cmdQuery.Text")
        Me.cmdQuery.ToolTipText = resources.GetString("cmdQuery.ToolTipText")
        '
        'C1CommandLink3
        '
        Me.C1CommandLink3.Command = Me.cmdPrint
        Me.C1CommandLink3.Text = resources.GetString("C1CommandLink3.Text")
        '
        'cmdPrint
        '
        Me.cmdPrint.Category = resources.GetString("cmdPrint.Category")
        Me.cmdPrint.ImageIndex = 19
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Shortcut = CType(resources.GetObject("cmdPrint.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdPrint.Text = resources.GetString("cmdPrint.Text")
        Me.cmdPrint.ToolTipText = resources.GetString("cmdPrint.ToolTipText")
        '
        'cmdGetCardRecords
        '
        Me.cmdGetCardRecords.Category = resources.GetString("cmdGetCardRecords.Category")
        Me.cmdGetCardRecords.ImageIndex = 18
        Me.cmdGetCardRecords.Name = "cmdGetCardRecords"
        Me.cmdGetCardRecords.Shortcut = CType(resources.GetObject("cmdGetCardRecords.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdGetCardRecords.Text = resources.GetString("cmdGetCardRecords.Text")
        Me.cmdGetCardRecords.ToolTipText = resources.GetString("cmdGetCardRecords.ToolTipText")
        Me.cmdGetCardRecords.Visible = False
        '
        'cmdAdjustAll
        '
        Me.cmdAdjustAll.Category = resources.GetString("cmdAdjustAll.Category")
        Me.cmdAdjustAll.ImageIndex = 17
        Me.cmdAdjustAll.Name = "cmdAdjustAll"
        Me.cmdAdjustAll.Shortcut = CType(resources.GetObject("cmdAdjustAll.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdAdjustAll.Text = resources.GetString("cmdAdjustAll.Text")
        Me.cmdAdjustAll.ToolTipText = resources.GetString("cmdAdjustAll.ToolTipText")
        '
        'cmdExportToExcel
        '
        Me.cmdExportToExcel.Category = resources.GetString("cmdExportToExcel.Category")
        Me.cmdExportToExcel.ImageIndex = 20
        Me.cmdExportToExcel.Name = "cmdExportToExcel"
        Me.cmdExportToExcel.Shortcut = CType(resources.GetObject("cmdExportToExcel.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdExportToExcel.Text = resources.GetString("cmdExportToExcel.Text")
        Me.cmdExportToExcel.ToolTipText = resources.GetString("cmdExportToExcel.ToolTipText")
        '
        'cmdSaveLayout
        '
        Me.cmdSaveLayout.Category = resources.GetString("cmdSaveLayout.Category")
        Me.cmdSaveLayout.ImageIndex = 38
        Me.cmdSaveLayout.Name = "cmdSaveLayout"
        Me.cmdSaveLayout.Shortcut = CType(resources.GetObject("cmdSaveLayout.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdSaveLayout.Text = resources.GetString("cmdSaveLayout.Text")
        Me.cmdSaveLayout.ToolTipText = resources.GetString("cmdSaveLayout.ToolTipText")
        '
        'cmdRestoreDefaultLayout
        '
        Me.cmdRestoreDefaultLayout.Category = resources.GetString("cmdRestoreDefaultLayout.Category")
        Me.cmdRestoreDefaultLayout.ImageIndex = 36
        Me.cmdRestoreDefaultLayout.Name = "cmdRestoreDefaultLayout"
        Me.cmdRestoreDefaultLayout.Shortcut = CType(resources.GetObject("cmdRestoreDefaultLayout.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdRestoreDefaultLayout.Text = resources.GetString("cmdRestoreDefaultLayout.Text")
        Me.cmdRestoreDefaultLayout.ToolTipText = resources.GetString("cmdRestoreDefaultLayout.ToolTipText")
        '
        'cmdCameraView
        '
        Me.cmdCameraView.Category = resources.GetString("cmdCameraView.Category")
        Me.cmdCameraView.ImageIndex = 35
        Me.cmdCameraView.Name = "cmdCameraView"
        Me.cmdCameraView.Shortcut = CType(resources.GetObject("cmdCameraView.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdCameraView.Text = resources.GetString("cmdCameraView.Text")
        Me.cmdCameraView.ToolTipText = resources.GetString("cmdCameraView.ToolTipText")
        '
        'cmdCreateLatestSwipe
        '
        Me.cmdCreateLatestSwipe.Category = resources.GetString("cmdCreateLatestSwipe.Category")
        Me.cmdCreateLatestSwipe.ImageIndex = 2
        Me.cmdCreateLatestSwipe.Name = "cmdCreateLatestSwipe"
        Me.cmdCreateLatestSwipe.Shortcut = CType(resources.GetObject("cmdCreateLatestSwipe.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdCreateLatestSwipe.Text = resources.GetString("cmdCreateLatestSwipe.Text")
        Me.cmdCreateLatestSwipe.ToolTipText = resources.GetString("cmdCreateLatestSwipe.ToolTipText")
        '
        'cmdClose
        '
        Me.cmdClose.Category = resources.GetString("cmdClose.Category")
        Me.cmdClose.ImageIndex = 37
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Shortcut = CType(resources.GetObject("cmdClose.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdClose.Text = resources.GetString("cmdClose.Text")
        Me.cmdClose.ToolTipText = resources.GetString("cmdClose.ToolTipText")
        '
        'imgTool
        '
        Me.imgTool.ImageSize = CType(resources.GetObject("imgTool.ImageSize"), System.Drawing.Size)
        Me.imgTool.ImageStream = CType(resources.GetObject("imgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTool.TransparentColor = System.Drawing.Color.Transparent
        '
        'C1ToolBar1
        '
        Me.C1ToolBar1.AccessibleDescription = resources.GetString("C1ToolBar1.AccessibleDescription")
        Me.C1ToolBar1.AccessibleName = resources.GetString("C1ToolBar1.AccessibleName")
        Me.C1ToolBar1.Anchor = CType(resources.GetObject("C1ToolBar1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1ToolBar1.AutoSize = False
        Me.C1ToolBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.C1ToolBar1.BackgroundImage = CType(resources.GetObject("C1ToolBar1.BackgroundImage"), System.Drawing.Image)
        Me.C1ToolBar1.ButtonLayoutHorz = C1.Win.C1Command.ButtonLayoutEnum.TextBelow
        Me.C1ToolBar1.CommandHolder = Me.C1CommandHolder1
        Me.C1ToolBar1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink1, Me.C1CommandLink4, Me.C1CommandLink5, Me.C1CommandLink6, Me.C1CommandLink7, Me.C1CommandLink8})
        Me.C1ToolBar1.CustomizeOptions = CType(resources.GetObject("C1ToolBar1.CustomizeOptions"), C1.Win.C1Command.CustomizeOptionsFlags)
        Me.C1ToolBar1.Dock = CType(resources.GetObject("C1ToolBar1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1ToolBar1.Enabled = CType(resources.GetObject("C1ToolBar1.Enabled"), Boolean)
        Me.C1ToolBar1.Font = CType(resources.GetObject("C1ToolBar1.Font"), System.Drawing.Font)
        Me.C1ToolBar1.ImeMode = CType(resources.GetObject("C1ToolBar1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1ToolBar1.Location = CType(resources.GetObject("C1ToolBar1.Location"), System.Drawing.Point)
        Me.C1ToolBar1.Movable = False
        Me.C1ToolBar1.Name = "C1ToolBar1"
        Me.C1ToolBar1.RightToLeft = CType(resources.GetObject("C1ToolBar1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1ToolBar1.Size = CType(resources.GetObject("C1ToolBar1.Size"), System.Drawing.Size)
        Me.C1ToolBar1.TabIndex = CType(resources.GetObject("C1ToolBar1.TabIndex"), Integer)
        Me.C1ToolBar1.Text = resources.GetString("C1ToolBar1.Text")
        Me.C1ToolBar1.Visible = CType(resources.GetObject("C1ToolBar1.Visible"), Boolean)
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Text Or C1.Win.C1Command.ButtonLookFlags.Image), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink1.Command = Me.cmdQuery
        Me.C1CommandLink1.Text = resources.GetString("C1CommandLink1.Text")
        '
        'C1CommandLink4
        '
        Me.C1CommandLink4.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Text Or C1.Win.C1Command.ButtonLookFlags.Image), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink4.Command = Me.cmdPrint
        Me.C1CommandLink4.Text = resources.GetString("C1CommandLink4.Text")
        '
        'C1CommandLink5
        '
        Me.C1CommandLink5.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Text Or C1.Win.C1Command.ButtonLookFlags.Image), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink5.Command = Me.cmdExportToExcel
        Me.C1CommandLink5.Text = resources.GetString("C1CommandLink5.Text")
        '
        'C1CommandLink6
        '
        Me.C1CommandLink6.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Text Or C1.Win.C1Command.ButtonLookFlags.Image), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink6.Command = Me.cmdSaveLayout
        '
        'C1CommandLink7
        '
        Me.C1CommandLink7.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Text Or C1.Win.C1Command.ButtonLookFlags.Image), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink7.Command = Me.cmdRestoreDefaultLayout
        '
        'C1CommandLink8
        '
        Me.C1CommandLink8.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Text Or C1.Win.C1Command.ButtonLookFlags.Image), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink8.Command = Me.cmdClose
        Me.C1CommandLink8.Text = resources.GetString("C1CommandLink8.Text")
        '
        'C1CommandDock2
        '
        Me.C1CommandDock2.AccessibleDescription = resources.GetString("C1CommandDock2.AccessibleDescription")
        Me.C1CommandDock2.AccessibleName = resources.GetString("C1CommandDock2.AccessibleName")
        Me.C1CommandDock2.Anchor = CType(resources.GetObject("C1CommandDock2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1CommandDock2.BackColor = System.Drawing.SystemColors.Control
        Me.C1CommandDock2.BackgroundImage = CType(resources.GetObject("C1CommandDock2.BackgroundImage"), System.Drawing.Image)
        Me.C1CommandDock2.Controls.Add(Me.GroupBox2)
        Me.C1CommandDock2.Controls.Add(Me.C1ToolBar1)
        Me.C1CommandDock2.Dock = CType(resources.GetObject("C1CommandDock2.Dock"), System.Windows.Forms.DockStyle)
        Me.C1CommandDock2.Enabled = CType(resources.GetObject("C1CommandDock2.Enabled"), Boolean)
        Me.C1CommandDock2.Font = CType(resources.GetObject("C1CommandDock2.Font"), System.Drawing.Font)
        Me.C1CommandDock2.Id = 2
        Me.C1CommandDock2.ImeMode = CType(resources.GetObject("C1CommandDock2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1CommandDock2.Location = CType(resources.GetObject("C1CommandDock2.Location"), System.Drawing.Point)
        Me.C1CommandDock2.Name = "C1CommandDock2"
        Me.C1CommandDock2.RightToLeft = CType(resources.GetObject("C1CommandDock2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1CommandDock2.Size = CType(resources.GetObject("C1CommandDock2.Size"), System.Drawing.Size)
        Me.C1CommandDock2.TabIndex = CType(resources.GetObject("C1CommandDock2.TabIndex"), Integer)
        Me.C1CommandDock2.Text = resources.GetString("C1CommandDock2.Text")
        Me.C1CommandDock2.Visible = CType(resources.GetObject("C1CommandDock2.Visible"), Boolean)
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
        Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.Controls.Add(Me.cbof_Group)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cbof_ConsumerName)
        Me.GroupBox2.Controls.Add(Me.cboReader)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.dtpStartDate)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cboStart)
        Me.GroupBox2.Controls.Add(Me.cboEnd)
        Me.GroupBox2.Controls.Add(Me.dtpStartTime)
        Me.GroupBox2.Controls.Add(Me.dtpEndDate)
        Me.GroupBox2.Controls.Add(Me.dtpEndTime)
        Me.GroupBox2.Dock = CType(resources.GetObject("GroupBox2.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox2.Enabled = CType(resources.GetObject("GroupBox2.Enabled"), Boolean)
        Me.GroupBox2.Font = CType(resources.GetObject("GroupBox2.Font"), System.Drawing.Font)
        Me.GroupBox2.ImeMode = CType(resources.GetObject("GroupBox2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox2.Location = CType(resources.GetObject("GroupBox2.Location"), System.Drawing.Point)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = CType(resources.GetObject("GroupBox2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox2.Size = CType(resources.GetObject("GroupBox2.Size"), System.Drawing.Size)
        Me.GroupBox2.TabIndex = CType(resources.GetObject("GroupBox2.TabIndex"), Integer)
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = resources.GetString("GroupBox2.Text")
        Me.GroupBox2.Visible = CType(resources.GetObject("GroupBox2.Visible"), Boolean)
        '
        'cbof_Group
        '
        Me.cbof_Group.AccessibleDescription = resources.GetString("cbof_Group.AccessibleDescription")
        Me.cbof_Group.AccessibleName = resources.GetString("cbof_Group.AccessibleName")
        Me.cbof_Group.Anchor = CType(resources.GetObject("cbof_Group.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbof_Group.BackgroundImage = CType(resources.GetObject("cbof_Group.BackgroundImage"), System.Drawing.Image)
        Me.cbof_Group.Dock = CType(resources.GetObject("cbof_Group.Dock"), System.Windows.Forms.DockStyle)
        Me.cbof_Group.Enabled = CType(resources.GetObject("cbof_Group.Enabled"), Boolean)
        Me.cbof_Group.Font = CType(resources.GetObject("cbof_Group.Font"), System.Drawing.Font)
        Me.cbof_Group.ImeMode = CType(resources.GetObject("cbof_Group.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbof_Group.IntegralHeight = CType(resources.GetObject("cbof_Group.IntegralHeight"), Boolean)
        Me.cbof_Group.ItemHeight = CType(resources.GetObject("cbof_Group.ItemHeight"), Integer)
        Me.cbof_Group.Location = CType(resources.GetObject("cbof_Group.Location"), System.Drawing.Point)
        Me.cbof_Group.MaxDropDownItems = CType(resources.GetObject("cbof_Group.MaxDropDownItems"), Integer)
        Me.cbof_Group.MaxLength = CType(resources.GetObject("cbof_Group.MaxLength"), Integer)
        Me.cbof_Group.Name = "cbof_Group"
        Me.cbof_Group.RightToLeft = CType(resources.GetObject("cbof_Group.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cbof_Group.Size = CType(resources.GetObject("cbof_Group.Size"), System.Drawing.Size)
        Me.cbof_Group.TabIndex = CType(resources.GetObject("cbof_Group.TabIndex"), Integer)
        Me.cbof_Group.Text = resources.GetString("cbof_Group.Text")
        Me.cbof_Group.Visible = CType(resources.GetObject("cbof_Group.Visible"), Boolean)
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = resources.GetString("Label3.AccessibleDescription")
        Me.Label3.AccessibleName = resources.GetString("Label3.AccessibleName")
        Me.Label3.Anchor = CType(resources.GetObject("Label3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = CType(resources.GetObject("Label3.AutoSize"), Boolean)
        Me.Label3.Dock = CType(resources.GetObject("Label3.Dock"), System.Windows.Forms.DockStyle)
        Me.Label3.Enabled = CType(resources.GetObject("Label3.Enabled"), Boolean)
        Me.Label3.Font = CType(resources.GetObject("Label3.Font"), System.Drawing.Font)
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = CType(resources.GetObject("Label3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label3.ImageIndex = CType(resources.GetObject("Label3.ImageIndex"), Integer)
        Me.Label3.ImeMode = CType(resources.GetObject("Label3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.Point)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = CType(resources.GetObject("Label3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label3.Size = CType(resources.GetObject("Label3.Size"), System.Drawing.Size)
        Me.Label3.TabIndex = CType(resources.GetObject("Label3.TabIndex"), Integer)
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.TextAlign = CType(resources.GetObject("Label3.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label3.Visible = CType(resources.GetObject("Label3.Visible"), Boolean)
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = resources.GetString("Label4.AccessibleDescription")
        Me.Label4.AccessibleName = resources.GetString("Label4.AccessibleName")
        Me.Label4.Anchor = CType(resources.GetObject("Label4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = CType(resources.GetObject("Label4.AutoSize"), Boolean)
        Me.Label4.Dock = CType(resources.GetObject("Label4.Dock"), System.Windows.Forms.DockStyle)
        Me.Label4.Enabled = CType(resources.GetObject("Label4.Enabled"), Boolean)
        Me.Label4.Font = CType(resources.GetObject("Label4.Font"), System.Drawing.Font)
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = CType(resources.GetObject("Label4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label4.ImageIndex = CType(resources.GetObject("Label4.ImageIndex"), Integer)
        Me.Label4.ImeMode = CType(resources.GetObject("Label4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.Point)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = CType(resources.GetObject("Label4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label4.Size = CType(resources.GetObject("Label4.Size"), System.Drawing.Size)
        Me.Label4.TabIndex = CType(resources.GetObject("Label4.TabIndex"), Integer)
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = CType(resources.GetObject("Label4.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label4.Visible = CType(resources.GetObject("Label4.Visible"), Boolean)
        '
        'cbof_ConsumerName
        '
        Me.cbof_ConsumerName.AccessibleDescription = resources.GetString("cbof_ConsumerName.AccessibleDescription")
        Me.cbof_ConsumerName.AccessibleName = resources.GetString("cbof_ConsumerName.AccessibleName")
        Me.cbof_ConsumerName.Anchor = CType(resources.GetObject("cbof_ConsumerName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbof_ConsumerName.BackgroundImage = CType(resources.GetObject("cbof_ConsumerName.BackgroundImage"), System.Drawing.Image)
        Me.cbof_ConsumerName.Dock = CType(resources.GetObject("cbof_ConsumerName.Dock"), System.Windows.Forms.DockStyle)
        Me.cbof_ConsumerName.Enabled = CType(resources.GetObject("cbof_ConsumerName.Enabled"), Boolean)
        Me.cbof_ConsumerName.Font = CType(resources.GetObject("cbof_ConsumerName.Font"), System.Drawing.Font)
        Me.cbof_ConsumerName.ImeMode = CType(resources.GetObject("cbof_ConsumerName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbof_ConsumerName.IntegralHeight = CType(resources.GetObject("cbof_ConsumerName.IntegralHeight"), Boolean)
        Me.cbof_ConsumerName.ItemHeight = CType(resources.GetObject("cbof_ConsumerName.ItemHeight"), Integer)
        Me.cbof_ConsumerName.Location = CType(resources.GetObject("cbof_ConsumerName.Location"), System.Drawing.Point)
        Me.cbof_ConsumerName.MaxDropDownItems = CType(resources.GetObject("cbof_ConsumerName.MaxDropDownItems"), Integer)
        Me.cbof_ConsumerName.MaxLength = CType(resources.GetObject("cbof_ConsumerName.MaxLength"), Integer)
        Me.cbof_ConsumerName.Name = "cbof_ConsumerName"
        Me.cbof_ConsumerName.RightToLeft = CType(resources.GetObject("cbof_ConsumerName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cbof_ConsumerName.Size = CType(resources.GetObject("cbof_ConsumerName.Size"), System.Drawing.Size)
        Me.cbof_ConsumerName.TabIndex = CType(resources.GetObject("cbof_ConsumerName.TabIndex"), Integer)
        Me.cbof_ConsumerName.Text = resources.GetString("cbof_ConsumerName.Text")
        Me.cbof_ConsumerName.Visible = CType(resources.GetObject("cbof_ConsumerName.Visible"), Boolean)
        '
        'cboReader
        '
        Me.cboReader.AccessibleDescription = resources.GetString("cboReader.AccessibleDescription")
        Me.cboReader.AccessibleName = resources.GetString("cboReader.AccessibleName")
        Me.cboReader.Anchor = CType(resources.GetObject("cboReader.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboReader.BackgroundImage = CType(resources.GetObject("cboReader.BackgroundImage"), System.Drawing.Image)
        Me.cboReader.Dock = CType(resources.GetObject("cboReader.Dock"), System.Windows.Forms.DockStyle)
        Me.cboReader.Enabled = CType(resources.GetObject("cboReader.Enabled"), Boolean)
        Me.cboReader.Font = CType(resources.GetObject("cboReader.Font"), System.Drawing.Font)
        Me.cboReader.ImeMode = CType(resources.GetObject("cboReader.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboReader.IntegralHeight = CType(resources.GetObject("cboReader.IntegralHeight"), Boolean)
        Me.cboReader.ItemHeight = CType(resources.GetObject("cboReader.ItemHeight"), Integer)
        Me.cboReader.Location = CType(resources.GetObject("cboReader.Location"), System.Drawing.Point)
        Me.cboReader.MaxDropDownItems = CType(resources.GetObject("cboReader.MaxDropDownItems"), Integer)
        Me.cboReader.MaxLength = CType(resources.GetObject("cboReader.MaxLength"), Integer)
        Me.cboReader.Name = "cboReader"
        Me.cboReader.RightToLeft = CType(resources.GetObject("cboReader.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboReader.Size = CType(resources.GetObject("cboReader.Size"), System.Drawing.Size)
        Me.cboReader.TabIndex = CType(resources.GetObject("cboReader.TabIndex"), Integer)
        Me.cboReader.Text = resources.GetString("cboReader.Text")
        Me.cboReader.Visible = CType(resources.GetObject("cboReader.Visible"), Boolean)
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = CType(resources.GetObject("Label1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label1.ImageIndex = CType(resources.GetObject("Label1.ImageIndex"), Integer)
        Me.Label1.ImeMode = CType(resources.GetObject("Label1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.Point)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = CType(resources.GetObject("Label1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
        Me.Label1.TabIndex = CType(resources.GetObject("Label1.TabIndex"), Integer)
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = CType(resources.GetObject("Label1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label1.Visible = CType(resources.GetObject("Label1.Visible"), Boolean)
        '
        'dtpStartDate
        '
        Me.dtpStartDate.AccessibleDescription = resources.GetString("dtpStartDate.AccessibleDescription")
        Me.dtpStartDate.AccessibleName = resources.GetString("dtpStartDate.AccessibleName")
        Me.dtpStartDate.Anchor = CType(resources.GetObject("dtpStartDate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpStartDate.BackgroundImage = CType(resources.GetObject("dtpStartDate.BackgroundImage"), System.Drawing.Image)
        Me.dtpStartDate.CalendarFont = CType(resources.GetObject("dtpStartDate.CalendarFont"), System.Drawing.Font)
        Me.dtpStartDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpStartDate.Dock = CType(resources.GetObject("dtpStartDate.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpStartDate.DropDownAlign = CType(resources.GetObject("dtpStartDate.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpStartDate.Enabled = CType(resources.GetObject("dtpStartDate.Enabled"), Boolean)
        Me.dtpStartDate.Font = CType(resources.GetObject("dtpStartDate.Font"), System.Drawing.Font)
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartDate.ImeMode = CType(resources.GetObject("dtpStartDate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpStartDate.Location = CType(resources.GetObject("dtpStartDate.Location"), System.Drawing.Point)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.RightToLeft = CType(resources.GetObject("dtpStartDate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpStartDate.Size = CType(resources.GetObject("dtpStartDate.Size"), System.Drawing.Size)
        Me.dtpStartDate.TabIndex = CType(resources.GetObject("dtpStartDate.TabIndex"), Integer)
        Me.dtpStartDate.Value = New Date(2003, 3, 10, 11, 33, 7, 914)
        Me.dtpStartDate.Visible = CType(resources.GetObject("dtpStartDate.Visible"), Boolean)
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = resources.GetString("Label2.AccessibleDescription")
        Me.Label2.AccessibleName = resources.GetString("Label2.AccessibleName")
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.Dock = CType(resources.GetObject("Label2.Dock"), System.Windows.Forms.DockStyle)
        Me.Label2.Enabled = CType(resources.GetObject("Label2.Enabled"), Boolean)
        Me.Label2.Font = CType(resources.GetObject("Label2.Font"), System.Drawing.Font)
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = CType(resources.GetObject("Label2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label2.ImageIndex = CType(resources.GetObject("Label2.ImageIndex"), Integer)
        Me.Label2.ImeMode = CType(resources.GetObject("Label2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.Point)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = CType(resources.GetObject("Label2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label2.Size = CType(resources.GetObject("Label2.Size"), System.Drawing.Size)
        Me.Label2.TabIndex = CType(resources.GetObject("Label2.TabIndex"), Integer)
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = CType(resources.GetObject("Label2.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label2.Visible = CType(resources.GetObject("Label2.Visible"), Boolean)
        '
        'cboStart
        '
        Me.cboStart.AccessibleDescription = resources.GetString("cboStart.AccessibleDescription")
        Me.cboStart.AccessibleName = resources.GetString("cboStart.AccessibleName")
        Me.cboStart.Anchor = CType(resources.GetObject("cboStart.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboStart.BackgroundImage = CType(resources.GetObject("cboStart.BackgroundImage"), System.Drawing.Image)
        Me.cboStart.Dock = CType(resources.GetObject("cboStart.Dock"), System.Windows.Forms.DockStyle)
        Me.cboStart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStart.Enabled = CType(resources.GetObject("cboStart.Enabled"), Boolean)
        Me.cboStart.Font = CType(resources.GetObject("cboStart.Font"), System.Drawing.Font)
        Me.cboStart.ImeMode = CType(resources.GetObject("cboStart.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboStart.IntegralHeight = CType(resources.GetObject("cboStart.IntegralHeight"), Boolean)
        Me.cboStart.ItemHeight = CType(resources.GetObject("cboStart.ItemHeight"), Integer)
        Me.cboStart.Items.AddRange(New Object() {resources.GetString("cboStart.Items"), resources.GetString("cboStart.Items1")})
        Me.cboStart.Location = CType(resources.GetObject("cboStart.Location"), System.Drawing.Point)
        Me.cboStart.MaxDropDownItems = CType(resources.GetObject("cboStart.MaxDropDownItems"), Integer)
        Me.cboStart.MaxLength = CType(resources.GetObject("cboStart.MaxLength"), Integer)
        Me.cboStart.Name = "cboStart"
        Me.cboStart.RightToLeft = CType(resources.GetObject("cboStart.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboStart.Size = CType(resources.GetObject("cboStart.Size"), System.Drawing.Size)
        Me.cboStart.TabIndex = CType(resources.GetObject("cboStart.TabIndex"), Integer)
        Me.cboStart.Text = resources.GetString("cboStart.Text")
        Me.cboStart.Visible = CType(resources.GetObject("cboStart.Visible"), Boolean)
        '
        'cboEnd
        '
        Me.cboEnd.AccessibleDescription = resources.GetString("cboEnd.AccessibleDescription")
        Me.cboEnd.AccessibleName = resources.GetString("cboEnd.AccessibleName")
        Me.cboEnd.Anchor = CType(resources.GetObject("cboEnd.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboEnd.BackgroundImage = CType(resources.GetObject("cboEnd.BackgroundImage"), System.Drawing.Image)
        Me.cboEnd.Dock = CType(resources.GetObject("cboEnd.Dock"), System.Windows.Forms.DockStyle)
        Me.cboEnd.Enabled = CType(resources.GetObject("cboEnd.Enabled"), Boolean)
        Me.cboEnd.Font = CType(resources.GetObject("cboEnd.Font"), System.Drawing.Font)
        Me.cboEnd.ImeMode = CType(resources.GetObject("cboEnd.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboEnd.IntegralHeight = CType(resources.GetObject("cboEnd.IntegralHeight"), Boolean)
        Me.cboEnd.ItemHeight = CType(resources.GetObject("cboEnd.ItemHeight"), Integer)
        Me.cboEnd.Items.AddRange(New Object() {resources.GetString("cboEnd.Items"), resources.GetString("cboEnd.Items1")})
        Me.cboEnd.Location = CType(resources.GetObject("cboEnd.Location"), System.Drawing.Point)
        Me.cboEnd.MaxDropDownItems = CType(resources.GetObject("cboEnd.MaxDropDownItems"), Integer)
        Me.cboEnd.MaxLength = CType(resources.GetObject("cboEnd.MaxLength"), Integer)
        Me.cboEnd.Name = "cboEnd"
        Me.cboEnd.RightToLeft = CType(resources.GetObject("cboEnd.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboEnd.Size = CType(resources.GetObject("cboEnd.Size"), System.Drawing.Size)
        Me.cboEnd.TabIndex = CType(resources.GetObject("cboEnd.TabIndex"), Integer)
        Me.cboEnd.Text = resources.GetString("cboEnd.Text")
        Me.cboEnd.Visible = CType(resources.GetObject("cboEnd.Visible"), Boolean)
        '
        'dtpStartTime
        '
        Me.dtpStartTime.AccessibleDescription = resources.GetString("dtpStartTime.AccessibleDescription")
        Me.dtpStartTime.AccessibleName = resources.GetString("dtpStartTime.AccessibleName")
        Me.dtpStartTime.Anchor = CType(resources.GetObject("dtpStartTime.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpStartTime.BackgroundImage = CType(resources.GetObject("dtpStartTime.BackgroundImage"), System.Drawing.Image)
        Me.dtpStartTime.CalendarFont = CType(resources.GetObject("dtpStartTime.CalendarFont"), System.Drawing.Font)
        Me.dtpStartTime.CustomFormat = "yyyy-MM-dd"
        Me.dtpStartTime.Dock = CType(resources.GetObject("dtpStartTime.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpStartTime.DropDownAlign = CType(resources.GetObject("dtpStartTime.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpStartTime.Enabled = CType(resources.GetObject("dtpStartTime.Enabled"), Boolean)
        Me.dtpStartTime.Font = CType(resources.GetObject("dtpStartTime.Font"), System.Drawing.Font)
        Me.dtpStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpStartTime.ImeMode = CType(resources.GetObject("dtpStartTime.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpStartTime.Location = CType(resources.GetObject("dtpStartTime.Location"), System.Drawing.Point)
        Me.dtpStartTime.Name = "dtpStartTime"
        Me.dtpStartTime.RightToLeft = CType(resources.GetObject("dtpStartTime.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpStartTime.ShowUpDown = True
        Me.dtpStartTime.Size = CType(resources.GetObject("dtpStartTime.Size"), System.Drawing.Size)
        Me.dtpStartTime.TabIndex = CType(resources.GetObject("dtpStartTime.TabIndex"), Integer)
        Me.dtpStartTime.Value = New Date(2003, 3, 10, 0, 0, 0, 0)
        Me.dtpStartTime.Visible = CType(resources.GetObject("dtpStartTime.Visible"), Boolean)
        '
        'dtpEndDate
        '
        Me.dtpEndDate.AccessibleDescription = resources.GetString("dtpEndDate.AccessibleDescription")
        Me.dtpEndDate.AccessibleName = resources.GetString("dtpEndDate.AccessibleName")
        Me.dtpEndDate.Anchor = CType(resources.GetObject("dtpEndDate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpEndDate.BackgroundImage = CType(resources.GetObject("dtpEndDate.BackgroundImage"), System.Drawing.Image)
        Me.dtpEndDate.CalendarFont = CType(resources.GetObject("dtpEndDate.CalendarFont"), System.Drawing.Font)
        Me.dtpEndDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpEndDate.Dock = CType(resources.GetObject("dtpEndDate.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpEndDate.DropDownAlign = CType(resources.GetObject("dtpEndDate.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpEndDate.Enabled = CType(resources.GetObject("dtpEndDate.Enabled"), Boolean)
        Me.dtpEndDate.Font = CType(resources.GetObject("dtpEndDate.Font"), System.Drawing.Font)
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndDate.ImeMode = CType(resources.GetObject("dtpEndDate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpEndDate.Location = CType(resources.GetObject("dtpEndDate.Location"), System.Drawing.Point)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.RightToLeft = CType(resources.GetObject("dtpEndDate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpEndDate.Size = CType(resources.GetObject("dtpEndDate.Size"), System.Drawing.Size)
        Me.dtpEndDate.TabIndex = CType(resources.GetObject("dtpEndDate.TabIndex"), Integer)
        Me.dtpEndDate.Value = New Date(2003, 3, 10, 11, 33, 7, 914)
        Me.dtpEndDate.Visible = CType(resources.GetObject("dtpEndDate.Visible"), Boolean)
        '
        'dtpEndTime
        '
        Me.dtpEndTime.AccessibleDescription = resources.GetString("dtpEndTime.AccessibleDescription")
        Me.dtpEndTime.AccessibleName = resources.GetString("dtpEndTime.AccessibleName")
        Me.dtpEndTime.Anchor = CType(resources.GetObject("dtpEndTime.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpEndTime.BackgroundImage = CType(resources.GetObject("dtpEndTime.BackgroundImage"), System.Drawing.Image)
        Me.dtpEndTime.CalendarFont = CType(resources.GetObject("dtpEndTime.CalendarFont"), System.Drawing.Font)
        Me.dtpEndTime.CustomFormat = "yyyy-MM-dd"
        Me.dtpEndTime.Dock = CType(resources.GetObject("dtpEndTime.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpEndTime.DropDownAlign = CType(resources.GetObject("dtpEndTime.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpEndTime.Enabled = CType(resources.GetObject("dtpEndTime.Enabled"), Boolean)
        Me.dtpEndTime.Font = CType(resources.GetObject("dtpEndTime.Font"), System.Drawing.Font)
        Me.dtpEndTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpEndTime.ImeMode = CType(resources.GetObject("dtpEndTime.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpEndTime.Location = CType(resources.GetObject("dtpEndTime.Location"), System.Drawing.Point)
        Me.dtpEndTime.Name = "dtpEndTime"
        Me.dtpEndTime.RightToLeft = CType(resources.GetObject("dtpEndTime.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpEndTime.ShowUpDown = True
        Me.dtpEndTime.Size = CType(resources.GetObject("dtpEndTime.Size"), System.Drawing.Size)
        Me.dtpEndTime.TabIndex = CType(resources.GetObject("dtpEndTime.TabIndex"), Integer)
        Me.dtpEndTime.Value = New Date(2003, 3, 10, 23, 59, 59, 0)
        Me.dtpEndTime.Visible = CType(resources.GetObject("dtpEndTime.Visible"), Boolean)
        '
        'txtPersons
        '
        Me.txtPersons.AccessibleDescription = resources.GetString("txtPersons.AccessibleDescription")
        Me.txtPersons.AccessibleName = resources.GetString("txtPersons.AccessibleName")
        Me.txtPersons.Anchor = CType(resources.GetObject("txtPersons.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPersons.AutoSize = CType(resources.GetObject("txtPersons.AutoSize"), Boolean)
        Me.txtPersons.BackgroundImage = CType(resources.GetObject("txtPersons.BackgroundImage"), System.Drawing.Image)
        Me.txtPersons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPersons.Dock = CType(resources.GetObject("txtPersons.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPersons.Enabled = CType(resources.GetObject("txtPersons.Enabled"), Boolean)
        Me.txtPersons.Font = CType(resources.GetObject("txtPersons.Font"), System.Drawing.Font)
        Me.txtPersons.ImeMode = CType(resources.GetObject("txtPersons.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPersons.Location = CType(resources.GetObject("txtPersons.Location"), System.Drawing.Point)
        Me.txtPersons.MaxLength = CType(resources.GetObject("txtPersons.MaxLength"), Integer)
        Me.txtPersons.Multiline = CType(resources.GetObject("txtPersons.Multiline"), Boolean)
        Me.txtPersons.Name = "txtPersons"
        Me.txtPersons.PasswordChar = CType(resources.GetObject("txtPersons.PasswordChar"), Char)
        Me.txtPersons.RightToLeft = CType(resources.GetObject("txtPersons.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPersons.ScrollBars = CType(resources.GetObject("txtPersons.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtPersons.Size = CType(resources.GetObject("txtPersons.Size"), System.Drawing.Size)
        Me.txtPersons.TabIndex = CType(resources.GetObject("txtPersons.TabIndex"), Integer)
        Me.txtPersons.TabStop = False
        Me.txtPersons.Text = resources.GetString("txtPersons.Text")
        Me.txtPersons.TextAlign = CType(resources.GetObject("txtPersons.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtPersons.Visible = CType(resources.GetObject("txtPersons.Visible"), Boolean)
        Me.txtPersons.WordWrap = CType(resources.GetObject("txtPersons.WordWrap"), Boolean)
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = resources.GetString("Label8.AccessibleDescription")
        Me.Label8.AccessibleName = resources.GetString("Label8.AccessibleName")
        Me.Label8.Anchor = CType(resources.GetObject("Label8.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = CType(resources.GetObject("Label8.AutoSize"), Boolean)
        Me.Label8.Dock = CType(resources.GetObject("Label8.Dock"), System.Windows.Forms.DockStyle)
        Me.Label8.Enabled = CType(resources.GetObject("Label8.Enabled"), Boolean)
        Me.Label8.Font = CType(resources.GetObject("Label8.Font"), System.Drawing.Font)
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.ImageAlign = CType(resources.GetObject("Label8.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label8.ImageIndex = CType(resources.GetObject("Label8.ImageIndex"), Integer)
        Me.Label8.ImeMode = CType(resources.GetObject("Label8.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label8.Location = CType(resources.GetObject("Label8.Location"), System.Drawing.Point)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = CType(resources.GetObject("Label8.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label8.Size = CType(resources.GetObject("Label8.Size"), System.Drawing.Size)
        Me.Label8.TabIndex = CType(resources.GetObject("Label8.TabIndex"), Integer)
        Me.Label8.Text = resources.GetString("Label8.Text")
        Me.Label8.TextAlign = CType(resources.GetObject("Label8.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label8.Visible = CType(resources.GetObject("Label8.Visible"), Boolean)
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = resources.GetString("Label7.AccessibleDescription")
        Me.Label7.AccessibleName = resources.GetString("Label7.AccessibleName")
        Me.Label7.Anchor = CType(resources.GetObject("Label7.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = CType(resources.GetObject("Label7.AutoSize"), Boolean)
        Me.Label7.Dock = CType(resources.GetObject("Label7.Dock"), System.Windows.Forms.DockStyle)
        Me.Label7.Enabled = CType(resources.GetObject("Label7.Enabled"), Boolean)
        Me.Label7.Font = CType(resources.GetObject("Label7.Font"), System.Drawing.Font)
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.ImageAlign = CType(resources.GetObject("Label7.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label7.ImageIndex = CType(resources.GetObject("Label7.ImageIndex"), Integer)
        Me.Label7.ImeMode = CType(resources.GetObject("Label7.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.Point)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = CType(resources.GetObject("Label7.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label7.Size = CType(resources.GetObject("Label7.Size"), System.Drawing.Size)
        Me.Label7.TabIndex = CType(resources.GetObject("Label7.TabIndex"), Integer)
        Me.Label7.Text = resources.GetString("Label7.Text")
        Me.Label7.TextAlign = CType(resources.GetObject("Label7.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label7.Visible = CType(resources.GetObject("Label7.Visible"), Boolean)
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.AccessibleDescription = resources.GetString("NumericUpDown1.AccessibleDescription")
        Me.NumericUpDown1.AccessibleName = resources.GetString("NumericUpDown1.AccessibleName")
        Me.NumericUpDown1.Anchor = CType(resources.GetObject("NumericUpDown1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NumericUpDown1.Dock = CType(resources.GetObject("NumericUpDown1.Dock"), System.Windows.Forms.DockStyle)
        Me.NumericUpDown1.Enabled = CType(resources.GetObject("NumericUpDown1.Enabled"), Boolean)
        Me.NumericUpDown1.Font = CType(resources.GetObject("NumericUpDown1.Font"), System.Drawing.Font)
        Me.NumericUpDown1.ImeMode = CType(resources.GetObject("NumericUpDown1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NumericUpDown1.Location = CType(resources.GetObject("NumericUpDown1.Location"), System.Drawing.Point)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.RightToLeft = CType(resources.GetObject("NumericUpDown1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NumericUpDown1.Size = CType(resources.GetObject("NumericUpDown1.Size"), System.Drawing.Size)
        Me.NumericUpDown1.TabIndex = CType(resources.GetObject("NumericUpDown1.TabIndex"), Integer)
        Me.NumericUpDown1.TextAlign = CType(resources.GetObject("NumericUpDown1.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NumericUpDown1.ThousandsSeparator = CType(resources.GetObject("NumericUpDown1.ThousandsSeparator"), Boolean)
        Me.NumericUpDown1.UpDownAlign = CType(resources.GetObject("NumericUpDown1.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Visible = CType(resources.GetObject("NumericUpDown1.Visible"), Boolean)
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = resources.GetString("Label6.AccessibleDescription")
        Me.Label6.AccessibleName = resources.GetString("Label6.AccessibleName")
        Me.Label6.Anchor = CType(resources.GetObject("Label6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = CType(resources.GetObject("Label6.AutoSize"), Boolean)
        Me.Label6.Dock = CType(resources.GetObject("Label6.Dock"), System.Windows.Forms.DockStyle)
        Me.Label6.Enabled = CType(resources.GetObject("Label6.Enabled"), Boolean)
        Me.Label6.Font = CType(resources.GetObject("Label6.Font"), System.Drawing.Font)
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.ImageAlign = CType(resources.GetObject("Label6.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label6.ImageIndex = CType(resources.GetObject("Label6.ImageIndex"), Integer)
        Me.Label6.ImeMode = CType(resources.GetObject("Label6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.Point)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = CType(resources.GetObject("Label6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label6.Size = CType(resources.GetObject("Label6.Size"), System.Drawing.Size)
        Me.Label6.TabIndex = CType(resources.GetObject("Label6.TabIndex"), Integer)
        Me.Label6.Text = resources.GetString("Label6.Text")
        Me.Label6.TextAlign = CType(resources.GetObject("Label6.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label6.Visible = CType(resources.GetObject("Label6.Visible"), Boolean)
        '
        'clbReader
        '
        Me.clbReader.AccessibleDescription = resources.GetString("clbReader.AccessibleDescription")
        Me.clbReader.AccessibleName = resources.GetString("clbReader.AccessibleName")
        Me.clbReader.Anchor = CType(resources.GetObject("clbReader.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.clbReader.BackgroundImage = CType(resources.GetObject("clbReader.BackgroundImage"), System.Drawing.Image)
        Me.clbReader.CheckOnClick = True
        Me.clbReader.ColumnWidth = CType(resources.GetObject("clbReader.ColumnWidth"), Integer)
        Me.clbReader.Dock = CType(resources.GetObject("clbReader.Dock"), System.Windows.Forms.DockStyle)
        Me.clbReader.Enabled = CType(resources.GetObject("clbReader.Enabled"), Boolean)
        Me.clbReader.Font = CType(resources.GetObject("clbReader.Font"), System.Drawing.Font)
        Me.clbReader.HorizontalExtent = CType(resources.GetObject("clbReader.HorizontalExtent"), Integer)
        Me.clbReader.HorizontalScrollbar = CType(resources.GetObject("clbReader.HorizontalScrollbar"), Boolean)
        Me.clbReader.ImeMode = CType(resources.GetObject("clbReader.ImeMode"), System.Windows.Forms.ImeMode)
        Me.clbReader.IntegralHeight = CType(resources.GetObject("clbReader.IntegralHeight"), Boolean)
        Me.clbReader.Location = CType(resources.GetObject("clbReader.Location"), System.Drawing.Point)
        Me.clbReader.MultiColumn = True
        Me.clbReader.Name = "clbReader"
        Me.clbReader.RightToLeft = CType(resources.GetObject("clbReader.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.clbReader.ScrollAlwaysVisible = CType(resources.GetObject("clbReader.ScrollAlwaysVisible"), Boolean)
        Me.clbReader.Size = CType(resources.GetObject("clbReader.Size"), System.Drawing.Size)
        Me.clbReader.TabIndex = CType(resources.GetObject("clbReader.TabIndex"), Integer)
        Me.clbReader.Visible = CType(resources.GetObject("clbReader.Visible"), Boolean)
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = resources.GetString("Label5.AccessibleDescription")
        Me.Label5.AccessibleName = resources.GetString("Label5.AccessibleName")
        Me.Label5.Anchor = CType(resources.GetObject("Label5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = CType(resources.GetObject("Label5.AutoSize"), Boolean)
        Me.Label5.Dock = CType(resources.GetObject("Label5.Dock"), System.Windows.Forms.DockStyle)
        Me.Label5.Enabled = CType(resources.GetObject("Label5.Enabled"), Boolean)
        Me.Label5.Font = CType(resources.GetObject("Label5.Font"), System.Drawing.Font)
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.ImageAlign = CType(resources.GetObject("Label5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label5.ImageIndex = CType(resources.GetObject("Label5.ImageIndex"), Integer)
        Me.Label5.ImeMode = CType(resources.GetObject("Label5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.Point)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = CType(resources.GetObject("Label5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label5.Size = CType(resources.GetObject("Label5.Size"), System.Drawing.Size)
        Me.Label5.TabIndex = CType(resources.GetObject("Label5.TabIndex"), Integer)
        Me.Label5.Text = resources.GetString("Label5.Text")
        Me.Label5.TextAlign = CType(resources.GetObject("Label5.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label5.Visible = CType(resources.GetObject("Label5.Visible"), Boolean)
        '
        'ProgressBar1
        '
        Me.ProgressBar1.AccessibleDescription = resources.GetString("ProgressBar1.AccessibleDescription")
        Me.ProgressBar1.AccessibleName = resources.GetString("ProgressBar1.AccessibleName")
        Me.ProgressBar1.Anchor = CType(resources.GetObject("ProgressBar1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.BackgroundImage = CType(resources.GetObject("ProgressBar1.BackgroundImage"), System.Drawing.Image)
        Me.ProgressBar1.Dock = CType(resources.GetObject("ProgressBar1.Dock"), System.Windows.Forms.DockStyle)
        Me.ProgressBar1.Enabled = CType(resources.GetObject("ProgressBar1.Enabled"), Boolean)
        Me.ProgressBar1.Font = CType(resources.GetObject("ProgressBar1.Font"), System.Drawing.Font)
        Me.ProgressBar1.ImeMode = CType(resources.GetObject("ProgressBar1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ProgressBar1.Location = CType(resources.GetObject("ProgressBar1.Location"), System.Drawing.Point)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.RightToLeft = CType(resources.GetObject("ProgressBar1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ProgressBar1.Size = CType(resources.GetObject("ProgressBar1.Size"), System.Drawing.Size)
        Me.ProgressBar1.TabIndex = CType(resources.GetObject("ProgressBar1.TabIndex"), Integer)
        Me.ProgressBar1.Text = resources.GetString("ProgressBar1.Text")
        Me.ProgressBar1.Visible = CType(resources.GetObject("ProgressBar1.Visible"), Boolean)
        '
        'C1TDBMain
        '
        Me.C1TDBMain.AccessibleDescription = resources.GetString("C1TDBMain.AccessibleDescription")
        Me.C1TDBMain.AccessibleName = resources.GetString("C1TDBMain.AccessibleName")
        Me.C1TDBMain.AllowAddNew = CType(resources.GetObject("C1TDBMain.AllowAddNew"), Boolean)
        Me.C1TDBMain.AllowArrows = CType(resources.GetObject("C1TDBMain.AllowArrows"), Boolean)
        Me.C1TDBMain.AllowColMove = CType(resources.GetObject("C1TDBMain.AllowColMove"), Boolean)
        Me.C1TDBMain.AllowColSelect = CType(resources.GetObject("C1TDBMain.AllowColSelect"), Boolean)
        Me.C1TDBMain.AllowDelete = CType(resources.GetObject("C1TDBMain.AllowDelete"), Boolean)
        Me.C1TDBMain.AllowDrag = CType(resources.GetObject("C1TDBMain.AllowDrag"), Boolean)
        Me.C1TDBMain.AllowFilter = CType(resources.GetObject("C1TDBMain.AllowFilter"), Boolean)
        Me.C1TDBMain.AllowHorizontalSplit = CType(resources.GetObject("C1TDBMain.AllowHorizontalSplit"), Boolean)
        Me.C1TDBMain.AllowRowSelect = CType(resources.GetObject("C1TDBMain.AllowRowSelect"), Boolean)
        Me.C1TDBMain.AllowSort = CType(resources.GetObject("C1TDBMain.AllowSort"), Boolean)
        Me.C1TDBMain.AllowUpdate = CType(resources.GetObject("C1TDBMain.AllowUpdate"), Boolean)
        Me.C1TDBMain.AllowUpdateOnBlur = CType(resources.GetObject("C1TDBMain.AllowUpdateOnBlur"), Boolean)
        Me.C1TDBMain.AllowVerticalSplit = CType(resources.GetObject("C1TDBMain.AllowVerticalSplit"), Boolean)
        Me.C1TDBMain.AlternatingRows = CType(resources.GetObject("C1TDBMain.AlternatingRows"), Boolean)
        Me.C1TDBMain.Anchor = CType(resources.GetObject("C1TDBMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1TDBMain.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.C1TDBMain.BackgroundImage = CType(resources.GetObject("C1TDBMain.BackgroundImage"), System.Drawing.Image)
        Me.C1TDBMain.BorderStyle = CType(resources.GetObject("C1TDBMain.BorderStyle"), System.Windows.Forms.BorderStyle)
        Me.C1TDBMain.Caption = resources.GetString("C1TDBMain.Caption")
        Me.C1TDBMain.CaptionHeight = CType(resources.GetObject("C1TDBMain.CaptionHeight"), Integer)
        Me.C1TDBMain.CellTipsDelay = CType(resources.GetObject("C1TDBMain.CellTipsDelay"), Integer)
        Me.C1TDBMain.CellTipsWidth = CType(resources.GetObject("C1TDBMain.CellTipsWidth"), Integer)
        Me.C1TDBMain.ChildGrid = CType(resources.GetObject("C1TDBMain.ChildGrid"), C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        Me.C1TDBMain.CollapseColor = CType(resources.GetObject("C1TDBMain.CollapseColor"), System.Drawing.Color)
        Me.C1TDBMain.ColumnFooters = CType(resources.GetObject("C1TDBMain.ColumnFooters"), Boolean)
        Me.C1TDBMain.ColumnHeaders = CType(resources.GetObject("C1TDBMain.ColumnHeaders"), Boolean)
        Me.C1TDBMain.DefColWidth = CType(resources.GetObject("C1TDBMain.DefColWidth"), Integer)
        Me.C1TDBMain.Dock = CType(resources.GetObject("C1TDBMain.Dock"), System.Windows.Forms.DockStyle)
        Me.C1TDBMain.EditDropDown = CType(resources.GetObject("C1TDBMain.EditDropDown"), Boolean)
        Me.C1TDBMain.EmptyRows = CType(resources.GetObject("C1TDBMain.EmptyRows"), Boolean)
        Me.C1TDBMain.Enabled = CType(resources.GetObject("C1TDBMain.Enabled"), Boolean)
        Me.C1TDBMain.ExpandColor = CType(resources.GetObject("C1TDBMain.ExpandColor"), System.Drawing.Color)
        Me.C1TDBMain.ExposeCellMode = CType(resources.GetObject("C1TDBMain.ExposeCellMode"), C1.Win.C1TrueDBGrid.ExposeCellModeEnum)
        Me.C1TDBMain.ExtendRightColumn = CType(resources.GetObject("C1TDBMain.ExtendRightColumn"), Boolean)
        Me.C1TDBMain.FetchRowStyles = CType(resources.GetObject("C1TDBMain.FetchRowStyles"), Boolean)
        Me.C1TDBMain.FilterBar = CType(resources.GetObject("C1TDBMain.FilterBar"), Boolean)
        Me.C1TDBMain.FlatStyle = CType(resources.GetObject("C1TDBMain.FlatStyle"), C1.Win.C1TrueDBGrid.FlatModeEnum)
        Me.C1TDBMain.Font = CType(resources.GetObject("C1TDBMain.Font"), System.Drawing.Font)
        Me.C1TDBMain.GroupByAreaVisible = CType(resources.GetObject("C1TDBMain.GroupByAreaVisible"), Boolean)
        Me.C1TDBMain.GroupByCaption = resources.GetString("C1TDBMain.GroupByCaption")
        Me.C1TDBMain.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.C1TDBMain.ImeMode = CType(resources.GetObject("C1TDBMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1TDBMain.LinesPerRow = CType(resources.GetObject("C1TDBMain.LinesPerRow"), Integer)
        Me.C1TDBMain.Location = CType(resources.GetObject("C1TDBMain.Location"), System.Drawing.Point)
        Me.C1TDBMain.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.C1TDBMain.Name = "C1TDBMain"
        Me.C1TDBMain.PictureAddnewRow = CType(resources.GetObject("C1TDBMain.PictureAddnewRow"), System.Drawing.Image)
        Me.C1TDBMain.PictureCurrentRow = CType(resources.GetObject("C1TDBMain.PictureCurrentRow"), System.Drawing.Image)
        Me.C1TDBMain.PictureFilterBar = CType(resources.GetObject("C1TDBMain.PictureFilterBar"), System.Drawing.Image)
        Me.C1TDBMain.PictureFooterRow = CType(resources.GetObject("C1TDBMain.PictureFooterRow"), System.Drawing.Image)
        Me.C1TDBMain.PictureHeaderRow = CType(resources.GetObject("C1TDBMain.PictureHeaderRow"), System.Drawing.Image)
        Me.C1TDBMain.PictureModifiedRow = CType(resources.GetObject("C1TDBMain.PictureModifiedRow"), System.Drawing.Image)
        Me.C1TDBMain.PictureStandardRow = CType(resources.GetObject("C1TDBMain.PictureStandardRow"), System.Drawing.Image)
        Me.C1TDBMain.PreviewInfo.AllowSizing = CType(resources.GetObject("C1TDBMain.PreviewInfo.AllowSizing"), Boolean)
        Me.C1TDBMain.PreviewInfo.Caption = resources.GetString("C1TDBMain.PreviewInfo.Caption")
        Me.C1TDBMain.PreviewInfo.Location = CType(resources.GetObject("C1TDBMain.PreviewInfo.Location"), System.Drawing.Point)
        Me.C1TDBMain.PreviewInfo.Size = CType(resources.GetObject("C1TDBMain.PreviewInfo.Size"), System.Drawing.Size)
        Me.C1TDBMain.PreviewInfo.ToolBars = CType(resources.GetObject("C1TDBMain.PreviewInfo.ToolBars"), Boolean)
        Me.C1TDBMain.PreviewInfo.UIStrings.Content = CType(resources.GetObject("C1TDBMain.PreviewInfo.UIStrings.Content"), String())
        Me.C1TDBMain.PreviewInfo.ZoomFactor = CType(resources.GetObject("C1TDBMain.PreviewInfo.ZoomFactor"), Double)
        Me.C1TDBMain.PrintInfo.MaxRowHeight = CType(resources.GetObject("C1TDBMain.PrintInfo.MaxRowHeight"), Integer)
        Me.C1TDBMain.PrintInfo.OwnerDrawPageFooter = CType(resources.GetObject("C1TDBMain.PrintInfo.OwnerDrawPageFooter"), Boolean)
        Me.C1TDBMain.PrintInfo.OwnerDrawPageHeader = CType(resources.GetObject("C1TDBMain.PrintInfo.OwnerDrawPageHeader"), Boolean)
        Me.C1TDBMain.PrintInfo.PageFooter = resources.GetString("C1TDBMain.PrintInfo.PageFooter")
        Me.C1TDBMain.PrintInfo.PageFooterHeight = CType(resources.GetObject("C1TDBMain.PrintInfo.PageFooterHeight"), Integer)
        Me.C1TDBMain.PrintInfo.PageHeader = resources.GetString("C1TDBMain.PrintInfo.PageHeader")
        Me.C1TDBMain.PrintInfo.PageHeaderHeight = CType(resources.GetObject("C1TDBMain.PrintInfo.PageHeaderHeight"), Integer)
        Me.C1TDBMain.PrintInfo.PrintHorizontalSplits = CType(resources.GetObject("C1TDBMain.PrintInfo.PrintHorizontalSplits"), Boolean)
        Me.C1TDBMain.PrintInfo.ProgressCaption = resources.GetString("C1TDBMain.PrintInfo.ProgressCaption")
        Me.C1TDBMain.PrintInfo.RepeatColumnFooters = CType(resources.GetObject("C1TDBMain.PrintInfo.RepeatColumnFooters"), Boolean)
        Me.C1TDBMain.PrintInfo.RepeatColumnHeaders = CType(resources.GetObject("C1TDBMain.PrintInfo.RepeatColumnHeaders"), Boolean)
        Me.C1TDBMain.PrintInfo.RepeatGridHeader = CType(resources.GetObject("C1TDBMain.PrintInfo.RepeatGridHeader"), Boolean)
        Me.C1TDBMain.PrintInfo.RepeatSplitHeaders = CType(resources.GetObject("C1TDBMain.PrintInfo.RepeatSplitHeaders"), Boolean)
        Me.C1TDBMain.PrintInfo.ShowOptionsDialog = CType(resources.GetObject("C1TDBMain.PrintInfo.ShowOptionsDialog"), Boolean)
        Me.C1TDBMain.PrintInfo.ShowProgressForm = CType(resources.GetObject("C1TDBMain.PrintInfo.ShowProgressForm"), Boolean)
        Me.C1TDBMain.PrintInfo.ShowSelection = CType(resources.GetObject("C1TDBMain.PrintInfo.ShowSelection"), Boolean)
        Me.C1TDBMain.PrintInfo.UseGridColors = CType(resources.GetObject("C1TDBMain.PrintInfo.UseGridColors"), Boolean)
        Me.C1TDBMain.RecordSelectors = CType(resources.GetObject("C1TDBMain.RecordSelectors"), Boolean)
        Me.C1TDBMain.RecordSelectorWidth = CType(resources.GetObject("C1TDBMain.RecordSelectorWidth"), Integer)
        Me.C1TDBMain.RightToLeft = CType(resources.GetObject("C1TDBMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1TDBMain.RowDivider.Color = CType(resources.GetObject("resource.Color"), System.Drawing.Color)
        Me.C1TDBMain.RowDivider.Style = CType(resources.GetObject("resource.Style"), C1.Win.C1TrueDBGrid.LineStyleEnum)
        Me.C1TDBMain.RowHeight = CType(resources.GetObject("C1TDBMain.RowHeight"), Integer)
        Me.C1TDBMain.RowSubDividerColor = CType(resources.GetObject("C1TDBMain.RowSubDividerColor"), System.Drawing.Color)
        Me.C1TDBMain.ScrollTips = CType(resources.GetObject("C1TDBMain.ScrollTips"), Boolean)
        Me.C1TDBMain.ScrollTrack = CType(resources.GetObject("C1TDBMain.ScrollTrack"), Boolean)
        Me.C1TDBMain.Size = CType(resources.GetObject("C1TDBMain.Size"), System.Drawing.Size)
        Me.C1TDBMain.SpringMode = CType(resources.GetObject("C1TDBMain.SpringMode"), Boolean)
        Me.C1TDBMain.TabAcrossSplits = CType(resources.GetObject("C1TDBMain.TabAcrossSplits"), Boolean)
        Me.C1TDBMain.TabIndex = CType(resources.GetObject("C1TDBMain.TabIndex"), Integer)
        Me.C1TDBMain.TabStop = False
        Me.C1TDBMain.Text = resources.GetString("C1TDBMain.Text")
        Me.C1TDBMain.ViewCaptionWidth = CType(resources.GetObject("C1TDBMain.ViewCaptionWidth"), Integer)
        Me.C1TDBMain.ViewColumnWidth = CType(resources.GetObject("C1TDBMain.ViewColumnWidth"), Integer)
        Me.C1TDBMain.Visible = CType(resources.GetObject("C1TDBMain.Visible"), Boolean)
        Me.C1TDBMain.WrapCellPointer = CType(resources.GetObject("C1TDBMain.WrapCellPointer"), Boolean)
        Me.C1TDBMain.PropBag = resources.GetString("C1TDBMain.PropBag")
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.AccessibleDescription = resources.GetString("C1DockingTab1.AccessibleDescription")
        Me.C1DockingTab1.AccessibleName = resources.GetString("C1DockingTab1.AccessibleName")
        Me.C1DockingTab1.Anchor = CType(resources.GetObject("C1DockingTab1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTab1.BackgroundImage = CType(resources.GetObject("C1DockingTab1.BackgroundImage"), System.Drawing.Image)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage1)
        Me.C1DockingTab1.Dock = CType(resources.GetObject("C1DockingTab1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1DockingTab1.Enabled = CType(resources.GetObject("C1DockingTab1.Enabled"), Boolean)
        Me.C1DockingTab1.Font = CType(resources.GetObject("C1DockingTab1.Font"), System.Drawing.Font)
        Me.C1DockingTab1.ImeMode = CType(resources.GetObject("C1DockingTab1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1DockingTab1.Location = CType(resources.GetObject("C1DockingTab1.Location"), System.Drawing.Point)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.RightToLeft = CType(resources.GetObject("C1DockingTab1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1DockingTab1.SelectedIndex = 0
        Me.C1DockingTab1.ShowSingleTab = False
        Me.C1DockingTab1.Size = CType(resources.GetObject("C1DockingTab1.Size"), System.Drawing.Size)
        Me.C1DockingTab1.TabIndex = CType(resources.GetObject("C1DockingTab1.TabIndex"), Integer)
        Me.C1DockingTab1.UIStrings.Content = CType(resources.GetObject("C1DockingTab1.UIStrings.Content"), String())
        Me.C1DockingTab1.Visible = CType(resources.GetObject("C1DockingTab1.Visible"), Boolean)
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.AccessibleDescription = resources.GetString("C1DockingTabPage1.AccessibleDescription")
        Me.C1DockingTabPage1.AccessibleName = resources.GetString("C1DockingTabPage1.AccessibleName")
        Me.C1DockingTabPage1.Anchor = CType(resources.GetObject("C1DockingTabPage1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTabPage1.BackgroundImage = CType(resources.GetObject("C1DockingTabPage1.BackgroundImage"), System.Drawing.Image)
        Me.C1DockingTabPage1.CaptionText = resources.GetString("C1DockingTabPage1.CaptionText")
        Me.C1DockingTabPage1.Controls.Add(Me.GroupBox1)
        Me.C1DockingTabPage1.Controls.Add(Me.clbReader)
        Me.C1DockingTabPage1.Controls.Add(Me.NumericUpDown1)
        Me.C1DockingTabPage1.Controls.Add(Me.txtPersons)
        Me.C1DockingTabPage1.Controls.Add(Me.Label6)
        Me.C1DockingTabPage1.Controls.Add(Me.Label8)
        Me.C1DockingTabPage1.Controls.Add(Me.Label7)
        Me.C1DockingTabPage1.Controls.Add(Me.ProgressBar1)
        Me.C1DockingTabPage1.Controls.Add(Me.Label5)
        Me.C1DockingTabPage1.Controls.Add(Me.btnClose)
        Me.C1DockingTabPage1.Controls.Add(Me.txtPersonsOutSide)
        Me.C1DockingTabPage1.Controls.Add(Me.Label9)
        Me.C1DockingTabPage1.Controls.Add(Me.C1DockingTab2)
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
        Me.C1DockingTabPage1.TabStop = False
        Me.C1DockingTabPage1.Text = resources.GetString("C1DockingTabPage1.Text")
        Me.C1DockingTabPage1.ToolTipText = resources.GetString("C1DockingTabPage1.ToolTipText")
        Me.C1DockingTabPage1.Visible = CType(resources.GetObject("C1DockingTabPage1.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.nudCycle)
        Me.GroupBox1.Controls.Add(Me.chkAutoRefresh)
        Me.GroupBox1.Dock = CType(resources.GetObject("GroupBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox1.Enabled = CType(resources.GetObject("GroupBox1.Enabled"), Boolean)
        Me.GroupBox1.Font = CType(resources.GetObject("GroupBox1.Font"), System.Drawing.Font)
        Me.GroupBox1.ImeMode = CType(resources.GetObject("GroupBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox1.Location = CType(resources.GetObject("GroupBox1.Location"), System.Drawing.Point)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = CType(resources.GetObject("GroupBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox1.Size = CType(resources.GetObject("GroupBox1.Size"), System.Drawing.Size)
        Me.GroupBox1.TabIndex = CType(resources.GetObject("GroupBox1.TabIndex"), Integer)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = resources.GetString("GroupBox1.Text")
        Me.GroupBox1.Visible = CType(resources.GetObject("GroupBox1.Visible"), Boolean)
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = resources.GetString("Label10.AccessibleDescription")
        Me.Label10.AccessibleName = resources.GetString("Label10.AccessibleName")
        Me.Label10.Anchor = CType(resources.GetObject("Label10.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = CType(resources.GetObject("Label10.AutoSize"), Boolean)
        Me.Label10.Dock = CType(resources.GetObject("Label10.Dock"), System.Windows.Forms.DockStyle)
        Me.Label10.Enabled = CType(resources.GetObject("Label10.Enabled"), Boolean)
        Me.Label10.Font = CType(resources.GetObject("Label10.Font"), System.Drawing.Font)
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.ImageAlign = CType(resources.GetObject("Label10.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label10.ImageIndex = CType(resources.GetObject("Label10.ImageIndex"), Integer)
        Me.Label10.ImeMode = CType(resources.GetObject("Label10.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label10.Location = CType(resources.GetObject("Label10.Location"), System.Drawing.Point)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = CType(resources.GetObject("Label10.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label10.Size = CType(resources.GetObject("Label10.Size"), System.Drawing.Size)
        Me.Label10.TabIndex = CType(resources.GetObject("Label10.TabIndex"), Integer)
        Me.Label10.Text = resources.GetString("Label10.Text")
        Me.Label10.TextAlign = CType(resources.GetObject("Label10.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label10.Visible = CType(resources.GetObject("Label10.Visible"), Boolean)
        '
        'nudCycle
        '
        Me.nudCycle.AccessibleDescription = resources.GetString("nudCycle.AccessibleDescription")
        Me.nudCycle.AccessibleName = resources.GetString("nudCycle.AccessibleName")
        Me.nudCycle.Anchor = CType(resources.GetObject("nudCycle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudCycle.Dock = CType(resources.GetObject("nudCycle.Dock"), System.Windows.Forms.DockStyle)
        Me.nudCycle.Enabled = CType(resources.GetObject("nudCycle.Enabled"), Boolean)
        Me.nudCycle.Font = CType(resources.GetObject("nudCycle.Font"), System.Drawing.Font)
        Me.nudCycle.ImeMode = CType(resources.GetObject("nudCycle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudCycle.Location = CType(resources.GetObject("nudCycle.Location"), System.Drawing.Point)
        Me.nudCycle.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nudCycle.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudCycle.Name = "nudCycle"
        Me.nudCycle.RightToLeft = CType(resources.GetObject("nudCycle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudCycle.Size = CType(resources.GetObject("nudCycle.Size"), System.Drawing.Size)
        Me.nudCycle.TabIndex = CType(resources.GetObject("nudCycle.TabIndex"), Integer)
        Me.nudCycle.TextAlign = CType(resources.GetObject("nudCycle.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudCycle.ThousandsSeparator = CType(resources.GetObject("nudCycle.ThousandsSeparator"), Boolean)
        Me.nudCycle.UpDownAlign = CType(resources.GetObject("nudCycle.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudCycle.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudCycle.Visible = CType(resources.GetObject("nudCycle.Visible"), Boolean)
        '
        'chkAutoRefresh
        '
        Me.chkAutoRefresh.AccessibleDescription = resources.GetString("chkAutoRefresh.AccessibleDescription")
        Me.chkAutoRefresh.AccessibleName = resources.GetString("chkAutoRefresh.AccessibleName")
        Me.chkAutoRefresh.Anchor = CType(resources.GetObject("chkAutoRefresh.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkAutoRefresh.Appearance = CType(resources.GetObject("chkAutoRefresh.Appearance"), System.Windows.Forms.Appearance)
        Me.chkAutoRefresh.BackgroundImage = CType(resources.GetObject("chkAutoRefresh.BackgroundImage"), System.Drawing.Image)
        Me.chkAutoRefresh.CheckAlign = CType(resources.GetObject("chkAutoRefresh.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkAutoRefresh.Dock = CType(resources.GetObject("chkAutoRefresh.Dock"), System.Windows.Forms.DockStyle)
        Me.chkAutoRefresh.Enabled = CType(resources.GetObject("chkAutoRefresh.Enabled"), Boolean)
        Me.chkAutoRefresh.FlatStyle = CType(resources.GetObject("chkAutoRefresh.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkAutoRefresh.Font = CType(resources.GetObject("chkAutoRefresh.Font"), System.Drawing.Font)
        Me.chkAutoRefresh.Image = CType(resources.GetObject("chkAutoRefresh.Image"), System.Drawing.Image)
        Me.chkAutoRefresh.ImageAlign = CType(resources.GetObject("chkAutoRefresh.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkAutoRefresh.ImageIndex = CType(resources.GetObject("chkAutoRefresh.ImageIndex"), Integer)
        Me.chkAutoRefresh.ImeMode = CType(resources.GetObject("chkAutoRefresh.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkAutoRefresh.Location = CType(resources.GetObject("chkAutoRefresh.Location"), System.Drawing.Point)
        Me.chkAutoRefresh.Name = "chkAutoRefresh"
        Me.chkAutoRefresh.RightToLeft = CType(resources.GetObject("chkAutoRefresh.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkAutoRefresh.Size = CType(resources.GetObject("chkAutoRefresh.Size"), System.Drawing.Size)
        Me.chkAutoRefresh.TabIndex = CType(resources.GetObject("chkAutoRefresh.TabIndex"), Integer)
        Me.chkAutoRefresh.Text = resources.GetString("chkAutoRefresh.Text")
        Me.chkAutoRefresh.TextAlign = CType(resources.GetObject("chkAutoRefresh.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkAutoRefresh.Visible = CType(resources.GetObject("chkAutoRefresh.Visible"), Boolean)
        '
        'btnClose
        '
        Me.btnClose.AccessibleDescription = resources.GetString("btnClose.AccessibleDescription")
        Me.btnClose.AccessibleName = resources.GetString("btnClose.AccessibleName")
        Me.btnClose.Anchor = CType(resources.GetObject("btnClose.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Dock = CType(resources.GetObject("btnClose.Dock"), System.Windows.Forms.DockStyle)
        Me.btnClose.Enabled = CType(resources.GetObject("btnClose.Enabled"), Boolean)
        Me.btnClose.FlatStyle = CType(resources.GetObject("btnClose.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnClose.Font = CType(resources.GetObject("btnClose.Font"), System.Drawing.Font)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = CType(resources.GetObject("btnClose.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.ImageIndex = CType(resources.GetObject("btnClose.ImageIndex"), Integer)
        Me.btnClose.ImeMode = CType(resources.GetObject("btnClose.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnClose.Location = CType(resources.GetObject("btnClose.Location"), System.Drawing.Point)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = CType(resources.GetObject("btnClose.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnClose.Size = CType(resources.GetObject("btnClose.Size"), System.Drawing.Size)
        Me.btnClose.TabIndex = CType(resources.GetObject("btnClose.TabIndex"), Integer)
        Me.btnClose.TabStop = False
        Me.btnClose.Text = resources.GetString("btnClose.Text")
        Me.btnClose.TextAlign = CType(resources.GetObject("btnClose.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.Visible = CType(resources.GetObject("btnClose.Visible"), Boolean)
        '
        'txtPersonsOutSide
        '
        Me.txtPersonsOutSide.AccessibleDescription = resources.GetString("txtPersonsOutSide.AccessibleDescription")
        Me.txtPersonsOutSide.AccessibleName = resources.GetString("txtPersonsOutSide.AccessibleName")
        Me.txtPersonsOutSide.Anchor = CType(resources.GetObject("txtPersonsOutSide.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPersonsOutSide.AutoSize = CType(resources.GetObject("txtPersonsOutSide.AutoSize"), Boolean)
        Me.txtPersonsOutSide.BackgroundImage = CType(resources.GetObject("txtPersonsOutSide.BackgroundImage"), System.Drawing.Image)
        Me.txtPersonsOutSide.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPersonsOutSide.Dock = CType(resources.GetObject("txtPersonsOutSide.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPersonsOutSide.Enabled = CType(resources.GetObject("txtPersonsOutSide.Enabled"), Boolean)
        Me.txtPersonsOutSide.Font = CType(resources.GetObject("txtPersonsOutSide.Font"), System.Drawing.Font)
        Me.txtPersonsOutSide.ImeMode = CType(resources.GetObject("txtPersonsOutSide.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPersonsOutSide.Location = CType(resources.GetObject("txtPersonsOutSide.Location"), System.Drawing.Point)
        Me.txtPersonsOutSide.MaxLength = CType(resources.GetObject("txtPersonsOutSide.MaxLength"), Integer)
        Me.txtPersonsOutSide.Multiline = CType(resources.GetObject("txtPersonsOutSide.Multiline"), Boolean)
        Me.txtPersonsOutSide.Name = "txtPersonsOutSide"
        Me.txtPersonsOutSide.PasswordChar = CType(resources.GetObject("txtPersonsOutSide.PasswordChar"), Char)
        Me.txtPersonsOutSide.RightToLeft = CType(resources.GetObject("txtPersonsOutSide.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPersonsOutSide.ScrollBars = CType(resources.GetObject("txtPersonsOutSide.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtPersonsOutSide.Size = CType(resources.GetObject("txtPersonsOutSide.Size"), System.Drawing.Size)
        Me.txtPersonsOutSide.TabIndex = CType(resources.GetObject("txtPersonsOutSide.TabIndex"), Integer)
        Me.txtPersonsOutSide.TabStop = False
        Me.txtPersonsOutSide.Text = resources.GetString("txtPersonsOutSide.Text")
        Me.txtPersonsOutSide.TextAlign = CType(resources.GetObject("txtPersonsOutSide.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtPersonsOutSide.Visible = CType(resources.GetObject("txtPersonsOutSide.Visible"), Boolean)
        Me.txtPersonsOutSide.WordWrap = CType(resources.GetObject("txtPersonsOutSide.WordWrap"), Boolean)
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = resources.GetString("Label9.AccessibleDescription")
        Me.Label9.AccessibleName = resources.GetString("Label9.AccessibleName")
        Me.Label9.Anchor = CType(resources.GetObject("Label9.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = CType(resources.GetObject("Label9.AutoSize"), Boolean)
        Me.Label9.Dock = CType(resources.GetObject("Label9.Dock"), System.Windows.Forms.DockStyle)
        Me.Label9.Enabled = CType(resources.GetObject("Label9.Enabled"), Boolean)
        Me.Label9.Font = CType(resources.GetObject("Label9.Font"), System.Drawing.Font)
        Me.Label9.Image = CType(resources.GetObject("Label9.Image"), System.Drawing.Image)
        Me.Label9.ImageAlign = CType(resources.GetObject("Label9.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label9.ImageIndex = CType(resources.GetObject("Label9.ImageIndex"), Integer)
        Me.Label9.ImeMode = CType(resources.GetObject("Label9.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label9.Location = CType(resources.GetObject("Label9.Location"), System.Drawing.Point)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = CType(resources.GetObject("Label9.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label9.Size = CType(resources.GetObject("Label9.Size"), System.Drawing.Size)
        Me.Label9.TabIndex = CType(resources.GetObject("Label9.TabIndex"), Integer)
        Me.Label9.Text = resources.GetString("Label9.Text")
        Me.Label9.TextAlign = CType(resources.GetObject("Label9.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label9.Visible = CType(resources.GetObject("Label9.Visible"), Boolean)
        '
        'C1DockingTab2
        '
        Me.C1DockingTab2.AccessibleDescription = resources.GetString("C1DockingTab2.AccessibleDescription")
        Me.C1DockingTab2.AccessibleName = resources.GetString("C1DockingTab2.AccessibleName")
        Me.C1DockingTab2.Anchor = CType(resources.GetObject("C1DockingTab2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTab2.BackgroundImage = CType(resources.GetObject("C1DockingTab2.BackgroundImage"), System.Drawing.Image)
        Me.C1DockingTab2.Controls.Add(Me.C1DockingTabPage2)
        Me.C1DockingTab2.Controls.Add(Me.C1DockingTabPage3)
        Me.C1DockingTab2.Dock = CType(resources.GetObject("C1DockingTab2.Dock"), System.Windows.Forms.DockStyle)
        Me.C1DockingTab2.Enabled = CType(resources.GetObject("C1DockingTab2.Enabled"), Boolean)
        Me.C1DockingTab2.Font = CType(resources.GetObject("C1DockingTab2.Font"), System.Drawing.Font)
        Me.C1DockingTab2.ImeMode = CType(resources.GetObject("C1DockingTab2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1DockingTab2.Location = CType(resources.GetObject("C1DockingTab2.Location"), System.Drawing.Point)
        Me.C1DockingTab2.Name = "C1DockingTab2"
        Me.C1DockingTab2.RightToLeft = CType(resources.GetObject("C1DockingTab2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1DockingTab2.SelectedIndex = 0
        Me.C1DockingTab2.Size = CType(resources.GetObject("C1DockingTab2.Size"), System.Drawing.Size)
        Me.C1DockingTab2.TabIndex = CType(resources.GetObject("C1DockingTab2.TabIndex"), Integer)
        Me.C1DockingTab2.UIStrings.Content = CType(resources.GetObject("C1DockingTab2.UIStrings.Content"), String())
        Me.C1DockingTab2.Visible = CType(resources.GetObject("C1DockingTab2.Visible"), Boolean)
        '
        'C1DockingTabPage2
        '
        Me.C1DockingTabPage2.AccessibleDescription = resources.GetString("C1DockingTabPage2.AccessibleDescription")
        Me.C1DockingTabPage2.AccessibleName = resources.GetString("C1DockingTabPage2.AccessibleName")
        Me.C1DockingTabPage2.Anchor = CType(resources.GetObject("C1DockingTabPage2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTabPage2.BackgroundImage = CType(resources.GetObject("C1DockingTabPage2.BackgroundImage"), System.Drawing.Image)
        Me.C1DockingTabPage2.CaptionText = resources.GetString("C1DockingTabPage2.CaptionText")
        Me.C1DockingTabPage2.Controls.Add(Me.C1TDBMain)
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
        '
        'C1DockingTabPage3
        '
        Me.C1DockingTabPage3.AccessibleDescription = resources.GetString("C1DockingTabPage3.AccessibleDescription")
        Me.C1DockingTabPage3.AccessibleName = resources.GetString("C1DockingTabPage3.AccessibleName")
        Me.C1DockingTabPage3.Anchor = CType(resources.GetObject("C1DockingTabPage3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTabPage3.BackgroundImage = CType(resources.GetObject("C1DockingTabPage3.BackgroundImage"), System.Drawing.Image)
        Me.C1DockingTabPage3.CaptionText = resources.GetString("C1DockingTabPage3.CaptionText")
        Me.C1DockingTabPage3.Controls.Add(Me.C1TDBOutside)
        Me.C1DockingTabPage3.Dock = CType(resources.GetObject("C1DockingTabPage3.Dock"), System.Windows.Forms.DockStyle)
        Me.C1DockingTabPage3.Enabled = CType(resources.GetObject("C1DockingTabPage3.Enabled"), Boolean)
        Me.C1DockingTabPage3.Font = CType(resources.GetObject("C1DockingTabPage3.Font"), System.Drawing.Font)
        Me.C1DockingTabPage3.ImageIndex = -1
        Me.C1DockingTabPage3.ImeMode = CType(resources.GetObject("C1DockingTabPage3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1DockingTabPage3.Location = CType(resources.GetObject("C1DockingTabPage3.Location"), System.Drawing.Point)
        Me.C1DockingTabPage3.Name = "C1DockingTabPage3"
        Me.C1DockingTabPage3.RightToLeft = CType(resources.GetObject("C1DockingTabPage3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1DockingTabPage3.Size = CType(resources.GetObject("C1DockingTabPage3.Size"), System.Drawing.Size)
        Me.C1DockingTabPage3.TabIndex = CType(resources.GetObject("C1DockingTabPage3.TabIndex"), Integer)
        Me.C1DockingTabPage3.Text = resources.GetString("C1DockingTabPage3.Text")
        Me.C1DockingTabPage3.ToolTipText = resources.GetString("C1DockingTabPage3.ToolTipText")
        Me.C1DockingTabPage3.Visible = CType(resources.GetObject("C1DockingTabPage3.Visible"), Boolean)
        '
        'C1TDBOutside
        '
        Me.C1TDBOutside.AccessibleDescription = resources.GetString("C1TDBOutside.AccessibleDescription")
        Me.C1TDBOutside.AccessibleName = resources.GetString("C1TDBOutside.AccessibleName")
        Me.C1TDBOutside.AllowAddNew = CType(resources.GetObject("C1TDBOutside.AllowAddNew"), Boolean)
        Me.C1TDBOutside.AllowArrows = CType(resources.GetObject("C1TDBOutside.AllowArrows"), Boolean)
        Me.C1TDBOutside.AllowColMove = CType(resources.GetObject("C1TDBOutside.AllowColMove"), Boolean)
        Me.C1TDBOutside.AllowColSelect = CType(resources.GetObject("C1TDBOutside.AllowColSelect"), Boolean)
        Me.C1TDBOutside.AllowDelete = CType(resources.GetObject("C1TDBOutside.AllowDelete"), Boolean)
        Me.C1TDBOutside.AllowDrag = CType(resources.GetObject("C1TDBOutside.AllowDrag"), Boolean)
        Me.C1TDBOutside.AllowFilter = CType(resources.GetObject("C1TDBOutside.AllowFilter"), Boolean)
        Me.C1TDBOutside.AllowHorizontalSplit = CType(resources.GetObject("C1TDBOutside.AllowHorizontalSplit"), Boolean)
        Me.C1TDBOutside.AllowRowSelect = CType(resources.GetObject("C1TDBOutside.AllowRowSelect"), Boolean)
        Me.C1TDBOutside.AllowSort = CType(resources.GetObject("C1TDBOutside.AllowSort"), Boolean)
        Me.C1TDBOutside.AllowUpdate = CType(resources.GetObject("C1TDBOutside.AllowUpdate"), Boolean)
        Me.C1TDBOutside.AllowUpdateOnBlur = CType(resources.GetObject("C1TDBOutside.AllowUpdateOnBlur"), Boolean)
        Me.C1TDBOutside.AllowVerticalSplit = CType(resources.GetObject("C1TDBOutside.AllowVerticalSplit"), Boolean)
        Me.C1TDBOutside.AlternatingRows = CType(resources.GetObject("C1TDBOutside.AlternatingRows"), Boolean)
        Me.C1TDBOutside.Anchor = CType(resources.GetObject("C1TDBOutside.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1TDBOutside.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.C1TDBOutside.BackgroundImage = CType(resources.GetObject("C1TDBOutside.BackgroundImage"), System.Drawing.Image)
        Me.C1TDBOutside.BorderStyle = CType(resources.GetObject("C1TDBOutside.BorderStyle"), System.Windows.Forms.BorderStyle)
        Me.C1TDBOutside.Caption = resources.GetString("C1TDBOutside.Caption")
        Me.C1TDBOutside.CaptionHeight = CType(resources.GetObject("C1TDBOutside.CaptionHeight"), Integer)
        Me.C1TDBOutside.CellTipsDelay = CType(resources.GetObject("C1TDBOutside.CellTipsDelay"), Integer)
        Me.C1TDBOutside.CellTipsWidth = CType(resources.GetObject("C1TDBOutside.CellTipsWidth"), Integer)
        Me.C1TDBOutside.ChildGrid = CType(resources.GetObject("C1TDBOutside.ChildGrid"), C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        Me.C1TDBOutside.CollapseColor = CType(resources.GetObject("C1TDBOutside.CollapseColor"), System.Drawing.Color)
        Me.C1TDBOutside.ColumnFooters = CType(resources.GetObject("C1TDBOutside.ColumnFooters"), Boolean)
        Me.C1TDBOutside.ColumnHeaders = CType(resources.GetObject("C1TDBOutside.ColumnHeaders"), Boolean)
        Me.C1TDBOutside.DefColWidth = CType(resources.GetObject("C1TDBOutside.DefColWidth"), Integer)
        Me.C1TDBOutside.Dock = CType(resources.GetObject("C1TDBOutside.Dock"), System.Windows.Forms.DockStyle)
        Me.C1TDBOutside.EditDropDown = CType(resources.GetObject("C1TDBOutside.EditDropDown"), Boolean)
        Me.C1TDBOutside.EmptyRows = CType(resources.GetObject("C1TDBOutside.EmptyRows"), Boolean)
        Me.C1TDBOutside.Enabled = CType(resources.GetObject("C1TDBOutside.Enabled"), Boolean)
        Me.C1TDBOutside.ExpandColor = CType(resources.GetObject("C1TDBOutside.ExpandColor"), System.Drawing.Color)
        Me.C1TDBOutside.ExposeCellMode = CType(resources.GetObject("C1TDBOutside.ExposeCellMode"), C1.Win.C1TrueDBGrid.ExposeCellModeEnum)
        Me.C1TDBOutside.ExtendRightColumn = CType(resources.GetObject("C1TDBOutside.ExtendRightColumn"), Boolean)
        Me.C1TDBOutside.FetchRowStyles = CType(resources.GetObject("C1TDBOutside.FetchRowStyles"), Boolean)
        Me.C1TDBOutside.FilterBar = CType(resources.GetObject("C1TDBOutside.FilterBar"), Boolean)
        Me.C1TDBOutside.FlatStyle = CType(resources.GetObject("C1TDBOutside.FlatStyle"), C1.Win.C1TrueDBGrid.FlatModeEnum)
        Me.C1TDBOutside.Font = CType(resources.GetObject("C1TDBOutside.Font"), System.Drawing.Font)
        Me.C1TDBOutside.GroupByAreaVisible = CType(resources.GetObject("C1TDBOutside.GroupByAreaVisible"), Boolean)
        Me.C1TDBOutside.GroupByCaption = resources.GetString("C1TDBOutside.GroupByCaption")
        Me.C1TDBOutside.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.C1TDBOutside.ImeMode = CType(resources.GetObject("C1TDBOutside.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1TDBOutside.LinesPerRow = CType(resources.GetObject("C1TDBOutside.LinesPerRow"), Integer)
        Me.C1TDBOutside.Location = CType(resources.GetObject("C1TDBOutside.Location"), System.Drawing.Point)
        Me.C1TDBOutside.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.C1TDBOutside.Name = "C1TDBOutside"
        Me.C1TDBOutside.PictureAddnewRow = CType(resources.GetObject("C1TDBOutside.PictureAddnewRow"), System.Drawing.Image)
        Me.C1TDBOutside.PictureCurrentRow = CType(resources.GetObject("C1TDBOutside.PictureCurrentRow"), System.Drawing.Image)
        Me.C1TDBOutside.PictureFilterBar = CType(resources.GetObject("C1TDBOutside.PictureFilterBar"), System.Drawing.Image)
        Me.C1TDBOutside.PictureFooterRow = CType(resources.GetObject("C1TDBOutside.PictureFooterRow"), System.Drawing.Image)
        Me.C1TDBOutside.PictureHeaderRow = CType(resources.GetObject("C1TDBOutside.PictureHeaderRow"), System.Drawing.Image)
        Me.C1TDBOutside.PictureModifiedRow = CType(resources.GetObject("C1TDBOutside.PictureModifiedRow"), System.Drawing.Image)
        Me.C1TDBOutside.PictureStandardRow = CType(resources.GetObject("C1TDBOutside.PictureStandardRow"), System.Drawing.Image)
        Me.C1TDBOutside.PreviewInfo.AllowSizing = CType(resources.GetObject("C1TDBOutside.PreviewInfo.AllowSizing"), Boolean)
        Me.C1TDBOutside.PreviewInfo.Caption = resources.GetString("C1TDBOutside.PreviewInfo.Caption")
        Me.C1TDBOutside.PreviewInfo.Location = CType(resources.GetObject("C1TDBOutside.PreviewInfo.Location"), System.Drawing.Point)
        Me.C1TDBOutside.PreviewInfo.Size = CType(resources.GetObject("C1TDBOutside.PreviewInfo.Size"), System.Drawing.Size)
        Me.C1TDBOutside.PreviewInfo.ToolBars = CType(resources.GetObject("C1TDBOutside.PreviewInfo.ToolBars"), Boolean)
        Me.C1TDBOutside.PreviewInfo.UIStrings.Content = CType(resources.GetObject("C1TDBOutside.PreviewInfo.UIStrings.Content"), String())
        Me.C1TDBOutside.PreviewInfo.ZoomFactor = CType(resources.GetObject("C1TDBOutside.PreviewInfo.ZoomFactor"), Double)
        Me.C1TDBOutside.PrintInfo.MaxRowHeight = CType(resources.GetObject("C1TDBOutside.PrintInfo.MaxRowHeight"), Integer)
        Me.C1TDBOutside.PrintInfo.OwnerDrawPageFooter = CType(resources.GetObject("C1TDBOutside.PrintInfo.OwnerDrawPageFooter"), Boolean)
        Me.C1TDBOutside.PrintInfo.OwnerDrawPageHeader = CType(resources.GetObject("C1TDBOutside.PrintInfo.OwnerDrawPageHeader"), Boolean)
        Me.C1TDBOutside.PrintInfo.PageFooter = resources.GetString("C1TDBOutside.PrintInfo.PageFooter")
        Me.C1TDBOutside.PrintInfo.PageFooterHeight = CType(resources.GetObject("C1TDBOutside.PrintInfo.PageFooterHeight"), Integer)
        Me.C1TDBOutside.PrintInfo.PageHeader = resources.GetString("C1TDBOutside.PrintInfo.PageHeader")
        Me.C1TDBOutside.PrintInfo.PageHeaderHeight = CType(resources.GetObject("C1TDBOutside.PrintInfo.PageHeaderHeight"), Integer)
        Me.C1TDBOutside.PrintInfo.PrintHorizontalSplits = CType(resources.GetObject("C1TDBOutside.PrintInfo.PrintHorizontalSplits"), Boolean)
        Me.C1TDBOutside.PrintInfo.ProgressCaption = resources.GetString("C1TDBOutside.PrintInfo.ProgressCaption")
        Me.C1TDBOutside.PrintInfo.RepeatColumnFooters = CType(resources.GetObject("C1TDBOutside.PrintInfo.RepeatColumnFooters"), Boolean)
        Me.C1TDBOutside.PrintInfo.RepeatColumnHeaders = CType(resources.GetObject("C1TDBOutside.PrintInfo.RepeatColumnHeaders"), Boolean)
        Me.C1TDBOutside.PrintInfo.RepeatGridHeader = CType(resources.GetObject("C1TDBOutside.PrintInfo.RepeatGridHeader"), Boolean)
        Me.C1TDBOutside.PrintInfo.RepeatSplitHeaders = CType(resources.GetObject("C1TDBOutside.PrintInfo.RepeatSplitHeaders"), Boolean)
        Me.C1TDBOutside.PrintInfo.ShowOptionsDialog = CType(resources.GetObject("C1TDBOutside.PrintInfo.ShowOptionsDialog"), Boolean)
        Me.C1TDBOutside.PrintInfo.ShowProgressForm = CType(resources.GetObject("C1TDBOutside.PrintInfo.ShowProgressForm"), Boolean)
        Me.C1TDBOutside.PrintInfo.ShowSelection = CType(resources.GetObject("C1TDBOutside.PrintInfo.ShowSelection"), Boolean)
        Me.C1TDBOutside.PrintInfo.UseGridColors = CType(resources.GetObject("C1TDBOutside.PrintInfo.UseGridColors"), Boolean)
        Me.C1TDBOutside.RecordSelectors = CType(resources.GetObject("C1TDBOutside.RecordSelectors"), Boolean)
        Me.C1TDBOutside.RecordSelectorWidth = CType(resources.GetObject("C1TDBOutside.RecordSelectorWidth"), Integer)
        Me.C1TDBOutside.RightToLeft = CType(resources.GetObject("C1TDBOutside.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1TDBOutside.RowDivider.Color = CType(resources.GetObject("resource.Color1"), System.Drawing.Color)
        Me.C1TDBOutside.RowDivider.Style = CType(resources.GetObject("resource.Style1"), C1.Win.C1TrueDBGrid.LineStyleEnum)
        Me.C1TDBOutside.RowHeight = CType(resources.GetObject("C1TDBOutside.RowHeight"), Integer)
        Me.C1TDBOutside.RowSubDividerColor = CType(resources.GetObject("C1TDBOutside.RowSubDividerColor"), System.Drawing.Color)
        Me.C1TDBOutside.ScrollTips = CType(resources.GetObject("C1TDBOutside.ScrollTips"), Boolean)
        Me.C1TDBOutside.ScrollTrack = CType(resources.GetObject("C1TDBOutside.ScrollTrack"), Boolean)
        Me.C1TDBOutside.Size = CType(resources.GetObject("C1TDBOutside.Size"), System.Drawing.Size)
        Me.C1TDBOutside.SpringMode = CType(resources.GetObject("C1TDBOutside.SpringMode"), Boolean)
        Me.C1TDBOutside.TabAcrossSplits = CType(resources.GetObject("C1TDBOutside.TabAcrossSplits"), Boolean)
        Me.C1TDBOutside.TabIndex = CType(resources.GetObject("C1TDBOutside.TabIndex"), Integer)
        Me.C1TDBOutside.Text = resources.GetString("C1TDBOutside.Text")
        Me.C1TDBOutside.ViewCaptionWidth = CType(resources.GetObject("C1TDBOutside.ViewCaptionWidth"), Integer)
        Me.C1TDBOutside.ViewColumnWidth = CType(resources.GetObject("C1TDBOutside.ViewColumnWidth"), Integer)
        Me.C1TDBOutside.Visible = CType(resources.GetObject("C1TDBOutside.Visible"), Boolean)
        Me.C1TDBOutside.WrapCellPointer = CType(resources.GetObject("C1TDBOutside.WrapCellPointer"), Boolean)
        Me.C1TDBOutside.PropBag = resources.GetString("C1TDBOutside.PropBag")
        '
        'TimerStartSlow
        '
        Me.TimerStartSlow.Enabled = True
        Me.TimerStartSlow.Interval = 300
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'dfrmPersonsInside
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.C1DockingTab1)
        Me.Controls.Add(Me.C1CommandDock2)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KeyPreview = True
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmPersonsInside"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CommandDock2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1CommandDock2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TDBMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.nudCycle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DockingTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab2.ResumeLayout(False)
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.C1DockingTabPage3.ResumeLayout(False)
        CType(Me.C1TDBOutside, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
