Imports System.ComponentModel

Partial Public Class dfrmExtBoard
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmExtBoard))
        Me.txtf_ControllerSN = New System.Windows.Forms.TextBox
        Me.txtf_ControllerNO = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpPort1 = New System.Windows.Forms.GroupBox
        Me.btnOption1 = New System.Windows.Forms.Button
        Me.nudTimeout1 = New System.Windows.Forms.NumericUpDown
        Me.clbDoor1 = New System.Windows.Forms.CheckedListBox
        Me.clbEvent1 = New System.Windows.Forms.CheckedListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.grpPort2 = New System.Windows.Forms.GroupBox
        Me.btnOption2 = New System.Windows.Forms.Button
        Me.clbEvent2 = New System.Windows.Forms.CheckedListBox
        Me.clbDoor2 = New System.Windows.Forms.CheckedListBox
        Me.nudTimeout2 = New System.Windows.Forms.NumericUpDown
        Me.grpPort3 = New System.Windows.Forms.GroupBox
        Me.btnOption3 = New System.Windows.Forms.Button
        Me.nudTimeout3 = New System.Windows.Forms.NumericUpDown
        Me.clbEvent3 = New System.Windows.Forms.CheckedListBox
        Me.clbDoor3 = New System.Windows.Forms.CheckedListBox
        Me.grpPort4 = New System.Windows.Forms.GroupBox
        Me.btnOption4 = New System.Windows.Forms.Button
        Me.nudTimeout4 = New System.Windows.Forms.NumericUpDown
        Me.clbDoor4 = New System.Windows.Forms.CheckedListBox
        Me.clbEvent4 = New System.Windows.Forms.CheckedListBox
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnArmOption = New System.Windows.Forms.Button
        Me.chkArm = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.grpPort1.SuspendLayout()
        CType(Me.nudTimeout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPort2.SuspendLayout()
        CType(Me.nudTimeout2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPort3.SuspendLayout()
        CType(Me.nudTimeout3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPort4.SuspendLayout()
        CType(Me.nudTimeout4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtf_ControllerSN
        '
        Me.txtf_ControllerSN.AccessibleDescription = resources.GetString("txtf_ControllerSN.AccessibleDescription")
        Me.txtf_ControllerSN.AccessibleName = resources.GetString("txtf_ControllerSN.AccessibleName")
        Me.txtf_ControllerSN.Anchor = CType(resources.GetObject("txtf_ControllerSN.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtf_ControllerSN.AutoSize = CType(resources.GetObject("txtf_ControllerSN.AutoSize"), Boolean)
        Me.txtf_ControllerSN.BackgroundImage = CType(resources.GetObject("txtf_ControllerSN.BackgroundImage"), System.Drawing.Image)
        Me.txtf_ControllerSN.Dock = CType(resources.GetObject("txtf_ControllerSN.Dock"), System.Windows.Forms.DockStyle)
        Me.txtf_ControllerSN.Enabled = CType(resources.GetObject("txtf_ControllerSN.Enabled"), Boolean)
        Me.txtf_ControllerSN.Font = CType(resources.GetObject("txtf_ControllerSN.Font"), System.Drawing.Font)
        Me.txtf_ControllerSN.ImeMode = CType(resources.GetObject("txtf_ControllerSN.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtf_ControllerSN.Location = CType(resources.GetObject("txtf_ControllerSN.Location"), System.Drawing.Point)
        Me.txtf_ControllerSN.MaxLength = CType(resources.GetObject("txtf_ControllerSN.MaxLength"), Integer)
        Me.txtf_ControllerSN.Multiline = CType(resources.GetObject("txtf_ControllerSN.Multiline"), Boolean)
        Me.txtf_ControllerSN.Name = "txtf_ControllerSN"
        Me.txtf_ControllerSN.PasswordChar = CType(resources.GetObject("txtf_ControllerSN.PasswordChar"), Char)
        Me.txtf_ControllerSN.ReadOnly = True
        Me.txtf_ControllerSN.RightToLeft = CType(resources.GetObject("txtf_ControllerSN.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtf_ControllerSN.ScrollBars = CType(resources.GetObject("txtf_ControllerSN.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtf_ControllerSN.Size = CType(resources.GetObject("txtf_ControllerSN.Size"), System.Drawing.Size)
        Me.txtf_ControllerSN.TabIndex = CType(resources.GetObject("txtf_ControllerSN.TabIndex"), Integer)
        Me.txtf_ControllerSN.Text = resources.GetString("txtf_ControllerSN.Text")
        Me.txtf_ControllerSN.TextAlign = CType(resources.GetObject("txtf_ControllerSN.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtf_ControllerSN.Visible = CType(resources.GetObject("txtf_ControllerSN.Visible"), Boolean)
        Me.txtf_ControllerSN.WordWrap = CType(resources.GetObject("txtf_ControllerSN.WordWrap"), Boolean)
        '
        'txtf_ControllerNO
        '
        Me.txtf_ControllerNO.AccessibleDescription = resources.GetString("txtf_ControllerNO.AccessibleDescription")
        Me.txtf_ControllerNO.AccessibleName = resources.GetString("txtf_ControllerNO.AccessibleName")
        Me.txtf_ControllerNO.Anchor = CType(resources.GetObject("txtf_ControllerNO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtf_ControllerNO.AutoSize = CType(resources.GetObject("txtf_ControllerNO.AutoSize"), Boolean)
        Me.txtf_ControllerNO.BackgroundImage = CType(resources.GetObject("txtf_ControllerNO.BackgroundImage"), System.Drawing.Image)
        Me.txtf_ControllerNO.Dock = CType(resources.GetObject("txtf_ControllerNO.Dock"), System.Windows.Forms.DockStyle)
        Me.txtf_ControllerNO.Enabled = CType(resources.GetObject("txtf_ControllerNO.Enabled"), Boolean)
        Me.txtf_ControllerNO.Font = CType(resources.GetObject("txtf_ControllerNO.Font"), System.Drawing.Font)
        Me.txtf_ControllerNO.ImeMode = CType(resources.GetObject("txtf_ControllerNO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtf_ControllerNO.Location = CType(resources.GetObject("txtf_ControllerNO.Location"), System.Drawing.Point)
        Me.txtf_ControllerNO.MaxLength = CType(resources.GetObject("txtf_ControllerNO.MaxLength"), Integer)
        Me.txtf_ControllerNO.Multiline = CType(resources.GetObject("txtf_ControllerNO.Multiline"), Boolean)
        Me.txtf_ControllerNO.Name = "txtf_ControllerNO"
        Me.txtf_ControllerNO.PasswordChar = CType(resources.GetObject("txtf_ControllerNO.PasswordChar"), Char)
        Me.txtf_ControllerNO.ReadOnly = True
        Me.txtf_ControllerNO.RightToLeft = CType(resources.GetObject("txtf_ControllerNO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtf_ControllerNO.ScrollBars = CType(resources.GetObject("txtf_ControllerNO.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtf_ControllerNO.Size = CType(resources.GetObject("txtf_ControllerNO.Size"), System.Drawing.Size)
        Me.txtf_ControllerNO.TabIndex = CType(resources.GetObject("txtf_ControllerNO.TabIndex"), Integer)
        Me.txtf_ControllerNO.Text = resources.GetString("txtf_ControllerNO.Text")
        Me.txtf_ControllerNO.TextAlign = CType(resources.GetObject("txtf_ControllerNO.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtf_ControllerNO.Visible = CType(resources.GetObject("txtf_ControllerNO.Visible"), Boolean)
        Me.txtf_ControllerNO.WordWrap = CType(resources.GetObject("txtf_ControllerNO.WordWrap"), Boolean)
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
        'grpPort1
        '
        Me.grpPort1.AccessibleDescription = resources.GetString("grpPort1.AccessibleDescription")
        Me.grpPort1.AccessibleName = resources.GetString("grpPort1.AccessibleName")
        Me.grpPort1.Anchor = CType(resources.GetObject("grpPort1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpPort1.BackgroundImage = CType(resources.GetObject("grpPort1.BackgroundImage"), System.Drawing.Image)
        Me.grpPort1.Controls.Add(Me.btnOption1)
        Me.grpPort1.Controls.Add(Me.nudTimeout1)
        Me.grpPort1.Controls.Add(Me.clbDoor1)
        Me.grpPort1.Controls.Add(Me.clbEvent1)
        Me.grpPort1.Dock = CType(resources.GetObject("grpPort1.Dock"), System.Windows.Forms.DockStyle)
        Me.grpPort1.Enabled = CType(resources.GetObject("grpPort1.Enabled"), Boolean)
        Me.grpPort1.Font = CType(resources.GetObject("grpPort1.Font"), System.Drawing.Font)
        Me.grpPort1.ImeMode = CType(resources.GetObject("grpPort1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpPort1.Location = CType(resources.GetObject("grpPort1.Location"), System.Drawing.Point)
        Me.grpPort1.Name = "grpPort1"
        Me.grpPort1.RightToLeft = CType(resources.GetObject("grpPort1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpPort1.Size = CType(resources.GetObject("grpPort1.Size"), System.Drawing.Size)
        Me.grpPort1.TabIndex = CType(resources.GetObject("grpPort1.TabIndex"), Integer)
        Me.grpPort1.TabStop = False
        Me.grpPort1.Text = resources.GetString("grpPort1.Text")
        Me.grpPort1.Visible = CType(resources.GetObject("grpPort1.Visible"), Boolean)
        '
        'btnOption1
        '
        Me.btnOption1.AccessibleDescription = resources.GetString("btnOption1.AccessibleDescription")
        Me.btnOption1.AccessibleName = resources.GetString("btnOption1.AccessibleName")
        Me.btnOption1.Anchor = CType(resources.GetObject("btnOption1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOption1.BackgroundImage = CType(resources.GetObject("btnOption1.BackgroundImage"), System.Drawing.Image)
        Me.btnOption1.Dock = CType(resources.GetObject("btnOption1.Dock"), System.Windows.Forms.DockStyle)
        Me.btnOption1.Enabled = CType(resources.GetObject("btnOption1.Enabled"), Boolean)
        Me.btnOption1.FlatStyle = CType(resources.GetObject("btnOption1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnOption1.Font = CType(resources.GetObject("btnOption1.Font"), System.Drawing.Font)
        Me.btnOption1.Image = CType(resources.GetObject("btnOption1.Image"), System.Drawing.Image)
        Me.btnOption1.ImageAlign = CType(resources.GetObject("btnOption1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnOption1.ImageIndex = CType(resources.GetObject("btnOption1.ImageIndex"), Integer)
        Me.btnOption1.ImeMode = CType(resources.GetObject("btnOption1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnOption1.Location = CType(resources.GetObject("btnOption1.Location"), System.Drawing.Point)
        Me.btnOption1.Name = "btnOption1"
        Me.btnOption1.RightToLeft = CType(resources.GetObject("btnOption1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnOption1.Size = CType(resources.GetObject("btnOption1.Size"), System.Drawing.Size)
        Me.btnOption1.TabIndex = CType(resources.GetObject("btnOption1.TabIndex"), Integer)
        Me.btnOption1.Text = resources.GetString("btnOption1.Text")
        Me.btnOption1.TextAlign = CType(resources.GetObject("btnOption1.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnOption1.Visible = CType(resources.GetObject("btnOption1.Visible"), Boolean)
        '
        'nudTimeout1
        '
        Me.nudTimeout1.AccessibleDescription = resources.GetString("nudTimeout1.AccessibleDescription")
        Me.nudTimeout1.AccessibleName = resources.GetString("nudTimeout1.AccessibleName")
        Me.nudTimeout1.Anchor = CType(resources.GetObject("nudTimeout1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudTimeout1.DecimalPlaces = 1
        Me.nudTimeout1.Dock = CType(resources.GetObject("nudTimeout1.Dock"), System.Windows.Forms.DockStyle)
        Me.nudTimeout1.Enabled = CType(resources.GetObject("nudTimeout1.Enabled"), Boolean)
        Me.nudTimeout1.Font = CType(resources.GetObject("nudTimeout1.Font"), System.Drawing.Font)
        Me.nudTimeout1.ImeMode = CType(resources.GetObject("nudTimeout1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudTimeout1.Location = CType(resources.GetObject("nudTimeout1.Location"), System.Drawing.Point)
        Me.nudTimeout1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudTimeout1.Name = "nudTimeout1"
        Me.nudTimeout1.RightToLeft = CType(resources.GetObject("nudTimeout1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudTimeout1.Size = CType(resources.GetObject("nudTimeout1.Size"), System.Drawing.Size)
        Me.nudTimeout1.TabIndex = CType(resources.GetObject("nudTimeout1.TabIndex"), Integer)
        Me.nudTimeout1.TextAlign = CType(resources.GetObject("nudTimeout1.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudTimeout1.ThousandsSeparator = CType(resources.GetObject("nudTimeout1.ThousandsSeparator"), Boolean)
        Me.nudTimeout1.UpDownAlign = CType(resources.GetObject("nudTimeout1.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudTimeout1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudTimeout1.Visible = CType(resources.GetObject("nudTimeout1.Visible"), Boolean)
        '
        'clbDoor1
        '
        Me.clbDoor1.AccessibleDescription = resources.GetString("clbDoor1.AccessibleDescription")
        Me.clbDoor1.AccessibleName = resources.GetString("clbDoor1.AccessibleName")
        Me.clbDoor1.Anchor = CType(resources.GetObject("clbDoor1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.clbDoor1.BackgroundImage = CType(resources.GetObject("clbDoor1.BackgroundImage"), System.Drawing.Image)
        Me.clbDoor1.CheckOnClick = True
        Me.clbDoor1.ColumnWidth = CType(resources.GetObject("clbDoor1.ColumnWidth"), Integer)
        Me.clbDoor1.Dock = CType(resources.GetObject("clbDoor1.Dock"), System.Windows.Forms.DockStyle)
        Me.clbDoor1.Enabled = CType(resources.GetObject("clbDoor1.Enabled"), Boolean)
        Me.clbDoor1.Font = CType(resources.GetObject("clbDoor1.Font"), System.Drawing.Font)
        Me.clbDoor1.HorizontalExtent = CType(resources.GetObject("clbDoor1.HorizontalExtent"), Integer)
        Me.clbDoor1.HorizontalScrollbar = CType(resources.GetObject("clbDoor1.HorizontalScrollbar"), Boolean)
        Me.clbDoor1.ImeMode = CType(resources.GetObject("clbDoor1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.clbDoor1.IntegralHeight = CType(resources.GetObject("clbDoor1.IntegralHeight"), Boolean)
        Me.clbDoor1.Items.AddRange(New Object() {resources.GetString("clbDoor1.Items"), resources.GetString("clbDoor1.Items1"), resources.GetString("clbDoor1.Items2"), resources.GetString("clbDoor1.Items3")})
        Me.clbDoor1.Location = CType(resources.GetObject("clbDoor1.Location"), System.Drawing.Point)
        Me.clbDoor1.Name = "clbDoor1"
        Me.clbDoor1.RightToLeft = CType(resources.GetObject("clbDoor1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.clbDoor1.ScrollAlwaysVisible = CType(resources.GetObject("clbDoor1.ScrollAlwaysVisible"), Boolean)
        Me.clbDoor1.Size = CType(resources.GetObject("clbDoor1.Size"), System.Drawing.Size)
        Me.clbDoor1.TabIndex = CType(resources.GetObject("clbDoor1.TabIndex"), Integer)
        Me.clbDoor1.Visible = CType(resources.GetObject("clbDoor1.Visible"), Boolean)
        '
        'clbEvent1
        '
        Me.clbEvent1.AccessibleDescription = resources.GetString("clbEvent1.AccessibleDescription")
        Me.clbEvent1.AccessibleName = resources.GetString("clbEvent1.AccessibleName")
        Me.clbEvent1.Anchor = CType(resources.GetObject("clbEvent1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.clbEvent1.BackgroundImage = CType(resources.GetObject("clbEvent1.BackgroundImage"), System.Drawing.Image)
        Me.clbEvent1.CheckOnClick = True
        Me.clbEvent1.ColumnWidth = CType(resources.GetObject("clbEvent1.ColumnWidth"), Integer)
        Me.clbEvent1.Dock = CType(resources.GetObject("clbEvent1.Dock"), System.Windows.Forms.DockStyle)
        Me.clbEvent1.Enabled = CType(resources.GetObject("clbEvent1.Enabled"), Boolean)
        Me.clbEvent1.Font = CType(resources.GetObject("clbEvent1.Font"), System.Drawing.Font)
        Me.clbEvent1.HorizontalExtent = CType(resources.GetObject("clbEvent1.HorizontalExtent"), Integer)
        Me.clbEvent1.HorizontalScrollbar = CType(resources.GetObject("clbEvent1.HorizontalScrollbar"), Boolean)
        Me.clbEvent1.ImeMode = CType(resources.GetObject("clbEvent1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.clbEvent1.IntegralHeight = CType(resources.GetObject("clbEvent1.IntegralHeight"), Boolean)
        Me.clbEvent1.Location = CType(resources.GetObject("clbEvent1.Location"), System.Drawing.Point)
        Me.clbEvent1.MultiColumn = True
        Me.clbEvent1.Name = "clbEvent1"
        Me.clbEvent1.RightToLeft = CType(resources.GetObject("clbEvent1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.clbEvent1.ScrollAlwaysVisible = CType(resources.GetObject("clbEvent1.ScrollAlwaysVisible"), Boolean)
        Me.clbEvent1.Size = CType(resources.GetObject("clbEvent1.Size"), System.Drawing.Size)
        Me.clbEvent1.TabIndex = CType(resources.GetObject("clbEvent1.TabIndex"), Integer)
        Me.clbEvent1.Visible = CType(resources.GetObject("clbEvent1.Visible"), Boolean)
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
        'Button1
        '
        Me.Button1.AccessibleDescription = resources.GetString("Button1.AccessibleDescription")
        Me.Button1.AccessibleName = resources.GetString("Button1.AccessibleName")
        Me.Button1.Anchor = CType(resources.GetObject("Button1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.Dock = CType(resources.GetObject("Button1.Dock"), System.Windows.Forms.DockStyle)
        Me.Button1.Enabled = CType(resources.GetObject("Button1.Enabled"), Boolean)
        Me.Button1.FlatStyle = CType(resources.GetObject("Button1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Button1.Font = CType(resources.GetObject("Button1.Font"), System.Drawing.Font)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = CType(resources.GetObject("Button1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Button1.ImageIndex = CType(resources.GetObject("Button1.ImageIndex"), Integer)
        Me.Button1.ImeMode = CType(resources.GetObject("Button1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Button1.Location = CType(resources.GetObject("Button1.Location"), System.Drawing.Point)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = CType(resources.GetObject("Button1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Button1.Size = CType(resources.GetObject("Button1.Size"), System.Drawing.Size)
        Me.Button1.TabIndex = CType(resources.GetObject("Button1.TabIndex"), Integer)
        Me.Button1.Text = resources.GetString("Button1.Text")
        Me.Button1.TextAlign = CType(resources.GetObject("Button1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Button1.Visible = CType(resources.GetObject("Button1.Visible"), Boolean)
        '
        'grpPort2
        '
        Me.grpPort2.AccessibleDescription = resources.GetString("grpPort2.AccessibleDescription")
        Me.grpPort2.AccessibleName = resources.GetString("grpPort2.AccessibleName")
        Me.grpPort2.Anchor = CType(resources.GetObject("grpPort2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpPort2.BackgroundImage = CType(resources.GetObject("grpPort2.BackgroundImage"), System.Drawing.Image)
        Me.grpPort2.Controls.Add(Me.btnOption2)
        Me.grpPort2.Controls.Add(Me.clbEvent2)
        Me.grpPort2.Controls.Add(Me.clbDoor2)
        Me.grpPort2.Controls.Add(Me.nudTimeout2)
        Me.grpPort2.Dock = CType(resources.GetObject("grpPort2.Dock"), System.Windows.Forms.DockStyle)
        Me.grpPort2.Enabled = CType(resources.GetObject("grpPort2.Enabled"), Boolean)
        Me.grpPort2.Font = CType(resources.GetObject("grpPort2.Font"), System.Drawing.Font)
        Me.grpPort2.ImeMode = CType(resources.GetObject("grpPort2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpPort2.Location = CType(resources.GetObject("grpPort2.Location"), System.Drawing.Point)
        Me.grpPort2.Name = "grpPort2"
        Me.grpPort2.RightToLeft = CType(resources.GetObject("grpPort2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpPort2.Size = CType(resources.GetObject("grpPort2.Size"), System.Drawing.Size)
        Me.grpPort2.TabIndex = CType(resources.GetObject("grpPort2.TabIndex"), Integer)
        Me.grpPort2.TabStop = False
        Me.grpPort2.Text = resources.GetString("grpPort2.Text")
        Me.grpPort2.Visible = CType(resources.GetObject("grpPort2.Visible"), Boolean)
        '
        'btnOption2
        '
        Me.btnOption2.AccessibleDescription = resources.GetString("btnOption2.AccessibleDescription")
        Me.btnOption2.AccessibleName = resources.GetString("btnOption2.AccessibleName")
        Me.btnOption2.Anchor = CType(resources.GetObject("btnOption2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOption2.BackgroundImage = CType(resources.GetObject("btnOption2.BackgroundImage"), System.Drawing.Image)
        Me.btnOption2.Dock = CType(resources.GetObject("btnOption2.Dock"), System.Windows.Forms.DockStyle)
        Me.btnOption2.Enabled = CType(resources.GetObject("btnOption2.Enabled"), Boolean)
        Me.btnOption2.FlatStyle = CType(resources.GetObject("btnOption2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnOption2.Font = CType(resources.GetObject("btnOption2.Font"), System.Drawing.Font)
        Me.btnOption2.Image = CType(resources.GetObject("btnOption2.Image"), System.Drawing.Image)
        Me.btnOption2.ImageAlign = CType(resources.GetObject("btnOption2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnOption2.ImageIndex = CType(resources.GetObject("btnOption2.ImageIndex"), Integer)
        Me.btnOption2.ImeMode = CType(resources.GetObject("btnOption2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnOption2.Location = CType(resources.GetObject("btnOption2.Location"), System.Drawing.Point)
        Me.btnOption2.Name = "btnOption2"
        Me.btnOption2.RightToLeft = CType(resources.GetObject("btnOption2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnOption2.Size = CType(resources.GetObject("btnOption2.Size"), System.Drawing.Size)
        Me.btnOption2.TabIndex = CType(resources.GetObject("btnOption2.TabIndex"), Integer)
        Me.btnOption2.Text = resources.GetString("btnOption2.Text")
        Me.btnOption2.TextAlign = CType(resources.GetObject("btnOption2.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnOption2.Visible = CType(resources.GetObject("btnOption2.Visible"), Boolean)
        '
        'clbEvent2
        '
        Me.clbEvent2.AccessibleDescription = resources.GetString("clbEvent2.AccessibleDescription")
        Me.clbEvent2.AccessibleName = resources.GetString("clbEvent2.AccessibleName")
        Me.clbEvent2.Anchor = CType(resources.GetObject("clbEvent2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.clbEvent2.BackgroundImage = CType(resources.GetObject("clbEvent2.BackgroundImage"), System.Drawing.Image)
        Me.clbEvent2.CheckOnClick = True
        Me.clbEvent2.ColumnWidth = CType(resources.GetObject("clbEvent2.ColumnWidth"), Integer)
        Me.clbEvent2.Dock = CType(resources.GetObject("clbEvent2.Dock"), System.Windows.Forms.DockStyle)
        Me.clbEvent2.Enabled = CType(resources.GetObject("clbEvent2.Enabled"), Boolean)
        Me.clbEvent2.Font = CType(resources.GetObject("clbEvent2.Font"), System.Drawing.Font)
        Me.clbEvent2.HorizontalExtent = CType(resources.GetObject("clbEvent2.HorizontalExtent"), Integer)
        Me.clbEvent2.HorizontalScrollbar = CType(resources.GetObject("clbEvent2.HorizontalScrollbar"), Boolean)
        Me.clbEvent2.ImeMode = CType(resources.GetObject("clbEvent2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.clbEvent2.IntegralHeight = CType(resources.GetObject("clbEvent2.IntegralHeight"), Boolean)
        Me.clbEvent2.Location = CType(resources.GetObject("clbEvent2.Location"), System.Drawing.Point)
        Me.clbEvent2.MultiColumn = True
        Me.clbEvent2.Name = "clbEvent2"
        Me.clbEvent2.RightToLeft = CType(resources.GetObject("clbEvent2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.clbEvent2.ScrollAlwaysVisible = CType(resources.GetObject("clbEvent2.ScrollAlwaysVisible"), Boolean)
        Me.clbEvent2.Size = CType(resources.GetObject("clbEvent2.Size"), System.Drawing.Size)
        Me.clbEvent2.TabIndex = CType(resources.GetObject("clbEvent2.TabIndex"), Integer)
        Me.clbEvent2.Visible = CType(resources.GetObject("clbEvent2.Visible"), Boolean)
        '
        'clbDoor2
        '
        Me.clbDoor2.AccessibleDescription = resources.GetString("clbDoor2.AccessibleDescription")
        Me.clbDoor2.AccessibleName = resources.GetString("clbDoor2.AccessibleName")
        Me.clbDoor2.Anchor = CType(resources.GetObject("clbDoor2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.clbDoor2.BackgroundImage = CType(resources.GetObject("clbDoor2.BackgroundImage"), System.Drawing.Image)
        Me.clbDoor2.CheckOnClick = True
        Me.clbDoor2.ColumnWidth = CType(resources.GetObject("clbDoor2.ColumnWidth"), Integer)
        Me.clbDoor2.Dock = CType(resources.GetObject("clbDoor2.Dock"), System.Windows.Forms.DockStyle)
        Me.clbDoor2.Enabled = CType(resources.GetObject("clbDoor2.Enabled"), Boolean)
        Me.clbDoor2.Font = CType(resources.GetObject("clbDoor2.Font"), System.Drawing.Font)
        Me.clbDoor2.HorizontalExtent = CType(resources.GetObject("clbDoor2.HorizontalExtent"), Integer)
        Me.clbDoor2.HorizontalScrollbar = CType(resources.GetObject("clbDoor2.HorizontalScrollbar"), Boolean)
        Me.clbDoor2.ImeMode = CType(resources.GetObject("clbDoor2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.clbDoor2.IntegralHeight = CType(resources.GetObject("clbDoor2.IntegralHeight"), Boolean)
        Me.clbDoor2.Items.AddRange(New Object() {resources.GetString("clbDoor2.Items"), resources.GetString("clbDoor2.Items1"), resources.GetString("clbDoor2.Items2"), resources.GetString("clbDoor2.Items3")})
        Me.clbDoor2.Location = CType(resources.GetObject("clbDoor2.Location"), System.Drawing.Point)
        Me.clbDoor2.Name = "clbDoor2"
        Me.clbDoor2.RightToLeft = CType(resources.GetObject("clbDoor2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.clbDoor2.ScrollAlwaysVisible = CType(resources.GetObject("clbDoor2.ScrollAlwaysVisible"), Boolean)
        Me.clbDoor2.Size = CType(resources.GetObject("clbDoor2.Size"), System.Drawing.Size)
        Me.clbDoor2.TabIndex = CType(resources.GetObject("clbDoor2.TabIndex"), Integer)
        Me.clbDoor2.Visible = CType(resources.GetObject("clbDoor2.Visible"), Boolean)
        '
        'nudTimeout2
        '
        Me.nudTimeout2.AccessibleDescription = resources.GetString("nudTimeout2.AccessibleDescription")
        Me.nudTimeout2.AccessibleName = resources.GetString("nudTimeout2.AccessibleName")
        Me.nudTimeout2.Anchor = CType(resources.GetObject("nudTimeout2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudTimeout2.DecimalPlaces = 1
        Me.nudTimeout2.Dock = CType(resources.GetObject("nudTimeout2.Dock"), System.Windows.Forms.DockStyle)
        Me.nudTimeout2.Enabled = CType(resources.GetObject("nudTimeout2.Enabled"), Boolean)
        Me.nudTimeout2.Font = CType(resources.GetObject("nudTimeout2.Font"), System.Drawing.Font)
        Me.nudTimeout2.ImeMode = CType(resources.GetObject("nudTimeout2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudTimeout2.Location = CType(resources.GetObject("nudTimeout2.Location"), System.Drawing.Point)
        Me.nudTimeout2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudTimeout2.Name = "nudTimeout2"
        Me.nudTimeout2.RightToLeft = CType(resources.GetObject("nudTimeout2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudTimeout2.Size = CType(resources.GetObject("nudTimeout2.Size"), System.Drawing.Size)
        Me.nudTimeout2.TabIndex = CType(resources.GetObject("nudTimeout2.TabIndex"), Integer)
        Me.nudTimeout2.TextAlign = CType(resources.GetObject("nudTimeout2.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudTimeout2.ThousandsSeparator = CType(resources.GetObject("nudTimeout2.ThousandsSeparator"), Boolean)
        Me.nudTimeout2.UpDownAlign = CType(resources.GetObject("nudTimeout2.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudTimeout2.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudTimeout2.Visible = CType(resources.GetObject("nudTimeout2.Visible"), Boolean)
        '
        'grpPort3
        '
        Me.grpPort3.AccessibleDescription = resources.GetString("grpPort3.AccessibleDescription")
        Me.grpPort3.AccessibleName = resources.GetString("grpPort3.AccessibleName")
        Me.grpPort3.Anchor = CType(resources.GetObject("grpPort3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpPort3.BackgroundImage = CType(resources.GetObject("grpPort3.BackgroundImage"), System.Drawing.Image)
        Me.grpPort3.Controls.Add(Me.btnOption3)
        Me.grpPort3.Controls.Add(Me.nudTimeout3)
        Me.grpPort3.Controls.Add(Me.clbEvent3)
        Me.grpPort3.Controls.Add(Me.clbDoor3)
        Me.grpPort3.Dock = CType(resources.GetObject("grpPort3.Dock"), System.Windows.Forms.DockStyle)
        Me.grpPort3.Enabled = CType(resources.GetObject("grpPort3.Enabled"), Boolean)
        Me.grpPort3.Font = CType(resources.GetObject("grpPort3.Font"), System.Drawing.Font)
        Me.grpPort3.ImeMode = CType(resources.GetObject("grpPort3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpPort3.Location = CType(resources.GetObject("grpPort3.Location"), System.Drawing.Point)
        Me.grpPort3.Name = "grpPort3"
        Me.grpPort3.RightToLeft = CType(resources.GetObject("grpPort3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpPort3.Size = CType(resources.GetObject("grpPort3.Size"), System.Drawing.Size)
        Me.grpPort3.TabIndex = CType(resources.GetObject("grpPort3.TabIndex"), Integer)
        Me.grpPort3.TabStop = False
        Me.grpPort3.Text = resources.GetString("grpPort3.Text")
        Me.grpPort3.Visible = CType(resources.GetObject("grpPort3.Visible"), Boolean)
        '
        'btnOption3
        '
        Me.btnOption3.AccessibleDescription = resources.GetString("btnOption3.AccessibleDescription")
        Me.btnOption3.AccessibleName = resources.GetString("btnOption3.AccessibleName")
        Me.btnOption3.Anchor = CType(resources.GetObject("btnOption3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOption3.BackgroundImage = CType(resources.GetObject("btnOption3.BackgroundImage"), System.Drawing.Image)
        Me.btnOption3.Dock = CType(resources.GetObject("btnOption3.Dock"), System.Windows.Forms.DockStyle)
        Me.btnOption3.Enabled = CType(resources.GetObject("btnOption3.Enabled"), Boolean)
        Me.btnOption3.FlatStyle = CType(resources.GetObject("btnOption3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnOption3.Font = CType(resources.GetObject("btnOption3.Font"), System.Drawing.Font)
        Me.btnOption3.Image = CType(resources.GetObject("btnOption3.Image"), System.Drawing.Image)
        Me.btnOption3.ImageAlign = CType(resources.GetObject("btnOption3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnOption3.ImageIndex = CType(resources.GetObject("btnOption3.ImageIndex"), Integer)
        Me.btnOption3.ImeMode = CType(resources.GetObject("btnOption3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnOption3.Location = CType(resources.GetObject("btnOption3.Location"), System.Drawing.Point)
        Me.btnOption3.Name = "btnOption3"
        Me.btnOption3.RightToLeft = CType(resources.GetObject("btnOption3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnOption3.Size = CType(resources.GetObject("btnOption3.Size"), System.Drawing.Size)
        Me.btnOption3.TabIndex = CType(resources.GetObject("btnOption3.TabIndex"), Integer)
        Me.btnOption3.Text = resources.GetString("btnOption3.Text")
        Me.btnOption3.TextAlign = CType(resources.GetObject("btnOption3.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnOption3.Visible = CType(resources.GetObject("btnOption3.Visible"), Boolean)
        '
        'nudTimeout3
        '
        Me.nudTimeout3.AccessibleDescription = resources.GetString("nudTimeout3.AccessibleDescription")
        Me.nudTimeout3.AccessibleName = resources.GetString("nudTimeout3.AccessibleName")
        Me.nudTimeout3.Anchor = CType(resources.GetObject("nudTimeout3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudTimeout3.DecimalPlaces = 1
        Me.nudTimeout3.Dock = CType(resources.GetObject("nudTimeout3.Dock"), System.Windows.Forms.DockStyle)
        Me.nudTimeout3.Enabled = CType(resources.GetObject("nudTimeout3.Enabled"), Boolean)
        Me.nudTimeout3.Font = CType(resources.GetObject("nudTimeout3.Font"), System.Drawing.Font)
        Me.nudTimeout3.ImeMode = CType(resources.GetObject("nudTimeout3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudTimeout3.Location = CType(resources.GetObject("nudTimeout3.Location"), System.Drawing.Point)
        Me.nudTimeout3.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudTimeout3.Name = "nudTimeout3"
        Me.nudTimeout3.RightToLeft = CType(resources.GetObject("nudTimeout3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudTimeout3.Size = CType(resources.GetObject("nudTimeout3.Size"), System.Drawing.Size)
        Me.nudTimeout3.TabIndex = CType(resources.GetObject("nudTimeout3.TabIndex"), Integer)
        Me.nudTimeout3.TextAlign = CType(resources.GetObject("nudTimeout3.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudTimeout3.ThousandsSeparator = CType(resources.GetObject("nudTimeout3.ThousandsSeparator"), Boolean)
        Me.nudTimeout3.UpDownAlign = CType(resources.GetObject("nudTimeout3.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudTimeout3.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudTimeout3.Visible = CType(resources.GetObject("nudTimeout3.Visible"), Boolean)
        '
        'clbEvent3
        '
        Me.clbEvent3.AccessibleDescription = resources.GetString("clbEvent3.AccessibleDescription")
        Me.clbEvent3.AccessibleName = resources.GetString("clbEvent3.AccessibleName")
        Me.clbEvent3.Anchor = CType(resources.GetObject("clbEvent3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.clbEvent3.BackgroundImage = CType(resources.GetObject("clbEvent3.BackgroundImage"), System.Drawing.Image)
        Me.clbEvent3.CheckOnClick = True
        Me.clbEvent3.ColumnWidth = CType(resources.GetObject("clbEvent3.ColumnWidth"), Integer)
        Me.clbEvent3.Dock = CType(resources.GetObject("clbEvent3.Dock"), System.Windows.Forms.DockStyle)
        Me.clbEvent3.Enabled = CType(resources.GetObject("clbEvent3.Enabled"), Boolean)
        Me.clbEvent3.Font = CType(resources.GetObject("clbEvent3.Font"), System.Drawing.Font)
        Me.clbEvent3.HorizontalExtent = CType(resources.GetObject("clbEvent3.HorizontalExtent"), Integer)
        Me.clbEvent3.HorizontalScrollbar = CType(resources.GetObject("clbEvent3.HorizontalScrollbar"), Boolean)
        Me.clbEvent3.ImeMode = CType(resources.GetObject("clbEvent3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.clbEvent3.IntegralHeight = CType(resources.GetObject("clbEvent3.IntegralHeight"), Boolean)
        Me.clbEvent3.Location = CType(resources.GetObject("clbEvent3.Location"), System.Drawing.Point)
        Me.clbEvent3.MultiColumn = True
        Me.clbEvent3.Name = "clbEvent3"
        Me.clbEvent3.RightToLeft = CType(resources.GetObject("clbEvent3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.clbEvent3.ScrollAlwaysVisible = CType(resources.GetObject("clbEvent3.ScrollAlwaysVisible"), Boolean)
        Me.clbEvent3.Size = CType(resources.GetObject("clbEvent3.Size"), System.Drawing.Size)
        Me.clbEvent3.TabIndex = CType(resources.GetObject("clbEvent3.TabIndex"), Integer)
        Me.clbEvent3.Visible = CType(resources.GetObject("clbEvent3.Visible"), Boolean)
        '
        'clbDoor3
        '
        Me.clbDoor3.AccessibleDescription = resources.GetString("clbDoor3.AccessibleDescription")
        Me.clbDoor3.AccessibleName = resources.GetString("clbDoor3.AccessibleName")
        Me.clbDoor3.Anchor = CType(resources.GetObject("clbDoor3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.clbDoor3.BackgroundImage = CType(resources.GetObject("clbDoor3.BackgroundImage"), System.Drawing.Image)
        Me.clbDoor3.CheckOnClick = True
        Me.clbDoor3.ColumnWidth = CType(resources.GetObject("clbDoor3.ColumnWidth"), Integer)
        Me.clbDoor3.Dock = CType(resources.GetObject("clbDoor3.Dock"), System.Windows.Forms.DockStyle)
        Me.clbDoor3.Enabled = CType(resources.GetObject("clbDoor3.Enabled"), Boolean)
        Me.clbDoor3.Font = CType(resources.GetObject("clbDoor3.Font"), System.Drawing.Font)
        Me.clbDoor3.HorizontalExtent = CType(resources.GetObject("clbDoor3.HorizontalExtent"), Integer)
        Me.clbDoor3.HorizontalScrollbar = CType(resources.GetObject("clbDoor3.HorizontalScrollbar"), Boolean)
        Me.clbDoor3.ImeMode = CType(resources.GetObject("clbDoor3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.clbDoor3.IntegralHeight = CType(resources.GetObject("clbDoor3.IntegralHeight"), Boolean)
        Me.clbDoor3.Items.AddRange(New Object() {resources.GetString("clbDoor3.Items"), resources.GetString("clbDoor3.Items1"), resources.GetString("clbDoor3.Items2"), resources.GetString("clbDoor3.Items3")})
        Me.clbDoor3.Location = CType(resources.GetObject("clbDoor3.Location"), System.Drawing.Point)
        Me.clbDoor3.Name = "clbDoor3"
        Me.clbDoor3.RightToLeft = CType(resources.GetObject("clbDoor3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.clbDoor3.ScrollAlwaysVisible = CType(resources.GetObject("clbDoor3.ScrollAlwaysVisible"), Boolean)
        Me.clbDoor3.Size = CType(resources.GetObject("clbDoor3.Size"), System.Drawing.Size)
        Me.clbDoor3.TabIndex = CType(resources.GetObject("clbDoor3.TabIndex"), Integer)
        Me.clbDoor3.Visible = CType(resources.GetObject("clbDoor3.Visible"), Boolean)
        '
        'grpPort4
        '
        Me.grpPort4.AccessibleDescription = resources.GetString("grpPort4.AccessibleDescription")
        Me.grpPort4.AccessibleName = resources.GetString("grpPort4.AccessibleName")
        Me.grpPort4.Anchor = CType(resources.GetObject("grpPort4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpPort4.BackgroundImage = CType(resources.GetObject("grpPort4.BackgroundImage"), System.Drawing.Image)
        Me.grpPort4.Controls.Add(Me.btnOption4)
        Me.grpPort4.Controls.Add(Me.nudTimeout4)
        Me.grpPort4.Controls.Add(Me.clbDoor4)
        Me.grpPort4.Controls.Add(Me.clbEvent4)
        Me.grpPort4.Dock = CType(resources.GetObject("grpPort4.Dock"), System.Windows.Forms.DockStyle)
        Me.grpPort4.Enabled = CType(resources.GetObject("grpPort4.Enabled"), Boolean)
        Me.grpPort4.Font = CType(resources.GetObject("grpPort4.Font"), System.Drawing.Font)
        Me.grpPort4.ImeMode = CType(resources.GetObject("grpPort4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpPort4.Location = CType(resources.GetObject("grpPort4.Location"), System.Drawing.Point)
        Me.grpPort4.Name = "grpPort4"
        Me.grpPort4.RightToLeft = CType(resources.GetObject("grpPort4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpPort4.Size = CType(resources.GetObject("grpPort4.Size"), System.Drawing.Size)
        Me.grpPort4.TabIndex = CType(resources.GetObject("grpPort4.TabIndex"), Integer)
        Me.grpPort4.TabStop = False
        Me.grpPort4.Text = resources.GetString("grpPort4.Text")
        Me.grpPort4.Visible = CType(resources.GetObject("grpPort4.Visible"), Boolean)
        '
        'btnOption4
        '
        Me.btnOption4.AccessibleDescription = resources.GetString("btnOption4.AccessibleDescription")
        Me.btnOption4.AccessibleName = resources.GetString("btnOption4.AccessibleName")
        Me.btnOption4.Anchor = CType(resources.GetObject("btnOption4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOption4.BackgroundImage = CType(resources.GetObject("btnOption4.BackgroundImage"), System.Drawing.Image)
        Me.btnOption4.Dock = CType(resources.GetObject("btnOption4.Dock"), System.Windows.Forms.DockStyle)
        Me.btnOption4.Enabled = CType(resources.GetObject("btnOption4.Enabled"), Boolean)
        Me.btnOption4.FlatStyle = CType(resources.GetObject("btnOption4.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnOption4.Font = CType(resources.GetObject("btnOption4.Font"), System.Drawing.Font)
        Me.btnOption4.Image = CType(resources.GetObject("btnOption4.Image"), System.Drawing.Image)
        Me.btnOption4.ImageAlign = CType(resources.GetObject("btnOption4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnOption4.ImageIndex = CType(resources.GetObject("btnOption4.ImageIndex"), Integer)
        Me.btnOption4.ImeMode = CType(resources.GetObject("btnOption4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnOption4.Location = CType(resources.GetObject("btnOption4.Location"), System.Drawing.Point)
        Me.btnOption4.Name = "btnOption4"
        Me.btnOption4.RightToLeft = CType(resources.GetObject("btnOption4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnOption4.Size = CType(resources.GetObject("btnOption4.Size"), System.Drawing.Size)
        Me.btnOption4.TabIndex = CType(resources.GetObject("btnOption4.TabIndex"), Integer)
        Me.btnOption4.Text = resources.GetString("btnOption4.Text")
        Me.btnOption4.TextAlign = CType(resources.GetObject("btnOption4.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnOption4.Visible = CType(resources.GetObject("btnOption4.Visible"), Boolean)
        '
        'nudTimeout4
        '
        Me.nudTimeout4.AccessibleDescription = resources.GetString("nudTimeout4.AccessibleDescription")
        Me.nudTimeout4.AccessibleName = resources.GetString("nudTimeout4.AccessibleName")
        Me.nudTimeout4.Anchor = CType(resources.GetObject("nudTimeout4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudTimeout4.DecimalPlaces = 1
        Me.nudTimeout4.Dock = CType(resources.GetObject("nudTimeout4.Dock"), System.Windows.Forms.DockStyle)
        Me.nudTimeout4.Enabled = CType(resources.GetObject("nudTimeout4.Enabled"), Boolean)
        Me.nudTimeout4.Font = CType(resources.GetObject("nudTimeout4.Font"), System.Drawing.Font)
        Me.nudTimeout4.ImeMode = CType(resources.GetObject("nudTimeout4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudTimeout4.Location = CType(resources.GetObject("nudTimeout4.Location"), System.Drawing.Point)
        Me.nudTimeout4.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudTimeout4.Name = "nudTimeout4"
        Me.nudTimeout4.RightToLeft = CType(resources.GetObject("nudTimeout4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudTimeout4.Size = CType(resources.GetObject("nudTimeout4.Size"), System.Drawing.Size)
        Me.nudTimeout4.TabIndex = CType(resources.GetObject("nudTimeout4.TabIndex"), Integer)
        Me.nudTimeout4.TextAlign = CType(resources.GetObject("nudTimeout4.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudTimeout4.ThousandsSeparator = CType(resources.GetObject("nudTimeout4.ThousandsSeparator"), Boolean)
        Me.nudTimeout4.UpDownAlign = CType(resources.GetObject("nudTimeout4.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudTimeout4.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudTimeout4.Visible = CType(resources.GetObject("nudTimeout4.Visible"), Boolean)
        '
        'clbDoor4
        '
        Me.clbDoor4.AccessibleDescription = resources.GetString("clbDoor4.AccessibleDescription")
        Me.clbDoor4.AccessibleName = resources.GetString("clbDoor4.AccessibleName")
        Me.clbDoor4.Anchor = CType(resources.GetObject("clbDoor4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.clbDoor4.BackgroundImage = CType(resources.GetObject("clbDoor4.BackgroundImage"), System.Drawing.Image)
        Me.clbDoor4.CheckOnClick = True
        Me.clbDoor4.ColumnWidth = CType(resources.GetObject("clbDoor4.ColumnWidth"), Integer)
        Me.clbDoor4.Dock = CType(resources.GetObject("clbDoor4.Dock"), System.Windows.Forms.DockStyle)
        Me.clbDoor4.Enabled = CType(resources.GetObject("clbDoor4.Enabled"), Boolean)
        Me.clbDoor4.Font = CType(resources.GetObject("clbDoor4.Font"), System.Drawing.Font)
        Me.clbDoor4.HorizontalExtent = CType(resources.GetObject("clbDoor4.HorizontalExtent"), Integer)
        Me.clbDoor4.HorizontalScrollbar = CType(resources.GetObject("clbDoor4.HorizontalScrollbar"), Boolean)
        Me.clbDoor4.ImeMode = CType(resources.GetObject("clbDoor4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.clbDoor4.IntegralHeight = CType(resources.GetObject("clbDoor4.IntegralHeight"), Boolean)
        Me.clbDoor4.Items.AddRange(New Object() {resources.GetString("clbDoor4.Items"), resources.GetString("clbDoor4.Items1"), resources.GetString("clbDoor4.Items2"), resources.GetString("clbDoor4.Items3")})
        Me.clbDoor4.Location = CType(resources.GetObject("clbDoor4.Location"), System.Drawing.Point)
        Me.clbDoor4.Name = "clbDoor4"
        Me.clbDoor4.RightToLeft = CType(resources.GetObject("clbDoor4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.clbDoor4.ScrollAlwaysVisible = CType(resources.GetObject("clbDoor4.ScrollAlwaysVisible"), Boolean)
        Me.clbDoor4.Size = CType(resources.GetObject("clbDoor4.Size"), System.Drawing.Size)
        Me.clbDoor4.TabIndex = CType(resources.GetObject("clbDoor4.TabIndex"), Integer)
        Me.clbDoor4.Visible = CType(resources.GetObject("clbDoor4.Visible"), Boolean)
        '
        'clbEvent4
        '
        Me.clbEvent4.AccessibleDescription = resources.GetString("clbEvent4.AccessibleDescription")
        Me.clbEvent4.AccessibleName = resources.GetString("clbEvent4.AccessibleName")
        Me.clbEvent4.Anchor = CType(resources.GetObject("clbEvent4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.clbEvent4.BackgroundImage = CType(resources.GetObject("clbEvent4.BackgroundImage"), System.Drawing.Image)
        Me.clbEvent4.CheckOnClick = True
        Me.clbEvent4.ColumnWidth = CType(resources.GetObject("clbEvent4.ColumnWidth"), Integer)
        Me.clbEvent4.Dock = CType(resources.GetObject("clbEvent4.Dock"), System.Windows.Forms.DockStyle)
        Me.clbEvent4.Enabled = CType(resources.GetObject("clbEvent4.Enabled"), Boolean)
        Me.clbEvent4.Font = CType(resources.GetObject("clbEvent4.Font"), System.Drawing.Font)
        Me.clbEvent4.HorizontalExtent = CType(resources.GetObject("clbEvent4.HorizontalExtent"), Integer)
        Me.clbEvent4.HorizontalScrollbar = CType(resources.GetObject("clbEvent4.HorizontalScrollbar"), Boolean)
        Me.clbEvent4.ImeMode = CType(resources.GetObject("clbEvent4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.clbEvent4.IntegralHeight = CType(resources.GetObject("clbEvent4.IntegralHeight"), Boolean)
        Me.clbEvent4.Location = CType(resources.GetObject("clbEvent4.Location"), System.Drawing.Point)
        Me.clbEvent4.MultiColumn = True
        Me.clbEvent4.Name = "clbEvent4"
        Me.clbEvent4.RightToLeft = CType(resources.GetObject("clbEvent4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.clbEvent4.ScrollAlwaysVisible = CType(resources.GetObject("clbEvent4.ScrollAlwaysVisible"), Boolean)
        Me.clbEvent4.Size = CType(resources.GetObject("clbEvent4.Size"), System.Drawing.Size)
        Me.clbEvent4.TabIndex = CType(resources.GetObject("clbEvent4.TabIndex"), Integer)
        Me.clbEvent4.Visible = CType(resources.GetObject("clbEvent4.Visible"), Boolean)
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = resources.GetString("btnExit.AccessibleDescription")
        Me.btnExit.AccessibleName = resources.GetString("btnExit.AccessibleName")
        Me.btnExit.Anchor = CType(resources.GetObject("btnExit.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackgroundImage = CType(resources.GetObject("btnExit.BackgroundImage"), System.Drawing.Image)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Dock = CType(resources.GetObject("btnExit.Dock"), System.Windows.Forms.DockStyle)
        Me.btnExit.Enabled = CType(resources.GetObject("btnExit.Enabled"), Boolean)
        Me.btnExit.FlatStyle = CType(resources.GetObject("btnExit.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnExit.Font = CType(resources.GetObject("btnExit.Font"), System.Drawing.Font)
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = CType(resources.GetObject("btnExit.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnExit.ImageIndex = CType(resources.GetObject("btnExit.ImageIndex"), Integer)
        Me.btnExit.ImeMode = CType(resources.GetObject("btnExit.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnExit.Location = CType(resources.GetObject("btnExit.Location"), System.Drawing.Point)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.RightToLeft = CType(resources.GetObject("btnExit.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnExit.Size = CType(resources.GetObject("btnExit.Size"), System.Drawing.Size)
        Me.btnExit.TabIndex = CType(resources.GetObject("btnExit.TabIndex"), Integer)
        Me.btnExit.Text = resources.GetString("btnExit.Text")
        Me.btnExit.TextAlign = CType(resources.GetObject("btnExit.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnExit.Visible = CType(resources.GetObject("btnExit.Visible"), Boolean)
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
        'btnArmOption
        '
        Me.btnArmOption.AccessibleDescription = resources.GetString("btnArmOption.AccessibleDescription")
        Me.btnArmOption.AccessibleName = resources.GetString("btnArmOption.AccessibleName")
        Me.btnArmOption.Anchor = CType(resources.GetObject("btnArmOption.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnArmOption.BackgroundImage = CType(resources.GetObject("btnArmOption.BackgroundImage"), System.Drawing.Image)
        Me.btnArmOption.Dock = CType(resources.GetObject("btnArmOption.Dock"), System.Windows.Forms.DockStyle)
        Me.btnArmOption.Enabled = CType(resources.GetObject("btnArmOption.Enabled"), Boolean)
        Me.btnArmOption.FlatStyle = CType(resources.GetObject("btnArmOption.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnArmOption.Font = CType(resources.GetObject("btnArmOption.Font"), System.Drawing.Font)
        Me.btnArmOption.Image = CType(resources.GetObject("btnArmOption.Image"), System.Drawing.Image)
        Me.btnArmOption.ImageAlign = CType(resources.GetObject("btnArmOption.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnArmOption.ImageIndex = CType(resources.GetObject("btnArmOption.ImageIndex"), Integer)
        Me.btnArmOption.ImeMode = CType(resources.GetObject("btnArmOption.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnArmOption.Location = CType(resources.GetObject("btnArmOption.Location"), System.Drawing.Point)
        Me.btnArmOption.Name = "btnArmOption"
        Me.btnArmOption.RightToLeft = CType(resources.GetObject("btnArmOption.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnArmOption.Size = CType(resources.GetObject("btnArmOption.Size"), System.Drawing.Size)
        Me.btnArmOption.TabIndex = CType(resources.GetObject("btnArmOption.TabIndex"), Integer)
        Me.btnArmOption.Text = resources.GetString("btnArmOption.Text")
        Me.btnArmOption.TextAlign = CType(resources.GetObject("btnArmOption.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnArmOption.Visible = CType(resources.GetObject("btnArmOption.Visible"), Boolean)
        '
        'chkArm
        '
        Me.chkArm.AccessibleDescription = resources.GetString("chkArm.AccessibleDescription")
        Me.chkArm.AccessibleName = resources.GetString("chkArm.AccessibleName")
        Me.chkArm.Anchor = CType(resources.GetObject("chkArm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkArm.Appearance = CType(resources.GetObject("chkArm.Appearance"), System.Windows.Forms.Appearance)
        Me.chkArm.BackgroundImage = CType(resources.GetObject("chkArm.BackgroundImage"), System.Drawing.Image)
        Me.chkArm.CheckAlign = CType(resources.GetObject("chkArm.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkArm.Dock = CType(resources.GetObject("chkArm.Dock"), System.Windows.Forms.DockStyle)
        Me.chkArm.Enabled = CType(resources.GetObject("chkArm.Enabled"), Boolean)
        Me.chkArm.FlatStyle = CType(resources.GetObject("chkArm.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkArm.Font = CType(resources.GetObject("chkArm.Font"), System.Drawing.Font)
        Me.chkArm.Image = CType(resources.GetObject("chkArm.Image"), System.Drawing.Image)
        Me.chkArm.ImageAlign = CType(resources.GetObject("chkArm.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkArm.ImageIndex = CType(resources.GetObject("chkArm.ImageIndex"), Integer)
        Me.chkArm.ImeMode = CType(resources.GetObject("chkArm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkArm.Location = CType(resources.GetObject("chkArm.Location"), System.Drawing.Point)
        Me.chkArm.Name = "chkArm"
        Me.chkArm.RightToLeft = CType(resources.GetObject("chkArm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkArm.Size = CType(resources.GetObject("chkArm.Size"), System.Drawing.Size)
        Me.chkArm.TabIndex = CType(resources.GetObject("chkArm.TabIndex"), Integer)
        Me.chkArm.Text = resources.GetString("chkArm.Text")
        Me.chkArm.TextAlign = CType(resources.GetObject("chkArm.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkArm.Visible = CType(resources.GetObject("chkArm.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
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
        'CheckBox1
        '
        Me.CheckBox1.AccessibleDescription = resources.GetString("CheckBox1.AccessibleDescription")
        Me.CheckBox1.AccessibleName = resources.GetString("CheckBox1.AccessibleName")
        Me.CheckBox1.Anchor = CType(resources.GetObject("CheckBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.Appearance = CType(resources.GetObject("CheckBox1.Appearance"), System.Windows.Forms.Appearance)
        Me.CheckBox1.BackgroundImage = CType(resources.GetObject("CheckBox1.BackgroundImage"), System.Drawing.Image)
        Me.CheckBox1.CheckAlign = CType(resources.GetObject("CheckBox1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CheckBox1.Dock = CType(resources.GetObject("CheckBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.CheckBox1.Enabled = CType(resources.GetObject("CheckBox1.Enabled"), Boolean)
        Me.CheckBox1.FlatStyle = CType(resources.GetObject("CheckBox1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CheckBox1.Font = CType(resources.GetObject("CheckBox1.Font"), System.Drawing.Font)
        Me.CheckBox1.Image = CType(resources.GetObject("CheckBox1.Image"), System.Drawing.Image)
        Me.CheckBox1.ImageAlign = CType(resources.GetObject("CheckBox1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CheckBox1.ImageIndex = CType(resources.GetObject("CheckBox1.ImageIndex"), Integer)
        Me.CheckBox1.ImeMode = CType(resources.GetObject("CheckBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CheckBox1.Location = CType(resources.GetObject("CheckBox1.Location"), System.Drawing.Point)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = CType(resources.GetObject("CheckBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CheckBox1.Size = CType(resources.GetObject("CheckBox1.Size"), System.Drawing.Size)
        Me.CheckBox1.TabIndex = CType(resources.GetObject("CheckBox1.TabIndex"), Integer)
        Me.CheckBox1.Text = resources.GetString("CheckBox1.Text")
        Me.CheckBox1.TextAlign = CType(resources.GetObject("CheckBox1.TextAlign"), System.Drawing.ContentAlignment)
        Me.CheckBox1.Visible = CType(resources.GetObject("CheckBox1.Visible"), Boolean)
        '
        'CheckBox2
        '
        Me.CheckBox2.AccessibleDescription = resources.GetString("CheckBox2.AccessibleDescription")
        Me.CheckBox2.AccessibleName = resources.GetString("CheckBox2.AccessibleName")
        Me.CheckBox2.Anchor = CType(resources.GetObject("CheckBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.Appearance = CType(resources.GetObject("CheckBox2.Appearance"), System.Windows.Forms.Appearance)
        Me.CheckBox2.BackgroundImage = CType(resources.GetObject("CheckBox2.BackgroundImage"), System.Drawing.Image)
        Me.CheckBox2.CheckAlign = CType(resources.GetObject("CheckBox2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CheckBox2.Dock = CType(resources.GetObject("CheckBox2.Dock"), System.Windows.Forms.DockStyle)
        Me.CheckBox2.Enabled = CType(resources.GetObject("CheckBox2.Enabled"), Boolean)
        Me.CheckBox2.FlatStyle = CType(resources.GetObject("CheckBox2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CheckBox2.Font = CType(resources.GetObject("CheckBox2.Font"), System.Drawing.Font)
        Me.CheckBox2.Image = CType(resources.GetObject("CheckBox2.Image"), System.Drawing.Image)
        Me.CheckBox2.ImageAlign = CType(resources.GetObject("CheckBox2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CheckBox2.ImageIndex = CType(resources.GetObject("CheckBox2.ImageIndex"), Integer)
        Me.CheckBox2.ImeMode = CType(resources.GetObject("CheckBox2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CheckBox2.Location = CType(resources.GetObject("CheckBox2.Location"), System.Drawing.Point)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = CType(resources.GetObject("CheckBox2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CheckBox2.Size = CType(resources.GetObject("CheckBox2.Size"), System.Drawing.Size)
        Me.CheckBox2.TabIndex = CType(resources.GetObject("CheckBox2.TabIndex"), Integer)
        Me.CheckBox2.Text = resources.GetString("CheckBox2.Text")
        Me.CheckBox2.TextAlign = CType(resources.GetObject("CheckBox2.TextAlign"), System.Drawing.ContentAlignment)
        Me.CheckBox2.Visible = CType(resources.GetObject("CheckBox2.Visible"), Boolean)
        '
        'CheckBox3
        '
        Me.CheckBox3.AccessibleDescription = resources.GetString("CheckBox3.AccessibleDescription")
        Me.CheckBox3.AccessibleName = resources.GetString("CheckBox3.AccessibleName")
        Me.CheckBox3.Anchor = CType(resources.GetObject("CheckBox3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CheckBox3.Appearance = CType(resources.GetObject("CheckBox3.Appearance"), System.Windows.Forms.Appearance)
        Me.CheckBox3.BackgroundImage = CType(resources.GetObject("CheckBox3.BackgroundImage"), System.Drawing.Image)
        Me.CheckBox3.CheckAlign = CType(resources.GetObject("CheckBox3.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CheckBox3.Dock = CType(resources.GetObject("CheckBox3.Dock"), System.Windows.Forms.DockStyle)
        Me.CheckBox3.Enabled = CType(resources.GetObject("CheckBox3.Enabled"), Boolean)
        Me.CheckBox3.FlatStyle = CType(resources.GetObject("CheckBox3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CheckBox3.Font = CType(resources.GetObject("CheckBox3.Font"), System.Drawing.Font)
        Me.CheckBox3.Image = CType(resources.GetObject("CheckBox3.Image"), System.Drawing.Image)
        Me.CheckBox3.ImageAlign = CType(resources.GetObject("CheckBox3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CheckBox3.ImageIndex = CType(resources.GetObject("CheckBox3.ImageIndex"), Integer)
        Me.CheckBox3.ImeMode = CType(resources.GetObject("CheckBox3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CheckBox3.Location = CType(resources.GetObject("CheckBox3.Location"), System.Drawing.Point)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.RightToLeft = CType(resources.GetObject("CheckBox3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CheckBox3.Size = CType(resources.GetObject("CheckBox3.Size"), System.Drawing.Size)
        Me.CheckBox3.TabIndex = CType(resources.GetObject("CheckBox3.TabIndex"), Integer)
        Me.CheckBox3.Text = resources.GetString("CheckBox3.Text")
        Me.CheckBox3.TextAlign = CType(resources.GetObject("CheckBox3.TextAlign"), System.Drawing.ContentAlignment)
        Me.CheckBox3.Visible = CType(resources.GetObject("CheckBox3.Visible"), Boolean)
        '
        'CheckBox4
        '
        Me.CheckBox4.AccessibleDescription = resources.GetString("CheckBox4.AccessibleDescription")
        Me.CheckBox4.AccessibleName = resources.GetString("CheckBox4.AccessibleName")
        Me.CheckBox4.Anchor = CType(resources.GetObject("CheckBox4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CheckBox4.Appearance = CType(resources.GetObject("CheckBox4.Appearance"), System.Windows.Forms.Appearance)
        Me.CheckBox4.BackgroundImage = CType(resources.GetObject("CheckBox4.BackgroundImage"), System.Drawing.Image)
        Me.CheckBox4.CheckAlign = CType(resources.GetObject("CheckBox4.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CheckBox4.Dock = CType(resources.GetObject("CheckBox4.Dock"), System.Windows.Forms.DockStyle)
        Me.CheckBox4.Enabled = CType(resources.GetObject("CheckBox4.Enabled"), Boolean)
        Me.CheckBox4.FlatStyle = CType(resources.GetObject("CheckBox4.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CheckBox4.Font = CType(resources.GetObject("CheckBox4.Font"), System.Drawing.Font)
        Me.CheckBox4.Image = CType(resources.GetObject("CheckBox4.Image"), System.Drawing.Image)
        Me.CheckBox4.ImageAlign = CType(resources.GetObject("CheckBox4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CheckBox4.ImageIndex = CType(resources.GetObject("CheckBox4.ImageIndex"), Integer)
        Me.CheckBox4.ImeMode = CType(resources.GetObject("CheckBox4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CheckBox4.Location = CType(resources.GetObject("CheckBox4.Location"), System.Drawing.Point)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.RightToLeft = CType(resources.GetObject("CheckBox4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CheckBox4.Size = CType(resources.GetObject("CheckBox4.Size"), System.Drawing.Size)
        Me.CheckBox4.TabIndex = CType(resources.GetObject("CheckBox4.TabIndex"), Integer)
        Me.CheckBox4.Text = resources.GetString("CheckBox4.Text")
        Me.CheckBox4.TextAlign = CType(resources.GetObject("CheckBox4.TextAlign"), System.Drawing.ContentAlignment)
        Me.CheckBox4.Visible = CType(resources.GetObject("CheckBox4.Visible"), Boolean)
        '
        'dfrmExtBoard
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
        Me.Controls.Add(Me.btnArmOption)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpPort4)
        Me.Controls.Add(Me.grpPort3)
        Me.Controls.Add(Me.grpPort2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grpPort1)
        Me.Controls.Add(Me.txtf_ControllerSN)
        Me.Controls.Add(Me.txtf_ControllerNO)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkArm)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KeyPreview = True
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmExtBoard"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.grpPort1.ResumeLayout(False)
        CType(Me.nudTimeout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPort2.ResumeLayout(False)
        CType(Me.nudTimeout2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPort3.ResumeLayout(False)
        CType(Me.nudTimeout3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPort4.ResumeLayout(False)
        CType(Me.nudTimeout4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
