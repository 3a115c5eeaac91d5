<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmWebCameraConfigure
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents chkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtLocationX As System.Windows.Forms.TextBox
    Friend WithEvents txtLocationY As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmWebCameraConfigure))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtIP = New System.Windows.Forms.TextBox
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.chkEnabled = New System.Windows.Forms.CheckBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtLocationX = New System.Windows.Forms.TextBox
        Me.txtLocationY = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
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
        'txtName
        '
        Me.txtName.AccessibleDescription = resources.GetString("txtName.AccessibleDescription")
        Me.txtName.AccessibleName = resources.GetString("txtName.AccessibleName")
        Me.txtName.Anchor = CType(resources.GetObject("txtName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtName.AutoSize = CType(resources.GetObject("txtName.AutoSize"), Boolean)
        Me.txtName.BackgroundImage = CType(resources.GetObject("txtName.BackgroundImage"), System.Drawing.Image)
        Me.txtName.Dock = CType(resources.GetObject("txtName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtName.Enabled = CType(resources.GetObject("txtName.Enabled"), Boolean)
        Me.txtName.Font = CType(resources.GetObject("txtName.Font"), System.Drawing.Font)
        Me.txtName.ImeMode = CType(resources.GetObject("txtName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtName.Location = CType(resources.GetObject("txtName.Location"), System.Drawing.Point)
        Me.txtName.MaxLength = CType(resources.GetObject("txtName.MaxLength"), Integer)
        Me.txtName.Multiline = CType(resources.GetObject("txtName.Multiline"), Boolean)
        Me.txtName.Name = "txtName"
        Me.txtName.PasswordChar = CType(resources.GetObject("txtName.PasswordChar"), Char)
        Me.txtName.RightToLeft = CType(resources.GetObject("txtName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtName.ScrollBars = CType(resources.GetObject("txtName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtName.Size = CType(resources.GetObject("txtName.Size"), System.Drawing.Size)
        Me.txtName.TabIndex = CType(resources.GetObject("txtName.TabIndex"), Integer)
        Me.txtName.Text = resources.GetString("txtName.Text")
        Me.txtName.TextAlign = CType(resources.GetObject("txtName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtName.Visible = CType(resources.GetObject("txtName.Visible"), Boolean)
        Me.txtName.WordWrap = CType(resources.GetObject("txtName.WordWrap"), Boolean)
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
        'txtIP
        '
        Me.txtIP.AccessibleDescription = resources.GetString("txtIP.AccessibleDescription")
        Me.txtIP.AccessibleName = resources.GetString("txtIP.AccessibleName")
        Me.txtIP.Anchor = CType(resources.GetObject("txtIP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtIP.AutoSize = CType(resources.GetObject("txtIP.AutoSize"), Boolean)
        Me.txtIP.BackgroundImage = CType(resources.GetObject("txtIP.BackgroundImage"), System.Drawing.Image)
        Me.txtIP.Dock = CType(resources.GetObject("txtIP.Dock"), System.Windows.Forms.DockStyle)
        Me.txtIP.Enabled = CType(resources.GetObject("txtIP.Enabled"), Boolean)
        Me.txtIP.Font = CType(resources.GetObject("txtIP.Font"), System.Drawing.Font)
        Me.txtIP.ImeMode = CType(resources.GetObject("txtIP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtIP.Location = CType(resources.GetObject("txtIP.Location"), System.Drawing.Point)
        Me.txtIP.MaxLength = CType(resources.GetObject("txtIP.MaxLength"), Integer)
        Me.txtIP.Multiline = CType(resources.GetObject("txtIP.Multiline"), Boolean)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.PasswordChar = CType(resources.GetObject("txtIP.PasswordChar"), Char)
        Me.txtIP.RightToLeft = CType(resources.GetObject("txtIP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtIP.ScrollBars = CType(resources.GetObject("txtIP.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtIP.Size = CType(resources.GetObject("txtIP.Size"), System.Drawing.Size)
        Me.txtIP.TabIndex = CType(resources.GetObject("txtIP.TabIndex"), Integer)
        Me.txtIP.Text = resources.GetString("txtIP.Text")
        Me.txtIP.TextAlign = CType(resources.GetObject("txtIP.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtIP.Visible = CType(resources.GetObject("txtIP.Visible"), Boolean)
        Me.txtIP.WordWrap = CType(resources.GetObject("txtIP.WordWrap"), Boolean)
        '
        'txtPort
        '
        Me.txtPort.AccessibleDescription = resources.GetString("txtPort.AccessibleDescription")
        Me.txtPort.AccessibleName = resources.GetString("txtPort.AccessibleName")
        Me.txtPort.Anchor = CType(resources.GetObject("txtPort.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPort.AutoSize = CType(resources.GetObject("txtPort.AutoSize"), Boolean)
        Me.txtPort.BackgroundImage = CType(resources.GetObject("txtPort.BackgroundImage"), System.Drawing.Image)
        Me.txtPort.Dock = CType(resources.GetObject("txtPort.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPort.Enabled = CType(resources.GetObject("txtPort.Enabled"), Boolean)
        Me.txtPort.Font = CType(resources.GetObject("txtPort.Font"), System.Drawing.Font)
        Me.txtPort.ImeMode = CType(resources.GetObject("txtPort.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPort.Location = CType(resources.GetObject("txtPort.Location"), System.Drawing.Point)
        Me.txtPort.MaxLength = CType(resources.GetObject("txtPort.MaxLength"), Integer)
        Me.txtPort.Multiline = CType(resources.GetObject("txtPort.Multiline"), Boolean)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.PasswordChar = CType(resources.GetObject("txtPort.PasswordChar"), Char)
        Me.txtPort.RightToLeft = CType(resources.GetObject("txtPort.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPort.ScrollBars = CType(resources.GetObject("txtPort.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtPort.Size = CType(resources.GetObject("txtPort.Size"), System.Drawing.Size)
        Me.txtPort.TabIndex = CType(resources.GetObject("txtPort.TabIndex"), Integer)
        Me.txtPort.Text = resources.GetString("txtPort.Text")
        Me.txtPort.TextAlign = CType(resources.GetObject("txtPort.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtPort.Visible = CType(resources.GetObject("txtPort.Visible"), Boolean)
        Me.txtPort.WordWrap = CType(resources.GetObject("txtPort.WordWrap"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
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
        'RadioButton1
        '
        Me.RadioButton1.AccessibleDescription = resources.GetString("RadioButton1.AccessibleDescription")
        Me.RadioButton1.AccessibleName = resources.GetString("RadioButton1.AccessibleName")
        Me.RadioButton1.Anchor = CType(resources.GetObject("RadioButton1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.Appearance = CType(resources.GetObject("RadioButton1.Appearance"), System.Windows.Forms.Appearance)
        Me.RadioButton1.BackgroundImage = CType(resources.GetObject("RadioButton1.BackgroundImage"), System.Drawing.Image)
        Me.RadioButton1.CheckAlign = CType(resources.GetObject("RadioButton1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Dock = CType(resources.GetObject("RadioButton1.Dock"), System.Windows.Forms.DockStyle)
        Me.RadioButton1.Enabled = CType(resources.GetObject("RadioButton1.Enabled"), Boolean)
        Me.RadioButton1.FlatStyle = CType(resources.GetObject("RadioButton1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RadioButton1.Font = CType(resources.GetObject("RadioButton1.Font"), System.Drawing.Font)
        Me.RadioButton1.Image = CType(resources.GetObject("RadioButton1.Image"), System.Drawing.Image)
        Me.RadioButton1.ImageAlign = CType(resources.GetObject("RadioButton1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton1.ImageIndex = CType(resources.GetObject("RadioButton1.ImageIndex"), Integer)
        Me.RadioButton1.ImeMode = CType(resources.GetObject("RadioButton1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RadioButton1.Location = CType(resources.GetObject("RadioButton1.Location"), System.Drawing.Point)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.RightToLeft = CType(resources.GetObject("RadioButton1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RadioButton1.Size = CType(resources.GetObject("RadioButton1.Size"), System.Drawing.Size)
        Me.RadioButton1.TabIndex = CType(resources.GetObject("RadioButton1.TabIndex"), Integer)
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = resources.GetString("RadioButton1.Text")
        Me.RadioButton1.TextAlign = CType(resources.GetObject("RadioButton1.TextAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton1.Visible = CType(resources.GetObject("RadioButton1.Visible"), Boolean)
        '
        'RadioButton2
        '
        Me.RadioButton2.AccessibleDescription = resources.GetString("RadioButton2.AccessibleDescription")
        Me.RadioButton2.AccessibleName = resources.GetString("RadioButton2.AccessibleName")
        Me.RadioButton2.Anchor = CType(resources.GetObject("RadioButton2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.Appearance = CType(resources.GetObject("RadioButton2.Appearance"), System.Windows.Forms.Appearance)
        Me.RadioButton2.BackgroundImage = CType(resources.GetObject("RadioButton2.BackgroundImage"), System.Drawing.Image)
        Me.RadioButton2.CheckAlign = CType(resources.GetObject("RadioButton2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton2.Dock = CType(resources.GetObject("RadioButton2.Dock"), System.Windows.Forms.DockStyle)
        Me.RadioButton2.Enabled = CType(resources.GetObject("RadioButton2.Enabled"), Boolean)
        Me.RadioButton2.FlatStyle = CType(resources.GetObject("RadioButton2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RadioButton2.Font = CType(resources.GetObject("RadioButton2.Font"), System.Drawing.Font)
        Me.RadioButton2.Image = CType(resources.GetObject("RadioButton2.Image"), System.Drawing.Image)
        Me.RadioButton2.ImageAlign = CType(resources.GetObject("RadioButton2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton2.ImageIndex = CType(resources.GetObject("RadioButton2.ImageIndex"), Integer)
        Me.RadioButton2.ImeMode = CType(resources.GetObject("RadioButton2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RadioButton2.Location = CType(resources.GetObject("RadioButton2.Location"), System.Drawing.Point)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.RightToLeft = CType(resources.GetObject("RadioButton2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RadioButton2.Size = CType(resources.GetObject("RadioButton2.Size"), System.Drawing.Size)
        Me.RadioButton2.TabIndex = CType(resources.GetObject("RadioButton2.TabIndex"), Integer)
        Me.RadioButton2.Text = resources.GetString("RadioButton2.Text")
        Me.RadioButton2.TextAlign = CType(resources.GetObject("RadioButton2.TextAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton2.Visible = CType(resources.GetObject("RadioButton2.Visible"), Boolean)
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
        'chkEnabled
        '
        Me.chkEnabled.AccessibleDescription = resources.GetString("chkEnabled.AccessibleDescription")
        Me.chkEnabled.AccessibleName = resources.GetString("chkEnabled.AccessibleName")
        Me.chkEnabled.Anchor = CType(resources.GetObject("chkEnabled.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkEnabled.Appearance = CType(resources.GetObject("chkEnabled.Appearance"), System.Windows.Forms.Appearance)
        Me.chkEnabled.BackgroundImage = CType(resources.GetObject("chkEnabled.BackgroundImage"), System.Drawing.Image)
        Me.chkEnabled.CheckAlign = CType(resources.GetObject("chkEnabled.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkEnabled.Checked = True
        Me.chkEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnabled.Dock = CType(resources.GetObject("chkEnabled.Dock"), System.Windows.Forms.DockStyle)
        Me.chkEnabled.Enabled = CType(resources.GetObject("chkEnabled.Enabled"), Boolean)
        Me.chkEnabled.FlatStyle = CType(resources.GetObject("chkEnabled.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkEnabled.Font = CType(resources.GetObject("chkEnabled.Font"), System.Drawing.Font)
        Me.chkEnabled.Image = CType(resources.GetObject("chkEnabled.Image"), System.Drawing.Image)
        Me.chkEnabled.ImageAlign = CType(resources.GetObject("chkEnabled.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkEnabled.ImageIndex = CType(resources.GetObject("chkEnabled.ImageIndex"), Integer)
        Me.chkEnabled.ImeMode = CType(resources.GetObject("chkEnabled.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkEnabled.Location = CType(resources.GetObject("chkEnabled.Location"), System.Drawing.Point)
        Me.chkEnabled.Name = "chkEnabled"
        Me.chkEnabled.RightToLeft = CType(resources.GetObject("chkEnabled.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkEnabled.Size = CType(resources.GetObject("chkEnabled.Size"), System.Drawing.Size)
        Me.chkEnabled.TabIndex = CType(resources.GetObject("chkEnabled.TabIndex"), Integer)
        Me.chkEnabled.Text = resources.GetString("chkEnabled.Text")
        Me.chkEnabled.TextAlign = CType(resources.GetObject("chkEnabled.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkEnabled.Visible = CType(resources.GetObject("chkEnabled.Visible"), Boolean)
        '
        'txtNotes
        '
        Me.txtNotes.AccessibleDescription = resources.GetString("txtNotes.AccessibleDescription")
        Me.txtNotes.AccessibleName = resources.GetString("txtNotes.AccessibleName")
        Me.txtNotes.Anchor = CType(resources.GetObject("txtNotes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.AutoSize = CType(resources.GetObject("txtNotes.AutoSize"), Boolean)
        Me.txtNotes.BackgroundImage = CType(resources.GetObject("txtNotes.BackgroundImage"), System.Drawing.Image)
        Me.txtNotes.Dock = CType(resources.GetObject("txtNotes.Dock"), System.Windows.Forms.DockStyle)
        Me.txtNotes.Enabled = CType(resources.GetObject("txtNotes.Enabled"), Boolean)
        Me.txtNotes.Font = CType(resources.GetObject("txtNotes.Font"), System.Drawing.Font)
        Me.txtNotes.ImeMode = CType(resources.GetObject("txtNotes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtNotes.Location = CType(resources.GetObject("txtNotes.Location"), System.Drawing.Point)
        Me.txtNotes.MaxLength = CType(resources.GetObject("txtNotes.MaxLength"), Integer)
        Me.txtNotes.Multiline = CType(resources.GetObject("txtNotes.Multiline"), Boolean)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.PasswordChar = CType(resources.GetObject("txtNotes.PasswordChar"), Char)
        Me.txtNotes.RightToLeft = CType(resources.GetObject("txtNotes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtNotes.ScrollBars = CType(resources.GetObject("txtNotes.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtNotes.Size = CType(resources.GetObject("txtNotes.Size"), System.Drawing.Size)
        Me.txtNotes.TabIndex = CType(resources.GetObject("txtNotes.TabIndex"), Integer)
        Me.txtNotes.Text = resources.GetString("txtNotes.Text")
        Me.txtNotes.TextAlign = CType(resources.GetObject("txtNotes.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtNotes.Visible = CType(resources.GetObject("txtNotes.Visible"), Boolean)
        Me.txtNotes.WordWrap = CType(resources.GetObject("txtNotes.WordWrap"), Boolean)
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
        'txtLocationX
        '
        Me.txtLocationX.AccessibleDescription = resources.GetString("txtLocationX.AccessibleDescription")
        Me.txtLocationX.AccessibleName = resources.GetString("txtLocationX.AccessibleName")
        Me.txtLocationX.Anchor = CType(resources.GetObject("txtLocationX.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtLocationX.AutoSize = CType(resources.GetObject("txtLocationX.AutoSize"), Boolean)
        Me.txtLocationX.BackgroundImage = CType(resources.GetObject("txtLocationX.BackgroundImage"), System.Drawing.Image)
        Me.txtLocationX.Dock = CType(resources.GetObject("txtLocationX.Dock"), System.Windows.Forms.DockStyle)
        Me.txtLocationX.Enabled = CType(resources.GetObject("txtLocationX.Enabled"), Boolean)
        Me.txtLocationX.Font = CType(resources.GetObject("txtLocationX.Font"), System.Drawing.Font)
        Me.txtLocationX.ImeMode = CType(resources.GetObject("txtLocationX.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtLocationX.Location = CType(resources.GetObject("txtLocationX.Location"), System.Drawing.Point)
        Me.txtLocationX.MaxLength = CType(resources.GetObject("txtLocationX.MaxLength"), Integer)
        Me.txtLocationX.Multiline = CType(resources.GetObject("txtLocationX.Multiline"), Boolean)
        Me.txtLocationX.Name = "txtLocationX"
        Me.txtLocationX.PasswordChar = CType(resources.GetObject("txtLocationX.PasswordChar"), Char)
        Me.txtLocationX.RightToLeft = CType(resources.GetObject("txtLocationX.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtLocationX.ScrollBars = CType(resources.GetObject("txtLocationX.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtLocationX.Size = CType(resources.GetObject("txtLocationX.Size"), System.Drawing.Size)
        Me.txtLocationX.TabIndex = CType(resources.GetObject("txtLocationX.TabIndex"), Integer)
        Me.txtLocationX.Text = resources.GetString("txtLocationX.Text")
        Me.txtLocationX.TextAlign = CType(resources.GetObject("txtLocationX.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtLocationX.Visible = CType(resources.GetObject("txtLocationX.Visible"), Boolean)
        Me.txtLocationX.WordWrap = CType(resources.GetObject("txtLocationX.WordWrap"), Boolean)
        '
        'txtLocationY
        '
        Me.txtLocationY.AccessibleDescription = resources.GetString("txtLocationY.AccessibleDescription")
        Me.txtLocationY.AccessibleName = resources.GetString("txtLocationY.AccessibleName")
        Me.txtLocationY.Anchor = CType(resources.GetObject("txtLocationY.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtLocationY.AutoSize = CType(resources.GetObject("txtLocationY.AutoSize"), Boolean)
        Me.txtLocationY.BackgroundImage = CType(resources.GetObject("txtLocationY.BackgroundImage"), System.Drawing.Image)
        Me.txtLocationY.Dock = CType(resources.GetObject("txtLocationY.Dock"), System.Windows.Forms.DockStyle)
        Me.txtLocationY.Enabled = CType(resources.GetObject("txtLocationY.Enabled"), Boolean)
        Me.txtLocationY.Font = CType(resources.GetObject("txtLocationY.Font"), System.Drawing.Font)
        Me.txtLocationY.ImeMode = CType(resources.GetObject("txtLocationY.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtLocationY.Location = CType(resources.GetObject("txtLocationY.Location"), System.Drawing.Point)
        Me.txtLocationY.MaxLength = CType(resources.GetObject("txtLocationY.MaxLength"), Integer)
        Me.txtLocationY.Multiline = CType(resources.GetObject("txtLocationY.Multiline"), Boolean)
        Me.txtLocationY.Name = "txtLocationY"
        Me.txtLocationY.PasswordChar = CType(resources.GetObject("txtLocationY.PasswordChar"), Char)
        Me.txtLocationY.RightToLeft = CType(resources.GetObject("txtLocationY.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtLocationY.ScrollBars = CType(resources.GetObject("txtLocationY.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtLocationY.Size = CType(resources.GetObject("txtLocationY.Size"), System.Drawing.Size)
        Me.txtLocationY.TabIndex = CType(resources.GetObject("txtLocationY.TabIndex"), Integer)
        Me.txtLocationY.Text = resources.GetString("txtLocationY.Text")
        Me.txtLocationY.TextAlign = CType(resources.GetObject("txtLocationY.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtLocationY.Visible = CType(resources.GetObject("txtLocationY.Visible"), Boolean)
        Me.txtLocationY.WordWrap = CType(resources.GetObject("txtLocationY.WordWrap"), Boolean)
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
        'dfrmWebCameraConfigure
        '
        Me.AcceptButton = Me.btnOK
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
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtLocationX)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.chkEnabled)
        Me.Controls.Add(Me.txtIP)
        Me.Controls.Add(Me.txtPort)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtLocationY)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmWebCameraConfigure"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
