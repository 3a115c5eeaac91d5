Partial Class dfrmWorkShedule
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudLateTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLateAbsenceTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLeaveTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLeaveAbsenceTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboLateAbsenceDay As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeaveAbsenceDay As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpOnduty1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpOffduty1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpOffduty2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtpOnduty2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpOnduty0 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpOffduty0 As System.Windows.Forms.DateTimePicker
    Friend WithEvents nudOvertimeTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents optReadCardTwoTimes As System.Windows.Forms.RadioButton
    Friend WithEvents optReadCardFourTimes As System.Windows.Forms.RadioButton
    Friend WithEvents grpbTwoTimes As System.Windows.Forms.GroupBox
    Friend WithEvents grpbFourtimes As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmWorkShedule))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboLeaveAbsenceDay = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.nudOvertimeTimeout = New System.Windows.Forms.NumericUpDown
        Me.cboLateAbsenceDay = New System.Windows.Forms.ComboBox
        Me.nudLeaveAbsenceTimeout = New System.Windows.Forms.NumericUpDown
        Me.nudLeaveTimeout = New System.Windows.Forms.NumericUpDown
        Me.nudLateAbsenceTimeout = New System.Windows.Forms.NumericUpDown
        Me.nudLateTimeout = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.grpbFourtimes = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.dtpOnduty1 = New System.Windows.Forms.DateTimePicker
        Me.dtpOffduty1 = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtpOffduty2 = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.dtpOnduty2 = New System.Windows.Forms.DateTimePicker
        Me.grpbTwoTimes = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpOnduty0 = New System.Windows.Forms.DateTimePicker
        Me.dtpOffduty0 = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.optReadCardTwoTimes = New System.Windows.Forms.RadioButton
        Me.optReadCardFourTimes = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudOvertimeTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLeaveAbsenceTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLeaveTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLateAbsenceTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLateTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.grpbFourtimes.SuspendLayout()
        Me.grpbTwoTimes.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.cboLeaveAbsenceDay)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.nudOvertimeTimeout)
        Me.GroupBox1.Controls.Add(Me.cboLateAbsenceDay)
        Me.GroupBox1.Controls.Add(Me.nudLeaveAbsenceTimeout)
        Me.GroupBox1.Controls.Add(Me.nudLeaveTimeout)
        Me.GroupBox1.Controls.Add(Me.nudLateAbsenceTimeout)
        Me.GroupBox1.Controls.Add(Me.nudLateTimeout)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label17)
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
        'cboLeaveAbsenceDay
        '
        Me.cboLeaveAbsenceDay.AccessibleDescription = resources.GetString("cboLeaveAbsenceDay.AccessibleDescription")
        Me.cboLeaveAbsenceDay.AccessibleName = resources.GetString("cboLeaveAbsenceDay.AccessibleName")
        Me.cboLeaveAbsenceDay.Anchor = CType(resources.GetObject("cboLeaveAbsenceDay.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboLeaveAbsenceDay.BackgroundImage = CType(resources.GetObject("cboLeaveAbsenceDay.BackgroundImage"), System.Drawing.Image)
        Me.cboLeaveAbsenceDay.Dock = CType(resources.GetObject("cboLeaveAbsenceDay.Dock"), System.Windows.Forms.DockStyle)
        Me.cboLeaveAbsenceDay.Enabled = CType(resources.GetObject("cboLeaveAbsenceDay.Enabled"), Boolean)
        Me.cboLeaveAbsenceDay.Font = CType(resources.GetObject("cboLeaveAbsenceDay.Font"), System.Drawing.Font)
        Me.cboLeaveAbsenceDay.ImeMode = CType(resources.GetObject("cboLeaveAbsenceDay.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboLeaveAbsenceDay.IntegralHeight = CType(resources.GetObject("cboLeaveAbsenceDay.IntegralHeight"), Boolean)
        Me.cboLeaveAbsenceDay.ItemHeight = CType(resources.GetObject("cboLeaveAbsenceDay.ItemHeight"), Integer)
        Me.cboLeaveAbsenceDay.Items.AddRange(New Object() {resources.GetString("cboLeaveAbsenceDay.Items"), resources.GetString("cboLeaveAbsenceDay.Items1"), resources.GetString("cboLeaveAbsenceDay.Items2")})
        Me.cboLeaveAbsenceDay.Location = CType(resources.GetObject("cboLeaveAbsenceDay.Location"), System.Drawing.Point)
        Me.cboLeaveAbsenceDay.MaxDropDownItems = CType(resources.GetObject("cboLeaveAbsenceDay.MaxDropDownItems"), Integer)
        Me.cboLeaveAbsenceDay.MaxLength = CType(resources.GetObject("cboLeaveAbsenceDay.MaxLength"), Integer)
        Me.cboLeaveAbsenceDay.Name = "cboLeaveAbsenceDay"
        Me.cboLeaveAbsenceDay.RightToLeft = CType(resources.GetObject("cboLeaveAbsenceDay.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboLeaveAbsenceDay.Size = CType(resources.GetObject("cboLeaveAbsenceDay.Size"), System.Drawing.Size)
        Me.cboLeaveAbsenceDay.TabIndex = CType(resources.GetObject("cboLeaveAbsenceDay.TabIndex"), Integer)
        Me.cboLeaveAbsenceDay.Text = resources.GetString("cboLeaveAbsenceDay.Text")
        Me.cboLeaveAbsenceDay.Visible = CType(resources.GetObject("cboLeaveAbsenceDay.Visible"), Boolean)
        '
        'Label16
        '
        Me.Label16.AccessibleDescription = resources.GetString("Label16.AccessibleDescription")
        Me.Label16.AccessibleName = resources.GetString("Label16.AccessibleName")
        Me.Label16.Anchor = CType(resources.GetObject("Label16.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = CType(resources.GetObject("Label16.AutoSize"), Boolean)
        Me.Label16.Dock = CType(resources.GetObject("Label16.Dock"), System.Windows.Forms.DockStyle)
        Me.Label16.Enabled = CType(resources.GetObject("Label16.Enabled"), Boolean)
        Me.Label16.Font = CType(resources.GetObject("Label16.Font"), System.Drawing.Font)
        Me.Label16.Image = CType(resources.GetObject("Label16.Image"), System.Drawing.Image)
        Me.Label16.ImageAlign = CType(resources.GetObject("Label16.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label16.ImageIndex = CType(resources.GetObject("Label16.ImageIndex"), Integer)
        Me.Label16.ImeMode = CType(resources.GetObject("Label16.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label16.Location = CType(resources.GetObject("Label16.Location"), System.Drawing.Point)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = CType(resources.GetObject("Label16.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label16.Size = CType(resources.GetObject("Label16.Size"), System.Drawing.Size)
        Me.Label16.TabIndex = CType(resources.GetObject("Label16.TabIndex"), Integer)
        Me.Label16.Text = resources.GetString("Label16.Text")
        Me.Label16.TextAlign = CType(resources.GetObject("Label16.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label16.Visible = CType(resources.GetObject("Label16.Visible"), Boolean)
        '
        'Label15
        '
        Me.Label15.AccessibleDescription = resources.GetString("Label15.AccessibleDescription")
        Me.Label15.AccessibleName = resources.GetString("Label15.AccessibleName")
        Me.Label15.Anchor = CType(resources.GetObject("Label15.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = CType(resources.GetObject("Label15.AutoSize"), Boolean)
        Me.Label15.Dock = CType(resources.GetObject("Label15.Dock"), System.Windows.Forms.DockStyle)
        Me.Label15.Enabled = CType(resources.GetObject("Label15.Enabled"), Boolean)
        Me.Label15.Font = CType(resources.GetObject("Label15.Font"), System.Drawing.Font)
        Me.Label15.Image = CType(resources.GetObject("Label15.Image"), System.Drawing.Image)
        Me.Label15.ImageAlign = CType(resources.GetObject("Label15.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label15.ImageIndex = CType(resources.GetObject("Label15.ImageIndex"), Integer)
        Me.Label15.ImeMode = CType(resources.GetObject("Label15.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label15.Location = CType(resources.GetObject("Label15.Location"), System.Drawing.Point)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = CType(resources.GetObject("Label15.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label15.Size = CType(resources.GetObject("Label15.Size"), System.Drawing.Size)
        Me.Label15.TabIndex = CType(resources.GetObject("Label15.TabIndex"), Integer)
        Me.Label15.Text = resources.GetString("Label15.Text")
        Me.Label15.TextAlign = CType(resources.GetObject("Label15.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label15.Visible = CType(resources.GetObject("Label15.Visible"), Boolean)
        '
        'Label13
        '
        Me.Label13.AccessibleDescription = resources.GetString("Label13.AccessibleDescription")
        Me.Label13.AccessibleName = resources.GetString("Label13.AccessibleName")
        Me.Label13.Anchor = CType(resources.GetObject("Label13.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = CType(resources.GetObject("Label13.AutoSize"), Boolean)
        Me.Label13.Dock = CType(resources.GetObject("Label13.Dock"), System.Windows.Forms.DockStyle)
        Me.Label13.Enabled = CType(resources.GetObject("Label13.Enabled"), Boolean)
        Me.Label13.Font = CType(resources.GetObject("Label13.Font"), System.Drawing.Font)
        Me.Label13.Image = CType(resources.GetObject("Label13.Image"), System.Drawing.Image)
        Me.Label13.ImageAlign = CType(resources.GetObject("Label13.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label13.ImageIndex = CType(resources.GetObject("Label13.ImageIndex"), Integer)
        Me.Label13.ImeMode = CType(resources.GetObject("Label13.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label13.Location = CType(resources.GetObject("Label13.Location"), System.Drawing.Point)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = CType(resources.GetObject("Label13.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label13.Size = CType(resources.GetObject("Label13.Size"), System.Drawing.Size)
        Me.Label13.TabIndex = CType(resources.GetObject("Label13.TabIndex"), Integer)
        Me.Label13.Text = resources.GetString("Label13.Text")
        Me.Label13.TextAlign = CType(resources.GetObject("Label13.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label13.Visible = CType(resources.GetObject("Label13.Visible"), Boolean)
        '
        'Label12
        '
        Me.Label12.AccessibleDescription = resources.GetString("Label12.AccessibleDescription")
        Me.Label12.AccessibleName = resources.GetString("Label12.AccessibleName")
        Me.Label12.Anchor = CType(resources.GetObject("Label12.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = CType(resources.GetObject("Label12.AutoSize"), Boolean)
        Me.Label12.Dock = CType(resources.GetObject("Label12.Dock"), System.Windows.Forms.DockStyle)
        Me.Label12.Enabled = CType(resources.GetObject("Label12.Enabled"), Boolean)
        Me.Label12.Font = CType(resources.GetObject("Label12.Font"), System.Drawing.Font)
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.ImageAlign = CType(resources.GetObject("Label12.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label12.ImageIndex = CType(resources.GetObject("Label12.ImageIndex"), Integer)
        Me.Label12.ImeMode = CType(resources.GetObject("Label12.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label12.Location = CType(resources.GetObject("Label12.Location"), System.Drawing.Point)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = CType(resources.GetObject("Label12.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label12.Size = CType(resources.GetObject("Label12.Size"), System.Drawing.Size)
        Me.Label12.TabIndex = CType(resources.GetObject("Label12.TabIndex"), Integer)
        Me.Label12.Text = resources.GetString("Label12.Text")
        Me.Label12.TextAlign = CType(resources.GetObject("Label12.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label12.Visible = CType(resources.GetObject("Label12.Visible"), Boolean)
        '
        'nudOvertimeTimeout
        '
        Me.nudOvertimeTimeout.AccessibleDescription = resources.GetString("nudOvertimeTimeout.AccessibleDescription")
        Me.nudOvertimeTimeout.AccessibleName = resources.GetString("nudOvertimeTimeout.AccessibleName")
        Me.nudOvertimeTimeout.Anchor = CType(resources.GetObject("nudOvertimeTimeout.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudOvertimeTimeout.Dock = CType(resources.GetObject("nudOvertimeTimeout.Dock"), System.Windows.Forms.DockStyle)
        Me.nudOvertimeTimeout.Enabled = CType(resources.GetObject("nudOvertimeTimeout.Enabled"), Boolean)
        Me.nudOvertimeTimeout.Font = CType(resources.GetObject("nudOvertimeTimeout.Font"), System.Drawing.Font)
        Me.nudOvertimeTimeout.ImeMode = CType(resources.GetObject("nudOvertimeTimeout.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudOvertimeTimeout.Location = CType(resources.GetObject("nudOvertimeTimeout.Location"), System.Drawing.Point)
        Me.nudOvertimeTimeout.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.nudOvertimeTimeout.Name = "nudOvertimeTimeout"
        Me.nudOvertimeTimeout.RightToLeft = CType(resources.GetObject("nudOvertimeTimeout.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudOvertimeTimeout.Size = CType(resources.GetObject("nudOvertimeTimeout.Size"), System.Drawing.Size)
        Me.nudOvertimeTimeout.TabIndex = CType(resources.GetObject("nudOvertimeTimeout.TabIndex"), Integer)
        Me.nudOvertimeTimeout.TextAlign = CType(resources.GetObject("nudOvertimeTimeout.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudOvertimeTimeout.ThousandsSeparator = CType(resources.GetObject("nudOvertimeTimeout.ThousandsSeparator"), Boolean)
        Me.nudOvertimeTimeout.UpDownAlign = CType(resources.GetObject("nudOvertimeTimeout.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudOvertimeTimeout.Value = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudOvertimeTimeout.Visible = CType(resources.GetObject("nudOvertimeTimeout.Visible"), Boolean)
        '
        'cboLateAbsenceDay
        '
        Me.cboLateAbsenceDay.AccessibleDescription = resources.GetString("cboLateAbsenceDay.AccessibleDescription")
        Me.cboLateAbsenceDay.AccessibleName = resources.GetString("cboLateAbsenceDay.AccessibleName")
        Me.cboLateAbsenceDay.Anchor = CType(resources.GetObject("cboLateAbsenceDay.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboLateAbsenceDay.BackgroundImage = CType(resources.GetObject("cboLateAbsenceDay.BackgroundImage"), System.Drawing.Image)
        Me.cboLateAbsenceDay.Dock = CType(resources.GetObject("cboLateAbsenceDay.Dock"), System.Windows.Forms.DockStyle)
        Me.cboLateAbsenceDay.Enabled = CType(resources.GetObject("cboLateAbsenceDay.Enabled"), Boolean)
        Me.cboLateAbsenceDay.Font = CType(resources.GetObject("cboLateAbsenceDay.Font"), System.Drawing.Font)
        Me.cboLateAbsenceDay.ImeMode = CType(resources.GetObject("cboLateAbsenceDay.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboLateAbsenceDay.IntegralHeight = CType(resources.GetObject("cboLateAbsenceDay.IntegralHeight"), Boolean)
        Me.cboLateAbsenceDay.ItemHeight = CType(resources.GetObject("cboLateAbsenceDay.ItemHeight"), Integer)
        Me.cboLateAbsenceDay.Items.AddRange(New Object() {resources.GetString("cboLateAbsenceDay.Items"), resources.GetString("cboLateAbsenceDay.Items1"), resources.GetString("cboLateAbsenceDay.Items2")})
        Me.cboLateAbsenceDay.Location = CType(resources.GetObject("cboLateAbsenceDay.Location"), System.Drawing.Point)
        Me.cboLateAbsenceDay.MaxDropDownItems = CType(resources.GetObject("cboLateAbsenceDay.MaxDropDownItems"), Integer)
        Me.cboLateAbsenceDay.MaxLength = CType(resources.GetObject("cboLateAbsenceDay.MaxLength"), Integer)
        Me.cboLateAbsenceDay.Name = "cboLateAbsenceDay"
        Me.cboLateAbsenceDay.RightToLeft = CType(resources.GetObject("cboLateAbsenceDay.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboLateAbsenceDay.Size = CType(resources.GetObject("cboLateAbsenceDay.Size"), System.Drawing.Size)
        Me.cboLateAbsenceDay.TabIndex = CType(resources.GetObject("cboLateAbsenceDay.TabIndex"), Integer)
        Me.cboLateAbsenceDay.Text = resources.GetString("cboLateAbsenceDay.Text")
        Me.cboLateAbsenceDay.Visible = CType(resources.GetObject("cboLateAbsenceDay.Visible"), Boolean)
        '
        'nudLeaveAbsenceTimeout
        '
        Me.nudLeaveAbsenceTimeout.AccessibleDescription = resources.GetString("nudLeaveAbsenceTimeout.AccessibleDescription")
        Me.nudLeaveAbsenceTimeout.AccessibleName = resources.GetString("nudLeaveAbsenceTimeout.AccessibleName")
        Me.nudLeaveAbsenceTimeout.Anchor = CType(resources.GetObject("nudLeaveAbsenceTimeout.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudLeaveAbsenceTimeout.Dock = CType(resources.GetObject("nudLeaveAbsenceTimeout.Dock"), System.Windows.Forms.DockStyle)
        Me.nudLeaveAbsenceTimeout.Enabled = CType(resources.GetObject("nudLeaveAbsenceTimeout.Enabled"), Boolean)
        Me.nudLeaveAbsenceTimeout.Font = CType(resources.GetObject("nudLeaveAbsenceTimeout.Font"), System.Drawing.Font)
        Me.nudLeaveAbsenceTimeout.ImeMode = CType(resources.GetObject("nudLeaveAbsenceTimeout.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudLeaveAbsenceTimeout.Location = CType(resources.GetObject("nudLeaveAbsenceTimeout.Location"), System.Drawing.Point)
        Me.nudLeaveAbsenceTimeout.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.nudLeaveAbsenceTimeout.Name = "nudLeaveAbsenceTimeout"
        Me.nudLeaveAbsenceTimeout.RightToLeft = CType(resources.GetObject("nudLeaveAbsenceTimeout.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudLeaveAbsenceTimeout.Size = CType(resources.GetObject("nudLeaveAbsenceTimeout.Size"), System.Drawing.Size)
        Me.nudLeaveAbsenceTimeout.TabIndex = CType(resources.GetObject("nudLeaveAbsenceTimeout.TabIndex"), Integer)
        Me.nudLeaveAbsenceTimeout.TextAlign = CType(resources.GetObject("nudLeaveAbsenceTimeout.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudLeaveAbsenceTimeout.ThousandsSeparator = CType(resources.GetObject("nudLeaveAbsenceTimeout.ThousandsSeparator"), Boolean)
        Me.nudLeaveAbsenceTimeout.UpDownAlign = CType(resources.GetObject("nudLeaveAbsenceTimeout.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudLeaveAbsenceTimeout.Value = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nudLeaveAbsenceTimeout.Visible = CType(resources.GetObject("nudLeaveAbsenceTimeout.Visible"), Boolean)
        '
        'nudLeaveTimeout
        '
        Me.nudLeaveTimeout.AccessibleDescription = resources.GetString("nudLeaveTimeout.AccessibleDescription")
        Me.nudLeaveTimeout.AccessibleName = resources.GetString("nudLeaveTimeout.AccessibleName")
        Me.nudLeaveTimeout.Anchor = CType(resources.GetObject("nudLeaveTimeout.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudLeaveTimeout.Dock = CType(resources.GetObject("nudLeaveTimeout.Dock"), System.Windows.Forms.DockStyle)
        Me.nudLeaveTimeout.Enabled = CType(resources.GetObject("nudLeaveTimeout.Enabled"), Boolean)
        Me.nudLeaveTimeout.Font = CType(resources.GetObject("nudLeaveTimeout.Font"), System.Drawing.Font)
        Me.nudLeaveTimeout.ImeMode = CType(resources.GetObject("nudLeaveTimeout.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudLeaveTimeout.Location = CType(resources.GetObject("nudLeaveTimeout.Location"), System.Drawing.Point)
        Me.nudLeaveTimeout.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.nudLeaveTimeout.Name = "nudLeaveTimeout"
        Me.nudLeaveTimeout.RightToLeft = CType(resources.GetObject("nudLeaveTimeout.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudLeaveTimeout.Size = CType(resources.GetObject("nudLeaveTimeout.Size"), System.Drawing.Size)
        Me.nudLeaveTimeout.TabIndex = CType(resources.GetObject("nudLeaveTimeout.TabIndex"), Integer)
        Me.nudLeaveTimeout.TextAlign = CType(resources.GetObject("nudLeaveTimeout.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudLeaveTimeout.ThousandsSeparator = CType(resources.GetObject("nudLeaveTimeout.ThousandsSeparator"), Boolean)
        Me.nudLeaveTimeout.UpDownAlign = CType(resources.GetObject("nudLeaveTimeout.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudLeaveTimeout.Value = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudLeaveTimeout.Visible = CType(resources.GetObject("nudLeaveTimeout.Visible"), Boolean)
        '
        'nudLateAbsenceTimeout
        '
        Me.nudLateAbsenceTimeout.AccessibleDescription = resources.GetString("nudLateAbsenceTimeout.AccessibleDescription")
        Me.nudLateAbsenceTimeout.AccessibleName = resources.GetString("nudLateAbsenceTimeout.AccessibleName")
        Me.nudLateAbsenceTimeout.Anchor = CType(resources.GetObject("nudLateAbsenceTimeout.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudLateAbsenceTimeout.Dock = CType(resources.GetObject("nudLateAbsenceTimeout.Dock"), System.Windows.Forms.DockStyle)
        Me.nudLateAbsenceTimeout.Enabled = CType(resources.GetObject("nudLateAbsenceTimeout.Enabled"), Boolean)
        Me.nudLateAbsenceTimeout.Font = CType(resources.GetObject("nudLateAbsenceTimeout.Font"), System.Drawing.Font)
        Me.nudLateAbsenceTimeout.ImeMode = CType(resources.GetObject("nudLateAbsenceTimeout.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudLateAbsenceTimeout.Location = CType(resources.GetObject("nudLateAbsenceTimeout.Location"), System.Drawing.Point)
        Me.nudLateAbsenceTimeout.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.nudLateAbsenceTimeout.Name = "nudLateAbsenceTimeout"
        Me.nudLateAbsenceTimeout.RightToLeft = CType(resources.GetObject("nudLateAbsenceTimeout.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudLateAbsenceTimeout.Size = CType(resources.GetObject("nudLateAbsenceTimeout.Size"), System.Drawing.Size)
        Me.nudLateAbsenceTimeout.TabIndex = CType(resources.GetObject("nudLateAbsenceTimeout.TabIndex"), Integer)
        Me.nudLateAbsenceTimeout.TextAlign = CType(resources.GetObject("nudLateAbsenceTimeout.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudLateAbsenceTimeout.ThousandsSeparator = CType(resources.GetObject("nudLateAbsenceTimeout.ThousandsSeparator"), Boolean)
        Me.nudLateAbsenceTimeout.UpDownAlign = CType(resources.GetObject("nudLateAbsenceTimeout.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudLateAbsenceTimeout.Value = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nudLateAbsenceTimeout.Visible = CType(resources.GetObject("nudLateAbsenceTimeout.Visible"), Boolean)
        '
        'nudLateTimeout
        '
        Me.nudLateTimeout.AccessibleDescription = resources.GetString("nudLateTimeout.AccessibleDescription")
        Me.nudLateTimeout.AccessibleName = resources.GetString("nudLateTimeout.AccessibleName")
        Me.nudLateTimeout.Anchor = CType(resources.GetObject("nudLateTimeout.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudLateTimeout.Dock = CType(resources.GetObject("nudLateTimeout.Dock"), System.Windows.Forms.DockStyle)
        Me.nudLateTimeout.Enabled = CType(resources.GetObject("nudLateTimeout.Enabled"), Boolean)
        Me.nudLateTimeout.Font = CType(resources.GetObject("nudLateTimeout.Font"), System.Drawing.Font)
        Me.nudLateTimeout.ImeMode = CType(resources.GetObject("nudLateTimeout.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudLateTimeout.Location = CType(resources.GetObject("nudLateTimeout.Location"), System.Drawing.Point)
        Me.nudLateTimeout.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.nudLateTimeout.Name = "nudLateTimeout"
        Me.nudLateTimeout.RightToLeft = CType(resources.GetObject("nudLateTimeout.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudLateTimeout.Size = CType(resources.GetObject("nudLateTimeout.Size"), System.Drawing.Size)
        Me.nudLateTimeout.TabIndex = CType(resources.GetObject("nudLateTimeout.TabIndex"), Integer)
        Me.nudLateTimeout.TextAlign = CType(resources.GetObject("nudLateTimeout.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudLateTimeout.ThousandsSeparator = CType(resources.GetObject("nudLateTimeout.ThousandsSeparator"), Boolean)
        Me.nudLateTimeout.UpDownAlign = CType(resources.GetObject("nudLateTimeout.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudLateTimeout.Value = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudLateTimeout.Visible = CType(resources.GetObject("nudLateTimeout.Visible"), Boolean)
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
        'Label14
        '
        Me.Label14.AccessibleDescription = resources.GetString("Label14.AccessibleDescription")
        Me.Label14.AccessibleName = resources.GetString("Label14.AccessibleName")
        Me.Label14.Anchor = CType(resources.GetObject("Label14.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = CType(resources.GetObject("Label14.AutoSize"), Boolean)
        Me.Label14.Dock = CType(resources.GetObject("Label14.Dock"), System.Windows.Forms.DockStyle)
        Me.Label14.Enabled = CType(resources.GetObject("Label14.Enabled"), Boolean)
        Me.Label14.Font = CType(resources.GetObject("Label14.Font"), System.Drawing.Font)
        Me.Label14.Image = CType(resources.GetObject("Label14.Image"), System.Drawing.Image)
        Me.Label14.ImageAlign = CType(resources.GetObject("Label14.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label14.ImageIndex = CType(resources.GetObject("Label14.ImageIndex"), Integer)
        Me.Label14.ImeMode = CType(resources.GetObject("Label14.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label14.Location = CType(resources.GetObject("Label14.Location"), System.Drawing.Point)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = CType(resources.GetObject("Label14.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label14.Size = CType(resources.GetObject("Label14.Size"), System.Drawing.Size)
        Me.Label14.TabIndex = CType(resources.GetObject("Label14.TabIndex"), Integer)
        Me.Label14.Text = resources.GetString("Label14.Text")
        Me.Label14.TextAlign = CType(resources.GetObject("Label14.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label14.Visible = CType(resources.GetObject("Label14.Visible"), Boolean)
        '
        'Label17
        '
        Me.Label17.AccessibleDescription = resources.GetString("Label17.AccessibleDescription")
        Me.Label17.AccessibleName = resources.GetString("Label17.AccessibleName")
        Me.Label17.Anchor = CType(resources.GetObject("Label17.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = CType(resources.GetObject("Label17.AutoSize"), Boolean)
        Me.Label17.Dock = CType(resources.GetObject("Label17.Dock"), System.Windows.Forms.DockStyle)
        Me.Label17.Enabled = CType(resources.GetObject("Label17.Enabled"), Boolean)
        Me.Label17.Font = CType(resources.GetObject("Label17.Font"), System.Drawing.Font)
        Me.Label17.Image = CType(resources.GetObject("Label17.Image"), System.Drawing.Image)
        Me.Label17.ImageAlign = CType(resources.GetObject("Label17.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label17.ImageIndex = CType(resources.GetObject("Label17.ImageIndex"), Integer)
        Me.Label17.ImeMode = CType(resources.GetObject("Label17.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label17.Location = CType(resources.GetObject("Label17.Location"), System.Drawing.Point)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = CType(resources.GetObject("Label17.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label17.Size = CType(resources.GetObject("Label17.Size"), System.Drawing.Size)
        Me.Label17.TabIndex = CType(resources.GetObject("Label17.TabIndex"), Integer)
        Me.Label17.Text = resources.GetString("Label17.Text")
        Me.Label17.TextAlign = CType(resources.GetObject("Label17.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label17.Visible = CType(resources.GetObject("Label17.Visible"), Boolean)
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
        Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.Controls.Add(Me.grpbFourtimes)
        Me.GroupBox2.Controls.Add(Me.grpbTwoTimes)
        Me.GroupBox2.Controls.Add(Me.optReadCardTwoTimes)
        Me.GroupBox2.Controls.Add(Me.optReadCardFourTimes)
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
        'grpbFourtimes
        '
        Me.grpbFourtimes.AccessibleDescription = resources.GetString("grpbFourtimes.AccessibleDescription")
        Me.grpbFourtimes.AccessibleName = resources.GetString("grpbFourtimes.AccessibleName")
        Me.grpbFourtimes.Anchor = CType(resources.GetObject("grpbFourtimes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpbFourtimes.BackgroundImage = CType(resources.GetObject("grpbFourtimes.BackgroundImage"), System.Drawing.Image)
        Me.grpbFourtimes.Controls.Add(Me.Label8)
        Me.grpbFourtimes.Controls.Add(Me.dtpOnduty1)
        Me.grpbFourtimes.Controls.Add(Me.dtpOffduty1)
        Me.grpbFourtimes.Controls.Add(Me.Label9)
        Me.grpbFourtimes.Controls.Add(Me.dtpOffduty2)
        Me.grpbFourtimes.Controls.Add(Me.Label10)
        Me.grpbFourtimes.Controls.Add(Me.Label11)
        Me.grpbFourtimes.Controls.Add(Me.dtpOnduty2)
        Me.grpbFourtimes.Dock = CType(resources.GetObject("grpbFourtimes.Dock"), System.Windows.Forms.DockStyle)
        Me.grpbFourtimes.Enabled = CType(resources.GetObject("grpbFourtimes.Enabled"), Boolean)
        Me.grpbFourtimes.Font = CType(resources.GetObject("grpbFourtimes.Font"), System.Drawing.Font)
        Me.grpbFourtimes.ImeMode = CType(resources.GetObject("grpbFourtimes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpbFourtimes.Location = CType(resources.GetObject("grpbFourtimes.Location"), System.Drawing.Point)
        Me.grpbFourtimes.Name = "grpbFourtimes"
        Me.grpbFourtimes.RightToLeft = CType(resources.GetObject("grpbFourtimes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpbFourtimes.Size = CType(resources.GetObject("grpbFourtimes.Size"), System.Drawing.Size)
        Me.grpbFourtimes.TabIndex = CType(resources.GetObject("grpbFourtimes.TabIndex"), Integer)
        Me.grpbFourtimes.TabStop = False
        Me.grpbFourtimes.Text = resources.GetString("grpbFourtimes.Text")
        Me.grpbFourtimes.Visible = CType(resources.GetObject("grpbFourtimes.Visible"), Boolean)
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
        'dtpOnduty1
        '
        Me.dtpOnduty1.AccessibleDescription = resources.GetString("dtpOnduty1.AccessibleDescription")
        Me.dtpOnduty1.AccessibleName = resources.GetString("dtpOnduty1.AccessibleName")
        Me.dtpOnduty1.Anchor = CType(resources.GetObject("dtpOnduty1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpOnduty1.BackgroundImage = CType(resources.GetObject("dtpOnduty1.BackgroundImage"), System.Drawing.Image)
        Me.dtpOnduty1.CalendarFont = CType(resources.GetObject("dtpOnduty1.CalendarFont"), System.Drawing.Font)
        Me.dtpOnduty1.CustomFormat = "yyyy-MM-dd"
        Me.dtpOnduty1.Dock = CType(resources.GetObject("dtpOnduty1.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpOnduty1.DropDownAlign = CType(resources.GetObject("dtpOnduty1.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpOnduty1.Enabled = CType(resources.GetObject("dtpOnduty1.Enabled"), Boolean)
        Me.dtpOnduty1.Font = CType(resources.GetObject("dtpOnduty1.Font"), System.Drawing.Font)
        Me.dtpOnduty1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpOnduty1.ImeMode = CType(resources.GetObject("dtpOnduty1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpOnduty1.Location = CType(resources.GetObject("dtpOnduty1.Location"), System.Drawing.Point)
        Me.dtpOnduty1.Name = "dtpOnduty1"
        Me.dtpOnduty1.RightToLeft = CType(resources.GetObject("dtpOnduty1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpOnduty1.ShowUpDown = True
        Me.dtpOnduty1.Size = CType(resources.GetObject("dtpOnduty1.Size"), System.Drawing.Size)
        Me.dtpOnduty1.TabIndex = CType(resources.GetObject("dtpOnduty1.TabIndex"), Integer)
        Me.dtpOnduty1.Value = New Date(2004, 7, 18, 8, 30, 0, 0)
        Me.dtpOnduty1.Visible = CType(resources.GetObject("dtpOnduty1.Visible"), Boolean)
        '
        'dtpOffduty1
        '
        Me.dtpOffduty1.AccessibleDescription = resources.GetString("dtpOffduty1.AccessibleDescription")
        Me.dtpOffduty1.AccessibleName = resources.GetString("dtpOffduty1.AccessibleName")
        Me.dtpOffduty1.Anchor = CType(resources.GetObject("dtpOffduty1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpOffduty1.BackgroundImage = CType(resources.GetObject("dtpOffduty1.BackgroundImage"), System.Drawing.Image)
        Me.dtpOffduty1.CalendarFont = CType(resources.GetObject("dtpOffduty1.CalendarFont"), System.Drawing.Font)
        Me.dtpOffduty1.CustomFormat = "yyyy-MM-dd"
        Me.dtpOffduty1.Dock = CType(resources.GetObject("dtpOffduty1.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpOffduty1.DropDownAlign = CType(resources.GetObject("dtpOffduty1.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpOffduty1.Enabled = CType(resources.GetObject("dtpOffduty1.Enabled"), Boolean)
        Me.dtpOffduty1.Font = CType(resources.GetObject("dtpOffduty1.Font"), System.Drawing.Font)
        Me.dtpOffduty1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpOffduty1.ImeMode = CType(resources.GetObject("dtpOffduty1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpOffduty1.Location = CType(resources.GetObject("dtpOffduty1.Location"), System.Drawing.Point)
        Me.dtpOffduty1.Name = "dtpOffduty1"
        Me.dtpOffduty1.RightToLeft = CType(resources.GetObject("dtpOffduty1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpOffduty1.ShowUpDown = True
        Me.dtpOffduty1.Size = CType(resources.GetObject("dtpOffduty1.Size"), System.Drawing.Size)
        Me.dtpOffduty1.TabIndex = CType(resources.GetObject("dtpOffduty1.TabIndex"), Integer)
        Me.dtpOffduty1.Value = New Date(2004, 7, 18, 12, 0, 0, 0)
        Me.dtpOffduty1.Visible = CType(resources.GetObject("dtpOffduty1.Visible"), Boolean)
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
        'dtpOffduty2
        '
        Me.dtpOffduty2.AccessibleDescription = resources.GetString("dtpOffduty2.AccessibleDescription")
        Me.dtpOffduty2.AccessibleName = resources.GetString("dtpOffduty2.AccessibleName")
        Me.dtpOffduty2.Anchor = CType(resources.GetObject("dtpOffduty2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpOffduty2.BackgroundImage = CType(resources.GetObject("dtpOffduty2.BackgroundImage"), System.Drawing.Image)
        Me.dtpOffduty2.CalendarFont = CType(resources.GetObject("dtpOffduty2.CalendarFont"), System.Drawing.Font)
        Me.dtpOffduty2.CustomFormat = "yyyy-MM-dd"
        Me.dtpOffduty2.Dock = CType(resources.GetObject("dtpOffduty2.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpOffduty2.DropDownAlign = CType(resources.GetObject("dtpOffduty2.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpOffduty2.Enabled = CType(resources.GetObject("dtpOffduty2.Enabled"), Boolean)
        Me.dtpOffduty2.Font = CType(resources.GetObject("dtpOffduty2.Font"), System.Drawing.Font)
        Me.dtpOffduty2.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpOffduty2.ImeMode = CType(resources.GetObject("dtpOffduty2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpOffduty2.Location = CType(resources.GetObject("dtpOffduty2.Location"), System.Drawing.Point)
        Me.dtpOffduty2.Name = "dtpOffduty2"
        Me.dtpOffduty2.RightToLeft = CType(resources.GetObject("dtpOffduty2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpOffduty2.ShowUpDown = True
        Me.dtpOffduty2.Size = CType(resources.GetObject("dtpOffduty2.Size"), System.Drawing.Size)
        Me.dtpOffduty2.TabIndex = CType(resources.GetObject("dtpOffduty2.TabIndex"), Integer)
        Me.dtpOffduty2.Value = New Date(2004, 7, 18, 17, 30, 0, 0)
        Me.dtpOffduty2.Visible = CType(resources.GetObject("dtpOffduty2.Visible"), Boolean)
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
        'Label11
        '
        Me.Label11.AccessibleDescription = resources.GetString("Label11.AccessibleDescription")
        Me.Label11.AccessibleName = resources.GetString("Label11.AccessibleName")
        Me.Label11.Anchor = CType(resources.GetObject("Label11.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = CType(resources.GetObject("Label11.AutoSize"), Boolean)
        Me.Label11.Dock = CType(resources.GetObject("Label11.Dock"), System.Windows.Forms.DockStyle)
        Me.Label11.Enabled = CType(resources.GetObject("Label11.Enabled"), Boolean)
        Me.Label11.Font = CType(resources.GetObject("Label11.Font"), System.Drawing.Font)
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.ImageAlign = CType(resources.GetObject("Label11.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label11.ImageIndex = CType(resources.GetObject("Label11.ImageIndex"), Integer)
        Me.Label11.ImeMode = CType(resources.GetObject("Label11.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label11.Location = CType(resources.GetObject("Label11.Location"), System.Drawing.Point)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = CType(resources.GetObject("Label11.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label11.Size = CType(resources.GetObject("Label11.Size"), System.Drawing.Size)
        Me.Label11.TabIndex = CType(resources.GetObject("Label11.TabIndex"), Integer)
        Me.Label11.Text = resources.GetString("Label11.Text")
        Me.Label11.TextAlign = CType(resources.GetObject("Label11.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label11.Visible = CType(resources.GetObject("Label11.Visible"), Boolean)
        '
        'dtpOnduty2
        '
        Me.dtpOnduty2.AccessibleDescription = resources.GetString("dtpOnduty2.AccessibleDescription")
        Me.dtpOnduty2.AccessibleName = resources.GetString("dtpOnduty2.AccessibleName")
        Me.dtpOnduty2.Anchor = CType(resources.GetObject("dtpOnduty2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpOnduty2.BackgroundImage = CType(resources.GetObject("dtpOnduty2.BackgroundImage"), System.Drawing.Image)
        Me.dtpOnduty2.CalendarFont = CType(resources.GetObject("dtpOnduty2.CalendarFont"), System.Drawing.Font)
        Me.dtpOnduty2.CustomFormat = "yyyy-MM-dd"
        Me.dtpOnduty2.Dock = CType(resources.GetObject("dtpOnduty2.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpOnduty2.DropDownAlign = CType(resources.GetObject("dtpOnduty2.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpOnduty2.Enabled = CType(resources.GetObject("dtpOnduty2.Enabled"), Boolean)
        Me.dtpOnduty2.Font = CType(resources.GetObject("dtpOnduty2.Font"), System.Drawing.Font)
        Me.dtpOnduty2.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpOnduty2.ImeMode = CType(resources.GetObject("dtpOnduty2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpOnduty2.Location = CType(resources.GetObject("dtpOnduty2.Location"), System.Drawing.Point)
        Me.dtpOnduty2.Name = "dtpOnduty2"
        Me.dtpOnduty2.RightToLeft = CType(resources.GetObject("dtpOnduty2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpOnduty2.ShowUpDown = True
        Me.dtpOnduty2.Size = CType(resources.GetObject("dtpOnduty2.Size"), System.Drawing.Size)
        Me.dtpOnduty2.TabIndex = CType(resources.GetObject("dtpOnduty2.TabIndex"), Integer)
        Me.dtpOnduty2.Value = New Date(2004, 7, 18, 13, 30, 0, 0)
        Me.dtpOnduty2.Visible = CType(resources.GetObject("dtpOnduty2.Visible"), Boolean)
        '
        'grpbTwoTimes
        '
        Me.grpbTwoTimes.AccessibleDescription = resources.GetString("grpbTwoTimes.AccessibleDescription")
        Me.grpbTwoTimes.AccessibleName = resources.GetString("grpbTwoTimes.AccessibleName")
        Me.grpbTwoTimes.Anchor = CType(resources.GetObject("grpbTwoTimes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpbTwoTimes.BackgroundImage = CType(resources.GetObject("grpbTwoTimes.BackgroundImage"), System.Drawing.Image)
        Me.grpbTwoTimes.Controls.Add(Me.Label6)
        Me.grpbTwoTimes.Controls.Add(Me.dtpOnduty0)
        Me.grpbTwoTimes.Controls.Add(Me.dtpOffduty0)
        Me.grpbTwoTimes.Controls.Add(Me.Label7)
        Me.grpbTwoTimes.Dock = CType(resources.GetObject("grpbTwoTimes.Dock"), System.Windows.Forms.DockStyle)
        Me.grpbTwoTimes.Enabled = CType(resources.GetObject("grpbTwoTimes.Enabled"), Boolean)
        Me.grpbTwoTimes.Font = CType(resources.GetObject("grpbTwoTimes.Font"), System.Drawing.Font)
        Me.grpbTwoTimes.ImeMode = CType(resources.GetObject("grpbTwoTimes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpbTwoTimes.Location = CType(resources.GetObject("grpbTwoTimes.Location"), System.Drawing.Point)
        Me.grpbTwoTimes.Name = "grpbTwoTimes"
        Me.grpbTwoTimes.RightToLeft = CType(resources.GetObject("grpbTwoTimes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpbTwoTimes.Size = CType(resources.GetObject("grpbTwoTimes.Size"), System.Drawing.Size)
        Me.grpbTwoTimes.TabIndex = CType(resources.GetObject("grpbTwoTimes.TabIndex"), Integer)
        Me.grpbTwoTimes.TabStop = False
        Me.grpbTwoTimes.Text = resources.GetString("grpbTwoTimes.Text")
        Me.grpbTwoTimes.Visible = CType(resources.GetObject("grpbTwoTimes.Visible"), Boolean)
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
        'dtpOnduty0
        '
        Me.dtpOnduty0.AccessibleDescription = resources.GetString("dtpOnduty0.AccessibleDescription")
        Me.dtpOnduty0.AccessibleName = resources.GetString("dtpOnduty0.AccessibleName")
        Me.dtpOnduty0.Anchor = CType(resources.GetObject("dtpOnduty0.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpOnduty0.BackgroundImage = CType(resources.GetObject("dtpOnduty0.BackgroundImage"), System.Drawing.Image)
        Me.dtpOnduty0.CalendarFont = CType(resources.GetObject("dtpOnduty0.CalendarFont"), System.Drawing.Font)
        Me.dtpOnduty0.CustomFormat = "yyyy-MM-dd"
        Me.dtpOnduty0.Dock = CType(resources.GetObject("dtpOnduty0.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpOnduty0.DropDownAlign = CType(resources.GetObject("dtpOnduty0.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpOnduty0.Enabled = CType(resources.GetObject("dtpOnduty0.Enabled"), Boolean)
        Me.dtpOnduty0.Font = CType(resources.GetObject("dtpOnduty0.Font"), System.Drawing.Font)
        Me.dtpOnduty0.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpOnduty0.ImeMode = CType(resources.GetObject("dtpOnduty0.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpOnduty0.Location = CType(resources.GetObject("dtpOnduty0.Location"), System.Drawing.Point)
        Me.dtpOnduty0.Name = "dtpOnduty0"
        Me.dtpOnduty0.RightToLeft = CType(resources.GetObject("dtpOnduty0.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpOnduty0.ShowUpDown = True
        Me.dtpOnduty0.Size = CType(resources.GetObject("dtpOnduty0.Size"), System.Drawing.Size)
        Me.dtpOnduty0.TabIndex = CType(resources.GetObject("dtpOnduty0.TabIndex"), Integer)
        Me.dtpOnduty0.Value = New Date(2004, 7, 18, 8, 30, 0, 0)
        Me.dtpOnduty0.Visible = CType(resources.GetObject("dtpOnduty0.Visible"), Boolean)
        '
        'dtpOffduty0
        '
        Me.dtpOffduty0.AccessibleDescription = resources.GetString("dtpOffduty0.AccessibleDescription")
        Me.dtpOffduty0.AccessibleName = resources.GetString("dtpOffduty0.AccessibleName")
        Me.dtpOffduty0.Anchor = CType(resources.GetObject("dtpOffduty0.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpOffduty0.BackgroundImage = CType(resources.GetObject("dtpOffduty0.BackgroundImage"), System.Drawing.Image)
        Me.dtpOffduty0.CalendarFont = CType(resources.GetObject("dtpOffduty0.CalendarFont"), System.Drawing.Font)
        Me.dtpOffduty0.CustomFormat = "yyyy-MM-dd"
        Me.dtpOffduty0.Dock = CType(resources.GetObject("dtpOffduty0.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpOffduty0.DropDownAlign = CType(resources.GetObject("dtpOffduty0.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpOffduty0.Enabled = CType(resources.GetObject("dtpOffduty0.Enabled"), Boolean)
        Me.dtpOffduty0.Font = CType(resources.GetObject("dtpOffduty0.Font"), System.Drawing.Font)
        Me.dtpOffduty0.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpOffduty0.ImeMode = CType(resources.GetObject("dtpOffduty0.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpOffduty0.Location = CType(resources.GetObject("dtpOffduty0.Location"), System.Drawing.Point)
        Me.dtpOffduty0.Name = "dtpOffduty0"
        Me.dtpOffduty0.RightToLeft = CType(resources.GetObject("dtpOffduty0.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpOffduty0.ShowUpDown = True
        Me.dtpOffduty0.Size = CType(resources.GetObject("dtpOffduty0.Size"), System.Drawing.Size)
        Me.dtpOffduty0.TabIndex = CType(resources.GetObject("dtpOffduty0.TabIndex"), Integer)
        Me.dtpOffduty0.Value = New Date(2004, 7, 18, 17, 30, 0, 0)
        Me.dtpOffduty0.Visible = CType(resources.GetObject("dtpOffduty0.Visible"), Boolean)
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
        'optReadCardTwoTimes
        '
        Me.optReadCardTwoTimes.AccessibleDescription = resources.GetString("optReadCardTwoTimes.AccessibleDescription")
        Me.optReadCardTwoTimes.AccessibleName = resources.GetString("optReadCardTwoTimes.AccessibleName")
        Me.optReadCardTwoTimes.Anchor = CType(resources.GetObject("optReadCardTwoTimes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optReadCardTwoTimes.Appearance = CType(resources.GetObject("optReadCardTwoTimes.Appearance"), System.Windows.Forms.Appearance)
        Me.optReadCardTwoTimes.BackgroundImage = CType(resources.GetObject("optReadCardTwoTimes.BackgroundImage"), System.Drawing.Image)
        Me.optReadCardTwoTimes.CheckAlign = CType(resources.GetObject("optReadCardTwoTimes.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optReadCardTwoTimes.Checked = True
        Me.optReadCardTwoTimes.Dock = CType(resources.GetObject("optReadCardTwoTimes.Dock"), System.Windows.Forms.DockStyle)
        Me.optReadCardTwoTimes.Enabled = CType(resources.GetObject("optReadCardTwoTimes.Enabled"), Boolean)
        Me.optReadCardTwoTimes.FlatStyle = CType(resources.GetObject("optReadCardTwoTimes.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optReadCardTwoTimes.Font = CType(resources.GetObject("optReadCardTwoTimes.Font"), System.Drawing.Font)
        Me.optReadCardTwoTimes.Image = CType(resources.GetObject("optReadCardTwoTimes.Image"), System.Drawing.Image)
        Me.optReadCardTwoTimes.ImageAlign = CType(resources.GetObject("optReadCardTwoTimes.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optReadCardTwoTimes.ImageIndex = CType(resources.GetObject("optReadCardTwoTimes.ImageIndex"), Integer)
        Me.optReadCardTwoTimes.ImeMode = CType(resources.GetObject("optReadCardTwoTimes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optReadCardTwoTimes.Location = CType(resources.GetObject("optReadCardTwoTimes.Location"), System.Drawing.Point)
        Me.optReadCardTwoTimes.Name = "optReadCardTwoTimes"
        Me.optReadCardTwoTimes.RightToLeft = CType(resources.GetObject("optReadCardTwoTimes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optReadCardTwoTimes.Size = CType(resources.GetObject("optReadCardTwoTimes.Size"), System.Drawing.Size)
        Me.optReadCardTwoTimes.TabIndex = CType(resources.GetObject("optReadCardTwoTimes.TabIndex"), Integer)
        Me.optReadCardTwoTimes.TabStop = True
        Me.optReadCardTwoTimes.Text = resources.GetString("optReadCardTwoTimes.Text")
        Me.optReadCardTwoTimes.TextAlign = CType(resources.GetObject("optReadCardTwoTimes.TextAlign"), System.Drawing.ContentAlignment)
        Me.optReadCardTwoTimes.Visible = CType(resources.GetObject("optReadCardTwoTimes.Visible"), Boolean)
        '
        'optReadCardFourTimes
        '
        Me.optReadCardFourTimes.AccessibleDescription = resources.GetString("optReadCardFourTimes.AccessibleDescription")
        Me.optReadCardFourTimes.AccessibleName = resources.GetString("optReadCardFourTimes.AccessibleName")
        Me.optReadCardFourTimes.Anchor = CType(resources.GetObject("optReadCardFourTimes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optReadCardFourTimes.Appearance = CType(resources.GetObject("optReadCardFourTimes.Appearance"), System.Windows.Forms.Appearance)
        Me.optReadCardFourTimes.BackgroundImage = CType(resources.GetObject("optReadCardFourTimes.BackgroundImage"), System.Drawing.Image)
        Me.optReadCardFourTimes.CheckAlign = CType(resources.GetObject("optReadCardFourTimes.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optReadCardFourTimes.Dock = CType(resources.GetObject("optReadCardFourTimes.Dock"), System.Windows.Forms.DockStyle)
        Me.optReadCardFourTimes.Enabled = CType(resources.GetObject("optReadCardFourTimes.Enabled"), Boolean)
        Me.optReadCardFourTimes.FlatStyle = CType(resources.GetObject("optReadCardFourTimes.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optReadCardFourTimes.Font = CType(resources.GetObject("optReadCardFourTimes.Font"), System.Drawing.Font)
        Me.optReadCardFourTimes.Image = CType(resources.GetObject("optReadCardFourTimes.Image"), System.Drawing.Image)
        Me.optReadCardFourTimes.ImageAlign = CType(resources.GetObject("optReadCardFourTimes.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optReadCardFourTimes.ImageIndex = CType(resources.GetObject("optReadCardFourTimes.ImageIndex"), Integer)
        Me.optReadCardFourTimes.ImeMode = CType(resources.GetObject("optReadCardFourTimes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optReadCardFourTimes.Location = CType(resources.GetObject("optReadCardFourTimes.Location"), System.Drawing.Point)
        Me.optReadCardFourTimes.Name = "optReadCardFourTimes"
        Me.optReadCardFourTimes.RightToLeft = CType(resources.GetObject("optReadCardFourTimes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optReadCardFourTimes.Size = CType(resources.GetObject("optReadCardFourTimes.Size"), System.Drawing.Size)
        Me.optReadCardFourTimes.TabIndex = CType(resources.GetObject("optReadCardFourTimes.TabIndex"), Integer)
        Me.optReadCardFourTimes.Text = resources.GetString("optReadCardFourTimes.Text")
        Me.optReadCardFourTimes.TextAlign = CType(resources.GetObject("optReadCardFourTimes.TextAlign"), System.Drawing.ContentAlignment)
        Me.optReadCardFourTimes.Visible = CType(resources.GetObject("optReadCardFourTimes.Visible"), Boolean)
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = resources.GetString("btnOK.AccessibleDescription")
        Me.btnOK.AccessibleName = resources.GetString("btnOK.AccessibleName")
        Me.btnOK.Anchor = CType(resources.GetObject("btnOK.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackgroundImage = CType(resources.GetObject("btnOK.BackgroundImage"), System.Drawing.Image)
        Me.btnOK.Dock = CType(resources.GetObject("btnOK.Dock"), System.Windows.Forms.DockStyle)
        Me.btnOK.Enabled = CType(resources.GetObject("btnOK.Enabled"), Boolean)
        Me.btnOK.FlatStyle = CType(resources.GetObject("btnOK.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnOK.Font = CType(resources.GetObject("btnOK.Font"), System.Drawing.Font)
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageAlign = CType(resources.GetObject("btnOK.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnOK.ImageIndex = CType(resources.GetObject("btnOK.ImageIndex"), Integer)
        Me.btnOK.ImeMode = CType(resources.GetObject("btnOK.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnOK.Location = CType(resources.GetObject("btnOK.Location"), System.Drawing.Point)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = CType(resources.GetObject("btnOK.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnOK.Size = CType(resources.GetObject("btnOK.Size"), System.Drawing.Size)
        Me.btnOK.TabIndex = CType(resources.GetObject("btnOK.TabIndex"), Integer)
        Me.btnOK.Text = resources.GetString("btnOK.Text")
        Me.btnOK.TextAlign = CType(resources.GetObject("btnOK.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnOK.Visible = CType(resources.GetObject("btnOK.Visible"), Boolean)
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = resources.GetString("btnCancel.AccessibleDescription")
        Me.btnCancel.AccessibleName = resources.GetString("btnCancel.AccessibleName")
        Me.btnCancel.Anchor = CType(resources.GetObject("btnCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackgroundImage = CType(resources.GetObject("btnCancel.BackgroundImage"), System.Drawing.Image)
        Me.btnCancel.Dock = CType(resources.GetObject("btnCancel.Dock"), System.Windows.Forms.DockStyle)
        Me.btnCancel.Enabled = CType(resources.GetObject("btnCancel.Enabled"), Boolean)
        Me.btnCancel.FlatStyle = CType(resources.GetObject("btnCancel.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnCancel.Font = CType(resources.GetObject("btnCancel.Font"), System.Drawing.Font)
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = CType(resources.GetObject("btnCancel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnCancel.ImageIndex = CType(resources.GetObject("btnCancel.ImageIndex"), Integer)
        Me.btnCancel.ImeMode = CType(resources.GetObject("btnCancel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnCancel.Location = CType(resources.GetObject("btnCancel.Location"), System.Drawing.Point)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = CType(resources.GetObject("btnCancel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnCancel.Size = CType(resources.GetObject("btnCancel.Size"), System.Drawing.Size)
        Me.btnCancel.TabIndex = CType(resources.GetObject("btnCancel.TabIndex"), Integer)
        Me.btnCancel.Text = resources.GetString("btnCancel.Text")
        Me.btnCancel.TextAlign = CType(resources.GetObject("btnCancel.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnCancel.Visible = CType(resources.GetObject("btnCancel.Visible"), Boolean)
        '
        'dfrmWorkShedule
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
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmWorkShedule"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.nudOvertimeTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLeaveAbsenceTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLeaveTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLateAbsenceTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLateTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.grpbFourtimes.ResumeLayout(False)
        Me.grpbTwoTimes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
