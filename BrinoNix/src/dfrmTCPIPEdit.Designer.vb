<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmTCPIPEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtf_ControllerSN As System.Windows.Forms.TextBox
    Friend WithEvents txtf_MAC As System.Windows.Forms.TextBox
    Friend WithEvents txtf_IP As System.Windows.Forms.TextBox
    Friend WithEvents txtf_mask As System.Windows.Forms.TextBox
    Friend WithEvents txtf_gateway As System.Windows.Forms.TextBox
    Friend WithEvents txtf_tcpport As System.Windows.Forms.TextBox
    Friend WithEvents txtf_password As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents grpOption As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNewPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNewPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtOldPassword As System.Windows.Forms.TextBox
    Friend WithEvents grpAccessPassword As System.Windows.Forms.GroupBox
    Friend WithEvents btnOption As Button
    Friend WithEvents txtDataserverIP As TextBox
    Friend WithEvents txtDataserverPort As TextBox
    Friend WithEvents txtControllerPort As TextBox
    Friend WithEvents txtSendDataCycle As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents grpDataserver As GroupBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmTCPIPEdit))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtf_ControllerSN = New System.Windows.Forms.TextBox
        Me.txtf_MAC = New System.Windows.Forms.TextBox
        Me.txtf_IP = New System.Windows.Forms.TextBox
        Me.txtf_mask = New System.Windows.Forms.TextBox
        Me.txtf_gateway = New System.Windows.Forms.TextBox
        Me.txtf_tcpport = New System.Windows.Forms.TextBox
        Me.txtf_password = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpOption = New System.Windows.Forms.GroupBox
        Me.grpAccessPassword = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtOldPassword = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNewPassword = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtNewPassword2 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.btnOption = New System.Windows.Forms.Button
        Me.grpDataserver = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtDataserverIP = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDataserverPort = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtControllerPort = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtSendDataCycle = New System.Windows.Forms.TextBox
        Me.grpOption.SuspendLayout()
        Me.grpAccessPassword.SuspendLayout()
        Me.grpDataserver.SuspendLayout()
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
        Me.txtf_ControllerSN.ForeColor = System.Drawing.SystemColors.HotTrack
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
        'txtf_MAC
        '
        Me.txtf_MAC.AccessibleDescription = resources.GetString("txtf_MAC.AccessibleDescription")
        Me.txtf_MAC.AccessibleName = resources.GetString("txtf_MAC.AccessibleName")
        Me.txtf_MAC.Anchor = CType(resources.GetObject("txtf_MAC.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtf_MAC.AutoSize = CType(resources.GetObject("txtf_MAC.AutoSize"), Boolean)
        Me.txtf_MAC.BackgroundImage = CType(resources.GetObject("txtf_MAC.BackgroundImage"), System.Drawing.Image)
        Me.txtf_MAC.Dock = CType(resources.GetObject("txtf_MAC.Dock"), System.Windows.Forms.DockStyle)
        Me.txtf_MAC.Enabled = CType(resources.GetObject("txtf_MAC.Enabled"), Boolean)
        Me.txtf_MAC.Font = CType(resources.GetObject("txtf_MAC.Font"), System.Drawing.Font)
        Me.txtf_MAC.ImeMode = CType(resources.GetObject("txtf_MAC.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtf_MAC.Location = CType(resources.GetObject("txtf_MAC.Location"), System.Drawing.Point)
        Me.txtf_MAC.MaxLength = CType(resources.GetObject("txtf_MAC.MaxLength"), Integer)
        Me.txtf_MAC.Multiline = CType(resources.GetObject("txtf_MAC.Multiline"), Boolean)
        Me.txtf_MAC.Name = "txtf_MAC"
        Me.txtf_MAC.PasswordChar = CType(resources.GetObject("txtf_MAC.PasswordChar"), Char)
        Me.txtf_MAC.ReadOnly = True
        Me.txtf_MAC.RightToLeft = CType(resources.GetObject("txtf_MAC.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtf_MAC.ScrollBars = CType(resources.GetObject("txtf_MAC.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtf_MAC.Size = CType(resources.GetObject("txtf_MAC.Size"), System.Drawing.Size)
        Me.txtf_MAC.TabIndex = CType(resources.GetObject("txtf_MAC.TabIndex"), Integer)
        Me.txtf_MAC.Text = resources.GetString("txtf_MAC.Text")
        Me.txtf_MAC.TextAlign = CType(resources.GetObject("txtf_MAC.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtf_MAC.Visible = CType(resources.GetObject("txtf_MAC.Visible"), Boolean)
        Me.txtf_MAC.WordWrap = CType(resources.GetObject("txtf_MAC.WordWrap"), Boolean)
        '
        'txtf_IP
        '
        Me.txtf_IP.AccessibleDescription = resources.GetString("txtf_IP.AccessibleDescription")
        Me.txtf_IP.AccessibleName = resources.GetString("txtf_IP.AccessibleName")
        Me.txtf_IP.Anchor = CType(resources.GetObject("txtf_IP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtf_IP.AutoSize = CType(resources.GetObject("txtf_IP.AutoSize"), Boolean)
        Me.txtf_IP.BackgroundImage = CType(resources.GetObject("txtf_IP.BackgroundImage"), System.Drawing.Image)
        Me.txtf_IP.Dock = CType(resources.GetObject("txtf_IP.Dock"), System.Windows.Forms.DockStyle)
        Me.txtf_IP.Enabled = CType(resources.GetObject("txtf_IP.Enabled"), Boolean)
        Me.txtf_IP.Font = CType(resources.GetObject("txtf_IP.Font"), System.Drawing.Font)
        Me.txtf_IP.ImeMode = CType(resources.GetObject("txtf_IP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtf_IP.Location = CType(resources.GetObject("txtf_IP.Location"), System.Drawing.Point)
        Me.txtf_IP.MaxLength = CType(resources.GetObject("txtf_IP.MaxLength"), Integer)
        Me.txtf_IP.Multiline = CType(resources.GetObject("txtf_IP.Multiline"), Boolean)
        Me.txtf_IP.Name = "txtf_IP"
        Me.txtf_IP.PasswordChar = CType(resources.GetObject("txtf_IP.PasswordChar"), Char)
        Me.txtf_IP.RightToLeft = CType(resources.GetObject("txtf_IP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtf_IP.ScrollBars = CType(resources.GetObject("txtf_IP.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtf_IP.Size = CType(resources.GetObject("txtf_IP.Size"), System.Drawing.Size)
        Me.txtf_IP.TabIndex = CType(resources.GetObject("txtf_IP.TabIndex"), Integer)
        Me.txtf_IP.Text = resources.GetString("txtf_IP.Text")
        Me.txtf_IP.TextAlign = CType(resources.GetObject("txtf_IP.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtf_IP.Visible = CType(resources.GetObject("txtf_IP.Visible"), Boolean)
        Me.txtf_IP.WordWrap = CType(resources.GetObject("txtf_IP.WordWrap"), Boolean)
        '
        'txtf_mask
        '
        Me.txtf_mask.AccessibleDescription = resources.GetString("txtf_mask.AccessibleDescription")
        Me.txtf_mask.AccessibleName = resources.GetString("txtf_mask.AccessibleName")
        Me.txtf_mask.Anchor = CType(resources.GetObject("txtf_mask.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtf_mask.AutoSize = CType(resources.GetObject("txtf_mask.AutoSize"), Boolean)
        Me.txtf_mask.BackgroundImage = CType(resources.GetObject("txtf_mask.BackgroundImage"), System.Drawing.Image)
        Me.txtf_mask.Dock = CType(resources.GetObject("txtf_mask.Dock"), System.Windows.Forms.DockStyle)
        Me.txtf_mask.Enabled = CType(resources.GetObject("txtf_mask.Enabled"), Boolean)
        Me.txtf_mask.Font = CType(resources.GetObject("txtf_mask.Font"), System.Drawing.Font)
        Me.txtf_mask.ImeMode = CType(resources.GetObject("txtf_mask.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtf_mask.Location = CType(resources.GetObject("txtf_mask.Location"), System.Drawing.Point)
        Me.txtf_mask.MaxLength = CType(resources.GetObject("txtf_mask.MaxLength"), Integer)
        Me.txtf_mask.Multiline = CType(resources.GetObject("txtf_mask.Multiline"), Boolean)
        Me.txtf_mask.Name = "txtf_mask"
        Me.txtf_mask.PasswordChar = CType(resources.GetObject("txtf_mask.PasswordChar"), Char)
        Me.txtf_mask.RightToLeft = CType(resources.GetObject("txtf_mask.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtf_mask.ScrollBars = CType(resources.GetObject("txtf_mask.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtf_mask.Size = CType(resources.GetObject("txtf_mask.Size"), System.Drawing.Size)
        Me.txtf_mask.TabIndex = CType(resources.GetObject("txtf_mask.TabIndex"), Integer)
        Me.txtf_mask.Text = resources.GetString("txtf_mask.Text")
        Me.txtf_mask.TextAlign = CType(resources.GetObject("txtf_mask.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtf_mask.Visible = CType(resources.GetObject("txtf_mask.Visible"), Boolean)
        Me.txtf_mask.WordWrap = CType(resources.GetObject("txtf_mask.WordWrap"), Boolean)
        '
        'txtf_gateway
        '
        Me.txtf_gateway.AccessibleDescription = resources.GetString("txtf_gateway.AccessibleDescription")
        Me.txtf_gateway.AccessibleName = resources.GetString("txtf_gateway.AccessibleName")
        Me.txtf_gateway.Anchor = CType(resources.GetObject("txtf_gateway.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtf_gateway.AutoSize = CType(resources.GetObject("txtf_gateway.AutoSize"), Boolean)
        Me.txtf_gateway.BackgroundImage = CType(resources.GetObject("txtf_gateway.BackgroundImage"), System.Drawing.Image)
        Me.txtf_gateway.Dock = CType(resources.GetObject("txtf_gateway.Dock"), System.Windows.Forms.DockStyle)
        Me.txtf_gateway.Enabled = CType(resources.GetObject("txtf_gateway.Enabled"), Boolean)
        Me.txtf_gateway.Font = CType(resources.GetObject("txtf_gateway.Font"), System.Drawing.Font)
        Me.txtf_gateway.ImeMode = CType(resources.GetObject("txtf_gateway.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtf_gateway.Location = CType(resources.GetObject("txtf_gateway.Location"), System.Drawing.Point)
        Me.txtf_gateway.MaxLength = CType(resources.GetObject("txtf_gateway.MaxLength"), Integer)
        Me.txtf_gateway.Multiline = CType(resources.GetObject("txtf_gateway.Multiline"), Boolean)
        Me.txtf_gateway.Name = "txtf_gateway"
        Me.txtf_gateway.PasswordChar = CType(resources.GetObject("txtf_gateway.PasswordChar"), Char)
        Me.txtf_gateway.RightToLeft = CType(resources.GetObject("txtf_gateway.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtf_gateway.ScrollBars = CType(resources.GetObject("txtf_gateway.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtf_gateway.Size = CType(resources.GetObject("txtf_gateway.Size"), System.Drawing.Size)
        Me.txtf_gateway.TabIndex = CType(resources.GetObject("txtf_gateway.TabIndex"), Integer)
        Me.txtf_gateway.Text = resources.GetString("txtf_gateway.Text")
        Me.txtf_gateway.TextAlign = CType(resources.GetObject("txtf_gateway.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtf_gateway.Visible = CType(resources.GetObject("txtf_gateway.Visible"), Boolean)
        Me.txtf_gateway.WordWrap = CType(resources.GetObject("txtf_gateway.WordWrap"), Boolean)
        '
        'txtf_tcpport
        '
        Me.txtf_tcpport.AccessibleDescription = resources.GetString("txtf_tcpport.AccessibleDescription")
        Me.txtf_tcpport.AccessibleName = resources.GetString("txtf_tcpport.AccessibleName")
        Me.txtf_tcpport.Anchor = CType(resources.GetObject("txtf_tcpport.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtf_tcpport.AutoSize = CType(resources.GetObject("txtf_tcpport.AutoSize"), Boolean)
        Me.txtf_tcpport.BackgroundImage = CType(resources.GetObject("txtf_tcpport.BackgroundImage"), System.Drawing.Image)
        Me.txtf_tcpport.Dock = CType(resources.GetObject("txtf_tcpport.Dock"), System.Windows.Forms.DockStyle)
        Me.txtf_tcpport.Enabled = CType(resources.GetObject("txtf_tcpport.Enabled"), Boolean)
        Me.txtf_tcpport.Font = CType(resources.GetObject("txtf_tcpport.Font"), System.Drawing.Font)
        Me.txtf_tcpport.ImeMode = CType(resources.GetObject("txtf_tcpport.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtf_tcpport.Location = CType(resources.GetObject("txtf_tcpport.Location"), System.Drawing.Point)
        Me.txtf_tcpport.MaxLength = CType(resources.GetObject("txtf_tcpport.MaxLength"), Integer)
        Me.txtf_tcpport.Multiline = CType(resources.GetObject("txtf_tcpport.Multiline"), Boolean)
        Me.txtf_tcpport.Name = "txtf_tcpport"
        Me.txtf_tcpport.PasswordChar = CType(resources.GetObject("txtf_tcpport.PasswordChar"), Char)
        Me.txtf_tcpport.RightToLeft = CType(resources.GetObject("txtf_tcpport.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtf_tcpport.ScrollBars = CType(resources.GetObject("txtf_tcpport.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtf_tcpport.Size = CType(resources.GetObject("txtf_tcpport.Size"), System.Drawing.Size)
        Me.txtf_tcpport.TabIndex = CType(resources.GetObject("txtf_tcpport.TabIndex"), Integer)
        Me.txtf_tcpport.Text = resources.GetString("txtf_tcpport.Text")
        Me.txtf_tcpport.TextAlign = CType(resources.GetObject("txtf_tcpport.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtf_tcpport.Visible = CType(resources.GetObject("txtf_tcpport.Visible"), Boolean)
        Me.txtf_tcpport.WordWrap = CType(resources.GetObject("txtf_tcpport.WordWrap"), Boolean)
        '
        'txtf_password
        '
        Me.txtf_password.AccessibleDescription = resources.GetString("txtf_password.AccessibleDescription")
        Me.txtf_password.AccessibleName = resources.GetString("txtf_password.AccessibleName")
        Me.txtf_password.Anchor = CType(resources.GetObject("txtf_password.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtf_password.AutoSize = CType(resources.GetObject("txtf_password.AutoSize"), Boolean)
        Me.txtf_password.BackgroundImage = CType(resources.GetObject("txtf_password.BackgroundImage"), System.Drawing.Image)
        Me.txtf_password.Dock = CType(resources.GetObject("txtf_password.Dock"), System.Windows.Forms.DockStyle)
        Me.txtf_password.Enabled = CType(resources.GetObject("txtf_password.Enabled"), Boolean)
        Me.txtf_password.Font = CType(resources.GetObject("txtf_password.Font"), System.Drawing.Font)
        Me.txtf_password.ImeMode = CType(resources.GetObject("txtf_password.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtf_password.Location = CType(resources.GetObject("txtf_password.Location"), System.Drawing.Point)
        Me.txtf_password.MaxLength = CType(resources.GetObject("txtf_password.MaxLength"), Integer)
        Me.txtf_password.Multiline = CType(resources.GetObject("txtf_password.Multiline"), Boolean)
        Me.txtf_password.Name = "txtf_password"
        Me.txtf_password.PasswordChar = CType(resources.GetObject("txtf_password.PasswordChar"), Char)
        Me.txtf_password.ReadOnly = True
        Me.txtf_password.RightToLeft = CType(resources.GetObject("txtf_password.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtf_password.ScrollBars = CType(resources.GetObject("txtf_password.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtf_password.Size = CType(resources.GetObject("txtf_password.Size"), System.Drawing.Size)
        Me.txtf_password.TabIndex = CType(resources.GetObject("txtf_password.TabIndex"), Integer)
        Me.txtf_password.Text = resources.GetString("txtf_password.Text")
        Me.txtf_password.TextAlign = CType(resources.GetObject("txtf_password.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtf_password.Visible = CType(resources.GetObject("txtf_password.Visible"), Boolean)
        Me.txtf_password.WordWrap = CType(resources.GetObject("txtf_password.WordWrap"), Boolean)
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
        'grpOption
        '
        Me.grpOption.AccessibleDescription = resources.GetString("grpOption.AccessibleDescription")
        Me.grpOption.AccessibleName = resources.GetString("grpOption.AccessibleName")
        Me.grpOption.Anchor = CType(resources.GetObject("grpOption.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpOption.BackgroundImage = CType(resources.GetObject("grpOption.BackgroundImage"), System.Drawing.Image)
        Me.grpOption.Controls.Add(Me.txtf_tcpport)
        Me.grpOption.Controls.Add(Me.txtf_password)
        Me.grpOption.Controls.Add(Me.Label6)
        Me.grpOption.Controls.Add(Me.Label8)
        Me.grpOption.Dock = CType(resources.GetObject("grpOption.Dock"), System.Windows.Forms.DockStyle)
        Me.grpOption.Enabled = CType(resources.GetObject("grpOption.Enabled"), Boolean)
        Me.grpOption.Font = CType(resources.GetObject("grpOption.Font"), System.Drawing.Font)
        Me.grpOption.ImeMode = CType(resources.GetObject("grpOption.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpOption.Location = CType(resources.GetObject("grpOption.Location"), System.Drawing.Point)
        Me.grpOption.Name = "grpOption"
        Me.grpOption.RightToLeft = CType(resources.GetObject("grpOption.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpOption.Size = CType(resources.GetObject("grpOption.Size"), System.Drawing.Size)
        Me.grpOption.TabIndex = CType(resources.GetObject("grpOption.TabIndex"), Integer)
        Me.grpOption.TabStop = False
        Me.grpOption.Text = resources.GetString("grpOption.Text")
        Me.grpOption.Visible = CType(resources.GetObject("grpOption.Visible"), Boolean)
        '
        'grpAccessPassword
        '
        Me.grpAccessPassword.AccessibleDescription = resources.GetString("grpAccessPassword.AccessibleDescription")
        Me.grpAccessPassword.AccessibleName = resources.GetString("grpAccessPassword.AccessibleName")
        Me.grpAccessPassword.Anchor = CType(resources.GetObject("grpAccessPassword.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpAccessPassword.BackgroundImage = CType(resources.GetObject("grpAccessPassword.BackgroundImage"), System.Drawing.Image)
        Me.grpAccessPassword.Controls.Add(Me.Label11)
        Me.grpAccessPassword.Controls.Add(Me.txtOldPassword)
        Me.grpAccessPassword.Controls.Add(Me.Label7)
        Me.grpAccessPassword.Controls.Add(Me.txtNewPassword)
        Me.grpAccessPassword.Controls.Add(Me.Label9)
        Me.grpAccessPassword.Controls.Add(Me.txtNewPassword2)
        Me.grpAccessPassword.Controls.Add(Me.Label10)
        Me.grpAccessPassword.Dock = CType(resources.GetObject("grpAccessPassword.Dock"), System.Windows.Forms.DockStyle)
        Me.grpAccessPassword.Enabled = CType(resources.GetObject("grpAccessPassword.Enabled"), Boolean)
        Me.grpAccessPassword.Font = CType(resources.GetObject("grpAccessPassword.Font"), System.Drawing.Font)
        Me.grpAccessPassword.ImeMode = CType(resources.GetObject("grpAccessPassword.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpAccessPassword.Location = CType(resources.GetObject("grpAccessPassword.Location"), System.Drawing.Point)
        Me.grpAccessPassword.Name = "grpAccessPassword"
        Me.grpAccessPassword.RightToLeft = CType(resources.GetObject("grpAccessPassword.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpAccessPassword.Size = CType(resources.GetObject("grpAccessPassword.Size"), System.Drawing.Size)
        Me.grpAccessPassword.TabIndex = CType(resources.GetObject("grpAccessPassword.TabIndex"), Integer)
        Me.grpAccessPassword.TabStop = False
        Me.grpAccessPassword.Text = resources.GetString("grpAccessPassword.Text")
        Me.grpAccessPassword.Visible = CType(resources.GetObject("grpAccessPassword.Visible"), Boolean)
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
        'txtOldPassword
        '
        Me.txtOldPassword.AccessibleDescription = resources.GetString("txtOldPassword.AccessibleDescription")
        Me.txtOldPassword.AccessibleName = resources.GetString("txtOldPassword.AccessibleName")
        Me.txtOldPassword.Anchor = CType(resources.GetObject("txtOldPassword.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtOldPassword.AutoSize = CType(resources.GetObject("txtOldPassword.AutoSize"), Boolean)
        Me.txtOldPassword.BackgroundImage = CType(resources.GetObject("txtOldPassword.BackgroundImage"), System.Drawing.Image)
        Me.txtOldPassword.Dock = CType(resources.GetObject("txtOldPassword.Dock"), System.Windows.Forms.DockStyle)
        Me.txtOldPassword.Enabled = CType(resources.GetObject("txtOldPassword.Enabled"), Boolean)
        Me.txtOldPassword.Font = CType(resources.GetObject("txtOldPassword.Font"), System.Drawing.Font)
        Me.txtOldPassword.ImeMode = CType(resources.GetObject("txtOldPassword.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtOldPassword.Location = CType(resources.GetObject("txtOldPassword.Location"), System.Drawing.Point)
        Me.txtOldPassword.MaxLength = CType(resources.GetObject("txtOldPassword.MaxLength"), Integer)
        Me.txtOldPassword.Multiline = CType(resources.GetObject("txtOldPassword.Multiline"), Boolean)
        Me.txtOldPassword.Name = "txtOldPassword"
        Me.txtOldPassword.PasswordChar = CType(resources.GetObject("txtOldPassword.PasswordChar"), Char)
        Me.txtOldPassword.RightToLeft = CType(resources.GetObject("txtOldPassword.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtOldPassword.ScrollBars = CType(resources.GetObject("txtOldPassword.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtOldPassword.Size = CType(resources.GetObject("txtOldPassword.Size"), System.Drawing.Size)
        Me.txtOldPassword.TabIndex = CType(resources.GetObject("txtOldPassword.TabIndex"), Integer)
        Me.txtOldPassword.Text = resources.GetString("txtOldPassword.Text")
        Me.txtOldPassword.TextAlign = CType(resources.GetObject("txtOldPassword.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtOldPassword.Visible = CType(resources.GetObject("txtOldPassword.Visible"), Boolean)
        Me.txtOldPassword.WordWrap = CType(resources.GetObject("txtOldPassword.WordWrap"), Boolean)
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
        'txtNewPassword
        '
        Me.txtNewPassword.AccessibleDescription = resources.GetString("txtNewPassword.AccessibleDescription")
        Me.txtNewPassword.AccessibleName = resources.GetString("txtNewPassword.AccessibleName")
        Me.txtNewPassword.Anchor = CType(resources.GetObject("txtNewPassword.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtNewPassword.AutoSize = CType(resources.GetObject("txtNewPassword.AutoSize"), Boolean)
        Me.txtNewPassword.BackgroundImage = CType(resources.GetObject("txtNewPassword.BackgroundImage"), System.Drawing.Image)
        Me.txtNewPassword.Dock = CType(resources.GetObject("txtNewPassword.Dock"), System.Windows.Forms.DockStyle)
        Me.txtNewPassword.Enabled = CType(resources.GetObject("txtNewPassword.Enabled"), Boolean)
        Me.txtNewPassword.Font = CType(resources.GetObject("txtNewPassword.Font"), System.Drawing.Font)
        Me.txtNewPassword.ImeMode = CType(resources.GetObject("txtNewPassword.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtNewPassword.Location = CType(resources.GetObject("txtNewPassword.Location"), System.Drawing.Point)
        Me.txtNewPassword.MaxLength = CType(resources.GetObject("txtNewPassword.MaxLength"), Integer)
        Me.txtNewPassword.Multiline = CType(resources.GetObject("txtNewPassword.Multiline"), Boolean)
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.txtNewPassword.PasswordChar = CType(resources.GetObject("txtNewPassword.PasswordChar"), Char)
        Me.txtNewPassword.RightToLeft = CType(resources.GetObject("txtNewPassword.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtNewPassword.ScrollBars = CType(resources.GetObject("txtNewPassword.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtNewPassword.Size = CType(resources.GetObject("txtNewPassword.Size"), System.Drawing.Size)
        Me.txtNewPassword.TabIndex = CType(resources.GetObject("txtNewPassword.TabIndex"), Integer)
        Me.txtNewPassword.Text = resources.GetString("txtNewPassword.Text")
        Me.txtNewPassword.TextAlign = CType(resources.GetObject("txtNewPassword.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtNewPassword.Visible = CType(resources.GetObject("txtNewPassword.Visible"), Boolean)
        Me.txtNewPassword.WordWrap = CType(resources.GetObject("txtNewPassword.WordWrap"), Boolean)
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
        'txtNewPassword2
        '
        Me.txtNewPassword2.AccessibleDescription = resources.GetString("txtNewPassword2.AccessibleDescription")
        Me.txtNewPassword2.AccessibleName = resources.GetString("txtNewPassword2.AccessibleName")
        Me.txtNewPassword2.Anchor = CType(resources.GetObject("txtNewPassword2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtNewPassword2.AutoSize = CType(resources.GetObject("txtNewPassword2.AutoSize"), Boolean)
        Me.txtNewPassword2.BackgroundImage = CType(resources.GetObject("txtNewPassword2.BackgroundImage"), System.Drawing.Image)
        Me.txtNewPassword2.Dock = CType(resources.GetObject("txtNewPassword2.Dock"), System.Windows.Forms.DockStyle)
        Me.txtNewPassword2.Enabled = CType(resources.GetObject("txtNewPassword2.Enabled"), Boolean)
        Me.txtNewPassword2.Font = CType(resources.GetObject("txtNewPassword2.Font"), System.Drawing.Font)
        Me.txtNewPassword2.ImeMode = CType(resources.GetObject("txtNewPassword2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtNewPassword2.Location = CType(resources.GetObject("txtNewPassword2.Location"), System.Drawing.Point)
        Me.txtNewPassword2.MaxLength = CType(resources.GetObject("txtNewPassword2.MaxLength"), Integer)
        Me.txtNewPassword2.Multiline = CType(resources.GetObject("txtNewPassword2.Multiline"), Boolean)
        Me.txtNewPassword2.Name = "txtNewPassword2"
        Me.txtNewPassword2.PasswordChar = CType(resources.GetObject("txtNewPassword2.PasswordChar"), Char)
        Me.txtNewPassword2.RightToLeft = CType(resources.GetObject("txtNewPassword2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtNewPassword2.ScrollBars = CType(resources.GetObject("txtNewPassword2.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtNewPassword2.Size = CType(resources.GetObject("txtNewPassword2.Size"), System.Drawing.Size)
        Me.txtNewPassword2.TabIndex = CType(resources.GetObject("txtNewPassword2.TabIndex"), Integer)
        Me.txtNewPassword2.Text = resources.GetString("txtNewPassword2.Text")
        Me.txtNewPassword2.TextAlign = CType(resources.GetObject("txtNewPassword2.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtNewPassword2.Visible = CType(resources.GetObject("txtNewPassword2.Visible"), Boolean)
        Me.txtNewPassword2.WordWrap = CType(resources.GetObject("txtNewPassword2.WordWrap"), Boolean)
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
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = resources.GetString("NotifyIcon1.Text")
        Me.NotifyIcon1.Visible = CType(resources.GetObject("NotifyIcon1.Visible"), Boolean)
        '
        'btnOption
        '
        Me.btnOption.AccessibleDescription = resources.GetString("btnOption.AccessibleDescription")
        Me.btnOption.AccessibleName = resources.GetString("btnOption.AccessibleName")
        Me.btnOption.Anchor = CType(resources.GetObject("btnOption.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOption.BackgroundImage = CType(resources.GetObject("btnOption.BackgroundImage"), System.Drawing.Image)
        Me.btnOption.Dock = CType(resources.GetObject("btnOption.Dock"), System.Windows.Forms.DockStyle)
        Me.btnOption.Enabled = CType(resources.GetObject("btnOption.Enabled"), Boolean)
        Me.btnOption.FlatStyle = CType(resources.GetObject("btnOption.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnOption.Font = CType(resources.GetObject("btnOption.Font"), System.Drawing.Font)
        Me.btnOption.Image = CType(resources.GetObject("btnOption.Image"), System.Drawing.Image)
        Me.btnOption.ImageAlign = CType(resources.GetObject("btnOption.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnOption.ImageIndex = CType(resources.GetObject("btnOption.ImageIndex"), Integer)
        Me.btnOption.ImeMode = CType(resources.GetObject("btnOption.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnOption.Location = CType(resources.GetObject("btnOption.Location"), System.Drawing.Point)
        Me.btnOption.Name = "btnOption"
        Me.btnOption.RightToLeft = CType(resources.GetObject("btnOption.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnOption.Size = CType(resources.GetObject("btnOption.Size"), System.Drawing.Size)
        Me.btnOption.TabIndex = CType(resources.GetObject("btnOption.TabIndex"), Integer)
        Me.btnOption.Text = resources.GetString("btnOption.Text")
        Me.btnOption.TextAlign = CType(resources.GetObject("btnOption.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnOption.Visible = CType(resources.GetObject("btnOption.Visible"), Boolean)
        '
        'grpDataserver
        '
        Me.grpDataserver.AccessibleDescription = resources.GetString("grpDataserver.AccessibleDescription")
        Me.grpDataserver.AccessibleName = resources.GetString("grpDataserver.AccessibleName")
        Me.grpDataserver.Anchor = CType(resources.GetObject("grpDataserver.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpDataserver.BackgroundImage = CType(resources.GetObject("grpDataserver.BackgroundImage"), System.Drawing.Image)
        Me.grpDataserver.Controls.Add(Me.Label16)
        Me.grpDataserver.Controls.Add(Me.Label12)
        Me.grpDataserver.Controls.Add(Me.txtDataserverIP)
        Me.grpDataserver.Controls.Add(Me.Label13)
        Me.grpDataserver.Controls.Add(Me.txtDataserverPort)
        Me.grpDataserver.Controls.Add(Me.Label14)
        Me.grpDataserver.Controls.Add(Me.txtControllerPort)
        Me.grpDataserver.Controls.Add(Me.Label15)
        Me.grpDataserver.Controls.Add(Me.txtSendDataCycle)
        Me.grpDataserver.Dock = CType(resources.GetObject("grpDataserver.Dock"), System.Windows.Forms.DockStyle)
        Me.grpDataserver.Enabled = CType(resources.GetObject("grpDataserver.Enabled"), Boolean)
        Me.grpDataserver.Font = CType(resources.GetObject("grpDataserver.Font"), System.Drawing.Font)
        Me.grpDataserver.ImeMode = CType(resources.GetObject("grpDataserver.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpDataserver.Location = CType(resources.GetObject("grpDataserver.Location"), System.Drawing.Point)
        Me.grpDataserver.Name = "grpDataserver"
        Me.grpDataserver.RightToLeft = CType(resources.GetObject("grpDataserver.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpDataserver.Size = CType(resources.GetObject("grpDataserver.Size"), System.Drawing.Size)
        Me.grpDataserver.TabIndex = CType(resources.GetObject("grpDataserver.TabIndex"), Integer)
        Me.grpDataserver.TabStop = False
        Me.grpDataserver.Text = resources.GetString("grpDataserver.Text")
        Me.grpDataserver.Visible = CType(resources.GetObject("grpDataserver.Visible"), Boolean)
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
        'txtDataserverIP
        '
        Me.txtDataserverIP.AccessibleDescription = resources.GetString("txtDataserverIP.AccessibleDescription")
        Me.txtDataserverIP.AccessibleName = resources.GetString("txtDataserverIP.AccessibleName")
        Me.txtDataserverIP.Anchor = CType(resources.GetObject("txtDataserverIP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtDataserverIP.AutoSize = CType(resources.GetObject("txtDataserverIP.AutoSize"), Boolean)
        Me.txtDataserverIP.BackgroundImage = CType(resources.GetObject("txtDataserverIP.BackgroundImage"), System.Drawing.Image)
        Me.txtDataserverIP.Dock = CType(resources.GetObject("txtDataserverIP.Dock"), System.Windows.Forms.DockStyle)
        Me.txtDataserverIP.Enabled = CType(resources.GetObject("txtDataserverIP.Enabled"), Boolean)
        Me.txtDataserverIP.Font = CType(resources.GetObject("txtDataserverIP.Font"), System.Drawing.Font)
        Me.txtDataserverIP.ImeMode = CType(resources.GetObject("txtDataserverIP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtDataserverIP.Location = CType(resources.GetObject("txtDataserverIP.Location"), System.Drawing.Point)
        Me.txtDataserverIP.MaxLength = CType(resources.GetObject("txtDataserverIP.MaxLength"), Integer)
        Me.txtDataserverIP.Multiline = CType(resources.GetObject("txtDataserverIP.Multiline"), Boolean)
        Me.txtDataserverIP.Name = "txtDataserverIP"
        Me.txtDataserverIP.PasswordChar = CType(resources.GetObject("txtDataserverIP.PasswordChar"), Char)
        Me.txtDataserverIP.RightToLeft = CType(resources.GetObject("txtDataserverIP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtDataserverIP.ScrollBars = CType(resources.GetObject("txtDataserverIP.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtDataserverIP.Size = CType(resources.GetObject("txtDataserverIP.Size"), System.Drawing.Size)
        Me.txtDataserverIP.TabIndex = CType(resources.GetObject("txtDataserverIP.TabIndex"), Integer)
        Me.txtDataserverIP.Text = resources.GetString("txtDataserverIP.Text")
        Me.txtDataserverIP.TextAlign = CType(resources.GetObject("txtDataserverIP.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtDataserverIP.Visible = CType(resources.GetObject("txtDataserverIP.Visible"), Boolean)
        Me.txtDataserverIP.WordWrap = CType(resources.GetObject("txtDataserverIP.WordWrap"), Boolean)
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
        'txtDataserverPort
        '
        Me.txtDataserverPort.AccessibleDescription = resources.GetString("txtDataserverPort.AccessibleDescription")
        Me.txtDataserverPort.AccessibleName = resources.GetString("txtDataserverPort.AccessibleName")
        Me.txtDataserverPort.Anchor = CType(resources.GetObject("txtDataserverPort.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtDataserverPort.AutoSize = CType(resources.GetObject("txtDataserverPort.AutoSize"), Boolean)
        Me.txtDataserverPort.BackgroundImage = CType(resources.GetObject("txtDataserverPort.BackgroundImage"), System.Drawing.Image)
        Me.txtDataserverPort.Dock = CType(resources.GetObject("txtDataserverPort.Dock"), System.Windows.Forms.DockStyle)
        Me.txtDataserverPort.Enabled = CType(resources.GetObject("txtDataserverPort.Enabled"), Boolean)
        Me.txtDataserverPort.Font = CType(resources.GetObject("txtDataserverPort.Font"), System.Drawing.Font)
        Me.txtDataserverPort.ImeMode = CType(resources.GetObject("txtDataserverPort.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtDataserverPort.Location = CType(resources.GetObject("txtDataserverPort.Location"), System.Drawing.Point)
        Me.txtDataserverPort.MaxLength = CType(resources.GetObject("txtDataserverPort.MaxLength"), Integer)
        Me.txtDataserverPort.Multiline = CType(resources.GetObject("txtDataserverPort.Multiline"), Boolean)
        Me.txtDataserverPort.Name = "txtDataserverPort"
        Me.txtDataserverPort.PasswordChar = CType(resources.GetObject("txtDataserverPort.PasswordChar"), Char)
        Me.txtDataserverPort.RightToLeft = CType(resources.GetObject("txtDataserverPort.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtDataserverPort.ScrollBars = CType(resources.GetObject("txtDataserverPort.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtDataserverPort.Size = CType(resources.GetObject("txtDataserverPort.Size"), System.Drawing.Size)
        Me.txtDataserverPort.TabIndex = CType(resources.GetObject("txtDataserverPort.TabIndex"), Integer)
        Me.txtDataserverPort.Text = resources.GetString("txtDataserverPort.Text")
        Me.txtDataserverPort.TextAlign = CType(resources.GetObject("txtDataserverPort.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtDataserverPort.Visible = CType(resources.GetObject("txtDataserverPort.Visible"), Boolean)
        Me.txtDataserverPort.WordWrap = CType(resources.GetObject("txtDataserverPort.WordWrap"), Boolean)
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
        'txtControllerPort
        '
        Me.txtControllerPort.AccessibleDescription = resources.GetString("txtControllerPort.AccessibleDescription")
        Me.txtControllerPort.AccessibleName = resources.GetString("txtControllerPort.AccessibleName")
        Me.txtControllerPort.Anchor = CType(resources.GetObject("txtControllerPort.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtControllerPort.AutoSize = CType(resources.GetObject("txtControllerPort.AutoSize"), Boolean)
        Me.txtControllerPort.BackgroundImage = CType(resources.GetObject("txtControllerPort.BackgroundImage"), System.Drawing.Image)
        Me.txtControllerPort.Dock = CType(resources.GetObject("txtControllerPort.Dock"), System.Windows.Forms.DockStyle)
        Me.txtControllerPort.Enabled = CType(resources.GetObject("txtControllerPort.Enabled"), Boolean)
        Me.txtControllerPort.Font = CType(resources.GetObject("txtControllerPort.Font"), System.Drawing.Font)
        Me.txtControllerPort.ImeMode = CType(resources.GetObject("txtControllerPort.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtControllerPort.Location = CType(resources.GetObject("txtControllerPort.Location"), System.Drawing.Point)
        Me.txtControllerPort.MaxLength = CType(resources.GetObject("txtControllerPort.MaxLength"), Integer)
        Me.txtControllerPort.Multiline = CType(resources.GetObject("txtControllerPort.Multiline"), Boolean)
        Me.txtControllerPort.Name = "txtControllerPort"
        Me.txtControllerPort.PasswordChar = CType(resources.GetObject("txtControllerPort.PasswordChar"), Char)
        Me.txtControllerPort.RightToLeft = CType(resources.GetObject("txtControllerPort.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtControllerPort.ScrollBars = CType(resources.GetObject("txtControllerPort.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtControllerPort.Size = CType(resources.GetObject("txtControllerPort.Size"), System.Drawing.Size)
        Me.txtControllerPort.TabIndex = CType(resources.GetObject("txtControllerPort.TabIndex"), Integer)
        Me.txtControllerPort.Text = resources.GetString("txtControllerPort.Text")
        Me.txtControllerPort.TextAlign = CType(resources.GetObject("txtControllerPort.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtControllerPort.Visible = CType(resources.GetObject("txtControllerPort.Visible"), Boolean)
        Me.txtControllerPort.WordWrap = CType(resources.GetObject("txtControllerPort.WordWrap"), Boolean)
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
        'txtSendDataCycle
        '
        Me.txtSendDataCycle.AccessibleDescription = resources.GetString("txtSendDataCycle.AccessibleDescription")
        Me.txtSendDataCycle.AccessibleName = resources.GetString("txtSendDataCycle.AccessibleName")
        Me.txtSendDataCycle.Anchor = CType(resources.GetObject("txtSendDataCycle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtSendDataCycle.AutoSize = CType(resources.GetObject("txtSendDataCycle.AutoSize"), Boolean)
        Me.txtSendDataCycle.BackgroundImage = CType(resources.GetObject("txtSendDataCycle.BackgroundImage"), System.Drawing.Image)
        Me.txtSendDataCycle.Dock = CType(resources.GetObject("txtSendDataCycle.Dock"), System.Windows.Forms.DockStyle)
        Me.txtSendDataCycle.Enabled = CType(resources.GetObject("txtSendDataCycle.Enabled"), Boolean)
        Me.txtSendDataCycle.Font = CType(resources.GetObject("txtSendDataCycle.Font"), System.Drawing.Font)
        Me.txtSendDataCycle.ImeMode = CType(resources.GetObject("txtSendDataCycle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtSendDataCycle.Location = CType(resources.GetObject("txtSendDataCycle.Location"), System.Drawing.Point)
        Me.txtSendDataCycle.MaxLength = CType(resources.GetObject("txtSendDataCycle.MaxLength"), Integer)
        Me.txtSendDataCycle.Multiline = CType(resources.GetObject("txtSendDataCycle.Multiline"), Boolean)
        Me.txtSendDataCycle.Name = "txtSendDataCycle"
        Me.txtSendDataCycle.PasswordChar = CType(resources.GetObject("txtSendDataCycle.PasswordChar"), Char)
        Me.txtSendDataCycle.RightToLeft = CType(resources.GetObject("txtSendDataCycle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtSendDataCycle.ScrollBars = CType(resources.GetObject("txtSendDataCycle.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtSendDataCycle.Size = CType(resources.GetObject("txtSendDataCycle.Size"), System.Drawing.Size)
        Me.txtSendDataCycle.TabIndex = CType(resources.GetObject("txtSendDataCycle.TabIndex"), Integer)
        Me.txtSendDataCycle.Text = resources.GetString("txtSendDataCycle.Text")
        Me.txtSendDataCycle.TextAlign = CType(resources.GetObject("txtSendDataCycle.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtSendDataCycle.Visible = CType(resources.GetObject("txtSendDataCycle.Visible"), Boolean)
        Me.txtSendDataCycle.WordWrap = CType(resources.GetObject("txtSendDataCycle.WordWrap"), Boolean)
        '
        'dfrmTCPIPEdit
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
        Me.Controls.Add(Me.grpDataserver)
        Me.Controls.Add(Me.btnOption)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpOption)
        Me.Controls.Add(Me.txtf_IP)
        Me.Controls.Add(Me.txtf_MAC)
        Me.Controls.Add(Me.txtf_ControllerSN)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grpAccessPassword)
        Me.Controls.Add(Me.txtf_mask)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtf_gateway)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KeyPreview = True
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmTCPIPEdit"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.grpOption.ResumeLayout(False)
        Me.grpAccessPassword.ResumeLayout(False)
        Me.grpDataserver.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
