Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmSetCommPassword
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmSetCommPassword))
        Me.txtPasswordNew = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPasswordNewConfirm = New System.Windows.Forms.TextBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtCurrentPassword = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCurrentPasswordConfirm = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPasswordNew
        '
        Me.txtPasswordNew.AccessibleDescription = resources.GetString("txtPasswordNew.AccessibleDescription")
        Me.txtPasswordNew.AccessibleName = resources.GetString("txtPasswordNew.AccessibleName")
        Me.txtPasswordNew.Anchor = CType(resources.GetObject("txtPasswordNew.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPasswordNew.AutoSize = CType(resources.GetObject("txtPasswordNew.AutoSize"), Boolean)
        Me.txtPasswordNew.BackgroundImage = CType(resources.GetObject("txtPasswordNew.BackgroundImage"), System.Drawing.Image)
        Me.txtPasswordNew.Dock = CType(resources.GetObject("txtPasswordNew.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPasswordNew.Enabled = CType(resources.GetObject("txtPasswordNew.Enabled"), Boolean)
        Me.txtPasswordNew.Font = CType(resources.GetObject("txtPasswordNew.Font"), System.Drawing.Font)
        Me.txtPasswordNew.ImeMode = CType(resources.GetObject("txtPasswordNew.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPasswordNew.Location = CType(resources.GetObject("txtPasswordNew.Location"), System.Drawing.Point)
        Me.txtPasswordNew.MaxLength = CType(resources.GetObject("txtPasswordNew.MaxLength"), Integer)
        Me.txtPasswordNew.Multiline = CType(resources.GetObject("txtPasswordNew.Multiline"), Boolean)
        Me.txtPasswordNew.Name = "txtPasswordNew"
        Me.txtPasswordNew.PasswordChar = CType(resources.GetObject("txtPasswordNew.PasswordChar"), Char)
        Me.txtPasswordNew.RightToLeft = CType(resources.GetObject("txtPasswordNew.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPasswordNew.ScrollBars = CType(resources.GetObject("txtPasswordNew.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtPasswordNew.Size = CType(resources.GetObject("txtPasswordNew.Size"), System.Drawing.Size)
        Me.txtPasswordNew.TabIndex = CType(resources.GetObject("txtPasswordNew.TabIndex"), Integer)
        Me.txtPasswordNew.Text = resources.GetString("txtPasswordNew.Text")
        Me.txtPasswordNew.TextAlign = CType(resources.GetObject("txtPasswordNew.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtPasswordNew.Visible = CType(resources.GetObject("txtPasswordNew.Visible"), Boolean)
        Me.txtPasswordNew.WordWrap = CType(resources.GetObject("txtPasswordNew.WordWrap"), Boolean)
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
        'txtPasswordNewConfirm
        '
        Me.txtPasswordNewConfirm.AccessibleDescription = resources.GetString("txtPasswordNewConfirm.AccessibleDescription")
        Me.txtPasswordNewConfirm.AccessibleName = resources.GetString("txtPasswordNewConfirm.AccessibleName")
        Me.txtPasswordNewConfirm.Anchor = CType(resources.GetObject("txtPasswordNewConfirm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPasswordNewConfirm.AutoSize = CType(resources.GetObject("txtPasswordNewConfirm.AutoSize"), Boolean)
        Me.txtPasswordNewConfirm.BackgroundImage = CType(resources.GetObject("txtPasswordNewConfirm.BackgroundImage"), System.Drawing.Image)
        Me.txtPasswordNewConfirm.Dock = CType(resources.GetObject("txtPasswordNewConfirm.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPasswordNewConfirm.Enabled = CType(resources.GetObject("txtPasswordNewConfirm.Enabled"), Boolean)
        Me.txtPasswordNewConfirm.Font = CType(resources.GetObject("txtPasswordNewConfirm.Font"), System.Drawing.Font)
        Me.txtPasswordNewConfirm.ImeMode = CType(resources.GetObject("txtPasswordNewConfirm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPasswordNewConfirm.Location = CType(resources.GetObject("txtPasswordNewConfirm.Location"), System.Drawing.Point)
        Me.txtPasswordNewConfirm.MaxLength = CType(resources.GetObject("txtPasswordNewConfirm.MaxLength"), Integer)
        Me.txtPasswordNewConfirm.Multiline = CType(resources.GetObject("txtPasswordNewConfirm.Multiline"), Boolean)
        Me.txtPasswordNewConfirm.Name = "txtPasswordNewConfirm"
        Me.txtPasswordNewConfirm.PasswordChar = CType(resources.GetObject("txtPasswordNewConfirm.PasswordChar"), Char)
        Me.txtPasswordNewConfirm.RightToLeft = CType(resources.GetObject("txtPasswordNewConfirm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPasswordNewConfirm.ScrollBars = CType(resources.GetObject("txtPasswordNewConfirm.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtPasswordNewConfirm.Size = CType(resources.GetObject("txtPasswordNewConfirm.Size"), System.Drawing.Size)
        Me.txtPasswordNewConfirm.TabIndex = CType(resources.GetObject("txtPasswordNewConfirm.TabIndex"), Integer)
        Me.txtPasswordNewConfirm.Text = resources.GetString("txtPasswordNewConfirm.Text")
        Me.txtPasswordNewConfirm.TextAlign = CType(resources.GetObject("txtPasswordNewConfirm.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtPasswordNewConfirm.Visible = CType(resources.GetObject("txtPasswordNewConfirm.Visible"), Boolean)
        Me.txtPasswordNewConfirm.WordWrap = CType(resources.GetObject("txtPasswordNewConfirm.WordWrap"), Boolean)
        '
        'btnOk
        '
        Me.btnOk.AccessibleDescription = resources.GetString("btnOk.AccessibleDescription")
        Me.btnOk.AccessibleName = resources.GetString("btnOk.AccessibleName")
        Me.btnOk.Anchor = CType(resources.GetObject("btnOk.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOk.BackgroundImage = CType(resources.GetObject("btnOk.BackgroundImage"), System.Drawing.Image)
        Me.btnOk.Dock = CType(resources.GetObject("btnOk.Dock"), System.Windows.Forms.DockStyle)
        Me.btnOk.Enabled = CType(resources.GetObject("btnOk.Enabled"), Boolean)
        Me.btnOk.FlatStyle = CType(resources.GetObject("btnOk.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnOk.Font = CType(resources.GetObject("btnOk.Font"), System.Drawing.Font)
        Me.btnOk.Image = CType(resources.GetObject("btnOk.Image"), System.Drawing.Image)
        Me.btnOk.ImageAlign = CType(resources.GetObject("btnOk.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnOk.ImageIndex = CType(resources.GetObject("btnOk.ImageIndex"), Integer)
        Me.btnOk.ImeMode = CType(resources.GetObject("btnOk.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnOk.Location = CType(resources.GetObject("btnOk.Location"), System.Drawing.Point)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.RightToLeft = CType(resources.GetObject("btnOk.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnOk.Size = CType(resources.GetObject("btnOk.Size"), System.Drawing.Size)
        Me.btnOk.TabIndex = CType(resources.GetObject("btnOk.TabIndex"), Integer)
        Me.btnOk.Text = resources.GetString("btnOk.Text")
        Me.btnOk.TextAlign = CType(resources.GetObject("btnOk.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnOk.Visible = CType(resources.GetObject("btnOk.Visible"), Boolean)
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
        'txtCurrentPassword
        '
        Me.txtCurrentPassword.AccessibleDescription = resources.GetString("txtCurrentPassword.AccessibleDescription")
        Me.txtCurrentPassword.AccessibleName = resources.GetString("txtCurrentPassword.AccessibleName")
        Me.txtCurrentPassword.Anchor = CType(resources.GetObject("txtCurrentPassword.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtCurrentPassword.AutoSize = CType(resources.GetObject("txtCurrentPassword.AutoSize"), Boolean)
        Me.txtCurrentPassword.BackgroundImage = CType(resources.GetObject("txtCurrentPassword.BackgroundImage"), System.Drawing.Image)
        Me.txtCurrentPassword.Dock = CType(resources.GetObject("txtCurrentPassword.Dock"), System.Windows.Forms.DockStyle)
        Me.txtCurrentPassword.Enabled = CType(resources.GetObject("txtCurrentPassword.Enabled"), Boolean)
        Me.txtCurrentPassword.Font = CType(resources.GetObject("txtCurrentPassword.Font"), System.Drawing.Font)
        Me.txtCurrentPassword.ImeMode = CType(resources.GetObject("txtCurrentPassword.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtCurrentPassword.Location = CType(resources.GetObject("txtCurrentPassword.Location"), System.Drawing.Point)
        Me.txtCurrentPassword.MaxLength = CType(resources.GetObject("txtCurrentPassword.MaxLength"), Integer)
        Me.txtCurrentPassword.Multiline = CType(resources.GetObject("txtCurrentPassword.Multiline"), Boolean)
        Me.txtCurrentPassword.Name = "txtCurrentPassword"
        Me.txtCurrentPassword.PasswordChar = CType(resources.GetObject("txtCurrentPassword.PasswordChar"), Char)
        Me.txtCurrentPassword.RightToLeft = CType(resources.GetObject("txtCurrentPassword.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtCurrentPassword.ScrollBars = CType(resources.GetObject("txtCurrentPassword.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtCurrentPassword.Size = CType(resources.GetObject("txtCurrentPassword.Size"), System.Drawing.Size)
        Me.txtCurrentPassword.TabIndex = CType(resources.GetObject("txtCurrentPassword.TabIndex"), Integer)
        Me.txtCurrentPassword.Text = resources.GetString("txtCurrentPassword.Text")
        Me.txtCurrentPassword.TextAlign = CType(resources.GetObject("txtCurrentPassword.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtCurrentPassword.Visible = CType(resources.GetObject("txtCurrentPassword.Visible"), Boolean)
        Me.txtCurrentPassword.WordWrap = CType(resources.GetObject("txtCurrentPassword.WordWrap"), Boolean)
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
        'txtCurrentPasswordConfirm
        '
        Me.txtCurrentPasswordConfirm.AccessibleDescription = resources.GetString("txtCurrentPasswordConfirm.AccessibleDescription")
        Me.txtCurrentPasswordConfirm.AccessibleName = resources.GetString("txtCurrentPasswordConfirm.AccessibleName")
        Me.txtCurrentPasswordConfirm.Anchor = CType(resources.GetObject("txtCurrentPasswordConfirm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtCurrentPasswordConfirm.AutoSize = CType(resources.GetObject("txtCurrentPasswordConfirm.AutoSize"), Boolean)
        Me.txtCurrentPasswordConfirm.BackgroundImage = CType(resources.GetObject("txtCurrentPasswordConfirm.BackgroundImage"), System.Drawing.Image)
        Me.txtCurrentPasswordConfirm.Dock = CType(resources.GetObject("txtCurrentPasswordConfirm.Dock"), System.Windows.Forms.DockStyle)
        Me.txtCurrentPasswordConfirm.Enabled = CType(resources.GetObject("txtCurrentPasswordConfirm.Enabled"), Boolean)
        Me.txtCurrentPasswordConfirm.Font = CType(resources.GetObject("txtCurrentPasswordConfirm.Font"), System.Drawing.Font)
        Me.txtCurrentPasswordConfirm.ImeMode = CType(resources.GetObject("txtCurrentPasswordConfirm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtCurrentPasswordConfirm.Location = CType(resources.GetObject("txtCurrentPasswordConfirm.Location"), System.Drawing.Point)
        Me.txtCurrentPasswordConfirm.MaxLength = CType(resources.GetObject("txtCurrentPasswordConfirm.MaxLength"), Integer)
        Me.txtCurrentPasswordConfirm.Multiline = CType(resources.GetObject("txtCurrentPasswordConfirm.Multiline"), Boolean)
        Me.txtCurrentPasswordConfirm.Name = "txtCurrentPasswordConfirm"
        Me.txtCurrentPasswordConfirm.PasswordChar = CType(resources.GetObject("txtCurrentPasswordConfirm.PasswordChar"), Char)
        Me.txtCurrentPasswordConfirm.RightToLeft = CType(resources.GetObject("txtCurrentPasswordConfirm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtCurrentPasswordConfirm.ScrollBars = CType(resources.GetObject("txtCurrentPasswordConfirm.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtCurrentPasswordConfirm.Size = CType(resources.GetObject("txtCurrentPasswordConfirm.Size"), System.Drawing.Size)
        Me.txtCurrentPasswordConfirm.TabIndex = CType(resources.GetObject("txtCurrentPasswordConfirm.TabIndex"), Integer)
        Me.txtCurrentPasswordConfirm.Text = resources.GetString("txtCurrentPasswordConfirm.Text")
        Me.txtCurrentPasswordConfirm.TextAlign = CType(resources.GetObject("txtCurrentPasswordConfirm.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtCurrentPasswordConfirm.Visible = CType(resources.GetObject("txtCurrentPasswordConfirm.Visible"), Boolean)
        Me.txtCurrentPasswordConfirm.WordWrap = CType(resources.GetObject("txtCurrentPasswordConfirm.WordWrap"), Boolean)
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
        'btnSave
        '
        Me.btnSave.AccessibleDescription = resources.GetString("btnSave.AccessibleDescription")
        Me.btnSave.AccessibleName = resources.GetString("btnSave.AccessibleName")
        Me.btnSave.Anchor = CType(resources.GetObject("btnSave.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackgroundImage = CType(resources.GetObject("btnSave.BackgroundImage"), System.Drawing.Image)
        Me.btnSave.Dock = CType(resources.GetObject("btnSave.Dock"), System.Windows.Forms.DockStyle)
        Me.btnSave.Enabled = CType(resources.GetObject("btnSave.Enabled"), Boolean)
        Me.btnSave.FlatStyle = CType(resources.GetObject("btnSave.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnSave.Font = CType(resources.GetObject("btnSave.Font"), System.Drawing.Font)
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = CType(resources.GetObject("btnSave.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnSave.ImageIndex = CType(resources.GetObject("btnSave.ImageIndex"), Integer)
        Me.btnSave.ImeMode = CType(resources.GetObject("btnSave.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnSave.Location = CType(resources.GetObject("btnSave.Location"), System.Drawing.Point)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RightToLeft = CType(resources.GetObject("btnSave.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnSave.Size = CType(resources.GetObject("btnSave.Size"), System.Drawing.Size)
        Me.btnSave.TabIndex = CType(resources.GetObject("btnSave.TabIndex"), Integer)
        Me.btnSave.Text = resources.GetString("btnSave.Text")
        Me.btnSave.TextAlign = CType(resources.GetObject("btnSave.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnSave.Visible = CType(resources.GetObject("btnSave.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtPasswordNew)
        Me.GroupBox1.Controls.Add(Me.txtPasswordNewConfirm)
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
        'dfrmSetCommPassword
        '
        Me.AcceptButton = Me.btnOk
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtCurrentPassword)
        Me.Controls.Add(Me.txtCurrentPasswordConfirm)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KeyPreview = True
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmSetCommPassword"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		'Required by the Windows Form Designer
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents txtPasswordNew As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPasswordNewConfirm As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCurrentPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrentPasswordConfirm As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
#End Region
End Class
