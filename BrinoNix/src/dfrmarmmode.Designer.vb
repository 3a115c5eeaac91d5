Partial Class dfrmArmMode
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents nudAlarmOutput As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudArmDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudDisarmDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents optA1NC As System.Windows.Forms.RadioButton
    Friend WithEvents chkA1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkA2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkA3 As System.Windows.Forms.CheckBox
    Friend WithEvents optA2NO As System.Windows.Forms.RadioButton
    Friend WithEvents optA2NC As System.Windows.Forms.RadioButton
    Friend WithEvents optA3NO As System.Windows.Forms.RadioButton
    Friend WithEvents optA3NC As System.Windows.Forms.RadioButton
    Friend WithEvents optArmModeStatus As System.Windows.Forms.RadioButton
    Friend WithEvents optArmModePulse As System.Windows.Forms.RadioButton
    Friend WithEvents grpA1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpA2 As System.Windows.Forms.GroupBox
    Friend WithEvents grpA3 As System.Windows.Forms.GroupBox
    Friend WithEvents optA1NO As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmArmMode))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblInfo = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudAlarmOutput = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudArmDelay = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudDisarmDelay = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.grpA1 = New System.Windows.Forms.GroupBox
        Me.optA1NO = New System.Windows.Forms.RadioButton
        Me.optA1NC = New System.Windows.Forms.RadioButton
        Me.chkA1 = New System.Windows.Forms.CheckBox
        Me.chkA2 = New System.Windows.Forms.CheckBox
        Me.chkA3 = New System.Windows.Forms.CheckBox
        Me.grpA2 = New System.Windows.Forms.GroupBox
        Me.optA2NO = New System.Windows.Forms.RadioButton
        Me.optA2NC = New System.Windows.Forms.RadioButton
        Me.grpA3 = New System.Windows.Forms.GroupBox
        Me.optA3NO = New System.Windows.Forms.RadioButton
        Me.optA3NC = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.optArmModeStatus = New System.Windows.Forms.RadioButton
        Me.optArmModePulse = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        CType(Me.nudAlarmOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudArmDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDisarmDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.grpA1.SuspendLayout()
        Me.grpA2.SuspendLayout()
        Me.grpA3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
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
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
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
        'lblInfo
        '
        Me.lblInfo.AccessibleDescription = resources.GetString("lblInfo.AccessibleDescription")
        Me.lblInfo.AccessibleName = resources.GetString("lblInfo.AccessibleName")
        Me.lblInfo.Anchor = CType(resources.GetObject("lblInfo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblInfo.AutoSize = CType(resources.GetObject("lblInfo.AutoSize"), Boolean)
        Me.lblInfo.Dock = CType(resources.GetObject("lblInfo.Dock"), System.Windows.Forms.DockStyle)
        Me.lblInfo.Enabled = CType(resources.GetObject("lblInfo.Enabled"), Boolean)
        Me.lblInfo.Font = CType(resources.GetObject("lblInfo.Font"), System.Drawing.Font)
        Me.lblInfo.ForeColor = System.Drawing.Color.Red
        Me.lblInfo.Image = CType(resources.GetObject("lblInfo.Image"), System.Drawing.Image)
        Me.lblInfo.ImageAlign = CType(resources.GetObject("lblInfo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblInfo.ImageIndex = CType(resources.GetObject("lblInfo.ImageIndex"), Integer)
        Me.lblInfo.ImeMode = CType(resources.GetObject("lblInfo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblInfo.Location = CType(resources.GetObject("lblInfo.Location"), System.Drawing.Point)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.RightToLeft = CType(resources.GetObject("lblInfo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblInfo.Size = CType(resources.GetObject("lblInfo.Size"), System.Drawing.Size)
        Me.lblInfo.TabIndex = CType(resources.GetObject("lblInfo.TabIndex"), Integer)
        Me.lblInfo.Text = resources.GetString("lblInfo.Text")
        Me.lblInfo.TextAlign = CType(resources.GetObject("lblInfo.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblInfo.Visible = CType(resources.GetObject("lblInfo.Visible"), Boolean)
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
        'nudAlarmOutput
        '
        Me.nudAlarmOutput.AccessibleDescription = resources.GetString("nudAlarmOutput.AccessibleDescription")
        Me.nudAlarmOutput.AccessibleName = resources.GetString("nudAlarmOutput.AccessibleName")
        Me.nudAlarmOutput.Anchor = CType(resources.GetObject("nudAlarmOutput.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudAlarmOutput.Dock = CType(resources.GetObject("nudAlarmOutput.Dock"), System.Windows.Forms.DockStyle)
        Me.nudAlarmOutput.Enabled = CType(resources.GetObject("nudAlarmOutput.Enabled"), Boolean)
        Me.nudAlarmOutput.Font = CType(resources.GetObject("nudAlarmOutput.Font"), System.Drawing.Font)
        Me.nudAlarmOutput.ImeMode = CType(resources.GetObject("nudAlarmOutput.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudAlarmOutput.Location = CType(resources.GetObject("nudAlarmOutput.Location"), System.Drawing.Point)
        Me.nudAlarmOutput.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudAlarmOutput.Name = "nudAlarmOutput"
        Me.nudAlarmOutput.ReadOnly = True
        Me.nudAlarmOutput.RightToLeft = CType(resources.GetObject("nudAlarmOutput.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudAlarmOutput.Size = CType(resources.GetObject("nudAlarmOutput.Size"), System.Drawing.Size)
        Me.nudAlarmOutput.TabIndex = CType(resources.GetObject("nudAlarmOutput.TabIndex"), Integer)
        Me.nudAlarmOutput.TextAlign = CType(resources.GetObject("nudAlarmOutput.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudAlarmOutput.ThousandsSeparator = CType(resources.GetObject("nudAlarmOutput.ThousandsSeparator"), Boolean)
        Me.nudAlarmOutput.UpDownAlign = CType(resources.GetObject("nudAlarmOutput.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudAlarmOutput.Value = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudAlarmOutput.Visible = CType(resources.GetObject("nudAlarmOutput.Visible"), Boolean)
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
        'nudArmDelay
        '
        Me.nudArmDelay.AccessibleDescription = resources.GetString("nudArmDelay.AccessibleDescription")
        Me.nudArmDelay.AccessibleName = resources.GetString("nudArmDelay.AccessibleName")
        Me.nudArmDelay.Anchor = CType(resources.GetObject("nudArmDelay.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudArmDelay.Dock = CType(resources.GetObject("nudArmDelay.Dock"), System.Windows.Forms.DockStyle)
        Me.nudArmDelay.Enabled = CType(resources.GetObject("nudArmDelay.Enabled"), Boolean)
        Me.nudArmDelay.Font = CType(resources.GetObject("nudArmDelay.Font"), System.Drawing.Font)
        Me.nudArmDelay.ImeMode = CType(resources.GetObject("nudArmDelay.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudArmDelay.Location = CType(resources.GetObject("nudArmDelay.Location"), System.Drawing.Point)
        Me.nudArmDelay.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudArmDelay.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudArmDelay.Name = "nudArmDelay"
        Me.nudArmDelay.ReadOnly = True
        Me.nudArmDelay.RightToLeft = CType(resources.GetObject("nudArmDelay.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudArmDelay.Size = CType(resources.GetObject("nudArmDelay.Size"), System.Drawing.Size)
        Me.nudArmDelay.TabIndex = CType(resources.GetObject("nudArmDelay.TabIndex"), Integer)
        Me.nudArmDelay.TextAlign = CType(resources.GetObject("nudArmDelay.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudArmDelay.ThousandsSeparator = CType(resources.GetObject("nudArmDelay.ThousandsSeparator"), Boolean)
        Me.nudArmDelay.UpDownAlign = CType(resources.GetObject("nudArmDelay.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudArmDelay.Value = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nudArmDelay.Visible = CType(resources.GetObject("nudArmDelay.Visible"), Boolean)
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
        'nudDisarmDelay
        '
        Me.nudDisarmDelay.AccessibleDescription = resources.GetString("nudDisarmDelay.AccessibleDescription")
        Me.nudDisarmDelay.AccessibleName = resources.GetString("nudDisarmDelay.AccessibleName")
        Me.nudDisarmDelay.Anchor = CType(resources.GetObject("nudDisarmDelay.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudDisarmDelay.Dock = CType(resources.GetObject("nudDisarmDelay.Dock"), System.Windows.Forms.DockStyle)
        Me.nudDisarmDelay.Enabled = CType(resources.GetObject("nudDisarmDelay.Enabled"), Boolean)
        Me.nudDisarmDelay.Font = CType(resources.GetObject("nudDisarmDelay.Font"), System.Drawing.Font)
        Me.nudDisarmDelay.ImeMode = CType(resources.GetObject("nudDisarmDelay.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudDisarmDelay.Location = CType(resources.GetObject("nudDisarmDelay.Location"), System.Drawing.Point)
        Me.nudDisarmDelay.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudDisarmDelay.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDisarmDelay.Name = "nudDisarmDelay"
        Me.nudDisarmDelay.ReadOnly = True
        Me.nudDisarmDelay.RightToLeft = CType(resources.GetObject("nudDisarmDelay.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudDisarmDelay.Size = CType(resources.GetObject("nudDisarmDelay.Size"), System.Drawing.Size)
        Me.nudDisarmDelay.TabIndex = CType(resources.GetObject("nudDisarmDelay.TabIndex"), Integer)
        Me.nudDisarmDelay.TextAlign = CType(resources.GetObject("nudDisarmDelay.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudDisarmDelay.ThousandsSeparator = CType(resources.GetObject("nudDisarmDelay.ThousandsSeparator"), Boolean)
        Me.nudDisarmDelay.UpDownAlign = CType(resources.GetObject("nudDisarmDelay.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudDisarmDelay.Value = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nudDisarmDelay.Visible = CType(resources.GetObject("nudDisarmDelay.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.grpA1)
        Me.GroupBox1.Controls.Add(Me.chkA1)
        Me.GroupBox1.Controls.Add(Me.chkA2)
        Me.GroupBox1.Controls.Add(Me.chkA3)
        Me.GroupBox1.Controls.Add(Me.grpA2)
        Me.GroupBox1.Controls.Add(Me.grpA3)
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
        'grpA1
        '
        Me.grpA1.AccessibleDescription = resources.GetString("grpA1.AccessibleDescription")
        Me.grpA1.AccessibleName = resources.GetString("grpA1.AccessibleName")
        Me.grpA1.Anchor = CType(resources.GetObject("grpA1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpA1.BackgroundImage = CType(resources.GetObject("grpA1.BackgroundImage"), System.Drawing.Image)
        Me.grpA1.Controls.Add(Me.optA1NO)
        Me.grpA1.Controls.Add(Me.optA1NC)
        Me.grpA1.Dock = CType(resources.GetObject("grpA1.Dock"), System.Windows.Forms.DockStyle)
        Me.grpA1.Enabled = CType(resources.GetObject("grpA1.Enabled"), Boolean)
        Me.grpA1.Font = CType(resources.GetObject("grpA1.Font"), System.Drawing.Font)
        Me.grpA1.ImeMode = CType(resources.GetObject("grpA1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpA1.Location = CType(resources.GetObject("grpA1.Location"), System.Drawing.Point)
        Me.grpA1.Name = "grpA1"
        Me.grpA1.RightToLeft = CType(resources.GetObject("grpA1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpA1.Size = CType(resources.GetObject("grpA1.Size"), System.Drawing.Size)
        Me.grpA1.TabIndex = CType(resources.GetObject("grpA1.TabIndex"), Integer)
        Me.grpA1.TabStop = False
        Me.grpA1.Text = resources.GetString("grpA1.Text")
        Me.grpA1.Visible = CType(resources.GetObject("grpA1.Visible"), Boolean)
        '
        'optA1NO
        '
        Me.optA1NO.AccessibleDescription = resources.GetString("optA1NO.AccessibleDescription")
        Me.optA1NO.AccessibleName = resources.GetString("optA1NO.AccessibleName")
        Me.optA1NO.Anchor = CType(resources.GetObject("optA1NO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optA1NO.Appearance = CType(resources.GetObject("optA1NO.Appearance"), System.Windows.Forms.Appearance)
        Me.optA1NO.BackgroundImage = CType(resources.GetObject("optA1NO.BackgroundImage"), System.Drawing.Image)
        Me.optA1NO.CheckAlign = CType(resources.GetObject("optA1NO.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optA1NO.Dock = CType(resources.GetObject("optA1NO.Dock"), System.Windows.Forms.DockStyle)
        Me.optA1NO.Enabled = CType(resources.GetObject("optA1NO.Enabled"), Boolean)
        Me.optA1NO.FlatStyle = CType(resources.GetObject("optA1NO.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optA1NO.Font = CType(resources.GetObject("optA1NO.Font"), System.Drawing.Font)
        Me.optA1NO.Image = CType(resources.GetObject("optA1NO.Image"), System.Drawing.Image)
        Me.optA1NO.ImageAlign = CType(resources.GetObject("optA1NO.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optA1NO.ImageIndex = CType(resources.GetObject("optA1NO.ImageIndex"), Integer)
        Me.optA1NO.ImeMode = CType(resources.GetObject("optA1NO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optA1NO.Location = CType(resources.GetObject("optA1NO.Location"), System.Drawing.Point)
        Me.optA1NO.Name = "optA1NO"
        Me.optA1NO.RightToLeft = CType(resources.GetObject("optA1NO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optA1NO.Size = CType(resources.GetObject("optA1NO.Size"), System.Drawing.Size)
        Me.optA1NO.TabIndex = CType(resources.GetObject("optA1NO.TabIndex"), Integer)
        Me.optA1NO.Text = resources.GetString("optA1NO.Text")
        Me.optA1NO.TextAlign = CType(resources.GetObject("optA1NO.TextAlign"), System.Drawing.ContentAlignment)
        Me.optA1NO.Visible = CType(resources.GetObject("optA1NO.Visible"), Boolean)
        '
        'optA1NC
        '
        Me.optA1NC.AccessibleDescription = resources.GetString("optA1NC.AccessibleDescription")
        Me.optA1NC.AccessibleName = resources.GetString("optA1NC.AccessibleName")
        Me.optA1NC.Anchor = CType(resources.GetObject("optA1NC.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optA1NC.Appearance = CType(resources.GetObject("optA1NC.Appearance"), System.Windows.Forms.Appearance)
        Me.optA1NC.BackgroundImage = CType(resources.GetObject("optA1NC.BackgroundImage"), System.Drawing.Image)
        Me.optA1NC.CheckAlign = CType(resources.GetObject("optA1NC.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optA1NC.Checked = True
        Me.optA1NC.Dock = CType(resources.GetObject("optA1NC.Dock"), System.Windows.Forms.DockStyle)
        Me.optA1NC.Enabled = CType(resources.GetObject("optA1NC.Enabled"), Boolean)
        Me.optA1NC.FlatStyle = CType(resources.GetObject("optA1NC.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optA1NC.Font = CType(resources.GetObject("optA1NC.Font"), System.Drawing.Font)
        Me.optA1NC.Image = CType(resources.GetObject("optA1NC.Image"), System.Drawing.Image)
        Me.optA1NC.ImageAlign = CType(resources.GetObject("optA1NC.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optA1NC.ImageIndex = CType(resources.GetObject("optA1NC.ImageIndex"), Integer)
        Me.optA1NC.ImeMode = CType(resources.GetObject("optA1NC.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optA1NC.Location = CType(resources.GetObject("optA1NC.Location"), System.Drawing.Point)
        Me.optA1NC.Name = "optA1NC"
        Me.optA1NC.RightToLeft = CType(resources.GetObject("optA1NC.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optA1NC.Size = CType(resources.GetObject("optA1NC.Size"), System.Drawing.Size)
        Me.optA1NC.TabIndex = CType(resources.GetObject("optA1NC.TabIndex"), Integer)
        Me.optA1NC.TabStop = True
        Me.optA1NC.Text = resources.GetString("optA1NC.Text")
        Me.optA1NC.TextAlign = CType(resources.GetObject("optA1NC.TextAlign"), System.Drawing.ContentAlignment)
        Me.optA1NC.Visible = CType(resources.GetObject("optA1NC.Visible"), Boolean)
        '
        'chkA1
        '
        Me.chkA1.AccessibleDescription = resources.GetString("chkA1.AccessibleDescription")
        Me.chkA1.AccessibleName = resources.GetString("chkA1.AccessibleName")
        Me.chkA1.Anchor = CType(resources.GetObject("chkA1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkA1.Appearance = CType(resources.GetObject("chkA1.Appearance"), System.Windows.Forms.Appearance)
        Me.chkA1.BackgroundImage = CType(resources.GetObject("chkA1.BackgroundImage"), System.Drawing.Image)
        Me.chkA1.CheckAlign = CType(resources.GetObject("chkA1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkA1.Checked = True
        Me.chkA1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkA1.Dock = CType(resources.GetObject("chkA1.Dock"), System.Windows.Forms.DockStyle)
        Me.chkA1.Enabled = CType(resources.GetObject("chkA1.Enabled"), Boolean)
        Me.chkA1.FlatStyle = CType(resources.GetObject("chkA1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkA1.Font = CType(resources.GetObject("chkA1.Font"), System.Drawing.Font)
        Me.chkA1.Image = CType(resources.GetObject("chkA1.Image"), System.Drawing.Image)
        Me.chkA1.ImageAlign = CType(resources.GetObject("chkA1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkA1.ImageIndex = CType(resources.GetObject("chkA1.ImageIndex"), Integer)
        Me.chkA1.ImeMode = CType(resources.GetObject("chkA1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkA1.Location = CType(resources.GetObject("chkA1.Location"), System.Drawing.Point)
        Me.chkA1.Name = "chkA1"
        Me.chkA1.RightToLeft = CType(resources.GetObject("chkA1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkA1.Size = CType(resources.GetObject("chkA1.Size"), System.Drawing.Size)
        Me.chkA1.TabIndex = CType(resources.GetObject("chkA1.TabIndex"), Integer)
        Me.chkA1.Text = resources.GetString("chkA1.Text")
        Me.chkA1.TextAlign = CType(resources.GetObject("chkA1.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkA1.Visible = CType(resources.GetObject("chkA1.Visible"), Boolean)
        '
        'chkA2
        '
        Me.chkA2.AccessibleDescription = resources.GetString("chkA2.AccessibleDescription")
        Me.chkA2.AccessibleName = resources.GetString("chkA2.AccessibleName")
        Me.chkA2.Anchor = CType(resources.GetObject("chkA2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkA2.Appearance = CType(resources.GetObject("chkA2.Appearance"), System.Windows.Forms.Appearance)
        Me.chkA2.BackgroundImage = CType(resources.GetObject("chkA2.BackgroundImage"), System.Drawing.Image)
        Me.chkA2.CheckAlign = CType(resources.GetObject("chkA2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkA2.Checked = True
        Me.chkA2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkA2.Dock = CType(resources.GetObject("chkA2.Dock"), System.Windows.Forms.DockStyle)
        Me.chkA2.Enabled = CType(resources.GetObject("chkA2.Enabled"), Boolean)
        Me.chkA2.FlatStyle = CType(resources.GetObject("chkA2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkA2.Font = CType(resources.GetObject("chkA2.Font"), System.Drawing.Font)
        Me.chkA2.Image = CType(resources.GetObject("chkA2.Image"), System.Drawing.Image)
        Me.chkA2.ImageAlign = CType(resources.GetObject("chkA2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkA2.ImageIndex = CType(resources.GetObject("chkA2.ImageIndex"), Integer)
        Me.chkA2.ImeMode = CType(resources.GetObject("chkA2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkA2.Location = CType(resources.GetObject("chkA2.Location"), System.Drawing.Point)
        Me.chkA2.Name = "chkA2"
        Me.chkA2.RightToLeft = CType(resources.GetObject("chkA2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkA2.Size = CType(resources.GetObject("chkA2.Size"), System.Drawing.Size)
        Me.chkA2.TabIndex = CType(resources.GetObject("chkA2.TabIndex"), Integer)
        Me.chkA2.Text = resources.GetString("chkA2.Text")
        Me.chkA2.TextAlign = CType(resources.GetObject("chkA2.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkA2.Visible = CType(resources.GetObject("chkA2.Visible"), Boolean)
        '
        'chkA3
        '
        Me.chkA3.AccessibleDescription = resources.GetString("chkA3.AccessibleDescription")
        Me.chkA3.AccessibleName = resources.GetString("chkA3.AccessibleName")
        Me.chkA3.Anchor = CType(resources.GetObject("chkA3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkA3.Appearance = CType(resources.GetObject("chkA3.Appearance"), System.Windows.Forms.Appearance)
        Me.chkA3.BackgroundImage = CType(resources.GetObject("chkA3.BackgroundImage"), System.Drawing.Image)
        Me.chkA3.CheckAlign = CType(resources.GetObject("chkA3.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkA3.Checked = True
        Me.chkA3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkA3.Dock = CType(resources.GetObject("chkA3.Dock"), System.Windows.Forms.DockStyle)
        Me.chkA3.Enabled = CType(resources.GetObject("chkA3.Enabled"), Boolean)
        Me.chkA3.FlatStyle = CType(resources.GetObject("chkA3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkA3.Font = CType(resources.GetObject("chkA3.Font"), System.Drawing.Font)
        Me.chkA3.Image = CType(resources.GetObject("chkA3.Image"), System.Drawing.Image)
        Me.chkA3.ImageAlign = CType(resources.GetObject("chkA3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkA3.ImageIndex = CType(resources.GetObject("chkA3.ImageIndex"), Integer)
        Me.chkA3.ImeMode = CType(resources.GetObject("chkA3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkA3.Location = CType(resources.GetObject("chkA3.Location"), System.Drawing.Point)
        Me.chkA3.Name = "chkA3"
        Me.chkA3.RightToLeft = CType(resources.GetObject("chkA3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkA3.Size = CType(resources.GetObject("chkA3.Size"), System.Drawing.Size)
        Me.chkA3.TabIndex = CType(resources.GetObject("chkA3.TabIndex"), Integer)
        Me.chkA3.Text = resources.GetString("chkA3.Text")
        Me.chkA3.TextAlign = CType(resources.GetObject("chkA3.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkA3.Visible = CType(resources.GetObject("chkA3.Visible"), Boolean)
        '
        'grpA2
        '
        Me.grpA2.AccessibleDescription = resources.GetString("grpA2.AccessibleDescription")
        Me.grpA2.AccessibleName = resources.GetString("grpA2.AccessibleName")
        Me.grpA2.Anchor = CType(resources.GetObject("grpA2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpA2.BackgroundImage = CType(resources.GetObject("grpA2.BackgroundImage"), System.Drawing.Image)
        Me.grpA2.Controls.Add(Me.optA2NO)
        Me.grpA2.Controls.Add(Me.optA2NC)
        Me.grpA2.Dock = CType(resources.GetObject("grpA2.Dock"), System.Windows.Forms.DockStyle)
        Me.grpA2.Enabled = CType(resources.GetObject("grpA2.Enabled"), Boolean)
        Me.grpA2.Font = CType(resources.GetObject("grpA2.Font"), System.Drawing.Font)
        Me.grpA2.ImeMode = CType(resources.GetObject("grpA2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpA2.Location = CType(resources.GetObject("grpA2.Location"), System.Drawing.Point)
        Me.grpA2.Name = "grpA2"
        Me.grpA2.RightToLeft = CType(resources.GetObject("grpA2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpA2.Size = CType(resources.GetObject("grpA2.Size"), System.Drawing.Size)
        Me.grpA2.TabIndex = CType(resources.GetObject("grpA2.TabIndex"), Integer)
        Me.grpA2.TabStop = False
        Me.grpA2.Text = resources.GetString("grpA2.Text")
        Me.grpA2.Visible = CType(resources.GetObject("grpA2.Visible"), Boolean)
        '
        'optA2NO
        '
        Me.optA2NO.AccessibleDescription = resources.GetString("optA2NO.AccessibleDescription")
        Me.optA2NO.AccessibleName = resources.GetString("optA2NO.AccessibleName")
        Me.optA2NO.Anchor = CType(resources.GetObject("optA2NO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optA2NO.Appearance = CType(resources.GetObject("optA2NO.Appearance"), System.Windows.Forms.Appearance)
        Me.optA2NO.BackgroundImage = CType(resources.GetObject("optA2NO.BackgroundImage"), System.Drawing.Image)
        Me.optA2NO.CheckAlign = CType(resources.GetObject("optA2NO.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optA2NO.Dock = CType(resources.GetObject("optA2NO.Dock"), System.Windows.Forms.DockStyle)
        Me.optA2NO.Enabled = CType(resources.GetObject("optA2NO.Enabled"), Boolean)
        Me.optA2NO.FlatStyle = CType(resources.GetObject("optA2NO.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optA2NO.Font = CType(resources.GetObject("optA2NO.Font"), System.Drawing.Font)
        Me.optA2NO.Image = CType(resources.GetObject("optA2NO.Image"), System.Drawing.Image)
        Me.optA2NO.ImageAlign = CType(resources.GetObject("optA2NO.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optA2NO.ImageIndex = CType(resources.GetObject("optA2NO.ImageIndex"), Integer)
        Me.optA2NO.ImeMode = CType(resources.GetObject("optA2NO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optA2NO.Location = CType(resources.GetObject("optA2NO.Location"), System.Drawing.Point)
        Me.optA2NO.Name = "optA2NO"
        Me.optA2NO.RightToLeft = CType(resources.GetObject("optA2NO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optA2NO.Size = CType(resources.GetObject("optA2NO.Size"), System.Drawing.Size)
        Me.optA2NO.TabIndex = CType(resources.GetObject("optA2NO.TabIndex"), Integer)
        Me.optA2NO.Text = resources.GetString("optA2NO.Text")
        Me.optA2NO.TextAlign = CType(resources.GetObject("optA2NO.TextAlign"), System.Drawing.ContentAlignment)
        Me.optA2NO.Visible = CType(resources.GetObject("optA2NO.Visible"), Boolean)
        '
        'optA2NC
        '
        Me.optA2NC.AccessibleDescription = resources.GetString("optA2NC.AccessibleDescription")
        Me.optA2NC.AccessibleName = resources.GetString("optA2NC.AccessibleName")
        Me.optA2NC.Anchor = CType(resources.GetObject("optA2NC.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optA2NC.Appearance = CType(resources.GetObject("optA2NC.Appearance"), System.Windows.Forms.Appearance)
        Me.optA2NC.BackgroundImage = CType(resources.GetObject("optA2NC.BackgroundImage"), System.Drawing.Image)
        Me.optA2NC.CheckAlign = CType(resources.GetObject("optA2NC.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optA2NC.Checked = True
        Me.optA2NC.Dock = CType(resources.GetObject("optA2NC.Dock"), System.Windows.Forms.DockStyle)
        Me.optA2NC.Enabled = CType(resources.GetObject("optA2NC.Enabled"), Boolean)
        Me.optA2NC.FlatStyle = CType(resources.GetObject("optA2NC.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optA2NC.Font = CType(resources.GetObject("optA2NC.Font"), System.Drawing.Font)
        Me.optA2NC.Image = CType(resources.GetObject("optA2NC.Image"), System.Drawing.Image)
        Me.optA2NC.ImageAlign = CType(resources.GetObject("optA2NC.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optA2NC.ImageIndex = CType(resources.GetObject("optA2NC.ImageIndex"), Integer)
        Me.optA2NC.ImeMode = CType(resources.GetObject("optA2NC.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optA2NC.Location = CType(resources.GetObject("optA2NC.Location"), System.Drawing.Point)
        Me.optA2NC.Name = "optA2NC"
        Me.optA2NC.RightToLeft = CType(resources.GetObject("optA2NC.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optA2NC.Size = CType(resources.GetObject("optA2NC.Size"), System.Drawing.Size)
        Me.optA2NC.TabIndex = CType(resources.GetObject("optA2NC.TabIndex"), Integer)
        Me.optA2NC.TabStop = True
        Me.optA2NC.Text = resources.GetString("optA2NC.Text")
        Me.optA2NC.TextAlign = CType(resources.GetObject("optA2NC.TextAlign"), System.Drawing.ContentAlignment)
        Me.optA2NC.Visible = CType(resources.GetObject("optA2NC.Visible"), Boolean)
        '
        'grpA3
        '
        Me.grpA3.AccessibleDescription = resources.GetString("grpA3.AccessibleDescription")
        Me.grpA3.AccessibleName = resources.GetString("grpA3.AccessibleName")
        Me.grpA3.Anchor = CType(resources.GetObject("grpA3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpA3.BackgroundImage = CType(resources.GetObject("grpA3.BackgroundImage"), System.Drawing.Image)
        Me.grpA3.Controls.Add(Me.optA3NO)
        Me.grpA3.Controls.Add(Me.optA3NC)
        Me.grpA3.Dock = CType(resources.GetObject("grpA3.Dock"), System.Windows.Forms.DockStyle)
        Me.grpA3.Enabled = CType(resources.GetObject("grpA3.Enabled"), Boolean)
        Me.grpA3.Font = CType(resources.GetObject("grpA3.Font"), System.Drawing.Font)
        Me.grpA3.ImeMode = CType(resources.GetObject("grpA3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpA3.Location = CType(resources.GetObject("grpA3.Location"), System.Drawing.Point)
        Me.grpA3.Name = "grpA3"
        Me.grpA3.RightToLeft = CType(resources.GetObject("grpA3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpA3.Size = CType(resources.GetObject("grpA3.Size"), System.Drawing.Size)
        Me.grpA3.TabIndex = CType(resources.GetObject("grpA3.TabIndex"), Integer)
        Me.grpA3.TabStop = False
        Me.grpA3.Text = resources.GetString("grpA3.Text")
        Me.grpA3.Visible = CType(resources.GetObject("grpA3.Visible"), Boolean)
        '
        'optA3NO
        '
        Me.optA3NO.AccessibleDescription = resources.GetString("optA3NO.AccessibleDescription")
        Me.optA3NO.AccessibleName = resources.GetString("optA3NO.AccessibleName")
        Me.optA3NO.Anchor = CType(resources.GetObject("optA3NO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optA3NO.Appearance = CType(resources.GetObject("optA3NO.Appearance"), System.Windows.Forms.Appearance)
        Me.optA3NO.BackgroundImage = CType(resources.GetObject("optA3NO.BackgroundImage"), System.Drawing.Image)
        Me.optA3NO.CheckAlign = CType(resources.GetObject("optA3NO.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optA3NO.Dock = CType(resources.GetObject("optA3NO.Dock"), System.Windows.Forms.DockStyle)
        Me.optA3NO.Enabled = CType(resources.GetObject("optA3NO.Enabled"), Boolean)
        Me.optA3NO.FlatStyle = CType(resources.GetObject("optA3NO.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optA3NO.Font = CType(resources.GetObject("optA3NO.Font"), System.Drawing.Font)
        Me.optA3NO.Image = CType(resources.GetObject("optA3NO.Image"), System.Drawing.Image)
        Me.optA3NO.ImageAlign = CType(resources.GetObject("optA3NO.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optA3NO.ImageIndex = CType(resources.GetObject("optA3NO.ImageIndex"), Integer)
        Me.optA3NO.ImeMode = CType(resources.GetObject("optA3NO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optA3NO.Location = CType(resources.GetObject("optA3NO.Location"), System.Drawing.Point)
        Me.optA3NO.Name = "optA3NO"
        Me.optA3NO.RightToLeft = CType(resources.GetObject("optA3NO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optA3NO.Size = CType(resources.GetObject("optA3NO.Size"), System.Drawing.Size)
        Me.optA3NO.TabIndex = CType(resources.GetObject("optA3NO.TabIndex"), Integer)
        Me.optA3NO.Text = resources.GetString("optA3NO.Text")
        Me.optA3NO.TextAlign = CType(resources.GetObject("optA3NO.TextAlign"), System.Drawing.ContentAlignment)
        Me.optA3NO.Visible = CType(resources.GetObject("optA3NO.Visible"), Boolean)
        '
        'optA3NC
        '
        Me.optA3NC.AccessibleDescription = resources.GetString("optA3NC.AccessibleDescription")
        Me.optA3NC.AccessibleName = resources.GetString("optA3NC.AccessibleName")
        Me.optA3NC.Anchor = CType(resources.GetObject("optA3NC.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optA3NC.Appearance = CType(resources.GetObject("optA3NC.Appearance"), System.Windows.Forms.Appearance)
        Me.optA3NC.BackgroundImage = CType(resources.GetObject("optA3NC.BackgroundImage"), System.Drawing.Image)
        Me.optA3NC.CheckAlign = CType(resources.GetObject("optA3NC.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optA3NC.Checked = True
        Me.optA3NC.Dock = CType(resources.GetObject("optA3NC.Dock"), System.Windows.Forms.DockStyle)
        Me.optA3NC.Enabled = CType(resources.GetObject("optA3NC.Enabled"), Boolean)
        Me.optA3NC.FlatStyle = CType(resources.GetObject("optA3NC.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optA3NC.Font = CType(resources.GetObject("optA3NC.Font"), System.Drawing.Font)
        Me.optA3NC.Image = CType(resources.GetObject("optA3NC.Image"), System.Drawing.Image)
        Me.optA3NC.ImageAlign = CType(resources.GetObject("optA3NC.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optA3NC.ImageIndex = CType(resources.GetObject("optA3NC.ImageIndex"), Integer)
        Me.optA3NC.ImeMode = CType(resources.GetObject("optA3NC.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optA3NC.Location = CType(resources.GetObject("optA3NC.Location"), System.Drawing.Point)
        Me.optA3NC.Name = "optA3NC"
        Me.optA3NC.RightToLeft = CType(resources.GetObject("optA3NC.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optA3NC.Size = CType(resources.GetObject("optA3NC.Size"), System.Drawing.Size)
        Me.optA3NC.TabIndex = CType(resources.GetObject("optA3NC.TabIndex"), Integer)
        Me.optA3NC.TabStop = True
        Me.optA3NC.Text = resources.GetString("optA3NC.Text")
        Me.optA3NC.TextAlign = CType(resources.GetObject("optA3NC.TextAlign"), System.Drawing.ContentAlignment)
        Me.optA3NC.Visible = CType(resources.GetObject("optA3NC.Visible"), Boolean)
        '
        'GroupBox5
        '
        Me.GroupBox5.AccessibleDescription = resources.GetString("GroupBox5.AccessibleDescription")
        Me.GroupBox5.AccessibleName = resources.GetString("GroupBox5.AccessibleName")
        Me.GroupBox5.Anchor = CType(resources.GetObject("GroupBox5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackgroundImage = CType(resources.GetObject("GroupBox5.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox5.Controls.Add(Me.optArmModeStatus)
        Me.GroupBox5.Controls.Add(Me.optArmModePulse)
        Me.GroupBox5.Dock = CType(resources.GetObject("GroupBox5.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox5.Enabled = CType(resources.GetObject("GroupBox5.Enabled"), Boolean)
        Me.GroupBox5.Font = CType(resources.GetObject("GroupBox5.Font"), System.Drawing.Font)
        Me.GroupBox5.ImeMode = CType(resources.GetObject("GroupBox5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox5.Location = CType(resources.GetObject("GroupBox5.Location"), System.Drawing.Point)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = CType(resources.GetObject("GroupBox5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox5.Size = CType(resources.GetObject("GroupBox5.Size"), System.Drawing.Size)
        Me.GroupBox5.TabIndex = CType(resources.GetObject("GroupBox5.TabIndex"), Integer)
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = resources.GetString("GroupBox5.Text")
        Me.GroupBox5.Visible = CType(resources.GetObject("GroupBox5.Visible"), Boolean)
        '
        'optArmModeStatus
        '
        Me.optArmModeStatus.AccessibleDescription = resources.GetString("optArmModeStatus.AccessibleDescription")
        Me.optArmModeStatus.AccessibleName = resources.GetString("optArmModeStatus.AccessibleName")
        Me.optArmModeStatus.Anchor = CType(resources.GetObject("optArmModeStatus.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optArmModeStatus.Appearance = CType(resources.GetObject("optArmModeStatus.Appearance"), System.Windows.Forms.Appearance)
        Me.optArmModeStatus.BackgroundImage = CType(resources.GetObject("optArmModeStatus.BackgroundImage"), System.Drawing.Image)
        Me.optArmModeStatus.CheckAlign = CType(resources.GetObject("optArmModeStatus.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optArmModeStatus.Dock = CType(resources.GetObject("optArmModeStatus.Dock"), System.Windows.Forms.DockStyle)
        Me.optArmModeStatus.Enabled = CType(resources.GetObject("optArmModeStatus.Enabled"), Boolean)
        Me.optArmModeStatus.FlatStyle = CType(resources.GetObject("optArmModeStatus.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optArmModeStatus.Font = CType(resources.GetObject("optArmModeStatus.Font"), System.Drawing.Font)
        Me.optArmModeStatus.Image = CType(resources.GetObject("optArmModeStatus.Image"), System.Drawing.Image)
        Me.optArmModeStatus.ImageAlign = CType(resources.GetObject("optArmModeStatus.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optArmModeStatus.ImageIndex = CType(resources.GetObject("optArmModeStatus.ImageIndex"), Integer)
        Me.optArmModeStatus.ImeMode = CType(resources.GetObject("optArmModeStatus.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optArmModeStatus.Location = CType(resources.GetObject("optArmModeStatus.Location"), System.Drawing.Point)
        Me.optArmModeStatus.Name = "optArmModeStatus"
        Me.optArmModeStatus.RightToLeft = CType(resources.GetObject("optArmModeStatus.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optArmModeStatus.Size = CType(resources.GetObject("optArmModeStatus.Size"), System.Drawing.Size)
        Me.optArmModeStatus.TabIndex = CType(resources.GetObject("optArmModeStatus.TabIndex"), Integer)
        Me.optArmModeStatus.Text = resources.GetString("optArmModeStatus.Text")
        Me.optArmModeStatus.TextAlign = CType(resources.GetObject("optArmModeStatus.TextAlign"), System.Drawing.ContentAlignment)
        Me.optArmModeStatus.Visible = CType(resources.GetObject("optArmModeStatus.Visible"), Boolean)
        '
        'optArmModePulse
        '
        Me.optArmModePulse.AccessibleDescription = resources.GetString("optArmModePulse.AccessibleDescription")
        Me.optArmModePulse.AccessibleName = resources.GetString("optArmModePulse.AccessibleName")
        Me.optArmModePulse.Anchor = CType(resources.GetObject("optArmModePulse.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optArmModePulse.Appearance = CType(resources.GetObject("optArmModePulse.Appearance"), System.Windows.Forms.Appearance)
        Me.optArmModePulse.BackgroundImage = CType(resources.GetObject("optArmModePulse.BackgroundImage"), System.Drawing.Image)
        Me.optArmModePulse.CheckAlign = CType(resources.GetObject("optArmModePulse.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optArmModePulse.Checked = True
        Me.optArmModePulse.Dock = CType(resources.GetObject("optArmModePulse.Dock"), System.Windows.Forms.DockStyle)
        Me.optArmModePulse.Enabled = CType(resources.GetObject("optArmModePulse.Enabled"), Boolean)
        Me.optArmModePulse.FlatStyle = CType(resources.GetObject("optArmModePulse.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optArmModePulse.Font = CType(resources.GetObject("optArmModePulse.Font"), System.Drawing.Font)
        Me.optArmModePulse.Image = CType(resources.GetObject("optArmModePulse.Image"), System.Drawing.Image)
        Me.optArmModePulse.ImageAlign = CType(resources.GetObject("optArmModePulse.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optArmModePulse.ImageIndex = CType(resources.GetObject("optArmModePulse.ImageIndex"), Integer)
        Me.optArmModePulse.ImeMode = CType(resources.GetObject("optArmModePulse.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optArmModePulse.Location = CType(resources.GetObject("optArmModePulse.Location"), System.Drawing.Point)
        Me.optArmModePulse.Name = "optArmModePulse"
        Me.optArmModePulse.RightToLeft = CType(resources.GetObject("optArmModePulse.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optArmModePulse.Size = CType(resources.GetObject("optArmModePulse.Size"), System.Drawing.Size)
        Me.optArmModePulse.TabIndex = CType(resources.GetObject("optArmModePulse.TabIndex"), Integer)
        Me.optArmModePulse.TabStop = True
        Me.optArmModePulse.Text = resources.GetString("optArmModePulse.Text")
        Me.optArmModePulse.TextAlign = CType(resources.GetObject("optArmModePulse.TextAlign"), System.Drawing.ContentAlignment)
        Me.optArmModePulse.Visible = CType(resources.GetObject("optArmModePulse.Visible"), Boolean)
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
        Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.nudAlarmOutput)
        Me.GroupBox2.Controls.Add(Me.nudDisarmDelay)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.nudArmDelay)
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
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = resources.GetString("GroupBox3.AccessibleDescription")
        Me.GroupBox3.AccessibleName = resources.GetString("GroupBox3.AccessibleName")
        Me.GroupBox3.Anchor = CType(resources.GetObject("GroupBox3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackgroundImage = CType(resources.GetObject("GroupBox3.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox3.Controls.Add(Me.lblInfo)
        Me.GroupBox3.Dock = CType(resources.GetObject("GroupBox3.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox3.Enabled = CType(resources.GetObject("GroupBox3.Enabled"), Boolean)
        Me.GroupBox3.Font = CType(resources.GetObject("GroupBox3.Font"), System.Drawing.Font)
        Me.GroupBox3.ImeMode = CType(resources.GetObject("GroupBox3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox3.Location = CType(resources.GetObject("GroupBox3.Location"), System.Drawing.Point)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = CType(resources.GetObject("GroupBox3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox3.Size = CType(resources.GetObject("GroupBox3.Size"), System.Drawing.Size)
        Me.GroupBox3.TabIndex = CType(resources.GetObject("GroupBox3.TabIndex"), Integer)
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = resources.GetString("GroupBox3.Text")
        Me.GroupBox3.Visible = CType(resources.GetObject("GroupBox3.Visible"), Boolean)
        '
        'dfrmArmMode
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox5)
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
        Me.Name = "dfrmArmMode"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.nudAlarmOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudArmDelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDisarmDelay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.grpA1.ResumeLayout(False)
        Me.grpA2.ResumeLayout(False)
        Me.grpA3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
