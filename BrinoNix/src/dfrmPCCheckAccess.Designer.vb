Partial Class dfrmPCCheckAccess
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAllCancel As System.Windows.Forms.Button
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtA0 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtB0 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtC0 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtConsumers As System.Windows.Forms.TextBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    
    '注意: 以下过程是 Windows 窗体设计器所必须的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmPCCheckAccess))
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtInfo = New System.Windows.Forms.TextBox()
        Me.btnAllCancel = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtA0 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtB0 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtC0 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtConsumers = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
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
        'txtInfo
        '
        Me.txtInfo.AccessibleDescription = resources.GetString("txtInfo.AccessibleDescription")
        Me.txtInfo.AccessibleName = resources.GetString("txtInfo.AccessibleName")
        Me.txtInfo.Anchor = CType(resources.GetObject("txtInfo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtInfo.AutoSize = CType(resources.GetObject("txtInfo.AutoSize"), Boolean)
        Me.txtInfo.BackgroundImage = CType(resources.GetObject("txtInfo.BackgroundImage"), System.Drawing.Image)
        Me.txtInfo.Dock = CType(resources.GetObject("txtInfo.Dock"), System.Windows.Forms.DockStyle)
        Me.txtInfo.Enabled = CType(resources.GetObject("txtInfo.Enabled"), Boolean)
        Me.txtInfo.Font = CType(resources.GetObject("txtInfo.Font"), System.Drawing.Font)
        Me.txtInfo.ImeMode = CType(resources.GetObject("txtInfo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtInfo.Location = CType(resources.GetObject("txtInfo.Location"), System.Drawing.Point)
        Me.txtInfo.MaxLength = CType(resources.GetObject("txtInfo.MaxLength"), Integer)
        Me.txtInfo.Multiline = CType(resources.GetObject("txtInfo.Multiline"), Boolean)
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.PasswordChar = CType(resources.GetObject("txtInfo.PasswordChar"), Char)
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.RightToLeft = CType(resources.GetObject("txtInfo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtInfo.ScrollBars = CType(resources.GetObject("txtInfo.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtInfo.Size = CType(resources.GetObject("txtInfo.Size"), System.Drawing.Size)
        Me.txtInfo.TabIndex = CType(resources.GetObject("txtInfo.TabIndex"), Integer)
        Me.txtInfo.Text = resources.GetString("txtInfo.Text")
        Me.txtInfo.TextAlign = CType(resources.GetObject("txtInfo.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtInfo.Visible = CType(resources.GetObject("txtInfo.Visible"), Boolean)
        Me.txtInfo.WordWrap = CType(resources.GetObject("txtInfo.WordWrap"), Boolean)
        '
        'btnAllCancel
        '
        Me.btnAllCancel.AccessibleDescription = resources.GetString("btnAllCancel.AccessibleDescription")
        Me.btnAllCancel.AccessibleName = resources.GetString("btnAllCancel.AccessibleName")
        Me.btnAllCancel.Anchor = CType(resources.GetObject("btnAllCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAllCancel.BackgroundImage = CType(resources.GetObject("btnAllCancel.BackgroundImage"), System.Drawing.Image)
        Me.btnAllCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAllCancel.Dock = CType(resources.GetObject("btnAllCancel.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAllCancel.Enabled = CType(resources.GetObject("btnAllCancel.Enabled"), Boolean)
        Me.btnAllCancel.FlatStyle = CType(resources.GetObject("btnAllCancel.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAllCancel.Font = CType(resources.GetObject("btnAllCancel.Font"), System.Drawing.Font)
        Me.btnAllCancel.Image = CType(resources.GetObject("btnAllCancel.Image"), System.Drawing.Image)
        Me.btnAllCancel.ImageAlign = CType(resources.GetObject("btnAllCancel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAllCancel.ImageIndex = CType(resources.GetObject("btnAllCancel.ImageIndex"), Integer)
        Me.btnAllCancel.ImeMode = CType(resources.GetObject("btnAllCancel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAllCancel.Location = CType(resources.GetObject("btnAllCancel.Location"), System.Drawing.Point)
        Me.btnAllCancel.Name = "btnAllCancel"
        Me.btnAllCancel.RightToLeft = CType(resources.GetObject("btnAllCancel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAllCancel.Size = CType(resources.GetObject("btnAllCancel.Size"), System.Drawing.Size)
        Me.btnAllCancel.TabIndex = CType(resources.GetObject("btnAllCancel.TabIndex"), Integer)
        Me.btnAllCancel.Text = resources.GetString("btnAllCancel.Text")
        Me.btnAllCancel.TextAlign = CType(resources.GetObject("btnAllCancel.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAllCancel.Visible = CType(resources.GetObject("btnAllCancel.Visible"), Boolean)
        '
        'Timer1
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.txtA0)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtB0)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtC0)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.txtConsumers)
        Me.GroupBox1.Controls.Add(Me.Label1)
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
        'txtA0
        '
        Me.txtA0.AccessibleDescription = resources.GetString("txtA0.AccessibleDescription")
        Me.txtA0.AccessibleName = resources.GetString("txtA0.AccessibleName")
        Me.txtA0.Anchor = CType(resources.GetObject("txtA0.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtA0.AutoSize = CType(resources.GetObject("txtA0.AutoSize"), Boolean)
        Me.txtA0.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtA0.BackgroundImage = CType(resources.GetObject("txtA0.BackgroundImage"), System.Drawing.Image)
        Me.txtA0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtA0.Dock = CType(resources.GetObject("txtA0.Dock"), System.Windows.Forms.DockStyle)
        Me.txtA0.Enabled = CType(resources.GetObject("txtA0.Enabled"), Boolean)
        Me.txtA0.Font = CType(resources.GetObject("txtA0.Font"), System.Drawing.Font)
        Me.txtA0.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtA0.ImeMode = CType(resources.GetObject("txtA0.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtA0.Location = CType(resources.GetObject("txtA0.Location"), System.Drawing.Point)
        Me.txtA0.MaxLength = CType(resources.GetObject("txtA0.MaxLength"), Integer)
        Me.txtA0.Multiline = CType(resources.GetObject("txtA0.Multiline"), Boolean)
        Me.txtA0.Name = "txtA0"
        Me.txtA0.PasswordChar = CType(resources.GetObject("txtA0.PasswordChar"), Char)
        Me.txtA0.ReadOnly = True
        Me.txtA0.RightToLeft = CType(resources.GetObject("txtA0.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtA0.ScrollBars = CType(resources.GetObject("txtA0.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtA0.Size = CType(resources.GetObject("txtA0.Size"), System.Drawing.Size)
        Me.txtA0.TabIndex = CType(resources.GetObject("txtA0.TabIndex"), Integer)
        Me.txtA0.Text = resources.GetString("txtA0.Text")
        Me.txtA0.TextAlign = CType(resources.GetObject("txtA0.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtA0.Visible = CType(resources.GetObject("txtA0.Visible"), Boolean)
        Me.txtA0.WordWrap = CType(resources.GetObject("txtA0.WordWrap"), Boolean)
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = resources.GetString("Label2.AccessibleDescription")
        Me.Label2.AccessibleName = resources.GetString("Label2.AccessibleName")
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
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
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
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
        'txtB0
        '
        Me.txtB0.AccessibleDescription = resources.GetString("txtB0.AccessibleDescription")
        Me.txtB0.AccessibleName = resources.GetString("txtB0.AccessibleName")
        Me.txtB0.Anchor = CType(resources.GetObject("txtB0.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtB0.AutoSize = CType(resources.GetObject("txtB0.AutoSize"), Boolean)
        Me.txtB0.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtB0.BackgroundImage = CType(resources.GetObject("txtB0.BackgroundImage"), System.Drawing.Image)
        Me.txtB0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtB0.Dock = CType(resources.GetObject("txtB0.Dock"), System.Windows.Forms.DockStyle)
        Me.txtB0.Enabled = CType(resources.GetObject("txtB0.Enabled"), Boolean)
        Me.txtB0.Font = CType(resources.GetObject("txtB0.Font"), System.Drawing.Font)
        Me.txtB0.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtB0.ImeMode = CType(resources.GetObject("txtB0.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtB0.Location = CType(resources.GetObject("txtB0.Location"), System.Drawing.Point)
        Me.txtB0.MaxLength = CType(resources.GetObject("txtB0.MaxLength"), Integer)
        Me.txtB0.Multiline = CType(resources.GetObject("txtB0.Multiline"), Boolean)
        Me.txtB0.Name = "txtB0"
        Me.txtB0.PasswordChar = CType(resources.GetObject("txtB0.PasswordChar"), Char)
        Me.txtB0.ReadOnly = True
        Me.txtB0.RightToLeft = CType(resources.GetObject("txtB0.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtB0.ScrollBars = CType(resources.GetObject("txtB0.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtB0.Size = CType(resources.GetObject("txtB0.Size"), System.Drawing.Size)
        Me.txtB0.TabIndex = CType(resources.GetObject("txtB0.TabIndex"), Integer)
        Me.txtB0.Text = resources.GetString("txtB0.Text")
        Me.txtB0.TextAlign = CType(resources.GetObject("txtB0.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtB0.Visible = CType(resources.GetObject("txtB0.Visible"), Boolean)
        Me.txtB0.WordWrap = CType(resources.GetObject("txtB0.WordWrap"), Boolean)
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = resources.GetString("Label4.AccessibleDescription")
        Me.Label4.AccessibleName = resources.GetString("Label4.AccessibleName")
        Me.Label4.Anchor = CType(resources.GetObject("Label4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = CType(resources.GetObject("Label4.AutoSize"), Boolean)
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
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
        'txtC0
        '
        Me.txtC0.AccessibleDescription = resources.GetString("txtC0.AccessibleDescription")
        Me.txtC0.AccessibleName = resources.GetString("txtC0.AccessibleName")
        Me.txtC0.Anchor = CType(resources.GetObject("txtC0.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtC0.AutoSize = CType(resources.GetObject("txtC0.AutoSize"), Boolean)
        Me.txtC0.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtC0.BackgroundImage = CType(resources.GetObject("txtC0.BackgroundImage"), System.Drawing.Image)
        Me.txtC0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtC0.Dock = CType(resources.GetObject("txtC0.Dock"), System.Windows.Forms.DockStyle)
        Me.txtC0.Enabled = CType(resources.GetObject("txtC0.Enabled"), Boolean)
        Me.txtC0.Font = CType(resources.GetObject("txtC0.Font"), System.Drawing.Font)
        Me.txtC0.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtC0.ImeMode = CType(resources.GetObject("txtC0.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtC0.Location = CType(resources.GetObject("txtC0.Location"), System.Drawing.Point)
        Me.txtC0.MaxLength = CType(resources.GetObject("txtC0.MaxLength"), Integer)
        Me.txtC0.Multiline = CType(resources.GetObject("txtC0.Multiline"), Boolean)
        Me.txtC0.Name = "txtC0"
        Me.txtC0.PasswordChar = CType(resources.GetObject("txtC0.PasswordChar"), Char)
        Me.txtC0.ReadOnly = True
        Me.txtC0.RightToLeft = CType(resources.GetObject("txtC0.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtC0.ScrollBars = CType(resources.GetObject("txtC0.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtC0.Size = CType(resources.GetObject("txtC0.Size"), System.Drawing.Size)
        Me.txtC0.TabIndex = CType(resources.GetObject("txtC0.TabIndex"), Integer)
        Me.txtC0.Text = resources.GetString("txtC0.Text")
        Me.txtC0.TextAlign = CType(resources.GetObject("txtC0.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtC0.Visible = CType(resources.GetObject("txtC0.Visible"), Boolean)
        Me.txtC0.WordWrap = CType(resources.GetObject("txtC0.WordWrap"), Boolean)
        '
        'TextBox1
        '
        Me.TextBox1.AccessibleDescription = resources.GetString("TextBox1.AccessibleDescription")
        Me.TextBox1.AccessibleName = resources.GetString("TextBox1.AccessibleName")
        Me.TextBox1.Anchor = CType(resources.GetObject("TextBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.AutoSize = CType(resources.GetObject("TextBox1.AutoSize"), Boolean)
        Me.TextBox1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox1.BackgroundImage = CType(resources.GetObject("TextBox1.BackgroundImage"), System.Drawing.Image)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Dock = CType(resources.GetObject("TextBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.TextBox1.Enabled = CType(resources.GetObject("TextBox1.Enabled"), Boolean)
        Me.TextBox1.Font = CType(resources.GetObject("TextBox1.Font"), System.Drawing.Font)
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.TextBox1.ImeMode = CType(resources.GetObject("TextBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.Point)
        Me.TextBox1.MaxLength = CType(resources.GetObject("TextBox1.MaxLength"), Integer)
        Me.TextBox1.Multiline = CType(resources.GetObject("TextBox1.Multiline"), Boolean)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.PasswordChar = CType(resources.GetObject("TextBox1.PasswordChar"), Char)
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.RightToLeft = CType(resources.GetObject("TextBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TextBox1.ScrollBars = CType(resources.GetObject("TextBox1.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TextBox1.Size = CType(resources.GetObject("TextBox1.Size"), System.Drawing.Size)
        Me.TextBox1.TabIndex = CType(resources.GetObject("TextBox1.TabIndex"), Integer)
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        Me.TextBox1.TextAlign = CType(resources.GetObject("TextBox1.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TextBox1.Visible = CType(resources.GetObject("TextBox1.Visible"), Boolean)
        Me.TextBox1.WordWrap = CType(resources.GetObject("TextBox1.WordWrap"), Boolean)
        '
        'txtConsumers
        '
        Me.txtConsumers.AccessibleDescription = resources.GetString("txtConsumers.AccessibleDescription")
        Me.txtConsumers.AccessibleName = resources.GetString("txtConsumers.AccessibleName")
        Me.txtConsumers.Anchor = CType(resources.GetObject("txtConsumers.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtConsumers.AutoSize = CType(resources.GetObject("txtConsumers.AutoSize"), Boolean)
        Me.txtConsumers.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtConsumers.BackgroundImage = CType(resources.GetObject("txtConsumers.BackgroundImage"), System.Drawing.Image)
        Me.txtConsumers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtConsumers.Dock = CType(resources.GetObject("txtConsumers.Dock"), System.Windows.Forms.DockStyle)
        Me.txtConsumers.Enabled = CType(resources.GetObject("txtConsumers.Enabled"), Boolean)
        Me.txtConsumers.Font = CType(resources.GetObject("txtConsumers.Font"), System.Drawing.Font)
        Me.txtConsumers.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtConsumers.ImeMode = CType(resources.GetObject("txtConsumers.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtConsumers.Location = CType(resources.GetObject("txtConsumers.Location"), System.Drawing.Point)
        Me.txtConsumers.MaxLength = CType(resources.GetObject("txtConsumers.MaxLength"), Integer)
        Me.txtConsumers.Multiline = CType(resources.GetObject("txtConsumers.Multiline"), Boolean)
        Me.txtConsumers.Name = "txtConsumers"
        Me.txtConsumers.PasswordChar = CType(resources.GetObject("txtConsumers.PasswordChar"), Char)
        Me.txtConsumers.ReadOnly = True
        Me.txtConsumers.RightToLeft = CType(resources.GetObject("txtConsumers.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtConsumers.ScrollBars = CType(resources.GetObject("txtConsumers.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtConsumers.Size = CType(resources.GetObject("txtConsumers.Size"), System.Drawing.Size)
        Me.txtConsumers.TabIndex = CType(resources.GetObject("txtConsumers.TabIndex"), Integer)
        Me.txtConsumers.Text = resources.GetString("txtConsumers.Text")
        Me.txtConsumers.TextAlign = CType(resources.GetObject("txtConsumers.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtConsumers.Visible = CType(resources.GetObject("txtConsumers.Visible"), Boolean)
        Me.txtConsumers.WordWrap = CType(resources.GetObject("txtConsumers.WordWrap"), Boolean)
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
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
        'Timer2
        '
        '
        'dfrmPCCheckAccess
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
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAllCancel)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KeyPreview = True
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmPCCheckAccess"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
