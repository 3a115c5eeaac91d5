Partial Class dfrmControlSeg
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbof_ControlSegID As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkMonday As System.Windows.Forms.CheckBox
    Friend WithEvents chkTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkThursday As System.Windows.Forms.CheckBox
    Friend WithEvents chkFriday As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents chkSunday As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dateBeginHMS1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dateEndHMS1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents dateBeginHMS2 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents dateEndHMS2 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents dateBeginHMS3 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents dateEndHMS3 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtf_ControlSegName As System.Windows.Forms.TextBox
    Friend WithEvents gpbTime As System.Windows.Forms.GroupBox
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cbof_ControlSegIDLinked As System.Windows.Forms.ComboBox
    Friend WithEvents grpNextLinkedProfile As System.Windows.Forms.GroupBox
    Friend WithEvents chkHolidayControl As System.Windows.Forms.CheckBox

    'NOTA: El Diseñador de Windows Forms requiere el siguiente procedimiento
    '
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmControlSeg))
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbof_ControlSegID = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkMonday = New System.Windows.Forms.CheckBox
        Me.chkTuesday = New System.Windows.Forms.CheckBox
        Me.chkWednesday = New System.Windows.Forms.CheckBox
        Me.chkThursday = New System.Windows.Forms.CheckBox
        Me.chkFriday = New System.Windows.Forms.CheckBox
        Me.chkSaturday = New System.Windows.Forms.CheckBox
        Me.chkSunday = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dateBeginHMS1 = New C1.Win.C1Input.C1DateEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.dateEndHMS1 = New C1.Win.C1Input.C1DateEdit
        Me.dateBeginHMS2 = New C1.Win.C1Input.C1DateEdit
        Me.dateEndHMS2 = New C1.Win.C1Input.C1DateEdit
        Me.dateBeginHMS3 = New C1.Win.C1Input.C1DateEdit
        Me.dateEndHMS3 = New C1.Win.C1Input.C1DateEdit
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtf_ControlSegName = New System.Windows.Forms.TextBox
        Me.gpbTime = New System.Windows.Forms.GroupBox
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker
        Me.dtpBegin = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cbof_ControlSegIDLinked = New System.Windows.Forms.ComboBox
        Me.grpNextLinkedProfile = New System.Windows.Forms.GroupBox
        Me.chkHolidayControl = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dateBeginHMS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateEndHMS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateBeginHMS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateEndHMS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateBeginHMS3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateEndHMS3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbTime.SuspendLayout()
        Me.grpNextLinkedProfile.SuspendLayout()
        Me.SuspendLayout()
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
        'cbof_ControlSegID
        '
        Me.cbof_ControlSegID.AccessibleDescription = resources.GetString("cbof_ControlSegID.AccessibleDescription")
        Me.cbof_ControlSegID.AccessibleName = resources.GetString("cbof_ControlSegID.AccessibleName")
        Me.cbof_ControlSegID.Anchor = CType(resources.GetObject("cbof_ControlSegID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbof_ControlSegID.BackgroundImage = CType(resources.GetObject("cbof_ControlSegID.BackgroundImage"), System.Drawing.Image)
        Me.cbof_ControlSegID.Dock = CType(resources.GetObject("cbof_ControlSegID.Dock"), System.Windows.Forms.DockStyle)
        Me.cbof_ControlSegID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbof_ControlSegID.Enabled = CType(resources.GetObject("cbof_ControlSegID.Enabled"), Boolean)
        Me.cbof_ControlSegID.Font = CType(resources.GetObject("cbof_ControlSegID.Font"), System.Drawing.Font)
        Me.cbof_ControlSegID.ImeMode = CType(resources.GetObject("cbof_ControlSegID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbof_ControlSegID.IntegralHeight = CType(resources.GetObject("cbof_ControlSegID.IntegralHeight"), Boolean)
        Me.cbof_ControlSegID.ItemHeight = CType(resources.GetObject("cbof_ControlSegID.ItemHeight"), Integer)
        Me.cbof_ControlSegID.Location = CType(resources.GetObject("cbof_ControlSegID.Location"), System.Drawing.Point)
        Me.cbof_ControlSegID.MaxDropDownItems = CType(resources.GetObject("cbof_ControlSegID.MaxDropDownItems"), Integer)
        Me.cbof_ControlSegID.MaxLength = CType(resources.GetObject("cbof_ControlSegID.MaxLength"), Integer)
        Me.cbof_ControlSegID.Name = "cbof_ControlSegID"
        Me.cbof_ControlSegID.RightToLeft = CType(resources.GetObject("cbof_ControlSegID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cbof_ControlSegID.Size = CType(resources.GetObject("cbof_ControlSegID.Size"), System.Drawing.Size)
        Me.cbof_ControlSegID.TabIndex = CType(resources.GetObject("cbof_ControlSegID.TabIndex"), Integer)
        Me.cbof_ControlSegID.Text = resources.GetString("cbof_ControlSegID.Text")
        Me.cbof_ControlSegID.Visible = CType(resources.GetObject("cbof_ControlSegID.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.chkMonday)
        Me.GroupBox1.Controls.Add(Me.chkTuesday)
        Me.GroupBox1.Controls.Add(Me.chkWednesday)
        Me.GroupBox1.Controls.Add(Me.chkThursday)
        Me.GroupBox1.Controls.Add(Me.chkFriday)
        Me.GroupBox1.Controls.Add(Me.chkSaturday)
        Me.GroupBox1.Controls.Add(Me.chkSunday)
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
        'chkMonday
        '
        Me.chkMonday.AccessibleDescription = resources.GetString("chkMonday.AccessibleDescription")
        Me.chkMonday.AccessibleName = resources.GetString("chkMonday.AccessibleName")
        Me.chkMonday.Anchor = CType(resources.GetObject("chkMonday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkMonday.Appearance = CType(resources.GetObject("chkMonday.Appearance"), System.Windows.Forms.Appearance)
        Me.chkMonday.BackgroundImage = CType(resources.GetObject("chkMonday.BackgroundImage"), System.Drawing.Image)
        Me.chkMonday.CheckAlign = CType(resources.GetObject("chkMonday.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkMonday.Checked = True
        Me.chkMonday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMonday.Dock = CType(resources.GetObject("chkMonday.Dock"), System.Windows.Forms.DockStyle)
        Me.chkMonday.Enabled = CType(resources.GetObject("chkMonday.Enabled"), Boolean)
        Me.chkMonday.FlatStyle = CType(resources.GetObject("chkMonday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkMonday.Font = CType(resources.GetObject("chkMonday.Font"), System.Drawing.Font)
        Me.chkMonday.Image = CType(resources.GetObject("chkMonday.Image"), System.Drawing.Image)
        Me.chkMonday.ImageAlign = CType(resources.GetObject("chkMonday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkMonday.ImageIndex = CType(resources.GetObject("chkMonday.ImageIndex"), Integer)
        Me.chkMonday.ImeMode = CType(resources.GetObject("chkMonday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkMonday.Location = CType(resources.GetObject("chkMonday.Location"), System.Drawing.Point)
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.RightToLeft = CType(resources.GetObject("chkMonday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkMonday.Size = CType(resources.GetObject("chkMonday.Size"), System.Drawing.Size)
        Me.chkMonday.TabIndex = CType(resources.GetObject("chkMonday.TabIndex"), Integer)
        Me.chkMonday.Text = resources.GetString("chkMonday.Text")
        Me.chkMonday.TextAlign = CType(resources.GetObject("chkMonday.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkMonday.Visible = CType(resources.GetObject("chkMonday.Visible"), Boolean)
        '
        'chkTuesday
        '
        Me.chkTuesday.AccessibleDescription = resources.GetString("chkTuesday.AccessibleDescription")
        Me.chkTuesday.AccessibleName = resources.GetString("chkTuesday.AccessibleName")
        Me.chkTuesday.Anchor = CType(resources.GetObject("chkTuesday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkTuesday.Appearance = CType(resources.GetObject("chkTuesday.Appearance"), System.Windows.Forms.Appearance)
        Me.chkTuesday.BackgroundImage = CType(resources.GetObject("chkTuesday.BackgroundImage"), System.Drawing.Image)
        Me.chkTuesday.CheckAlign = CType(resources.GetObject("chkTuesday.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkTuesday.Checked = True
        Me.chkTuesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTuesday.Dock = CType(resources.GetObject("chkTuesday.Dock"), System.Windows.Forms.DockStyle)
        Me.chkTuesday.Enabled = CType(resources.GetObject("chkTuesday.Enabled"), Boolean)
        Me.chkTuesday.FlatStyle = CType(resources.GetObject("chkTuesday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkTuesday.Font = CType(resources.GetObject("chkTuesday.Font"), System.Drawing.Font)
        Me.chkTuesday.Image = CType(resources.GetObject("chkTuesday.Image"), System.Drawing.Image)
        Me.chkTuesday.ImageAlign = CType(resources.GetObject("chkTuesday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkTuesday.ImageIndex = CType(resources.GetObject("chkTuesday.ImageIndex"), Integer)
        Me.chkTuesday.ImeMode = CType(resources.GetObject("chkTuesday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkTuesday.Location = CType(resources.GetObject("chkTuesday.Location"), System.Drawing.Point)
        Me.chkTuesday.Name = "chkTuesday"
        Me.chkTuesday.RightToLeft = CType(resources.GetObject("chkTuesday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkTuesday.Size = CType(resources.GetObject("chkTuesday.Size"), System.Drawing.Size)
        Me.chkTuesday.TabIndex = CType(resources.GetObject("chkTuesday.TabIndex"), Integer)
        Me.chkTuesday.Text = resources.GetString("chkTuesday.Text")
        Me.chkTuesday.TextAlign = CType(resources.GetObject("chkTuesday.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkTuesday.Visible = CType(resources.GetObject("chkTuesday.Visible"), Boolean)
        '
        'chkWednesday
        '
        Me.chkWednesday.AccessibleDescription = resources.GetString("chkWednesday.AccessibleDescription")
        Me.chkWednesday.AccessibleName = resources.GetString("chkWednesday.AccessibleName")
        Me.chkWednesday.Anchor = CType(resources.GetObject("chkWednesday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkWednesday.Appearance = CType(resources.GetObject("chkWednesday.Appearance"), System.Windows.Forms.Appearance)
        Me.chkWednesday.BackgroundImage = CType(resources.GetObject("chkWednesday.BackgroundImage"), System.Drawing.Image)
        Me.chkWednesday.CheckAlign = CType(resources.GetObject("chkWednesday.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkWednesday.Checked = True
        Me.chkWednesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWednesday.Dock = CType(resources.GetObject("chkWednesday.Dock"), System.Windows.Forms.DockStyle)
        Me.chkWednesday.Enabled = CType(resources.GetObject("chkWednesday.Enabled"), Boolean)
        Me.chkWednesday.FlatStyle = CType(resources.GetObject("chkWednesday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkWednesday.Font = CType(resources.GetObject("chkWednesday.Font"), System.Drawing.Font)
        Me.chkWednesday.Image = CType(resources.GetObject("chkWednesday.Image"), System.Drawing.Image)
        Me.chkWednesday.ImageAlign = CType(resources.GetObject("chkWednesday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkWednesday.ImageIndex = CType(resources.GetObject("chkWednesday.ImageIndex"), Integer)
        Me.chkWednesday.ImeMode = CType(resources.GetObject("chkWednesday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkWednesday.Location = CType(resources.GetObject("chkWednesday.Location"), System.Drawing.Point)
        Me.chkWednesday.Name = "chkWednesday"
        Me.chkWednesday.RightToLeft = CType(resources.GetObject("chkWednesday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkWednesday.Size = CType(resources.GetObject("chkWednesday.Size"), System.Drawing.Size)
        Me.chkWednesday.TabIndex = CType(resources.GetObject("chkWednesday.TabIndex"), Integer)
        Me.chkWednesday.Text = resources.GetString("chkWednesday.Text")
        Me.chkWednesday.TextAlign = CType(resources.GetObject("chkWednesday.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkWednesday.Visible = CType(resources.GetObject("chkWednesday.Visible"), Boolean)
        '
        'chkThursday
        '
        Me.chkThursday.AccessibleDescription = resources.GetString("chkThursday.AccessibleDescription")
        Me.chkThursday.AccessibleName = resources.GetString("chkThursday.AccessibleName")
        Me.chkThursday.Anchor = CType(resources.GetObject("chkThursday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkThursday.Appearance = CType(resources.GetObject("chkThursday.Appearance"), System.Windows.Forms.Appearance)
        Me.chkThursday.BackgroundImage = CType(resources.GetObject("chkThursday.BackgroundImage"), System.Drawing.Image)
        Me.chkThursday.CheckAlign = CType(resources.GetObject("chkThursday.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkThursday.Checked = True
        Me.chkThursday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThursday.Dock = CType(resources.GetObject("chkThursday.Dock"), System.Windows.Forms.DockStyle)
        Me.chkThursday.Enabled = CType(resources.GetObject("chkThursday.Enabled"), Boolean)
        Me.chkThursday.FlatStyle = CType(resources.GetObject("chkThursday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkThursday.Font = CType(resources.GetObject("chkThursday.Font"), System.Drawing.Font)
        Me.chkThursday.Image = CType(resources.GetObject("chkThursday.Image"), System.Drawing.Image)
        Me.chkThursday.ImageAlign = CType(resources.GetObject("chkThursday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkThursday.ImageIndex = CType(resources.GetObject("chkThursday.ImageIndex"), Integer)
        Me.chkThursday.ImeMode = CType(resources.GetObject("chkThursday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkThursday.Location = CType(resources.GetObject("chkThursday.Location"), System.Drawing.Point)
        Me.chkThursday.Name = "chkThursday"
        Me.chkThursday.RightToLeft = CType(resources.GetObject("chkThursday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkThursday.Size = CType(resources.GetObject("chkThursday.Size"), System.Drawing.Size)
        Me.chkThursday.TabIndex = CType(resources.GetObject("chkThursday.TabIndex"), Integer)
        Me.chkThursday.Text = resources.GetString("chkThursday.Text")
        Me.chkThursday.TextAlign = CType(resources.GetObject("chkThursday.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkThursday.Visible = CType(resources.GetObject("chkThursday.Visible"), Boolean)
        '
        'chkFriday
        '
        Me.chkFriday.AccessibleDescription = resources.GetString("chkFriday.AccessibleDescription")
        Me.chkFriday.AccessibleName = resources.GetString("chkFriday.AccessibleName")
        Me.chkFriday.Anchor = CType(resources.GetObject("chkFriday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkFriday.Appearance = CType(resources.GetObject("chkFriday.Appearance"), System.Windows.Forms.Appearance)
        Me.chkFriday.BackgroundImage = CType(resources.GetObject("chkFriday.BackgroundImage"), System.Drawing.Image)
        Me.chkFriday.CheckAlign = CType(resources.GetObject("chkFriday.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkFriday.Checked = True
        Me.chkFriday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFriday.Dock = CType(resources.GetObject("chkFriday.Dock"), System.Windows.Forms.DockStyle)
        Me.chkFriday.Enabled = CType(resources.GetObject("chkFriday.Enabled"), Boolean)
        Me.chkFriday.FlatStyle = CType(resources.GetObject("chkFriday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkFriday.Font = CType(resources.GetObject("chkFriday.Font"), System.Drawing.Font)
        Me.chkFriday.Image = CType(resources.GetObject("chkFriday.Image"), System.Drawing.Image)
        Me.chkFriday.ImageAlign = CType(resources.GetObject("chkFriday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkFriday.ImageIndex = CType(resources.GetObject("chkFriday.ImageIndex"), Integer)
        Me.chkFriday.ImeMode = CType(resources.GetObject("chkFriday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkFriday.Location = CType(resources.GetObject("chkFriday.Location"), System.Drawing.Point)
        Me.chkFriday.Name = "chkFriday"
        Me.chkFriday.RightToLeft = CType(resources.GetObject("chkFriday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkFriday.Size = CType(resources.GetObject("chkFriday.Size"), System.Drawing.Size)
        Me.chkFriday.TabIndex = CType(resources.GetObject("chkFriday.TabIndex"), Integer)
        Me.chkFriday.Text = resources.GetString("chkFriday.Text")
        Me.chkFriday.TextAlign = CType(resources.GetObject("chkFriday.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkFriday.Visible = CType(resources.GetObject("chkFriday.Visible"), Boolean)
        '
        'chkSaturday
        '
        Me.chkSaturday.AccessibleDescription = resources.GetString("chkSaturday.AccessibleDescription")
        Me.chkSaturday.AccessibleName = resources.GetString("chkSaturday.AccessibleName")
        Me.chkSaturday.Anchor = CType(resources.GetObject("chkSaturday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkSaturday.Appearance = CType(resources.GetObject("chkSaturday.Appearance"), System.Windows.Forms.Appearance)
        Me.chkSaturday.BackgroundImage = CType(resources.GetObject("chkSaturday.BackgroundImage"), System.Drawing.Image)
        Me.chkSaturday.CheckAlign = CType(resources.GetObject("chkSaturday.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkSaturday.Checked = True
        Me.chkSaturday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaturday.Dock = CType(resources.GetObject("chkSaturday.Dock"), System.Windows.Forms.DockStyle)
        Me.chkSaturday.Enabled = CType(resources.GetObject("chkSaturday.Enabled"), Boolean)
        Me.chkSaturday.FlatStyle = CType(resources.GetObject("chkSaturday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkSaturday.Font = CType(resources.GetObject("chkSaturday.Font"), System.Drawing.Font)
        Me.chkSaturday.Image = CType(resources.GetObject("chkSaturday.Image"), System.Drawing.Image)
        Me.chkSaturday.ImageAlign = CType(resources.GetObject("chkSaturday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkSaturday.ImageIndex = CType(resources.GetObject("chkSaturday.ImageIndex"), Integer)
        Me.chkSaturday.ImeMode = CType(resources.GetObject("chkSaturday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkSaturday.Location = CType(resources.GetObject("chkSaturday.Location"), System.Drawing.Point)
        Me.chkSaturday.Name = "chkSaturday"
        Me.chkSaturday.RightToLeft = CType(resources.GetObject("chkSaturday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkSaturday.Size = CType(resources.GetObject("chkSaturday.Size"), System.Drawing.Size)
        Me.chkSaturday.TabIndex = CType(resources.GetObject("chkSaturday.TabIndex"), Integer)
        Me.chkSaturday.Text = resources.GetString("chkSaturday.Text")
        Me.chkSaturday.TextAlign = CType(resources.GetObject("chkSaturday.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkSaturday.Visible = CType(resources.GetObject("chkSaturday.Visible"), Boolean)
        '
        'chkSunday
        '
        Me.chkSunday.AccessibleDescription = resources.GetString("chkSunday.AccessibleDescription")
        Me.chkSunday.AccessibleName = resources.GetString("chkSunday.AccessibleName")
        Me.chkSunday.Anchor = CType(resources.GetObject("chkSunday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkSunday.Appearance = CType(resources.GetObject("chkSunday.Appearance"), System.Windows.Forms.Appearance)
        Me.chkSunday.BackgroundImage = CType(resources.GetObject("chkSunday.BackgroundImage"), System.Drawing.Image)
        Me.chkSunday.CheckAlign = CType(resources.GetObject("chkSunday.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkSunday.Checked = True
        Me.chkSunday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSunday.Dock = CType(resources.GetObject("chkSunday.Dock"), System.Windows.Forms.DockStyle)
        Me.chkSunday.Enabled = CType(resources.GetObject("chkSunday.Enabled"), Boolean)
        Me.chkSunday.FlatStyle = CType(resources.GetObject("chkSunday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkSunday.Font = CType(resources.GetObject("chkSunday.Font"), System.Drawing.Font)
        Me.chkSunday.Image = CType(resources.GetObject("chkSunday.Image"), System.Drawing.Image)
        Me.chkSunday.ImageAlign = CType(resources.GetObject("chkSunday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkSunday.ImageIndex = CType(resources.GetObject("chkSunday.ImageIndex"), Integer)
        Me.chkSunday.ImeMode = CType(resources.GetObject("chkSunday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkSunday.Location = CType(resources.GetObject("chkSunday.Location"), System.Drawing.Point)
        Me.chkSunday.Name = "chkSunday"
        Me.chkSunday.RightToLeft = CType(resources.GetObject("chkSunday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkSunday.Size = CType(resources.GetObject("chkSunday.Size"), System.Drawing.Size)
        Me.chkSunday.TabIndex = CType(resources.GetObject("chkSunday.TabIndex"), Integer)
        Me.chkSunday.Text = resources.GetString("chkSunday.Text")
        Me.chkSunday.TextAlign = CType(resources.GetObject("chkSunday.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkSunday.Visible = CType(resources.GetObject("chkSunday.Visible"), Boolean)
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
        Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.dateBeginHMS1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.dateEndHMS1)
        Me.GroupBox2.Controls.Add(Me.dateBeginHMS2)
        Me.GroupBox2.Controls.Add(Me.dateEndHMS2)
        Me.GroupBox2.Controls.Add(Me.dateBeginHMS3)
        Me.GroupBox2.Controls.Add(Me.dateEndHMS3)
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
        'dateBeginHMS1
        '
        Me.dateBeginHMS1.AcceptsEscape = CType(resources.GetObject("dateBeginHMS1.AcceptsEscape"), Boolean)
        Me.dateBeginHMS1.AccessibleDescription = resources.GetString("dateBeginHMS1.AccessibleDescription")
        Me.dateBeginHMS1.AccessibleName = resources.GetString("dateBeginHMS1.AccessibleName")
        Me.dateBeginHMS1.Anchor = CType(resources.GetObject("dateBeginHMS1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dateBeginHMS1.AutoSize = CType(resources.GetObject("dateBeginHMS1.AutoSize"), Boolean)
        Me.dateBeginHMS1.BackgroundImage = CType(resources.GetObject("dateBeginHMS1.BackgroundImage"), System.Drawing.Image)
        Me.dateBeginHMS1.BorderStyle = CType(resources.GetObject("dateBeginHMS1.BorderStyle"), System.Windows.Forms.BorderStyle)
        '
        '
        '
        Me.dateBeginHMS1.Calendar.AccessibleDescription = resources.GetString("dateBeginHMS1.Calendar.AccessibleDescription")
        Me.dateBeginHMS1.Calendar.AccessibleName = resources.GetString("dateBeginHMS1.Calendar.AccessibleName")
        Me.dateBeginHMS1.Calendar.AnnuallyBoldedDates = CType(resources.GetObject("dateBeginHMS1.Calendar.AnnuallyBoldedDates"), System.DateTime())
        Me.dateBeginHMS1.Calendar.BackgroundImage = CType(resources.GetObject("dateBeginHMS1.Calendar.BackgroundImage"), System.Drawing.Image)
        Me.dateBeginHMS1.Calendar.BoldedDates = CType(resources.GetObject("dateBeginHMS1.Calendar.BoldedDates"), System.DateTime())
        Me.dateBeginHMS1.Calendar.CalendarDimensions = CType(resources.GetObject("dateBeginHMS1.Calendar.CalendarDimensions"), System.Drawing.Size)
        Me.dateBeginHMS1.Calendar.Enabled = CType(resources.GetObject("dateBeginHMS1.Calendar.Enabled"), Boolean)
        Me.dateBeginHMS1.Calendar.FirstDayOfWeek = CType(resources.GetObject("dateBeginHMS1.Calendar.FirstDayOfWeek"), System.Windows.Forms.Day)
        Me.dateBeginHMS1.Calendar.Font = CType(resources.GetObject("dateBeginHMS1.Calendar.Font"), System.Drawing.Font)
        Me.dateBeginHMS1.Calendar.ImeMode = CType(resources.GetObject("dateBeginHMS1.Calendar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dateBeginHMS1.Calendar.MonthlyBoldedDates = CType(resources.GetObject("dateBeginHMS1.Calendar.MonthlyBoldedDates"), System.DateTime())
        Me.dateBeginHMS1.Calendar.RightToLeft = CType(resources.GetObject("dateBeginHMS1.Calendar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dateBeginHMS1.Calendar.ShowClearButton = CType(resources.GetObject("dateBeginHMS1.Calendar.ShowClearButton"), Boolean)
        Me.dateBeginHMS1.Calendar.ShowTodayButton = CType(resources.GetObject("dateBeginHMS1.Calendar.ShowTodayButton"), Boolean)
        Me.dateBeginHMS1.Calendar.ShowWeekNumbers = CType(resources.GetObject("dateBeginHMS1.Calendar.ShowWeekNumbers"), Boolean)
        Me.dateBeginHMS1.Calendar.UIStrings.Content = CType(resources.GetObject("dateBeginHMS1.Calendar.UIStrings.Content"), String())
        Me.dateBeginHMS1.CaseSensitive = CType(resources.GetObject("dateBeginHMS1.CaseSensitive"), Boolean)
        Me.dateBeginHMS1.CopyWithLiterals = CType(resources.GetObject("dateBeginHMS1.CopyWithLiterals"), Boolean)
        Me.dateBeginHMS1.Culture = CType(resources.GetObject("dateBeginHMS1.Culture"), Integer)
        Me.dateBeginHMS1.CurrentTimeZone = CType(resources.GetObject("dateBeginHMS1.CurrentTimeZone"), Boolean)
        Me.dateBeginHMS1.CustomFormat = resources.GetString("dateBeginHMS1.CustomFormat")
        Me.dateBeginHMS1.DaylightTimeAdjustment = CType(resources.GetObject("dateBeginHMS1.DaylightTimeAdjustment"), C1.Win.C1Input.DaylightTimeAdjustmentEnum)
        Me.dateBeginHMS1.DisplayFormat.CustomFormat = resources.GetString("dateBeginHMS1.DisplayFormat.CustomFormat")
        Me.dateBeginHMS1.DisplayFormat.FormatType = CType(resources.GetObject("dateBeginHMS1.DisplayFormat.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.dateBeginHMS1.DisplayFormat.Inherit = CType(resources.GetObject("dateBeginHMS1.DisplayFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.dateBeginHMS1.DisplayFormat.NullText = resources.GetString("dateBeginHMS1.DisplayFormat.NullText")
        Me.dateBeginHMS1.DisplayFormat.TrimEnd = CType(resources.GetObject("dateBeginHMS1.DisplayFormat.TrimEnd"), Boolean)
        Me.dateBeginHMS1.DisplayFormat.TrimStart = CType(resources.GetObject("dateBeginHMS1.DisplayFormat.TrimStart"), Boolean)
        Me.dateBeginHMS1.Dock = CType(resources.GetObject("dateBeginHMS1.Dock"), System.Windows.Forms.DockStyle)
        Me.dateBeginHMS1.DropDownFormAlign = CType(resources.GetObject("dateBeginHMS1.DropDownFormAlign"), C1.Win.C1Input.DropDownFormAlignmentEnum)
        Me.dateBeginHMS1.EditFormat.CustomFormat = resources.GetString("dateBeginHMS1.EditFormat.CustomFormat")
        Me.dateBeginHMS1.EditFormat.FormatType = CType(resources.GetObject("dateBeginHMS1.EditFormat.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.dateBeginHMS1.EditFormat.Inherit = CType(resources.GetObject("dateBeginHMS1.EditFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.dateBeginHMS1.EditFormat.NullText = resources.GetString("dateBeginHMS1.EditFormat.NullText")
        Me.dateBeginHMS1.EditFormat.TrimEnd = CType(resources.GetObject("dateBeginHMS1.EditFormat.TrimEnd"), Boolean)
        Me.dateBeginHMS1.EditFormat.TrimStart = CType(resources.GetObject("dateBeginHMS1.EditFormat.TrimStart"), Boolean)
        Me.dateBeginHMS1.EditMask = resources.GetString("dateBeginHMS1.EditMask")
        Me.dateBeginHMS1.EmptyAsNull = CType(resources.GetObject("dateBeginHMS1.EmptyAsNull"), Boolean)
        Me.dateBeginHMS1.Enabled = CType(resources.GetObject("dateBeginHMS1.Enabled"), Boolean)
        Me.dateBeginHMS1.ErrorInfo.BeepOnError = CType(resources.GetObject("dateBeginHMS1.ErrorInfo.BeepOnError"), Boolean)
        Me.dateBeginHMS1.ErrorInfo.ErrorMessage = resources.GetString("dateBeginHMS1.ErrorInfo.ErrorMessage")
        Me.dateBeginHMS1.ErrorInfo.ErrorMessageCaption = resources.GetString("dateBeginHMS1.ErrorInfo.ErrorMessageCaption")
        Me.dateBeginHMS1.ErrorInfo.ShowErrorMessage = CType(resources.GetObject("dateBeginHMS1.ErrorInfo.ShowErrorMessage"), Boolean)
        Me.dateBeginHMS1.ErrorInfo.ValueOnError = resources.GetObject("dateBeginHMS1.ErrorInfo.ValueOnError")
        Me.dateBeginHMS1.Font = CType(resources.GetObject("dateBeginHMS1.Font"), System.Drawing.Font)
        Me.dateBeginHMS1.FormatType = CType(resources.GetObject("dateBeginHMS1.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.dateBeginHMS1.GapHeight = CType(resources.GetObject("dateBeginHMS1.GapHeight"), Integer)
        Me.dateBeginHMS1.GMTOffset = CType(resources.GetObject("dateBeginHMS1.GMTOffset"), System.TimeSpan)
        Me.dateBeginHMS1.ImeMode = CType(resources.GetObject("dateBeginHMS1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dateBeginHMS1.InitialSelection = CType(resources.GetObject("dateBeginHMS1.InitialSelection"), C1.Win.C1Input.InitialSelectionEnum)
        Me.dateBeginHMS1.Location = CType(resources.GetObject("dateBeginHMS1.Location"), System.Drawing.Point)
        Me.dateBeginHMS1.MaskInfo.AutoTabWhenFilled = CType(resources.GetObject("dateBeginHMS1.MaskInfo.AutoTabWhenFilled"), Boolean)
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
        Call InitializeComponentPart5()
    End Sub
End Class
