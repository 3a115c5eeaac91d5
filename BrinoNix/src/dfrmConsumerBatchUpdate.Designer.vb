Partial Class dfrmConsumerBatchUpdate
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'Form 重写 Dispose，以清理组件列表。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbof_ConsumerName As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents chk1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk4 As System.Windows.Forms.CheckBox
    Friend WithEvents opt1a As System.Windows.Forms.RadioButton
    Friend WithEvents opt1b As System.Windows.Forms.RadioButton
    Friend WithEvents opt2a As System.Windows.Forms.RadioButton
    Friend WithEvents opt2b As System.Windows.Forms.RadioButton
    Friend WithEvents opt3a As System.Windows.Forms.RadioButton
    Friend WithEvents chk5 As System.Windows.Forms.CheckBox
    Friend WithEvents opt3b As System.Windows.Forms.RadioButton
    Friend WithEvents cbof_GroupNew As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmConsumerBatchUpdate))
        Me.cbof_Group = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbof_ConsumerName = New System.Windows.Forms.ComboBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.chk1 = New System.Windows.Forms.CheckBox
        Me.chk2 = New System.Windows.Forms.CheckBox
        Me.chk3 = New System.Windows.Forms.CheckBox
        Me.chk4 = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.opt1a = New System.Windows.Forms.RadioButton
        Me.opt1b = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.opt2a = New System.Windows.Forms.RadioButton
        Me.opt2b = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.opt3a = New System.Windows.Forms.RadioButton
        Me.opt3b = New System.Windows.Forms.RadioButton
        Me.cbof_GroupNew = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.chk5 = New System.Windows.Forms.CheckBox
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker
        Me.dtpBegin = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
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
        'GroupBox10
        '
        Me.GroupBox10.AccessibleDescription = resources.GetString("GroupBox10.AccessibleDescription")
        Me.GroupBox10.AccessibleName = resources.GetString("GroupBox10.AccessibleName")
        Me.GroupBox10.Anchor = CType(resources.GetObject("GroupBox10.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.BackgroundImage = CType(resources.GetObject("GroupBox10.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox10.Controls.Add(Me.cbof_Group)
        Me.GroupBox10.Controls.Add(Me.cbof_ConsumerName)
        Me.GroupBox10.Controls.Add(Me.Label4)
        Me.GroupBox10.Controls.Add(Me.Label3)
        Me.GroupBox10.Dock = CType(resources.GetObject("GroupBox10.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox10.Enabled = CType(resources.GetObject("GroupBox10.Enabled"), Boolean)
        Me.GroupBox10.Font = CType(resources.GetObject("GroupBox10.Font"), System.Drawing.Font)
        Me.GroupBox10.ImeMode = CType(resources.GetObject("GroupBox10.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox10.Location = CType(resources.GetObject("GroupBox10.Location"), System.Drawing.Point)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = CType(resources.GetObject("GroupBox10.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox10.Size = CType(resources.GetObject("GroupBox10.Size"), System.Drawing.Size)
        Me.GroupBox10.TabIndex = CType(resources.GetObject("GroupBox10.TabIndex"), Integer)
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = resources.GetString("GroupBox10.Text")
        Me.GroupBox10.Visible = CType(resources.GetObject("GroupBox10.Visible"), Boolean)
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
        'chk1
        '
        Me.chk1.AccessibleDescription = resources.GetString("chk1.AccessibleDescription")
        Me.chk1.AccessibleName = resources.GetString("chk1.AccessibleName")
        Me.chk1.Anchor = CType(resources.GetObject("chk1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chk1.Appearance = CType(resources.GetObject("chk1.Appearance"), System.Windows.Forms.Appearance)
        Me.chk1.BackgroundImage = CType(resources.GetObject("chk1.BackgroundImage"), System.Drawing.Image)
        Me.chk1.CheckAlign = CType(resources.GetObject("chk1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chk1.Dock = CType(resources.GetObject("chk1.Dock"), System.Windows.Forms.DockStyle)
        Me.chk1.Enabled = CType(resources.GetObject("chk1.Enabled"), Boolean)
        Me.chk1.FlatStyle = CType(resources.GetObject("chk1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chk1.Font = CType(resources.GetObject("chk1.Font"), System.Drawing.Font)
        Me.chk1.Image = CType(resources.GetObject("chk1.Image"), System.Drawing.Image)
        Me.chk1.ImageAlign = CType(resources.GetObject("chk1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chk1.ImageIndex = CType(resources.GetObject("chk1.ImageIndex"), Integer)
        Me.chk1.ImeMode = CType(resources.GetObject("chk1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chk1.Location = CType(resources.GetObject("chk1.Location"), System.Drawing.Point)
        Me.chk1.Name = "chk1"
        Me.chk1.RightToLeft = CType(resources.GetObject("chk1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chk1.Size = CType(resources.GetObject("chk1.Size"), System.Drawing.Size)
        Me.chk1.TabIndex = CType(resources.GetObject("chk1.TabIndex"), Integer)
        Me.chk1.Text = resources.GetString("chk1.Text")
        Me.chk1.TextAlign = CType(resources.GetObject("chk1.TextAlign"), System.Drawing.ContentAlignment)
        Me.chk1.Visible = CType(resources.GetObject("chk1.Visible"), Boolean)
        '
        'chk2
        '
        Me.chk2.AccessibleDescription = resources.GetString("chk2.AccessibleDescription")
        Me.chk2.AccessibleName = resources.GetString("chk2.AccessibleName")
        Me.chk2.Anchor = CType(resources.GetObject("chk2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chk2.Appearance = CType(resources.GetObject("chk2.Appearance"), System.Windows.Forms.Appearance)
        Me.chk2.BackgroundImage = CType(resources.GetObject("chk2.BackgroundImage"), System.Drawing.Image)
        Me.chk2.CheckAlign = CType(resources.GetObject("chk2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chk2.Dock = CType(resources.GetObject("chk2.Dock"), System.Windows.Forms.DockStyle)
        Me.chk2.Enabled = CType(resources.GetObject("chk2.Enabled"), Boolean)
        Me.chk2.FlatStyle = CType(resources.GetObject("chk2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chk2.Font = CType(resources.GetObject("chk2.Font"), System.Drawing.Font)
        Me.chk2.Image = CType(resources.GetObject("chk2.Image"), System.Drawing.Image)
        Me.chk2.ImageAlign = CType(resources.GetObject("chk2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chk2.ImageIndex = CType(resources.GetObject("chk2.ImageIndex"), Integer)
        Me.chk2.ImeMode = CType(resources.GetObject("chk2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chk2.Location = CType(resources.GetObject("chk2.Location"), System.Drawing.Point)
        Me.chk2.Name = "chk2"
        Me.chk2.RightToLeft = CType(resources.GetObject("chk2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chk2.Size = CType(resources.GetObject("chk2.Size"), System.Drawing.Size)
        Me.chk2.TabIndex = CType(resources.GetObject("chk2.TabIndex"), Integer)
        Me.chk2.Text = resources.GetString("chk2.Text")
        Me.chk2.TextAlign = CType(resources.GetObject("chk2.TextAlign"), System.Drawing.ContentAlignment)
        Me.chk2.Visible = CType(resources.GetObject("chk2.Visible"), Boolean)
        '
        'chk3
        '
        Me.chk3.AccessibleDescription = resources.GetString("chk3.AccessibleDescription")
        Me.chk3.AccessibleName = resources.GetString("chk3.AccessibleName")
        Me.chk3.Anchor = CType(resources.GetObject("chk3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chk3.Appearance = CType(resources.GetObject("chk3.Appearance"), System.Windows.Forms.Appearance)
        Me.chk3.BackgroundImage = CType(resources.GetObject("chk3.BackgroundImage"), System.Drawing.Image)
        Me.chk3.CheckAlign = CType(resources.GetObject("chk3.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chk3.Dock = CType(resources.GetObject("chk3.Dock"), System.Windows.Forms.DockStyle)
        Me.chk3.Enabled = CType(resources.GetObject("chk3.Enabled"), Boolean)
        Me.chk3.FlatStyle = CType(resources.GetObject("chk3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chk3.Font = CType(resources.GetObject("chk3.Font"), System.Drawing.Font)
        Me.chk3.Image = CType(resources.GetObject("chk3.Image"), System.Drawing.Image)
        Me.chk3.ImageAlign = CType(resources.GetObject("chk3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chk3.ImageIndex = CType(resources.GetObject("chk3.ImageIndex"), Integer)
        Me.chk3.ImeMode = CType(resources.GetObject("chk3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chk3.Location = CType(resources.GetObject("chk3.Location"), System.Drawing.Point)
        Me.chk3.Name = "chk3"
        Me.chk3.RightToLeft = CType(resources.GetObject("chk3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chk3.Size = CType(resources.GetObject("chk3.Size"), System.Drawing.Size)
        Me.chk3.TabIndex = CType(resources.GetObject("chk3.TabIndex"), Integer)
        Me.chk3.Text = resources.GetString("chk3.Text")
        Me.chk3.TextAlign = CType(resources.GetObject("chk3.TextAlign"), System.Drawing.ContentAlignment)
        Me.chk3.Visible = CType(resources.GetObject("chk3.Visible"), Boolean)
        '
        'chk4
        '
        Me.chk4.AccessibleDescription = resources.GetString("chk4.AccessibleDescription")
        Me.chk4.AccessibleName = resources.GetString("chk4.AccessibleName")
        Me.chk4.Anchor = CType(resources.GetObject("chk4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chk4.Appearance = CType(resources.GetObject("chk4.Appearance"), System.Windows.Forms.Appearance)
        Me.chk4.BackgroundImage = CType(resources.GetObject("chk4.BackgroundImage"), System.Drawing.Image)
        Me.chk4.CheckAlign = CType(resources.GetObject("chk4.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chk4.Dock = CType(resources.GetObject("chk4.Dock"), System.Windows.Forms.DockStyle)
        Me.chk4.Enabled = CType(resources.GetObject("chk4.Enabled"), Boolean)
        Me.chk4.FlatStyle = CType(resources.GetObject("chk4.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chk4.Font = CType(resources.GetObject("chk4.Font"), System.Drawing.Font)
        Me.chk4.Image = CType(resources.GetObject("chk4.Image"), System.Drawing.Image)
        Me.chk4.ImageAlign = CType(resources.GetObject("chk4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chk4.ImageIndex = CType(resources.GetObject("chk4.ImageIndex"), Integer)
        Me.chk4.ImeMode = CType(resources.GetObject("chk4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chk4.Location = CType(resources.GetObject("chk4.Location"), System.Drawing.Point)
        Me.chk4.Name = "chk4"
        Me.chk4.RightToLeft = CType(resources.GetObject("chk4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chk4.Size = CType(resources.GetObject("chk4.Size"), System.Drawing.Size)
        Me.chk4.TabIndex = CType(resources.GetObject("chk4.TabIndex"), Integer)
        Me.chk4.Text = resources.GetString("chk4.Text")
        Me.chk4.TextAlign = CType(resources.GetObject("chk4.TextAlign"), System.Drawing.ContentAlignment)
        Me.chk4.Visible = CType(resources.GetObject("chk4.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.opt1a)
        Me.GroupBox1.Controls.Add(Me.opt1b)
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
        'opt1a
        '
        Me.opt1a.AccessibleDescription = resources.GetString("opt1a.AccessibleDescription")
        Me.opt1a.AccessibleName = resources.GetString("opt1a.AccessibleName")
        Me.opt1a.Anchor = CType(resources.GetObject("opt1a.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.opt1a.Appearance = CType(resources.GetObject("opt1a.Appearance"), System.Windows.Forms.Appearance)
        Me.opt1a.BackgroundImage = CType(resources.GetObject("opt1a.BackgroundImage"), System.Drawing.Image)
        Me.opt1a.CheckAlign = CType(resources.GetObject("opt1a.CheckAlign"), System.Drawing.ContentAlignment)
        Me.opt1a.Checked = True
        Me.opt1a.Dock = CType(resources.GetObject("opt1a.Dock"), System.Windows.Forms.DockStyle)
        Me.opt1a.Enabled = CType(resources.GetObject("opt1a.Enabled"), Boolean)
        Me.opt1a.FlatStyle = CType(resources.GetObject("opt1a.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.opt1a.Font = CType(resources.GetObject("opt1a.Font"), System.Drawing.Font)
        Me.opt1a.Image = CType(resources.GetObject("opt1a.Image"), System.Drawing.Image)
        Me.opt1a.ImageAlign = CType(resources.GetObject("opt1a.ImageAlign"), System.Drawing.ContentAlignment)
        Me.opt1a.ImageIndex = CType(resources.GetObject("opt1a.ImageIndex"), Integer)
        Me.opt1a.ImeMode = CType(resources.GetObject("opt1a.ImeMode"), System.Windows.Forms.ImeMode)
        Me.opt1a.Location = CType(resources.GetObject("opt1a.Location"), System.Drawing.Point)
        Me.opt1a.Name = "opt1a"
        Me.opt1a.RightToLeft = CType(resources.GetObject("opt1a.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.opt1a.Size = CType(resources.GetObject("opt1a.Size"), System.Drawing.Size)
        Me.opt1a.TabIndex = CType(resources.GetObject("opt1a.TabIndex"), Integer)
        Me.opt1a.TabStop = True
        Me.opt1a.Text = resources.GetString("opt1a.Text")
        Me.opt1a.TextAlign = CType(resources.GetObject("opt1a.TextAlign"), System.Drawing.ContentAlignment)
        Me.opt1a.Visible = CType(resources.GetObject("opt1a.Visible"), Boolean)
        '
        'opt1b
        '
        Me.opt1b.AccessibleDescription = resources.GetString("opt1b.AccessibleDescription")
        Me.opt1b.AccessibleName = resources.GetString("opt1b.AccessibleName")
        Me.opt1b.Anchor = CType(resources.GetObject("opt1b.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.opt1b.Appearance = CType(resources.GetObject("opt1b.Appearance"), System.Windows.Forms.Appearance)
        Me.opt1b.BackgroundImage = CType(resources.GetObject("opt1b.BackgroundImage"), System.Drawing.Image)
        Me.opt1b.CheckAlign = CType(resources.GetObject("opt1b.CheckAlign"), System.Drawing.ContentAlignment)
        Me.opt1b.Dock = CType(resources.GetObject("opt1b.Dock"), System.Windows.Forms.DockStyle)
        Me.opt1b.Enabled = CType(resources.GetObject("opt1b.Enabled"), Boolean)
        Me.opt1b.FlatStyle = CType(resources.GetObject("opt1b.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.opt1b.Font = CType(resources.GetObject("opt1b.Font"), System.Drawing.Font)
        Me.opt1b.Image = CType(resources.GetObject("opt1b.Image"), System.Drawing.Image)
        Me.opt1b.ImageAlign = CType(resources.GetObject("opt1b.ImageAlign"), System.Drawing.ContentAlignment)
        Me.opt1b.ImageIndex = CType(resources.GetObject("opt1b.ImageIndex"), Integer)
        Me.opt1b.ImeMode = CType(resources.GetObject("opt1b.ImeMode"), System.Windows.Forms.ImeMode)
        Me.opt1b.Location = CType(resources.GetObject("opt1b.Location"), System.Drawing.Point)
        Me.opt1b.Name = "opt1b"
        Me.opt1b.RightToLeft = CType(resources.GetObject("opt1b.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.opt1b.Size = CType(resources.GetObject("opt1b.Size"), System.Drawing.Size)
        Me.opt1b.TabIndex = CType(resources.GetObject("opt1b.TabIndex"), Integer)
        Me.opt1b.Text = resources.GetString("opt1b.Text")
        Me.opt1b.TextAlign = CType(resources.GetObject("opt1b.TextAlign"), System.Drawing.ContentAlignment)
        Me.opt1b.Visible = CType(resources.GetObject("opt1b.Visible"), Boolean)
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
        Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.Controls.Add(Me.opt2a)
        Me.GroupBox2.Controls.Add(Me.opt2b)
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
        'opt2a
        '
        Me.opt2a.AccessibleDescription = resources.GetString("opt2a.AccessibleDescription")
        Me.opt2a.AccessibleName = resources.GetString("opt2a.AccessibleName")
        Me.opt2a.Anchor = CType(resources.GetObject("opt2a.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.opt2a.Appearance = CType(resources.GetObject("opt2a.Appearance"), System.Windows.Forms.Appearance)
        Me.opt2a.BackgroundImage = CType(resources.GetObject("opt2a.BackgroundImage"), System.Drawing.Image)
        Me.opt2a.CheckAlign = CType(resources.GetObject("opt2a.CheckAlign"), System.Drawing.ContentAlignment)
        Me.opt2a.Checked = True
        Me.opt2a.Dock = CType(resources.GetObject("opt2a.Dock"), System.Windows.Forms.DockStyle)
        Me.opt2a.Enabled = CType(resources.GetObject("opt2a.Enabled"), Boolean)
        Me.opt2a.FlatStyle = CType(resources.GetObject("opt2a.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.opt2a.Font = CType(resources.GetObject("opt2a.Font"), System.Drawing.Font)
        Me.opt2a.Image = CType(resources.GetObject("opt2a.Image"), System.Drawing.Image)
        Me.opt2a.ImageAlign = CType(resources.GetObject("opt2a.ImageAlign"), System.Drawing.ContentAlignment)
        Me.opt2a.ImageIndex = CType(resources.GetObject("opt2a.ImageIndex"), Integer)
        Me.opt2a.ImeMode = CType(resources.GetObject("opt2a.ImeMode"), System.Windows.Forms.ImeMode)
        Me.opt2a.Location = CType(resources.GetObject("opt2a.Location"), System.Drawing.Point)
        Me.opt2a.Name = "opt2a"
        Me.opt2a.RightToLeft = CType(resources.GetObject("opt2a.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.opt2a.Size = CType(resources.GetObject("opt2a.Size"), System.Drawing.Size)
        Me.opt2a.TabIndex = CType(resources.GetObject("opt2a.TabIndex"), Integer)
        Me.opt2a.TabStop = True
        Me.opt2a.Text = resources.GetString("opt2a.Text")
        Me.opt2a.TextAlign = CType(resources.GetObject("opt2a.TextAlign"), System.Drawing.ContentAlignment)
        Me.opt2a.Visible = CType(resources.GetObject("opt2a.Visible"), Boolean)
        '
        'opt2b
        '
        Me.opt2b.AccessibleDescription = resources.GetString("opt2b.AccessibleDescription")
        Me.opt2b.AccessibleName = resources.GetString("opt2b.AccessibleName")
        Me.opt2b.Anchor = CType(resources.GetObject("opt2b.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.opt2b.Appearance = CType(resources.GetObject("opt2b.Appearance"), System.Windows.Forms.Appearance)
        Me.opt2b.BackgroundImage = CType(resources.GetObject("opt2b.BackgroundImage"), System.Drawing.Image)
        Me.opt2b.CheckAlign = CType(resources.GetObject("opt2b.CheckAlign"), System.Drawing.ContentAlignment)
        Me.opt2b.Dock = CType(resources.GetObject("opt2b.Dock"), System.Windows.Forms.DockStyle)
        Me.opt2b.Enabled = CType(resources.GetObject("opt2b.Enabled"), Boolean)
        Me.opt2b.FlatStyle = CType(resources.GetObject("opt2b.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.opt2b.Font = CType(resources.GetObject("opt2b.Font"), System.Drawing.Font)
        Me.opt2b.Image = CType(resources.GetObject("opt2b.Image"), System.Drawing.Image)
        Me.opt2b.ImageAlign = CType(resources.GetObject("opt2b.ImageAlign"), System.Drawing.ContentAlignment)
        Me.opt2b.ImageIndex = CType(resources.GetObject("opt2b.ImageIndex"), Integer)
        Me.opt2b.ImeMode = CType(resources.GetObject("opt2b.ImeMode"), System.Windows.Forms.ImeMode)
        Me.opt2b.Location = CType(resources.GetObject("opt2b.Location"), System.Drawing.Point)
        Me.opt2b.Name = "opt2b"
        Me.opt2b.RightToLeft = CType(resources.GetObject("opt2b.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.opt2b.Size = CType(resources.GetObject("opt2b.Size"), System.Drawing.Size)
        Me.opt2b.TabIndex = CType(resources.GetObject("opt2b.TabIndex"), Integer)
        Me.opt2b.Text = resources.GetString("opt2b.Text")
        Me.opt2b.TextAlign = CType(resources.GetObject("opt2b.TextAlign"), System.Drawing.ContentAlignment)
        Me.opt2b.Visible = CType(resources.GetObject("opt2b.Visible"), Boolean)
        '
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = resources.GetString("GroupBox3.AccessibleDescription")
        Me.GroupBox3.AccessibleName = resources.GetString("GroupBox3.AccessibleName")
        Me.GroupBox3.Anchor = CType(resources.GetObject("GroupBox3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackgroundImage = CType(resources.GetObject("GroupBox3.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox3.Controls.Add(Me.opt3a)
        Me.GroupBox3.Controls.Add(Me.opt3b)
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
        'opt3a
        '
        Me.opt3a.AccessibleDescription = resources.GetString("opt3a.AccessibleDescription")
        Me.opt3a.AccessibleName = resources.GetString("opt3a.AccessibleName")
        Me.opt3a.Anchor = CType(resources.GetObject("opt3a.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.opt3a.Appearance = CType(resources.GetObject("opt3a.Appearance"), System.Windows.Forms.Appearance)
        Me.opt3a.BackgroundImage = CType(resources.GetObject("opt3a.BackgroundImage"), System.Drawing.Image)
        Me.opt3a.CheckAlign = CType(resources.GetObject("opt3a.CheckAlign"), System.Drawing.ContentAlignment)
        Me.opt3a.Checked = True
        Me.opt3a.Dock = CType(resources.GetObject("opt3a.Dock"), System.Windows.Forms.DockStyle)
        Me.opt3a.Enabled = CType(resources.GetObject("opt3a.Enabled"), Boolean)
        Me.opt3a.FlatStyle = CType(resources.GetObject("opt3a.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.opt3a.Font = CType(resources.GetObject("opt3a.Font"), System.Drawing.Font)
        Me.opt3a.Image = CType(resources.GetObject("opt3a.Image"), System.Drawing.Image)
        Me.opt3a.ImageAlign = CType(resources.GetObject("opt3a.ImageAlign"), System.Drawing.ContentAlignment)
        Me.opt3a.ImageIndex = CType(resources.GetObject("opt3a.ImageIndex"), Integer)
        Me.opt3a.ImeMode = CType(resources.GetObject("opt3a.ImeMode"), System.Windows.Forms.ImeMode)
        Me.opt3a.Location = CType(resources.GetObject("opt3a.Location"), System.Drawing.Point)
        Me.opt3a.Name = "opt3a"
        Me.opt3a.RightToLeft = CType(resources.GetObject("opt3a.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.opt3a.Size = CType(resources.GetObject("opt3a.Size"), System.Drawing.Size)
        Me.opt3a.TabIndex = CType(resources.GetObject("opt3a.TabIndex"), Integer)
        Me.opt3a.TabStop = True
        Me.opt3a.Text = resources.GetString("opt3a.Text")
        Me.opt3a.TextAlign = CType(resources.GetObject("opt3a.TextAlign"), System.Drawing.ContentAlignment)
        Me.opt3a.Visible = CType(resources.GetObject("opt3a.Visible"), Boolean)
        '
        'opt3b
        '
        Me.opt3b.AccessibleDescription = resources.GetString("opt3b.AccessibleDescription")
        Me.opt3b.AccessibleName = resources.GetString("opt3b.AccessibleName")
        Me.opt3b.Anchor = CType(resources.GetObject("opt3b.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.opt3b.Appearance = CType(resources.GetObject("opt3b.Appearance"), System.Windows.Forms.Appearance)
        Me.opt3b.BackgroundImage = CType(resources.GetObject("opt3b.BackgroundImage"), System.Drawing.Image)
        Me.opt3b.CheckAlign = CType(resources.GetObject("opt3b.CheckAlign"), System.Drawing.ContentAlignment)
        Me.opt3b.Dock = CType(resources.GetObject("opt3b.Dock"), System.Windows.Forms.DockStyle)
        Me.opt3b.Enabled = CType(resources.GetObject("opt3b.Enabled"), Boolean)
        Me.opt3b.FlatStyle = CType(resources.GetObject("opt3b.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.opt3b.Font = CType(resources.GetObject("opt3b.Font"), System.Drawing.Font)
        Me.opt3b.Image = CType(resources.GetObject("opt3b.Image"), System.Drawing.Image)
        Me.opt3b.ImageAlign = CType(resources.GetObject("opt3b.ImageAlign"), System.Drawing.ContentAlignment)
        Me.opt3b.ImageIndex = CType(resources.GetObject("opt3b.ImageIndex"), Integer)
        Me.opt3b.ImeMode = CType(resources.GetObject("opt3b.ImeMode"), System.Windows.Forms.ImeMode)
        Me.opt3b.Location = CType(resources.GetObject("opt3b.Location"), System.Drawing.Point)
        Me.opt3b.Name = "opt3b"
        Me.opt3b.RightToLeft = CType(resources.GetObject("opt3b.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.opt3b.Size = CType(resources.GetObject("opt3b.Size"), System.Drawing.Size)
        Me.opt3b.TabIndex = CType(resources.GetObject("opt3b.TabIndex"), Integer)
        Me.opt3b.Text = resources.GetString("opt3b.Text")
        Me.opt3b.TextAlign = CType(resources.GetObject("opt3b.TextAlign"), System.Drawing.ContentAlignment)
        Me.opt3b.Visible = CType(resources.GetObject("opt3b.Visible"), Boolean)
        '
        'cbof_GroupNew
        '
        Me.cbof_GroupNew.AccessibleDescription = resources.GetString("cbof_GroupNew.AccessibleDescription")
        Me.cbof_GroupNew.AccessibleName = resources.GetString("cbof_GroupNew.AccessibleName")
        Me.cbof_GroupNew.Anchor = CType(resources.GetObject("cbof_GroupNew.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbof_GroupNew.BackgroundImage = CType(resources.GetObject("cbof_GroupNew.BackgroundImage"), System.Drawing.Image)
        Me.cbof_GroupNew.Dock = CType(resources.GetObject("cbof_GroupNew.Dock"), System.Windows.Forms.DockStyle)
        Me.cbof_GroupNew.Enabled = CType(resources.GetObject("cbof_GroupNew.Enabled"), Boolean)
        Me.cbof_GroupNew.Font = CType(resources.GetObject("cbof_GroupNew.Font"), System.Drawing.Font)
        Me.cbof_GroupNew.ImeMode = CType(resources.GetObject("cbof_GroupNew.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbof_GroupNew.IntegralHeight = CType(resources.GetObject("cbof_GroupNew.IntegralHeight"), Boolean)
        Me.cbof_GroupNew.ItemHeight = CType(resources.GetObject("cbof_GroupNew.ItemHeight"), Integer)
        Me.cbof_GroupNew.Location = CType(resources.GetObject("cbof_GroupNew.Location"), System.Drawing.Point)
        Me.cbof_GroupNew.MaxDropDownItems = CType(resources.GetObject("cbof_GroupNew.MaxDropDownItems"), Integer)
        Me.cbof_GroupNew.MaxLength = CType(resources.GetObject("cbof_GroupNew.MaxLength"), Integer)
        Me.cbof_GroupNew.Name = "cbof_GroupNew"
        Me.cbof_GroupNew.RightToLeft = CType(resources.GetObject("cbof_GroupNew.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cbof_GroupNew.Size = CType(resources.GetObject("cbof_GroupNew.Size"), System.Drawing.Size)
        Me.cbof_GroupNew.TabIndex = CType(resources.GetObject("cbof_GroupNew.TabIndex"), Integer)
        Me.cbof_GroupNew.Text = resources.GetString("cbof_GroupNew.Text")
        Me.cbof_GroupNew.Visible = CType(resources.GetObject("cbof_GroupNew.Visible"), Boolean)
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
        'Button2
        '
        Me.Button2.AccessibleDescription = resources.GetString("Button2.AccessibleDescription")
        Me.Button2.AccessibleName = resources.GetString("Button2.AccessibleName")
        Me.Button2.Anchor = CType(resources.GetObject("Button2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.Dock = CType(resources.GetObject("Button2.Dock"), System.Windows.Forms.DockStyle)
        Me.Button2.Enabled = CType(resources.GetObject("Button2.Enabled"), Boolean)
        Me.Button2.FlatStyle = CType(resources.GetObject("Button2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Button2.Font = CType(resources.GetObject("Button2.Font"), System.Drawing.Font)
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = CType(resources.GetObject("Button2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Button2.ImageIndex = CType(resources.GetObject("Button2.ImageIndex"), Integer)
        Me.Button2.ImeMode = CType(resources.GetObject("Button2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Button2.Location = CType(resources.GetObject("Button2.Location"), System.Drawing.Point)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = CType(resources.GetObject("Button2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Button2.Size = CType(resources.GetObject("Button2.Size"), System.Drawing.Size)
        Me.Button2.TabIndex = CType(resources.GetObject("Button2.TabIndex"), Integer)
        Me.Button2.Text = resources.GetString("Button2.Text")
        Me.Button2.TextAlign = CType(resources.GetObject("Button2.TextAlign"), System.Drawing.ContentAlignment)
        Me.Button2.Visible = CType(resources.GetObject("Button2.Visible"), Boolean)
        '
        'Button3
        '
        Me.Button3.AccessibleDescription = resources.GetString("Button3.AccessibleDescription")
        Me.Button3.AccessibleName = resources.GetString("Button3.AccessibleName")
        Me.Button3.Anchor = CType(resources.GetObject("Button3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.Dock = CType(resources.GetObject("Button3.Dock"), System.Windows.Forms.DockStyle)
        Me.Button3.Enabled = CType(resources.GetObject("Button3.Enabled"), Boolean)
        Me.Button3.FlatStyle = CType(resources.GetObject("Button3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Button3.Font = CType(resources.GetObject("Button3.Font"), System.Drawing.Font)
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = CType(resources.GetObject("Button3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Button3.ImageIndex = CType(resources.GetObject("Button3.ImageIndex"), Integer)
        Me.Button3.ImeMode = CType(resources.GetObject("Button3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Button3.Location = CType(resources.GetObject("Button3.Location"), System.Drawing.Point)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = CType(resources.GetObject("Button3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Button3.Size = CType(resources.GetObject("Button3.Size"), System.Drawing.Size)
        Me.Button3.TabIndex = CType(resources.GetObject("Button3.TabIndex"), Integer)
        Me.Button3.Text = resources.GetString("Button3.Text")
        Me.Button3.TextAlign = CType(resources.GetObject("Button3.TextAlign"), System.Drawing.ContentAlignment)
        Me.Button3.Visible = CType(resources.GetObject("Button3.Visible"), Boolean)
        '
        'Button4
        '
        Me.Button4.AccessibleDescription = resources.GetString("Button4.AccessibleDescription")
        Me.Button4.AccessibleName = resources.GetString("Button4.AccessibleName")
        Me.Button4.Anchor = CType(resources.GetObject("Button4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackgroundImage = CType(resources.GetObject("Button4.BackgroundImage"), System.Drawing.Image)
        Me.Button4.Dock = CType(resources.GetObject("Button4.Dock"), System.Windows.Forms.DockStyle)
        Me.Button4.Enabled = CType(resources.GetObject("Button4.Enabled"), Boolean)
        Me.Button4.FlatStyle = CType(resources.GetObject("Button4.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Button4.Font = CType(resources.GetObject("Button4.Font"), System.Drawing.Font)
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = CType(resources.GetObject("Button4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Button4.ImageIndex = CType(resources.GetObject("Button4.ImageIndex"), Integer)
        Me.Button4.ImeMode = CType(resources.GetObject("Button4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Button4.Location = CType(resources.GetObject("Button4.Location"), System.Drawing.Point)
        Me.Button4.Name = "Button4"
        Me.Button4.RightToLeft = CType(resources.GetObject("Button4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Button4.Size = CType(resources.GetObject("Button4.Size"), System.Drawing.Size)
        Me.Button4.TabIndex = CType(resources.GetObject("Button4.TabIndex"), Integer)
        Me.Button4.Text = resources.GetString("Button4.Text")
        Me.Button4.TextAlign = CType(resources.GetObject("Button4.TextAlign"), System.Drawing.ContentAlignment)
        Me.Button4.Visible = CType(resources.GetObject("Button4.Visible"), Boolean)
        '
        'chk5
        '
        Me.chk5.AccessibleDescription = resources.GetString("chk5.AccessibleDescription")
        Me.chk5.AccessibleName = resources.GetString("chk5.AccessibleName")
        Me.chk5.Anchor = CType(resources.GetObject("chk5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chk5.Appearance = CType(resources.GetObject("chk5.Appearance"), System.Windows.Forms.Appearance)
        Me.chk5.BackgroundImage = CType(resources.GetObject("chk5.BackgroundImage"), System.Drawing.Image)
        Me.chk5.CheckAlign = CType(resources.GetObject("chk5.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chk5.Dock = CType(resources.GetObject("chk5.Dock"), System.Windows.Forms.DockStyle)
        Me.chk5.Enabled = CType(resources.GetObject("chk5.Enabled"), Boolean)
        Me.chk5.FlatStyle = CType(resources.GetObject("chk5.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chk5.Font = CType(resources.GetObject("chk5.Font"), System.Drawing.Font)
        Me.chk5.Image = CType(resources.GetObject("chk5.Image"), System.Drawing.Image)
        Me.chk5.ImageAlign = CType(resources.GetObject("chk5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chk5.ImageIndex = CType(resources.GetObject("chk5.ImageIndex"), Integer)
        Me.chk5.ImeMode = CType(resources.GetObject("chk5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chk5.Location = CType(resources.GetObject("chk5.Location"), System.Drawing.Point)
        Me.chk5.Name = "chk5"
        Me.chk5.RightToLeft = CType(resources.GetObject("chk5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chk5.Size = CType(resources.GetObject("chk5.Size"), System.Drawing.Size)
        Me.chk5.TabIndex = CType(resources.GetObject("chk5.TabIndex"), Integer)
        Me.chk5.Text = resources.GetString("chk5.Text")
        Me.chk5.TextAlign = CType(resources.GetObject("chk5.TextAlign"), System.Drawing.ContentAlignment)
        Me.chk5.Visible = CType(resources.GetObject("chk5.Visible"), Boolean)
        '
        'dtpEnd
        '
        Me.dtpEnd.AccessibleDescription = resources.GetString("dtpEnd.AccessibleDescription")
        Me.dtpEnd.AccessibleName = resources.GetString("dtpEnd.AccessibleName")
        Me.dtpEnd.Anchor = CType(resources.GetObject("dtpEnd.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpEnd.BackgroundImage = CType(resources.GetObject("dtpEnd.BackgroundImage"), System.Drawing.Image)
        Me.dtpEnd.CalendarFont = CType(resources.GetObject("dtpEnd.CalendarFont"), System.Drawing.Font)
        Me.dtpEnd.CustomFormat = "yyyy-MM-dd"
        Me.dtpEnd.Dock = CType(resources.GetObject("dtpEnd.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpEnd.DropDownAlign = CType(resources.GetObject("dtpEnd.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpEnd.Enabled = CType(resources.GetObject("dtpEnd.Enabled"), Boolean)
        Me.dtpEnd.Font = CType(resources.GetObject("dtpEnd.Font"), System.Drawing.Font)
        Me.dtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd.ImeMode = CType(resources.GetObject("dtpEnd.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpEnd.Location = CType(resources.GetObject("dtpEnd.Location"), System.Drawing.Point)
        Me.dtpEnd.Name = "dtpEnd"
        Me.dtpEnd.RightToLeft = CType(resources.GetObject("dtpEnd.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpEnd.Size = CType(resources.GetObject("dtpEnd.Size"), System.Drawing.Size)
        Me.dtpEnd.TabIndex = CType(resources.GetObject("dtpEnd.TabIndex"), Integer)
        Me.dtpEnd.Value = New Date(2020, 12, 31, 0, 0, 0, 0)
        Me.dtpEnd.Visible = CType(resources.GetObject("dtpEnd.Visible"), Boolean)
        '
        'dtpBegin
        '
        Me.dtpBegin.AccessibleDescription = resources.GetString("dtpBegin.AccessibleDescription")
        Me.dtpBegin.AccessibleName = resources.GetString("dtpBegin.AccessibleName")
        Me.dtpBegin.Anchor = CType(resources.GetObject("dtpBegin.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpBegin.BackgroundImage = CType(resources.GetObject("dtpBegin.BackgroundImage"), System.Drawing.Image)
        Me.dtpBegin.CalendarFont = CType(resources.GetObject("dtpBegin.CalendarFont"), System.Drawing.Font)
        Me.dtpBegin.CustomFormat = "yyyy-MM-dd"
        Me.dtpBegin.Dock = CType(resources.GetObject("dtpBegin.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpBegin.DropDownAlign = CType(resources.GetObject("dtpBegin.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpBegin.Enabled = CType(resources.GetObject("dtpBegin.Enabled"), Boolean)
        Me.dtpBegin.Font = CType(resources.GetObject("dtpBegin.Font"), System.Drawing.Font)
        Me.dtpBegin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBegin.ImeMode = CType(resources.GetObject("dtpBegin.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpBegin.Location = CType(resources.GetObject("dtpBegin.Location"), System.Drawing.Point)
        Me.dtpBegin.Name = "dtpBegin"
        Me.dtpBegin.RightToLeft = CType(resources.GetObject("dtpBegin.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpBegin.Size = CType(resources.GetObject("dtpBegin.Size"), System.Drawing.Size)
        Me.dtpBegin.TabIndex = CType(resources.GetObject("dtpBegin.TabIndex"), Integer)
        Me.dtpBegin.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpBegin.Visible = CType(resources.GetObject("dtpBegin.Visible"), Boolean)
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
        'GroupBox4
        '
        Me.GroupBox4.AccessibleDescription = resources.GetString("GroupBox4.AccessibleDescription")
        Me.GroupBox4.AccessibleName = resources.GetString("GroupBox4.AccessibleName")
        Me.GroupBox4.Anchor = CType(resources.GetObject("GroupBox4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackgroundImage = CType(resources.GetObject("GroupBox4.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox4.Controls.Add(Me.dtpBegin)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Dock = CType(resources.GetObject("GroupBox4.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox4.Enabled = CType(resources.GetObject("GroupBox4.Enabled"), Boolean)
        Me.GroupBox4.Font = CType(resources.GetObject("GroupBox4.Font"), System.Drawing.Font)
        Me.GroupBox4.ImeMode = CType(resources.GetObject("GroupBox4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox4.Location = CType(resources.GetObject("GroupBox4.Location"), System.Drawing.Point)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = CType(resources.GetObject("GroupBox4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox4.Size = CType(resources.GetObject("GroupBox4.Size"), System.Drawing.Size)
        Me.GroupBox4.TabIndex = CType(resources.GetObject("GroupBox4.TabIndex"), Integer)
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = resources.GetString("GroupBox4.Text")
        Me.GroupBox4.Visible = CType(resources.GetObject("GroupBox4.Visible"), Boolean)
        '
        'dfrmConsumerBatchUpdate
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chk1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.chk2)
        Me.Controls.Add(Me.chk3)
        Me.Controls.Add(Me.chk4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cbof_GroupNew)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.chk5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.dtpEnd)
        Me.Controls.Add(Me.Label1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmConsumerBatchUpdate"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
