Partial Class dfrmWatchCard
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents sbpIDDeviceSN As System.Windows.Forms.StatusBarPanel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents sbpComPort As System.Windows.Forms.StatusBarPanel
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents sbpConnectStatus As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbpControllerTime As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stbRunInfo As System.Windows.Forms.StatusBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnWatch As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents sbpCardRecordCnt As System.Windows.Forms.StatusBarPanel
    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents lstCardRecords As System.Windows.Forms.ListView
    Friend WithEvents btnAutoNewUser As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents optManualInput As System.Windows.Forms.RadioButton
    Friend WithEvents grpCardNO As System.Windows.Forms.GroupBox
    Friend WithEvents txtEndNo As System.Windows.Forms.TextBox
    Friend WithEvents cmdStop As System.Windows.Forms.Button
    Friend WithEvents optReadCard As System.Windows.Forms.RadioButton
    Friend WithEvents txtBeginNO As System.Windows.Forms.TextBox
    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。它不能使用代码编辑器修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmWatchCard))
        Me.stbRunInfo = New System.Windows.Forms.StatusBar
        Me.sbpIDDeviceSN = New System.Windows.Forms.StatusBarPanel
        Me.sbpComPort = New System.Windows.Forms.StatusBarPanel
        Me.sbpConnectStatus = New System.Windows.Forms.StatusBarPanel
        Me.sbpControllerTime = New System.Windows.Forms.StatusBarPanel
        Me.sbpCardRecordCnt = New System.Windows.Forms.StatusBarPanel
        Me.btnWatch = New System.Windows.Forms.Button
        Me.btnAutoNewUser = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lstCardRecords = New System.Windows.Forms.ListView
        Me.cbof_Group = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdStop = New System.Windows.Forms.Button
        Me.grpCardNO = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtEndNo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtBeginNO = New System.Windows.Forms.TextBox
        Me.optManualInput = New System.Windows.Forms.RadioButton
        Me.optReadCard = New System.Windows.Forms.RadioButton
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.sbpIDDeviceSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpComPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpConnectStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpControllerTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpCardRecordCnt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCardNO.SuspendLayout()
        Me.SuspendLayout()
        '
        'stbRunInfo
        '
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
        Me.stbRunInfo.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbpIDDeviceSN, Me.sbpComPort, Me.sbpConnectStatus, Me.sbpControllerTime, Me.sbpCardRecordCnt})
        Me.stbRunInfo.RightToLeft = CType(resources.GetObject("stbRunInfo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.stbRunInfo.ShowPanels = True
        Me.stbRunInfo.Size = CType(resources.GetObject("stbRunInfo.Size"), System.Drawing.Size)
        Me.stbRunInfo.SizingGrip = False
        Me.stbRunInfo.TabIndex = CType(resources.GetObject("stbRunInfo.TabIndex"), Integer)
        Me.stbRunInfo.Text = resources.GetString("stbRunInfo.Text")
        Me.stbRunInfo.Visible = CType(resources.GetObject("stbRunInfo.Visible"), Boolean)
        '
        'sbpIDDeviceSN
        '
        Me.sbpIDDeviceSN.Alignment = CType(resources.GetObject("sbpIDDeviceSN.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.sbpIDDeviceSN.Icon = CType(resources.GetObject("sbpIDDeviceSN.Icon"), System.Drawing.Icon)
        Me.sbpIDDeviceSN.MinWidth = CType(resources.GetObject("sbpIDDeviceSN.MinWidth"), Integer)
        Me.sbpIDDeviceSN.Text = resources.GetString("sbpIDDeviceSN.Text")
        Me.sbpIDDeviceSN.ToolTipText = resources.GetString("sbpIDDeviceSN.ToolTipText")
        Me.sbpIDDeviceSN.Width = CType(resources.GetObject("sbpIDDeviceSN.Width"), Integer)
        '
        'sbpComPort
        '
        Me.sbpComPort.Alignment = CType(resources.GetObject("sbpComPort.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.sbpComPort.Icon = CType(resources.GetObject("sbpComPort.Icon"), System.Drawing.Icon)
        Me.sbpComPort.MinWidth = CType(resources.GetObject("sbpComPort.MinWidth"), Integer)
        Me.sbpComPort.Text = resources.GetString("sbpComPort.Text")
        Me.sbpComPort.ToolTipText = resources.GetString("sbpComPort.ToolTipText")
        Me.sbpComPort.Width = CType(resources.GetObject("sbpComPort.Width"), Integer)
        '
        'sbpConnectStatus
        '
        Me.sbpConnectStatus.Alignment = CType(resources.GetObject("sbpConnectStatus.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.sbpConnectStatus.Icon = CType(resources.GetObject("sbpConnectStatus.Icon"), System.Drawing.Icon)
        Me.sbpConnectStatus.MinWidth = CType(resources.GetObject("sbpConnectStatus.MinWidth"), Integer)
        Me.sbpConnectStatus.Text = resources.GetString("sbpConnectStatus.Text")
        Me.sbpConnectStatus.ToolTipText = resources.GetString("sbpConnectStatus.ToolTipText")
        Me.sbpConnectStatus.Width = CType(resources.GetObject("sbpConnectStatus.Width"), Integer)
        '
        'sbpControllerTime
        '
        Me.sbpControllerTime.Alignment = CType(resources.GetObject("sbpControllerTime.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.sbpControllerTime.Icon = CType(resources.GetObject("sbpControllerTime.Icon"), System.Drawing.Icon)
        Me.sbpControllerTime.MinWidth = CType(resources.GetObject("sbpControllerTime.MinWidth"), Integer)
        Me.sbpControllerTime.Text = resources.GetString("sbpControllerTime.Text")
        Me.sbpControllerTime.ToolTipText = resources.GetString("sbpControllerTime.ToolTipText")
        Me.sbpControllerTime.Width = CType(resources.GetObject("sbpControllerTime.Width"), Integer)
        '
        'sbpCardRecordCnt
        '
        Me.sbpCardRecordCnt.Alignment = CType(resources.GetObject("sbpCardRecordCnt.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.sbpCardRecordCnt.Icon = CType(resources.GetObject("sbpCardRecordCnt.Icon"), System.Drawing.Icon)
        Me.sbpCardRecordCnt.MinWidth = CType(resources.GetObject("sbpCardRecordCnt.MinWidth"), Integer)
        Me.sbpCardRecordCnt.Text = resources.GetString("sbpCardRecordCnt.Text")
        Me.sbpCardRecordCnt.ToolTipText = resources.GetString("sbpCardRecordCnt.ToolTipText")
        Me.sbpCardRecordCnt.Width = CType(resources.GetObject("sbpCardRecordCnt.Width"), Integer)
        '
        'btnWatch
        '
        Me.btnWatch.AccessibleDescription = resources.GetString("btnWatch.AccessibleDescription")
        Me.btnWatch.AccessibleName = resources.GetString("btnWatch.AccessibleName")
        Me.btnWatch.Anchor = CType(resources.GetObject("btnWatch.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnWatch.BackgroundImage = CType(resources.GetObject("btnWatch.BackgroundImage"), System.Drawing.Image)
        Me.btnWatch.Dock = CType(resources.GetObject("btnWatch.Dock"), System.Windows.Forms.DockStyle)
        Me.btnWatch.Enabled = CType(resources.GetObject("btnWatch.Enabled"), Boolean)
        Me.btnWatch.FlatStyle = CType(resources.GetObject("btnWatch.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnWatch.Font = CType(resources.GetObject("btnWatch.Font"), System.Drawing.Font)
        Me.btnWatch.Image = CType(resources.GetObject("btnWatch.Image"), System.Drawing.Image)
        Me.btnWatch.ImageAlign = CType(resources.GetObject("btnWatch.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnWatch.ImageIndex = CType(resources.GetObject("btnWatch.ImageIndex"), Integer)
        Me.btnWatch.ImeMode = CType(resources.GetObject("btnWatch.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnWatch.Location = CType(resources.GetObject("btnWatch.Location"), System.Drawing.Point)
        Me.btnWatch.Name = "btnWatch"
        Me.btnWatch.RightToLeft = CType(resources.GetObject("btnWatch.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnWatch.Size = CType(resources.GetObject("btnWatch.Size"), System.Drawing.Size)
        Me.btnWatch.TabIndex = CType(resources.GetObject("btnWatch.TabIndex"), Integer)
        Me.btnWatch.Text = resources.GetString("btnWatch.Text")
        Me.btnWatch.TextAlign = CType(resources.GetObject("btnWatch.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnWatch.Visible = CType(resources.GetObject("btnWatch.Visible"), Boolean)
        '
        'btnAutoNewUser
        '
        Me.btnAutoNewUser.AccessibleDescription = resources.GetString("btnAutoNewUser.AccessibleDescription")
        Me.btnAutoNewUser.AccessibleName = resources.GetString("btnAutoNewUser.AccessibleName")
        Me.btnAutoNewUser.Anchor = CType(resources.GetObject("btnAutoNewUser.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAutoNewUser.BackgroundImage = CType(resources.GetObject("btnAutoNewUser.BackgroundImage"), System.Drawing.Image)
        Me.btnAutoNewUser.Dock = CType(resources.GetObject("btnAutoNewUser.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAutoNewUser.Enabled = CType(resources.GetObject("btnAutoNewUser.Enabled"), Boolean)
        Me.btnAutoNewUser.FlatStyle = CType(resources.GetObject("btnAutoNewUser.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAutoNewUser.Font = CType(resources.GetObject("btnAutoNewUser.Font"), System.Drawing.Font)
        Me.btnAutoNewUser.Image = CType(resources.GetObject("btnAutoNewUser.Image"), System.Drawing.Image)
        Me.btnAutoNewUser.ImageAlign = CType(resources.GetObject("btnAutoNewUser.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAutoNewUser.ImageIndex = CType(resources.GetObject("btnAutoNewUser.ImageIndex"), Integer)
        Me.btnAutoNewUser.ImeMode = CType(resources.GetObject("btnAutoNewUser.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAutoNewUser.Location = CType(resources.GetObject("btnAutoNewUser.Location"), System.Drawing.Point)
        Me.btnAutoNewUser.Name = "btnAutoNewUser"
        Me.btnAutoNewUser.RightToLeft = CType(resources.GetObject("btnAutoNewUser.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAutoNewUser.Size = CType(resources.GetObject("btnAutoNewUser.Size"), System.Drawing.Size)
        Me.btnAutoNewUser.TabIndex = CType(resources.GetObject("btnAutoNewUser.TabIndex"), Integer)
        Me.btnAutoNewUser.Text = resources.GetString("btnAutoNewUser.Text")
        Me.btnAutoNewUser.TextAlign = CType(resources.GetObject("btnAutoNewUser.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAutoNewUser.Visible = CType(resources.GetObject("btnAutoNewUser.Visible"), Boolean)
        '
        'btnClear
        '
        Me.btnClear.AccessibleDescription = resources.GetString("btnClear.AccessibleDescription")
        Me.btnClear.AccessibleName = resources.GetString("btnClear.AccessibleName")
        Me.btnClear.Anchor = CType(resources.GetObject("btnClear.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnClear.BackgroundImage = CType(resources.GetObject("btnClear.BackgroundImage"), System.Drawing.Image)
        Me.btnClear.Dock = CType(resources.GetObject("btnClear.Dock"), System.Windows.Forms.DockStyle)
        Me.btnClear.Enabled = CType(resources.GetObject("btnClear.Enabled"), Boolean)
        Me.btnClear.FlatStyle = CType(resources.GetObject("btnClear.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnClear.Font = CType(resources.GetObject("btnClear.Font"), System.Drawing.Font)
        Me.btnClear.Image = CType(resources.GetObject("btnClear.Image"), System.Drawing.Image)
        Me.btnClear.ImageAlign = CType(resources.GetObject("btnClear.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnClear.ImageIndex = CType(resources.GetObject("btnClear.ImageIndex"), Integer)
        Me.btnClear.ImeMode = CType(resources.GetObject("btnClear.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnClear.Location = CType(resources.GetObject("btnClear.Location"), System.Drawing.Point)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.RightToLeft = CType(resources.GetObject("btnClear.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnClear.Size = CType(resources.GetObject("btnClear.Size"), System.Drawing.Size)
        Me.btnClear.TabIndex = CType(resources.GetObject("btnClear.TabIndex"), Integer)
        Me.btnClear.Text = resources.GetString("btnClear.Text")
        Me.btnClear.TextAlign = CType(resources.GetObject("btnClear.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnClear.Visible = CType(resources.GetObject("btnClear.Visible"), Boolean)
        '
        'btnClose
        '
        Me.btnClose.AccessibleDescription = resources.GetString("btnClose.AccessibleDescription")
        Me.btnClose.AccessibleName = resources.GetString("btnClose.AccessibleName")
        Me.btnClose.Anchor = CType(resources.GetObject("btnClose.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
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
        Me.btnClose.Text = resources.GetString("btnClose.Text")
        Me.btnClose.TextAlign = CType(resources.GetObject("btnClose.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.Visible = CType(resources.GetObject("btnClose.Visible"), Boolean)
        '
        'lstCardRecords
        '
        Me.lstCardRecords.AccessibleDescription = resources.GetString("lstCardRecords.AccessibleDescription")
        Me.lstCardRecords.AccessibleName = resources.GetString("lstCardRecords.AccessibleName")
        Me.lstCardRecords.Alignment = CType(resources.GetObject("lstCardRecords.Alignment"), System.Windows.Forms.ListViewAlignment)
        Me.lstCardRecords.Anchor = CType(resources.GetObject("lstCardRecords.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstCardRecords.BackgroundImage = CType(resources.GetObject("lstCardRecords.BackgroundImage"), System.Drawing.Image)
        Me.lstCardRecords.Dock = CType(resources.GetObject("lstCardRecords.Dock"), System.Windows.Forms.DockStyle)
        Me.lstCardRecords.Enabled = CType(resources.GetObject("lstCardRecords.Enabled"), Boolean)
        Me.lstCardRecords.Font = CType(resources.GetObject("lstCardRecords.Font"), System.Drawing.Font)
        Me.lstCardRecords.ImeMode = CType(resources.GetObject("lstCardRecords.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstCardRecords.LabelWrap = CType(resources.GetObject("lstCardRecords.LabelWrap"), Boolean)
        Me.lstCardRecords.Location = CType(resources.GetObject("lstCardRecords.Location"), System.Drawing.Point)
        Me.lstCardRecords.Name = "lstCardRecords"
        Me.lstCardRecords.RightToLeft = CType(resources.GetObject("lstCardRecords.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstCardRecords.Size = CType(resources.GetObject("lstCardRecords.Size"), System.Drawing.Size)
        Me.lstCardRecords.TabIndex = CType(resources.GetObject("lstCardRecords.TabIndex"), Integer)
        Me.lstCardRecords.Text = resources.GetString("lstCardRecords.Text")
        Me.lstCardRecords.Visible = CType(resources.GetObject("lstCardRecords.Visible"), Boolean)
        '
        'cbof_Group
        '
        Me.cbof_Group.AccessibleDescription = resources.GetString("cbof_Group.AccessibleDescription")
        Me.cbof_Group.AccessibleName = resources.GetString("cbof_Group.AccessibleName")
        Me.cbof_Group.Anchor = CType(resources.GetObject("cbof_Group.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbof_Group.BackgroundImage = CType(resources.GetObject("cbof_Group.BackgroundImage"), System.Drawing.Image)
        Me.cbof_Group.DisplayMember = "f_GroupName"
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
        Me.cbof_Group.ValueMember = "f_GroupID"
        Me.cbof_Group.Visible = CType(resources.GetObject("cbof_Group.Visible"), Boolean)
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
        'cmdStop
        '
        Me.cmdStop.AccessibleDescription = resources.GetString("cmdStop.AccessibleDescription")
        Me.cmdStop.AccessibleName = resources.GetString("cmdStop.AccessibleName")
        Me.cmdStop.Anchor = CType(resources.GetObject("cmdStop.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmdStop.BackgroundImage = CType(resources.GetObject("cmdStop.BackgroundImage"), System.Drawing.Image)
        Me.cmdStop.Dock = CType(resources.GetObject("cmdStop.Dock"), System.Windows.Forms.DockStyle)
        Me.cmdStop.Enabled = CType(resources.GetObject("cmdStop.Enabled"), Boolean)
        Me.cmdStop.FlatStyle = CType(resources.GetObject("cmdStop.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cmdStop.Font = CType(resources.GetObject("cmdStop.Font"), System.Drawing.Font)
        Me.cmdStop.Image = CType(resources.GetObject("cmdStop.Image"), System.Drawing.Image)
        Me.cmdStop.ImageAlign = CType(resources.GetObject("cmdStop.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cmdStop.ImageIndex = CType(resources.GetObject("cmdStop.ImageIndex"), Integer)
        Me.cmdStop.ImeMode = CType(resources.GetObject("cmdStop.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmdStop.Location = CType(resources.GetObject("cmdStop.Location"), System.Drawing.Point)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.RightToLeft = CType(resources.GetObject("cmdStop.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmdStop.Size = CType(resources.GetObject("cmdStop.Size"), System.Drawing.Size)
        Me.cmdStop.TabIndex = CType(resources.GetObject("cmdStop.TabIndex"), Integer)
        Me.cmdStop.Text = resources.GetString("cmdStop.Text")
        Me.cmdStop.TextAlign = CType(resources.GetObject("cmdStop.TextAlign"), System.Drawing.ContentAlignment)
        Me.cmdStop.Visible = CType(resources.GetObject("cmdStop.Visible"), Boolean)
        '
        'grpCardNO
        '
        Me.grpCardNO.AccessibleDescription = resources.GetString("grpCardNO.AccessibleDescription")
        Me.grpCardNO.AccessibleName = resources.GetString("grpCardNO.AccessibleName")
        Me.grpCardNO.Anchor = CType(resources.GetObject("grpCardNO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpCardNO.BackgroundImage = CType(resources.GetObject("grpCardNO.BackgroundImage"), System.Drawing.Image)
        Me.grpCardNO.Controls.Add(Me.Label2)
        Me.grpCardNO.Controls.Add(Me.txtEndNo)
        Me.grpCardNO.Controls.Add(Me.Label3)
        Me.grpCardNO.Controls.Add(Me.txtBeginNO)
        Me.grpCardNO.Dock = CType(resources.GetObject("grpCardNO.Dock"), System.Windows.Forms.DockStyle)
        Me.grpCardNO.Enabled = CType(resources.GetObject("grpCardNO.Enabled"), Boolean)
        Me.grpCardNO.Font = CType(resources.GetObject("grpCardNO.Font"), System.Drawing.Font)
        Me.grpCardNO.ImeMode = CType(resources.GetObject("grpCardNO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpCardNO.Location = CType(resources.GetObject("grpCardNO.Location"), System.Drawing.Point)
        Me.grpCardNO.Name = "grpCardNO"
        Me.grpCardNO.RightToLeft = CType(resources.GetObject("grpCardNO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpCardNO.Size = CType(resources.GetObject("grpCardNO.Size"), System.Drawing.Size)
        Me.grpCardNO.TabIndex = CType(resources.GetObject("grpCardNO.TabIndex"), Integer)
        Me.grpCardNO.TabStop = False
        Me.grpCardNO.Text = resources.GetString("grpCardNO.Text")
        Me.grpCardNO.Visible = CType(resources.GetObject("grpCardNO.Visible"), Boolean)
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
        'txtEndNo
        '
        Me.txtEndNo.AccessibleDescription = resources.GetString("txtEndNo.AccessibleDescription")
        Me.txtEndNo.AccessibleName = resources.GetString("txtEndNo.AccessibleName")
        Me.txtEndNo.Anchor = CType(resources.GetObject("txtEndNo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtEndNo.AutoSize = CType(resources.GetObject("txtEndNo.AutoSize"), Boolean)
        Me.txtEndNo.BackgroundImage = CType(resources.GetObject("txtEndNo.BackgroundImage"), System.Drawing.Image)
        Me.txtEndNo.Dock = CType(resources.GetObject("txtEndNo.Dock"), System.Windows.Forms.DockStyle)
        Me.txtEndNo.Enabled = CType(resources.GetObject("txtEndNo.Enabled"), Boolean)
        Me.txtEndNo.Font = CType(resources.GetObject("txtEndNo.Font"), System.Drawing.Font)
        Me.txtEndNo.ImeMode = CType(resources.GetObject("txtEndNo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtEndNo.Location = CType(resources.GetObject("txtEndNo.Location"), System.Drawing.Point)
        Me.txtEndNo.MaxLength = CType(resources.GetObject("txtEndNo.MaxLength"), Integer)
        Me.txtEndNo.Multiline = CType(resources.GetObject("txtEndNo.Multiline"), Boolean)
        Me.txtEndNo.Name = "txtEndNo"
        Me.txtEndNo.PasswordChar = CType(resources.GetObject("txtEndNo.PasswordChar"), Char)
        Me.txtEndNo.RightToLeft = CType(resources.GetObject("txtEndNo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtEndNo.ScrollBars = CType(resources.GetObject("txtEndNo.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtEndNo.Size = CType(resources.GetObject("txtEndNo.Size"), System.Drawing.Size)
        Me.txtEndNo.TabIndex = CType(resources.GetObject("txtEndNo.TabIndex"), Integer)
        Me.txtEndNo.Text = resources.GetString("txtEndNo.Text")
        Me.txtEndNo.TextAlign = CType(resources.GetObject("txtEndNo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtEndNo.Visible = CType(resources.GetObject("txtEndNo.Visible"), Boolean)
        Me.txtEndNo.WordWrap = CType(resources.GetObject("txtEndNo.WordWrap"), Boolean)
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
        'txtBeginNO
        '
        Me.txtBeginNO.AccessibleDescription = resources.GetString("txtBeginNO.AccessibleDescription")
        Me.txtBeginNO.AccessibleName = resources.GetString("txtBeginNO.AccessibleName")
        Me.txtBeginNO.Anchor = CType(resources.GetObject("txtBeginNO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtBeginNO.AutoSize = CType(resources.GetObject("txtBeginNO.AutoSize"), Boolean)
        Me.txtBeginNO.BackgroundImage = CType(resources.GetObject("txtBeginNO.BackgroundImage"), System.Drawing.Image)
        Me.txtBeginNO.Dock = CType(resources.GetObject("txtBeginNO.Dock"), System.Windows.Forms.DockStyle)
        Me.txtBeginNO.Enabled = CType(resources.GetObject("txtBeginNO.Enabled"), Boolean)
        Me.txtBeginNO.Font = CType(resources.GetObject("txtBeginNO.Font"), System.Drawing.Font)
        Me.txtBeginNO.ImeMode = CType(resources.GetObject("txtBeginNO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtBeginNO.Location = CType(resources.GetObject("txtBeginNO.Location"), System.Drawing.Point)
        Me.txtBeginNO.MaxLength = CType(resources.GetObject("txtBeginNO.MaxLength"), Integer)
        Me.txtBeginNO.Multiline = CType(resources.GetObject("txtBeginNO.Multiline"), Boolean)
        Me.txtBeginNO.Name = "txtBeginNO"
        Me.txtBeginNO.PasswordChar = CType(resources.GetObject("txtBeginNO.PasswordChar"), Char)
        Me.txtBeginNO.RightToLeft = CType(resources.GetObject("txtBeginNO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtBeginNO.ScrollBars = CType(resources.GetObject("txtBeginNO.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtBeginNO.Size = CType(resources.GetObject("txtBeginNO.Size"), System.Drawing.Size)
        Me.txtBeginNO.TabIndex = CType(resources.GetObject("txtBeginNO.TabIndex"), Integer)
        Me.txtBeginNO.Text = resources.GetString("txtBeginNO.Text")
        Me.txtBeginNO.TextAlign = CType(resources.GetObject("txtBeginNO.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtBeginNO.Visible = CType(resources.GetObject("txtBeginNO.Visible"), Boolean)
        Me.txtBeginNO.WordWrap = CType(resources.GetObject("txtBeginNO.WordWrap"), Boolean)
        '
        'optManualInput
        '
        Me.optManualInput.AccessibleDescription = resources.GetString("optManualInput.AccessibleDescription")
        Me.optManualInput.AccessibleName = resources.GetString("optManualInput.AccessibleName")
        Me.optManualInput.Anchor = CType(resources.GetObject("optManualInput.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optManualInput.Appearance = CType(resources.GetObject("optManualInput.Appearance"), System.Windows.Forms.Appearance)
        Me.optManualInput.BackgroundImage = CType(resources.GetObject("optManualInput.BackgroundImage"), System.Drawing.Image)
        Me.optManualInput.CheckAlign = CType(resources.GetObject("optManualInput.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optManualInput.Dock = CType(resources.GetObject("optManualInput.Dock"), System.Windows.Forms.DockStyle)
        Me.optManualInput.Enabled = CType(resources.GetObject("optManualInput.Enabled"), Boolean)
        Me.optManualInput.FlatStyle = CType(resources.GetObject("optManualInput.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optManualInput.Font = CType(resources.GetObject("optManualInput.Font"), System.Drawing.Font)
        Me.optManualInput.Image = CType(resources.GetObject("optManualInput.Image"), System.Drawing.Image)
        Me.optManualInput.ImageAlign = CType(resources.GetObject("optManualInput.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optManualInput.ImageIndex = CType(resources.GetObject("optManualInput.ImageIndex"), Integer)
        Me.optManualInput.ImeMode = CType(resources.GetObject("optManualInput.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optManualInput.Location = CType(resources.GetObject("optManualInput.Location"), System.Drawing.Point)
        Me.optManualInput.Name = "optManualInput"
        Me.optManualInput.RightToLeft = CType(resources.GetObject("optManualInput.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optManualInput.Size = CType(resources.GetObject("optManualInput.Size"), System.Drawing.Size)
        Me.optManualInput.TabIndex = CType(resources.GetObject("optManualInput.TabIndex"), Integer)
        Me.optManualInput.Text = resources.GetString("optManualInput.Text")
        Me.optManualInput.TextAlign = CType(resources.GetObject("optManualInput.TextAlign"), System.Drawing.ContentAlignment)
        Me.optManualInput.Visible = CType(resources.GetObject("optManualInput.Visible"), Boolean)
        '
        'optReadCard
        '
        Me.optReadCard.AccessibleDescription = resources.GetString("optReadCard.AccessibleDescription")
        Me.optReadCard.AccessibleName = resources.GetString("optReadCard.AccessibleName")
        Me.optReadCard.Anchor = CType(resources.GetObject("optReadCard.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optReadCard.Appearance = CType(resources.GetObject("optReadCard.Appearance"), System.Windows.Forms.Appearance)
        Me.optReadCard.BackgroundImage = CType(resources.GetObject("optReadCard.BackgroundImage"), System.Drawing.Image)
        Me.optReadCard.CheckAlign = CType(resources.GetObject("optReadCard.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optReadCard.Checked = True
        Me.optReadCard.Dock = CType(resources.GetObject("optReadCard.Dock"), System.Windows.Forms.DockStyle)
        Me.optReadCard.Enabled = CType(resources.GetObject("optReadCard.Enabled"), Boolean)
        Me.optReadCard.FlatStyle = CType(resources.GetObject("optReadCard.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optReadCard.Font = CType(resources.GetObject("optReadCard.Font"), System.Drawing.Font)
        Me.optReadCard.Image = CType(resources.GetObject("optReadCard.Image"), System.Drawing.Image)
        Me.optReadCard.ImageAlign = CType(resources.GetObject("optReadCard.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optReadCard.ImageIndex = CType(resources.GetObject("optReadCard.ImageIndex"), Integer)
        Me.optReadCard.ImeMode = CType(resources.GetObject("optReadCard.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optReadCard.Location = CType(resources.GetObject("optReadCard.Location"), System.Drawing.Point)
        Me.optReadCard.Name = "optReadCard"
        Me.optReadCard.RightToLeft = CType(resources.GetObject("optReadCard.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optReadCard.Size = CType(resources.GetObject("optReadCard.Size"), System.Drawing.Size)
        Me.optReadCard.TabIndex = CType(resources.GetObject("optReadCard.TabIndex"), Integer)
        Me.optReadCard.TabStop = True
        Me.optReadCard.Text = resources.GetString("optReadCard.Text")
        Me.optReadCard.TextAlign = CType(resources.GetObject("optReadCard.TextAlign"), System.Drawing.ContentAlignment)
        Me.optReadCard.Visible = CType(resources.GetObject("optReadCard.Visible"), Boolean)
        '
        'Timer1
        '
        '
        'dfrmWatchCard
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.lstCardRecords)
        Me.Controls.Add(Me.cbof_Group)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnAutoNewUser)
        Me.Controls.Add(Me.btnWatch)
        Me.Controls.Add(Me.stbRunInfo)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.grpCardNO)
        Me.Controls.Add(Me.optManualInput)
        Me.Controls.Add(Me.optReadCard)
        Me.Controls.Add(Me.Label1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KeyPreview = True
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmWatchCard"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.sbpIDDeviceSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpComPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpConnectStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpControllerTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpCardRecordCnt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCardNO.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
