Partial Class frmServerMDBSetting
    Inherits System.Windows.Forms.Form

    '窗体重写 Dispose，以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTestConnect As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents optDefaultPassword As System.Windows.Forms.RadioButton
    Friend WithEvents optNewPassword As System.Windows.Forms.RadioButton
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtBakFile As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmServerMDBSetting))
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.txtFile = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.optDefaultPassword = New System.Windows.Forms.RadioButton
        Me.optNewPassword = New System.Windows.Forms.RadioButton
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.btnRestore = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnTestConnect = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtBakFile = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = resources.GetString("btnBrowse.AccessibleDescription")
        Me.btnBrowse.AccessibleName = resources.GetString("btnBrowse.AccessibleName")
        Me.btnBrowse.Anchor = CType(resources.GetObject("btnBrowse.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.BackgroundImage = CType(resources.GetObject("btnBrowse.BackgroundImage"), System.Drawing.Image)
        Me.btnBrowse.Dock = CType(resources.GetObject("btnBrowse.Dock"), System.Windows.Forms.DockStyle)
        Me.btnBrowse.Enabled = CType(resources.GetObject("btnBrowse.Enabled"), Boolean)
        Me.btnBrowse.FlatStyle = CType(resources.GetObject("btnBrowse.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnBrowse.Font = CType(resources.GetObject("btnBrowse.Font"), System.Drawing.Font)
        Me.btnBrowse.Image = CType(resources.GetObject("btnBrowse.Image"), System.Drawing.Image)
        Me.btnBrowse.ImageAlign = CType(resources.GetObject("btnBrowse.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnBrowse.ImageIndex = CType(resources.GetObject("btnBrowse.ImageIndex"), Integer)
        Me.btnBrowse.ImeMode = CType(resources.GetObject("btnBrowse.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnBrowse.Location = CType(resources.GetObject("btnBrowse.Location"), System.Drawing.Point)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.RightToLeft = CType(resources.GetObject("btnBrowse.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnBrowse.Size = CType(resources.GetObject("btnBrowse.Size"), System.Drawing.Size)
        Me.btnBrowse.TabIndex = CType(resources.GetObject("btnBrowse.TabIndex"), Integer)
        Me.btnBrowse.Text = resources.GetString("btnBrowse.Text")
        Me.btnBrowse.TextAlign = CType(resources.GetObject("btnBrowse.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnBrowse.Visible = CType(resources.GetObject("btnBrowse.Visible"), Boolean)
        '
        'txtFile
        '
        Me.txtFile.AccessibleDescription = resources.GetString("txtFile.AccessibleDescription")
        Me.txtFile.AccessibleName = resources.GetString("txtFile.AccessibleName")
        Me.txtFile.Anchor = CType(resources.GetObject("txtFile.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtFile.AutoSize = CType(resources.GetObject("txtFile.AutoSize"), Boolean)
        Me.txtFile.BackgroundImage = CType(resources.GetObject("txtFile.BackgroundImage"), System.Drawing.Image)
        Me.txtFile.Dock = CType(resources.GetObject("txtFile.Dock"), System.Windows.Forms.DockStyle)
        Me.txtFile.Enabled = CType(resources.GetObject("txtFile.Enabled"), Boolean)
        Me.txtFile.Font = CType(resources.GetObject("txtFile.Font"), System.Drawing.Font)
        Me.txtFile.ImeMode = CType(resources.GetObject("txtFile.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtFile.Location = CType(resources.GetObject("txtFile.Location"), System.Drawing.Point)
        Me.txtFile.MaxLength = CType(resources.GetObject("txtFile.MaxLength"), Integer)
        Me.txtFile.Multiline = CType(resources.GetObject("txtFile.Multiline"), Boolean)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.PasswordChar = CType(resources.GetObject("txtFile.PasswordChar"), Char)
        Me.txtFile.RightToLeft = CType(resources.GetObject("txtFile.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtFile.ScrollBars = CType(resources.GetObject("txtFile.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtFile.Size = CType(resources.GetObject("txtFile.Size"), System.Drawing.Size)
        Me.txtFile.TabIndex = CType(resources.GetObject("txtFile.TabIndex"), Integer)
        Me.txtFile.Text = resources.GetString("txtFile.Text")
        Me.txtFile.TextAlign = CType(resources.GetObject("txtFile.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtFile.Visible = CType(resources.GetObject("txtFile.Visible"), Boolean)
        Me.txtFile.WordWrap = CType(resources.GetObject("txtFile.WordWrap"), Boolean)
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
        'optDefaultPassword
        '
        Me.optDefaultPassword.AccessibleDescription = resources.GetString("optDefaultPassword.AccessibleDescription")
        Me.optDefaultPassword.AccessibleName = resources.GetString("optDefaultPassword.AccessibleName")
        Me.optDefaultPassword.Anchor = CType(resources.GetObject("optDefaultPassword.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optDefaultPassword.Appearance = CType(resources.GetObject("optDefaultPassword.Appearance"), System.Windows.Forms.Appearance)
        Me.optDefaultPassword.BackgroundImage = CType(resources.GetObject("optDefaultPassword.BackgroundImage"), System.Drawing.Image)
        Me.optDefaultPassword.CheckAlign = CType(resources.GetObject("optDefaultPassword.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optDefaultPassword.Checked = True
        Me.optDefaultPassword.Dock = CType(resources.GetObject("optDefaultPassword.Dock"), System.Windows.Forms.DockStyle)
        Me.optDefaultPassword.Enabled = CType(resources.GetObject("optDefaultPassword.Enabled"), Boolean)
        Me.optDefaultPassword.FlatStyle = CType(resources.GetObject("optDefaultPassword.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optDefaultPassword.Font = CType(resources.GetObject("optDefaultPassword.Font"), System.Drawing.Font)
        Me.optDefaultPassword.Image = CType(resources.GetObject("optDefaultPassword.Image"), System.Drawing.Image)
        Me.optDefaultPassword.ImageAlign = CType(resources.GetObject("optDefaultPassword.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optDefaultPassword.ImageIndex = CType(resources.GetObject("optDefaultPassword.ImageIndex"), Integer)
        Me.optDefaultPassword.ImeMode = CType(resources.GetObject("optDefaultPassword.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optDefaultPassword.Location = CType(resources.GetObject("optDefaultPassword.Location"), System.Drawing.Point)
        Me.optDefaultPassword.Name = "optDefaultPassword"
        Me.optDefaultPassword.RightToLeft = CType(resources.GetObject("optDefaultPassword.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optDefaultPassword.Size = CType(resources.GetObject("optDefaultPassword.Size"), System.Drawing.Size)
        Me.optDefaultPassword.TabIndex = CType(resources.GetObject("optDefaultPassword.TabIndex"), Integer)
        Me.optDefaultPassword.TabStop = True
        Me.optDefaultPassword.Text = resources.GetString("optDefaultPassword.Text")
        Me.optDefaultPassword.TextAlign = CType(resources.GetObject("optDefaultPassword.TextAlign"), System.Drawing.ContentAlignment)
        Me.optDefaultPassword.Visible = CType(resources.GetObject("optDefaultPassword.Visible"), Boolean)
        '
        'optNewPassword
        '
        Me.optNewPassword.AccessibleDescription = resources.GetString("optNewPassword.AccessibleDescription")
        Me.optNewPassword.AccessibleName = resources.GetString("optNewPassword.AccessibleName")
        Me.optNewPassword.Anchor = CType(resources.GetObject("optNewPassword.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optNewPassword.Appearance = CType(resources.GetObject("optNewPassword.Appearance"), System.Windows.Forms.Appearance)
        Me.optNewPassword.BackgroundImage = CType(resources.GetObject("optNewPassword.BackgroundImage"), System.Drawing.Image)
        Me.optNewPassword.CheckAlign = CType(resources.GetObject("optNewPassword.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optNewPassword.Dock = CType(resources.GetObject("optNewPassword.Dock"), System.Windows.Forms.DockStyle)
        Me.optNewPassword.Enabled = CType(resources.GetObject("optNewPassword.Enabled"), Boolean)
        Me.optNewPassword.FlatStyle = CType(resources.GetObject("optNewPassword.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optNewPassword.Font = CType(resources.GetObject("optNewPassword.Font"), System.Drawing.Font)
        Me.optNewPassword.Image = CType(resources.GetObject("optNewPassword.Image"), System.Drawing.Image)
        Me.optNewPassword.ImageAlign = CType(resources.GetObject("optNewPassword.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optNewPassword.ImageIndex = CType(resources.GetObject("optNewPassword.ImageIndex"), Integer)
        Me.optNewPassword.ImeMode = CType(resources.GetObject("optNewPassword.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optNewPassword.Location = CType(resources.GetObject("optNewPassword.Location"), System.Drawing.Point)
        Me.optNewPassword.Name = "optNewPassword"
        Me.optNewPassword.RightToLeft = CType(resources.GetObject("optNewPassword.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optNewPassword.Size = CType(resources.GetObject("optNewPassword.Size"), System.Drawing.Size)
        Me.optNewPassword.TabIndex = CType(resources.GetObject("optNewPassword.TabIndex"), Integer)
        Me.optNewPassword.Text = resources.GetString("optNewPassword.Text")
        Me.optNewPassword.TextAlign = CType(resources.GetObject("optNewPassword.TextAlign"), System.Drawing.ContentAlignment)
        Me.optNewPassword.Visible = CType(resources.GetObject("optNewPassword.Visible"), Boolean)
        '
        'txtPassword
        '
        Me.txtPassword.AccessibleDescription = resources.GetString("txtPassword.AccessibleDescription")
        Me.txtPassword.AccessibleName = resources.GetString("txtPassword.AccessibleName")
        Me.txtPassword.Anchor = CType(resources.GetObject("txtPassword.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPassword.AutoSize = CType(resources.GetObject("txtPassword.AutoSize"), Boolean)
        Me.txtPassword.BackgroundImage = CType(resources.GetObject("txtPassword.BackgroundImage"), System.Drawing.Image)
        Me.txtPassword.Dock = CType(resources.GetObject("txtPassword.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPassword.Enabled = CType(resources.GetObject("txtPassword.Enabled"), Boolean)
        Me.txtPassword.Font = CType(resources.GetObject("txtPassword.Font"), System.Drawing.Font)
        Me.txtPassword.ImeMode = CType(resources.GetObject("txtPassword.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPassword.Location = CType(resources.GetObject("txtPassword.Location"), System.Drawing.Point)
        Me.txtPassword.MaxLength = CType(resources.GetObject("txtPassword.MaxLength"), Integer)
        Me.txtPassword.Multiline = CType(resources.GetObject("txtPassword.Multiline"), Boolean)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = CType(resources.GetObject("txtPassword.PasswordChar"), Char)
        Me.txtPassword.RightToLeft = CType(resources.GetObject("txtPassword.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPassword.ScrollBars = CType(resources.GetObject("txtPassword.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtPassword.Size = CType(resources.GetObject("txtPassword.Size"), System.Drawing.Size)
        Me.txtPassword.TabIndex = CType(resources.GetObject("txtPassword.TabIndex"), Integer)
        Me.txtPassword.Text = resources.GetString("txtPassword.Text")
        Me.txtPassword.TextAlign = CType(resources.GetObject("txtPassword.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtPassword.Visible = CType(resources.GetObject("txtPassword.Visible"), Boolean)
        Me.txtPassword.WordWrap = CType(resources.GetObject("txtPassword.WordWrap"), Boolean)
        '
        'btnRestore
        '
        Me.btnRestore.AccessibleDescription = resources.GetString("btnRestore.AccessibleDescription")
        Me.btnRestore.AccessibleName = resources.GetString("btnRestore.AccessibleName")
        Me.btnRestore.Anchor = CType(resources.GetObject("btnRestore.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnRestore.BackgroundImage = CType(resources.GetObject("btnRestore.BackgroundImage"), System.Drawing.Image)
        Me.btnRestore.Dock = CType(resources.GetObject("btnRestore.Dock"), System.Windows.Forms.DockStyle)
        Me.btnRestore.Enabled = CType(resources.GetObject("btnRestore.Enabled"), Boolean)
        Me.btnRestore.FlatStyle = CType(resources.GetObject("btnRestore.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnRestore.Font = CType(resources.GetObject("btnRestore.Font"), System.Drawing.Font)
        Me.btnRestore.Image = CType(resources.GetObject("btnRestore.Image"), System.Drawing.Image)
        Me.btnRestore.ImageAlign = CType(resources.GetObject("btnRestore.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnRestore.ImageIndex = CType(resources.GetObject("btnRestore.ImageIndex"), Integer)
        Me.btnRestore.ImeMode = CType(resources.GetObject("btnRestore.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnRestore.Location = CType(resources.GetObject("btnRestore.Location"), System.Drawing.Point)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.RightToLeft = CType(resources.GetObject("btnRestore.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnRestore.Size = CType(resources.GetObject("btnRestore.Size"), System.Drawing.Size)
        Me.btnRestore.TabIndex = CType(resources.GetObject("btnRestore.TabIndex"), Integer)
        Me.btnRestore.Text = resources.GetString("btnRestore.Text")
        Me.btnRestore.TextAlign = CType(resources.GetObject("btnRestore.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnRestore.Visible = CType(resources.GetObject("btnRestore.Visible"), Boolean)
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
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.optNewPassword)
        Me.GroupBox1.Controls.Add(Me.optDefaultPassword)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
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
        'btnTestConnect
        '
        Me.btnTestConnect.AccessibleDescription = resources.GetString("btnTestConnect.AccessibleDescription")
        Me.btnTestConnect.AccessibleName = resources.GetString("btnTestConnect.AccessibleName")
        Me.btnTestConnect.Anchor = CType(resources.GetObject("btnTestConnect.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnTestConnect.BackgroundImage = CType(resources.GetObject("btnTestConnect.BackgroundImage"), System.Drawing.Image)
        Me.btnTestConnect.Dock = CType(resources.GetObject("btnTestConnect.Dock"), System.Windows.Forms.DockStyle)
        Me.btnTestConnect.Enabled = CType(resources.GetObject("btnTestConnect.Enabled"), Boolean)
        Me.btnTestConnect.FlatStyle = CType(resources.GetObject("btnTestConnect.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnTestConnect.Font = CType(resources.GetObject("btnTestConnect.Font"), System.Drawing.Font)
        Me.btnTestConnect.Image = CType(resources.GetObject("btnTestConnect.Image"), System.Drawing.Image)
        Me.btnTestConnect.ImageAlign = CType(resources.GetObject("btnTestConnect.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnTestConnect.ImageIndex = CType(resources.GetObject("btnTestConnect.ImageIndex"), Integer)
        Me.btnTestConnect.ImeMode = CType(resources.GetObject("btnTestConnect.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnTestConnect.Location = CType(resources.GetObject("btnTestConnect.Location"), System.Drawing.Point)
        Me.btnTestConnect.Name = "btnTestConnect"
        Me.btnTestConnect.RightToLeft = CType(resources.GetObject("btnTestConnect.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnTestConnect.Size = CType(resources.GetObject("btnTestConnect.Size"), System.Drawing.Size)
        Me.btnTestConnect.TabIndex = CType(resources.GetObject("btnTestConnect.TabIndex"), Integer)
        Me.btnTestConnect.Text = resources.GetString("btnTestConnect.Text")
        Me.btnTestConnect.TextAlign = CType(resources.GetObject("btnTestConnect.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnTestConnect.Visible = CType(resources.GetObject("btnTestConnect.Visible"), Boolean)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = resources.GetString("OpenFileDialog1.Filter")
        Me.OpenFileDialog1.Title = resources.GetString("OpenFileDialog1.Title")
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
        'TabControl1
        '
        Me.TabControl1.AccessibleDescription = resources.GetString("TabControl1.AccessibleDescription")
        Me.TabControl1.AccessibleName = resources.GetString("TabControl1.AccessibleName")
        Me.TabControl1.Alignment = CType(resources.GetObject("TabControl1.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TabControl1.Anchor = CType(resources.GetObject("TabControl1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = CType(resources.GetObject("TabControl1.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TabControl1.BackgroundImage = CType(resources.GetObject("TabControl1.BackgroundImage"), System.Drawing.Image)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = CType(resources.GetObject("TabControl1.Dock"), System.Windows.Forms.DockStyle)
        Me.TabControl1.Enabled = CType(resources.GetObject("TabControl1.Enabled"), Boolean)
        Me.TabControl1.Font = CType(resources.GetObject("TabControl1.Font"), System.Drawing.Font)
        Me.TabControl1.ImeMode = CType(resources.GetObject("TabControl1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabControl1.ItemSize = CType(resources.GetObject("TabControl1.ItemSize"), System.Drawing.Size)
        Me.TabControl1.Location = CType(resources.GetObject("TabControl1.Location"), System.Drawing.Point)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = CType(resources.GetObject("TabControl1.Padding"), System.Drawing.Point)
        Me.TabControl1.RightToLeft = CType(resources.GetObject("TabControl1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = CType(resources.GetObject("TabControl1.ShowToolTips"), Boolean)
        Me.TabControl1.Size = CType(resources.GetObject("TabControl1.Size"), System.Drawing.Size)
        Me.TabControl1.TabIndex = CType(resources.GetObject("TabControl1.TabIndex"), Integer)
        Me.TabControl1.Text = resources.GetString("TabControl1.Text")
        Me.TabControl1.Visible = CType(resources.GetObject("TabControl1.Visible"), Boolean)
        '
        'TabPage1
        '
        Me.TabPage1.AccessibleDescription = resources.GetString("TabPage1.AccessibleDescription")
        Me.TabPage1.AccessibleName = resources.GetString("TabPage1.AccessibleName")
        Me.TabPage1.Anchor = CType(resources.GetObject("TabPage1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabPage1.AutoScroll = CType(resources.GetObject("TabPage1.AutoScroll"), Boolean)
        Me.TabPage1.AutoScrollMargin = CType(resources.GetObject("TabPage1.AutoScrollMargin"), System.Drawing.Size)
        Me.TabPage1.AutoScrollMinSize = CType(resources.GetObject("TabPage1.AutoScrollMinSize"), System.Drawing.Size)
        Me.TabPage1.BackgroundImage = CType(resources.GetObject("TabPage1.BackgroundImage"), System.Drawing.Image)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.txtBakFile)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Dock = CType(resources.GetObject("TabPage1.Dock"), System.Windows.Forms.DockStyle)
        Me.TabPage1.Enabled = CType(resources.GetObject("TabPage1.Enabled"), Boolean)
        Me.TabPage1.Font = CType(resources.GetObject("TabPage1.Font"), System.Drawing.Font)
        Me.TabPage1.ImageIndex = CType(resources.GetObject("TabPage1.ImageIndex"), Integer)
        Me.TabPage1.ImeMode = CType(resources.GetObject("TabPage1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabPage1.Location = CType(resources.GetObject("TabPage1.Location"), System.Drawing.Point)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.RightToLeft = CType(resources.GetObject("TabPage1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabPage1.Size = CType(resources.GetObject("TabPage1.Size"), System.Drawing.Size)
        Me.TabPage1.TabIndex = CType(resources.GetObject("TabPage1.TabIndex"), Integer)
        Me.TabPage1.Text = resources.GetString("TabPage1.Text")
        Me.TabPage1.ToolTipText = resources.GetString("TabPage1.ToolTipText")
        Me.TabPage1.Visible = CType(resources.GetObject("TabPage1.Visible"), Boolean)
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
        'txtBakFile
        '
        Me.txtBakFile.AccessibleDescription = resources.GetString("txtBakFile.AccessibleDescription")
        Me.txtBakFile.AccessibleName = resources.GetString("txtBakFile.AccessibleName")
        Me.txtBakFile.Anchor = CType(resources.GetObject("txtBakFile.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtBakFile.AutoSize = CType(resources.GetObject("txtBakFile.AutoSize"), Boolean)
        Me.txtBakFile.BackgroundImage = CType(resources.GetObject("txtBakFile.BackgroundImage"), System.Drawing.Image)
        Me.txtBakFile.Dock = CType(resources.GetObject("txtBakFile.Dock"), System.Windows.Forms.DockStyle)
        Me.txtBakFile.Enabled = CType(resources.GetObject("txtBakFile.Enabled"), Boolean)
        Me.txtBakFile.Font = CType(resources.GetObject("txtBakFile.Font"), System.Drawing.Font)
        Me.txtBakFile.ImeMode = CType(resources.GetObject("txtBakFile.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtBakFile.Location = CType(resources.GetObject("txtBakFile.Location"), System.Drawing.Point)
        Me.txtBakFile.MaxLength = CType(resources.GetObject("txtBakFile.MaxLength"), Integer)
        Me.txtBakFile.Multiline = CType(resources.GetObject("txtBakFile.Multiline"), Boolean)
        Me.txtBakFile.Name = "txtBakFile"
        Me.txtBakFile.PasswordChar = CType(resources.GetObject("txtBakFile.PasswordChar"), Char)
        Me.txtBakFile.RightToLeft = CType(resources.GetObject("txtBakFile.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtBakFile.ScrollBars = CType(resources.GetObject("txtBakFile.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtBakFile.Size = CType(resources.GetObject("txtBakFile.Size"), System.Drawing.Size)
        Me.txtBakFile.TabIndex = CType(resources.GetObject("txtBakFile.TabIndex"), Integer)
        Me.txtBakFile.Text = resources.GetString("txtBakFile.Text")
        Me.txtBakFile.TextAlign = CType(resources.GetObject("txtBakFile.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtBakFile.Visible = CType(resources.GetObject("txtBakFile.Visible"), Boolean)
        Me.txtBakFile.WordWrap = CType(resources.GetObject("txtBakFile.WordWrap"), Boolean)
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
        'TabPage2
        '
        Me.TabPage2.AccessibleDescription = resources.GetString("TabPage2.AccessibleDescription")
        Me.TabPage2.AccessibleName = resources.GetString("TabPage2.AccessibleName")
        Me.TabPage2.Anchor = CType(resources.GetObject("TabPage2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabPage2.AutoScroll = CType(resources.GetObject("TabPage2.AutoScroll"), Boolean)
        Me.TabPage2.AutoScrollMargin = CType(resources.GetObject("TabPage2.AutoScrollMargin"), System.Drawing.Size)
        Me.TabPage2.AutoScrollMinSize = CType(resources.GetObject("TabPage2.AutoScrollMinSize"), System.Drawing.Size)
        Me.TabPage2.BackgroundImage = CType(resources.GetObject("TabPage2.BackgroundImage"), System.Drawing.Image)
        Me.TabPage2.Controls.Add(Me.btnTestConnect)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.btnBrowse)
        Me.TabPage2.Controls.Add(Me.txtFile)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.btnRestore)
        Me.TabPage2.Controls.Add(Me.btnOK)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Dock = CType(resources.GetObject("TabPage2.Dock"), System.Windows.Forms.DockStyle)
        Me.TabPage2.Enabled = CType(resources.GetObject("TabPage2.Enabled"), Boolean)
        Me.TabPage2.Font = CType(resources.GetObject("TabPage2.Font"), System.Drawing.Font)
        Me.TabPage2.ImageIndex = CType(resources.GetObject("TabPage2.ImageIndex"), Integer)
        Me.TabPage2.ImeMode = CType(resources.GetObject("TabPage2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabPage2.Location = CType(resources.GetObject("TabPage2.Location"), System.Drawing.Point)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.RightToLeft = CType(resources.GetObject("TabPage2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabPage2.Size = CType(resources.GetObject("TabPage2.Size"), System.Drawing.Size)
        Me.TabPage2.TabIndex = CType(resources.GetObject("TabPage2.TabIndex"), Integer)
        Me.TabPage2.Text = resources.GetString("TabPage2.Text")
        Me.TabPage2.ToolTipText = resources.GetString("TabPage2.ToolTipText")
        Me.TabPage2.Visible = CType(resources.GetObject("TabPage2.Visible"), Boolean)
        '
        'frmServerMDBSetting
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmServerMDBSetting"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
