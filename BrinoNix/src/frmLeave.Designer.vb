Partial Class frmLeave
    Inherits System.Windows.Forms.Form

    'Form 重写 dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbof_ConsumerName As System.Windows.Forms.ComboBox
    Friend WithEvents C1CommandDock1 As C1.Win.C1Command.C1CommandDock
    Friend WithEvents imgTool As System.Windows.Forms.ImageList
    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    Friend WithEvents C1CMnuMain As C1.Win.C1Command.C1ContextMenu
    Friend WithEvents C1CommandLink2 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdQuery As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdPrint As C1.Win.C1Command.C1Command
    Friend WithEvents C1ToolBar1 As C1.Win.C1Command.C1ToolBar
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1TDBMain As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents C1CommandLink6 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdAdd As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink8 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdDel As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink7 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdSelectAll As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink5 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdHolidayType As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink9 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboStart As System.Windows.Forms.ComboBox
    Friend WithEvents cboEnd As System.Windows.Forms.ComboBox
    Friend WithEvents dtpStartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEndTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TimerStartSlow As System.Windows.Forms.Timer
    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 下面的过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLeave))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboStart = New System.Windows.Forms.ComboBox
        Me.cboEnd = New System.Windows.Forms.ComboBox
        Me.dtpStartTime = New System.Windows.Forms.DateTimePicker
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpEndTime = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbof_Group = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbof_ConsumerName = New System.Windows.Forms.ComboBox
        Me.C1CommandDock1 = New C1.Win.C1Command.C1CommandDock
        Me.C1ToolBar1 = New C1.Win.C1Command.C1ToolBar
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder
        Me.C1CMnuMain = New C1.Win.C1Command.C1ContextMenu
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink
        Me.cmdQuery = New C1.Win.C1Command.C1Command
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink
        Me.cmdPrint = New C1.Win.C1Command.C1Command
        Me.cmdAdd = New C1.Win.C1Command.C1Command
        Me.cmdDel = New C1.Win.C1Command.C1Command
        Me.cmdSelectAll = New C1.Win.C1Command.C1Command
        Me.cmdHolidayType = New C1.Win.C1Command.C1Command
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink6 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink8 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink5 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink7 = New C1.Win.C1Command.C1CommandLink
        Me.C1TDBMain = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.C1CommandLink9 = New C1.Win.C1Command.C1CommandLink
        Me.TimerStartSlow = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2.SuspendLayout()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1CommandDock1.SuspendLayout()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TDBMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
        Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.Controls.Add(Me.dtpStartDate)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cboStart)
        Me.GroupBox2.Controls.Add(Me.cboEnd)
        Me.GroupBox2.Controls.Add(Me.dtpStartTime)
        Me.GroupBox2.Controls.Add(Me.dtpEndDate)
        Me.GroupBox2.Controls.Add(Me.dtpEndTime)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cbof_Group)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cbof_ConsumerName)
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
        'C1CommandDock1
        '
        Me.C1CommandDock1.AccessibleDescription = resources.GetString("C1CommandDock1.AccessibleDescription")
        Me.C1CommandDock1.AccessibleName = resources.GetString("C1CommandDock1.AccessibleName")
        Me.C1CommandDock1.Anchor = CType(resources.GetObject("C1CommandDock1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1CommandDock1.BackColor = System.Drawing.SystemColors.Control
        Me.C1CommandDock1.BackgroundImage = CType(resources.GetObject("C1CommandDock1.BackgroundImage"), System.Drawing.Image)
        Me.C1CommandDock1.Controls.Add(Me.C1ToolBar1)
        Me.C1CommandDock1.Controls.Add(Me.GroupBox2)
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
        '
        'C1ToolBar1
        '
        Me.C1ToolBar1.AccessibleDescription = resources.GetString("C1ToolBar1.AccessibleDescription")
        Me.C1ToolBar1.AccessibleName = resources.GetString("C1ToolBar1.AccessibleName")
        Me.C1ToolBar1.Anchor = CType(resources.GetObject("C1ToolBar1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1ToolBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.C1ToolBar1.BackgroundImage = CType(resources.GetObject("C1ToolBar1.BackgroundImage"), System.Drawing.Image)
        Me.C1ToolBar1.BackHiColor = System.Drawing.SystemColors.Highlight
        Me.C1ToolBar1.ButtonLayoutHorz = C1.Win.C1Command.ButtonLayoutEnum.Separate
        Me.C1ToolBar1.CommandHolder = Me.C1CommandHolder1
        Me.C1ToolBar1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink1, Me.C1CommandLink6, Me.C1CommandLink8, Me.C1CommandLink5, Me.C1CommandLink4, Me.C1CommandLink7})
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
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.C1CMnuMain)
        Me.C1CommandHolder1.Commands.Add(Me.cmdQuery)
        Me.C1CommandHolder1.Commands.Add(Me.cmdPrint)
        Me.C1CommandHolder1.Commands.Add(Me.cmdAdd)
        Me.C1CommandHolder1.Commands.Add(Me.cmdDel)
        Me.C1CommandHolder1.Commands.Add(Me.cmdSelectAll)
        Me.C1CommandHolder1.Commands.Add(Me.cmdHolidayType)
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
        'cmdAdd
        '
        Me.cmdAdd.Category = resources.GetString("cmdAdd.Category")
        Me.cmdAdd.ImageIndex = 1
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Shortcut = CType(resources.GetObject("cmdAdd.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdAdd.Text = resources.GetString("cmdAdd.Text")
        Me.cmdAdd.ToolTipText = resources.GetString("cmdAdd.ToolTipText")
        '
        'cmdDel
        '
        Me.cmdDel.Category = resources.GetString("cmdDel.Category")
        Me.cmdDel.ImageIndex = 3
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.Shortcut = CType(resources.GetObject("cmdDel.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdDel.Text = resources.GetString("cmdDel.Text")
        Me.cmdDel.ToolTipText = resources.GetString("cmdDel.ToolTipText")
        '
        'cmdSelectAll
        '
        Me.cmdSelectAll.Category = resources.GetString("cmdSelectAll.Category")
        Me.cmdSelectAll.ImageIndex = 20
        Me.cmdSelectAll.Name = "cmdSelectAll"
        Me.cmdSelectAll.Shortcut = CType(resources.GetObject("cmdSelectAll.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdSelectAll.Text = resources.GetString("cmdSelectAll.Text")
        Me.cmdSelectAll.ToolTipText = resources.GetString("cmdSelectAll.ToolTipText")
        '
        'cmdHolidayType
        '
        Me.cmdHolidayType.Category = resources.GetString("cmdHolidayType.Category")
        Me.cmdHolidayType.ImageIndex = 6
        Me.cmdHolidayType.Name = "cmdHolidayType"
        Me.cmdHolidayType.Shortcut = CType(resources.GetObject("cmdHolidayType.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdHolidayType.Text = resources.GetString("cmdHolidayType.Text")
        Me.cmdHolidayType.ToolTipText = resources.GetString("cmdHolidayType.ToolTipText")
        '
        'imgTool
        '
        Me.imgTool.ImageSize = CType(resources.GetObject("imgTool.ImageSize"), System.Drawing.Size)
        Me.imgTool.ImageStream = CType(resources.GetObject("imgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTool.TransparentColor = System.Drawing.Color.Transparent
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink1.Command = Me.cmdQuery
        Me.C1CommandLink1.Text = resources.GetString("C1CommandLink1.Text")
        '
        'C1CommandLink6
        '
        Me.C1CommandLink6.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink6.Command = Me.cmdAdd
        Me.C1CommandLink6.Text = resources.GetString("C1CommandLink6.Text")
        '
        'C1CommandLink8
        '
        Me.C1CommandLink8.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink8.Command = Me.cmdDel
        Me.C1CommandLink8.Text = resources.GetString("C1CommandLink8.Text")
        '
        'C1CommandLink5
        '
        Me.C1CommandLink5.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink5.Command = Me.cmdHolidayType
        Me.C1CommandLink5.Text = resources.GetString("C1CommandLink5.Text")
        '
        'C1CommandLink4
        '
        Me.C1CommandLink4.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink4.Command = Me.cmdPrint
        Me.C1CommandLink4.Text = resources.GetString("C1CommandLink4.Text")
        '
        'C1CommandLink7
        '
        Me.C1CommandLink7.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink7.Command = Me.cmdSelectAll
        Me.C1CommandLink7.Text = resources.GetString("C1CommandLink7.Text")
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
        Me.C1TDBMain.Text = resources.GetString("C1TDBMain.Text")
        Me.C1TDBMain.ViewCaptionWidth = CType(resources.GetObject("C1TDBMain.ViewCaptionWidth"), Integer)
        Me.C1TDBMain.ViewColumnWidth = CType(resources.GetObject("C1TDBMain.ViewColumnWidth"), Integer)
        Me.C1TDBMain.Visible = CType(resources.GetObject("C1TDBMain.Visible"), Boolean)
        Me.C1TDBMain.WrapCellPointer = CType(resources.GetObject("C1TDBMain.WrapCellPointer"), Boolean)
        Me.C1TDBMain.PropBag = resources.GetString("C1TDBMain.PropBag")
        '
        'TimerStartSlow
        '
        Me.TimerStartSlow.Enabled = True
        Me.TimerStartSlow.Interval = 300
        '
        'frmLeave
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.C1TDBMain)
        Me.Controls.Add(Me.C1CommandDock1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KeyPreview = True
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmLeave"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1CommandDock1.ResumeLayout(False)
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TDBMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
