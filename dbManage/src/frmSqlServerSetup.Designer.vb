Option Strict Off
Option Explicit On

Partial Class frmSqlServerSetup

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdConnectTest As System.Windows.Forms.Button
    Friend WithEvents txtPasswd As System.Windows.Forms.TextBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnCreateDB As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents optWindowsAuthentication As System.Windows.Forms.RadioButton
    Friend WithEvents optSqlAuthentication As System.Windows.Forms.RadioButton
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents btnCheckDBVersion As System.Windows.Forms.Button
    Friend WithEvents txtDBName As System.Windows.Forms.TextBox
    Friend WithEvents txtDBFile As System.Windows.Forms.TextBox
    Friend WithEvents txtDBLogFile As System.Windows.Forms.TextBox
    Friend WithEvents btnNewConnection As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSqlServerSetup))
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtServer = New System.Windows.Forms.TextBox
        Me.cmdConnectTest = New System.Windows.Forms.Button
        Me.txtPasswd = New System.Windows.Forms.TextBox
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.optWindowsAuthentication = New System.Windows.Forms.RadioButton
        Me.optSqlAuthentication = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnCreateDB = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDBName = New System.Windows.Forms.TextBox
        Me.txtDBFile = New System.Windows.Forms.TextBox
        Me.txtDBLogFile = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.btnCheckDBVersion = New System.Windows.Forms.Button
        Me.btnNewConnection = New System.Windows.Forms.Button
        Me.SuspendLayout()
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
        'txtServer
        '
        Me.txtServer.AccessibleDescription = resources.GetString("txtServer.AccessibleDescription")
        Me.txtServer.AccessibleName = resources.GetString("txtServer.AccessibleName")
        Me.txtServer.Anchor = CType(resources.GetObject("txtServer.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtServer.AutoSize = CType(resources.GetObject("txtServer.AutoSize"), Boolean)
        Me.txtServer.BackgroundImage = CType(resources.GetObject("txtServer.BackgroundImage"), System.Drawing.Image)
        Me.txtServer.Dock = CType(resources.GetObject("txtServer.Dock"), System.Windows.Forms.DockStyle)
        Me.txtServer.Enabled = CType(resources.GetObject("txtServer.Enabled"), Boolean)
        Me.txtServer.Font = CType(resources.GetObject("txtServer.Font"), System.Drawing.Font)
        Me.txtServer.ImeMode = CType(resources.GetObject("txtServer.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtServer.Location = CType(resources.GetObject("txtServer.Location"), System.Drawing.Point)
        Me.txtServer.MaxLength = CType(resources.GetObject("txtServer.MaxLength"), Integer)
        Me.txtServer.Multiline = CType(resources.GetObject("txtServer.Multiline"), Boolean)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.PasswordChar = CType(resources.GetObject("txtServer.PasswordChar"), Char)
        Me.txtServer.RightToLeft = CType(resources.GetObject("txtServer.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtServer.ScrollBars = CType(resources.GetObject("txtServer.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtServer.Size = CType(resources.GetObject("txtServer.Size"), System.Drawing.Size)
        Me.txtServer.TabIndex = CType(resources.GetObject("txtServer.TabIndex"), Integer)
        Me.txtServer.Text = resources.GetString("txtServer.Text")
        Me.txtServer.TextAlign = CType(resources.GetObject("txtServer.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtServer.Visible = CType(resources.GetObject("txtServer.Visible"), Boolean)
        Me.txtServer.WordWrap = CType(resources.GetObject("txtServer.WordWrap"), Boolean)
        '
        'cmdConnectTest
        '
        Me.cmdConnectTest.AccessibleDescription = resources.GetString("cmdConnectTest.AccessibleDescription")
        Me.cmdConnectTest.AccessibleName = resources.GetString("cmdConnectTest.AccessibleName")
        Me.cmdConnectTest.Anchor = CType(resources.GetObject("cmdConnectTest.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmdConnectTest.BackgroundImage = CType(resources.GetObject("cmdConnectTest.BackgroundImage"), System.Drawing.Image)
        Me.cmdConnectTest.Dock = CType(resources.GetObject("cmdConnectTest.Dock"), System.Windows.Forms.DockStyle)
        Me.cmdConnectTest.Enabled = CType(resources.GetObject("cmdConnectTest.Enabled"), Boolean)
        Me.cmdConnectTest.FlatStyle = CType(resources.GetObject("cmdConnectTest.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cmdConnectTest.Font = CType(resources.GetObject("cmdConnectTest.Font"), System.Drawing.Font)
        Me.cmdConnectTest.Image = CType(resources.GetObject("cmdConnectTest.Image"), System.Drawing.Image)
        Me.cmdConnectTest.ImageAlign = CType(resources.GetObject("cmdConnectTest.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cmdConnectTest.ImageIndex = CType(resources.GetObject("cmdConnectTest.ImageIndex"), Integer)
        Me.cmdConnectTest.ImeMode = CType(resources.GetObject("cmdConnectTest.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmdConnectTest.Location = CType(resources.GetObject("cmdConnectTest.Location"), System.Drawing.Point)
        Me.cmdConnectTest.Name = "cmdConnectTest"
        Me.cmdConnectTest.RightToLeft = CType(resources.GetObject("cmdConnectTest.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmdConnectTest.Size = CType(resources.GetObject("cmdConnectTest.Size"), System.Drawing.Size)
        Me.cmdConnectTest.TabIndex = CType(resources.GetObject("cmdConnectTest.TabIndex"), Integer)
        Me.cmdConnectTest.Text = resources.GetString("cmdConnectTest.Text")
        Me.cmdConnectTest.TextAlign = CType(resources.GetObject("cmdConnectTest.TextAlign"), System.Drawing.ContentAlignment)
        Me.cmdConnectTest.Visible = CType(resources.GetObject("cmdConnectTest.Visible"), Boolean)
        '
        'txtPasswd
        '
        Me.txtPasswd.AccessibleDescription = resources.GetString("txtPasswd.AccessibleDescription")
        Me.txtPasswd.AccessibleName = resources.GetString("txtPasswd.AccessibleName")
        Me.txtPasswd.Anchor = CType(resources.GetObject("txtPasswd.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPasswd.AutoSize = CType(resources.GetObject("txtPasswd.AutoSize"), Boolean)
        Me.txtPasswd.BackgroundImage = CType(resources.GetObject("txtPasswd.BackgroundImage"), System.Drawing.Image)
        Me.txtPasswd.Dock = CType(resources.GetObject("txtPasswd.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPasswd.Enabled = CType(resources.GetObject("txtPasswd.Enabled"), Boolean)
        Me.txtPasswd.Font = CType(resources.GetObject("txtPasswd.Font"), System.Drawing.Font)
        Me.txtPasswd.ImeMode = CType(resources.GetObject("txtPasswd.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPasswd.Location = CType(resources.GetObject("txtPasswd.Location"), System.Drawing.Point)
        Me.txtPasswd.MaxLength = CType(resources.GetObject("txtPasswd.MaxLength"), Integer)
        Me.txtPasswd.Multiline = CType(resources.GetObject("txtPasswd.Multiline"), Boolean)
        Me.txtPasswd.Name = "txtPasswd"
        Me.txtPasswd.PasswordChar = CType(resources.GetObject("txtPasswd.PasswordChar"), Char)
        Me.txtPasswd.RightToLeft = CType(resources.GetObject("txtPasswd.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPasswd.ScrollBars = CType(resources.GetObject("txtPasswd.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtPasswd.Size = CType(resources.GetObject("txtPasswd.Size"), System.Drawing.Size)
        Me.txtPasswd.TabIndex = CType(resources.GetObject("txtPasswd.TabIndex"), Integer)
        Me.txtPasswd.Text = resources.GetString("txtPasswd.Text")
        Me.txtPasswd.TextAlign = CType(resources.GetObject("txtPasswd.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtPasswd.Visible = CType(resources.GetObject("txtPasswd.Visible"), Boolean)
        Me.txtPasswd.WordWrap = CType(resources.GetObject("txtPasswd.WordWrap"), Boolean)
        '
        'txtUsername
        '
        Me.txtUsername.AccessibleDescription = resources.GetString("txtUsername.AccessibleDescription")
        Me.txtUsername.AccessibleName = resources.GetString("txtUsername.AccessibleName")
        Me.txtUsername.Anchor = CType(resources.GetObject("txtUsername.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtUsername.AutoSize = CType(resources.GetObject("txtUsername.AutoSize"), Boolean)
        Me.txtUsername.BackgroundImage = CType(resources.GetObject("txtUsername.BackgroundImage"), System.Drawing.Image)
        Me.txtUsername.Dock = CType(resources.GetObject("txtUsername.Dock"), System.Windows.Forms.DockStyle)
        Me.txtUsername.Enabled = CType(resources.GetObject("txtUsername.Enabled"), Boolean)
        Me.txtUsername.Font = CType(resources.GetObject("txtUsername.Font"), System.Drawing.Font)
        Me.txtUsername.ImeMode = CType(resources.GetObject("txtUsername.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtUsername.Location = CType(resources.GetObject("txtUsername.Location"), System.Drawing.Point)
        Me.txtUsername.MaxLength = CType(resources.GetObject("txtUsername.MaxLength"), Integer)
        Me.txtUsername.Multiline = CType(resources.GetObject("txtUsername.Multiline"), Boolean)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.PasswordChar = CType(resources.GetObject("txtUsername.PasswordChar"), Char)
        Me.txtUsername.RightToLeft = CType(resources.GetObject("txtUsername.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtUsername.ScrollBars = CType(resources.GetObject("txtUsername.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtUsername.Size = CType(resources.GetObject("txtUsername.Size"), System.Drawing.Size)
        Me.txtUsername.TabIndex = CType(resources.GetObject("txtUsername.TabIndex"), Integer)
        Me.txtUsername.Text = resources.GetString("txtUsername.Text")
        Me.txtUsername.TextAlign = CType(resources.GetObject("txtUsername.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtUsername.Visible = CType(resources.GetObject("txtUsername.Visible"), Boolean)
        Me.txtUsername.WordWrap = CType(resources.GetObject("txtUsername.WordWrap"), Boolean)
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
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
        Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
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
        'optWindowsAuthentication
        '
        Me.optWindowsAuthentication.AccessibleDescription = resources.GetString("optWindowsAuthentication.AccessibleDescription")
        Me.optWindowsAuthentication.AccessibleName = resources.GetString("optWindowsAuthentication.AccessibleName")
        Me.optWindowsAuthentication.Anchor = CType(resources.GetObject("optWindowsAuthentication.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optWindowsAuthentication.Appearance = CType(resources.GetObject("optWindowsAuthentication.Appearance"), System.Windows.Forms.Appearance)
        Me.optWindowsAuthentication.BackgroundImage = CType(resources.GetObject("optWindowsAuthentication.BackgroundImage"), System.Drawing.Image)
        Me.optWindowsAuthentication.CheckAlign = CType(resources.GetObject("optWindowsAuthentication.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optWindowsAuthentication.Checked = True
        Me.optWindowsAuthentication.Dock = CType(resources.GetObject("optWindowsAuthentication.Dock"), System.Windows.Forms.DockStyle)
        Me.optWindowsAuthentication.Enabled = CType(resources.GetObject("optWindowsAuthentication.Enabled"), Boolean)
        Me.optWindowsAuthentication.FlatStyle = CType(resources.GetObject("optWindowsAuthentication.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optWindowsAuthentication.Font = CType(resources.GetObject("optWindowsAuthentication.Font"), System.Drawing.Font)
        Me.optWindowsAuthentication.Image = CType(resources.GetObject("optWindowsAuthentication.Image"), System.Drawing.Image)
        Me.optWindowsAuthentication.ImageAlign = CType(resources.GetObject("optWindowsAuthentication.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optWindowsAuthentication.ImageIndex = CType(resources.GetObject("optWindowsAuthentication.ImageIndex"), Integer)
        Me.optWindowsAuthentication.ImeMode = CType(resources.GetObject("optWindowsAuthentication.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optWindowsAuthentication.Location = CType(resources.GetObject("optWindowsAuthentication.Location"), System.Drawing.Point)
        Me.optWindowsAuthentication.Name = "optWindowsAuthentication"
        Me.optWindowsAuthentication.RightToLeft = CType(resources.GetObject("optWindowsAuthentication.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optWindowsAuthentication.Size = CType(resources.GetObject("optWindowsAuthentication.Size"), System.Drawing.Size)
        Me.optWindowsAuthentication.TabIndex = CType(resources.GetObject("optWindowsAuthentication.TabIndex"), Integer)
        Me.optWindowsAuthentication.TabStop = True
        Me.optWindowsAuthentication.Text = resources.GetString("optWindowsAuthentication.Text")
        Me.optWindowsAuthentication.TextAlign = CType(resources.GetObject("optWindowsAuthentication.TextAlign"), System.Drawing.ContentAlignment)
        Me.optWindowsAuthentication.Visible = CType(resources.GetObject("optWindowsAuthentication.Visible"), Boolean)
        '
        'optSqlAuthentication
        '
        Me.optSqlAuthentication.AccessibleDescription = resources.GetString("optSqlAuthentication.AccessibleDescription")
        Me.optSqlAuthentication.AccessibleName = resources.GetString("optSqlAuthentication.AccessibleName")
        Me.optSqlAuthentication.Anchor = CType(resources.GetObject("optSqlAuthentication.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optSqlAuthentication.Appearance = CType(resources.GetObject("optSqlAuthentication.Appearance"), System.Windows.Forms.Appearance)
        Me.optSqlAuthentication.BackgroundImage = CType(resources.GetObject("optSqlAuthentication.BackgroundImage"), System.Drawing.Image)
        Me.optSqlAuthentication.CheckAlign = CType(resources.GetObject("optSqlAuthentication.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optSqlAuthentication.Dock = CType(resources.GetObject("optSqlAuthentication.Dock"), System.Windows.Forms.DockStyle)
        Me.optSqlAuthentication.Enabled = CType(resources.GetObject("optSqlAuthentication.Enabled"), Boolean)
        Me.optSqlAuthentication.FlatStyle = CType(resources.GetObject("optSqlAuthentication.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optSqlAuthentication.Font = CType(resources.GetObject("optSqlAuthentication.Font"), System.Drawing.Font)
        Me.optSqlAuthentication.Image = CType(resources.GetObject("optSqlAuthentication.Image"), System.Drawing.Image)
        Me.optSqlAuthentication.ImageAlign = CType(resources.GetObject("optSqlAuthentication.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optSqlAuthentication.ImageIndex = CType(resources.GetObject("optSqlAuthentication.ImageIndex"), Integer)
        Me.optSqlAuthentication.ImeMode = CType(resources.GetObject("optSqlAuthentication.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optSqlAuthentication.Location = CType(resources.GetObject("optSqlAuthentication.Location"), System.Drawing.Point)
        Me.optSqlAuthentication.Name = "optSqlAuthentication"
        Me.optSqlAuthentication.RightToLeft = CType(resources.GetObject("optSqlAuthentication.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optSqlAuthentication.Size = CType(resources.GetObject("optSqlAuthentication.Size"), System.Drawing.Size)
        Me.optSqlAuthentication.TabIndex = CType(resources.GetObject("optSqlAuthentication.TabIndex"), Integer)
        Me.optSqlAuthentication.Text = resources.GetString("optSqlAuthentication.Text")
        Me.optSqlAuthentication.TextAlign = CType(resources.GetObject("optSqlAuthentication.TextAlign"), System.Drawing.ContentAlignment)
        Me.optSqlAuthentication.Visible = CType(resources.GetObject("optSqlAuthentication.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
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
        'btnCreateDB
        '
        Me.btnCreateDB.AccessibleDescription = resources.GetString("btnCreateDB.AccessibleDescription")
        Me.btnCreateDB.AccessibleName = resources.GetString("btnCreateDB.AccessibleName")
        Me.btnCreateDB.Anchor = CType(resources.GetObject("btnCreateDB.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnCreateDB.BackgroundImage = CType(resources.GetObject("btnCreateDB.BackgroundImage"), System.Drawing.Image)
        Me.btnCreateDB.Dock = CType(resources.GetObject("btnCreateDB.Dock"), System.Windows.Forms.DockStyle)
        Me.btnCreateDB.Enabled = CType(resources.GetObject("btnCreateDB.Enabled"), Boolean)
        Me.btnCreateDB.FlatStyle = CType(resources.GetObject("btnCreateDB.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnCreateDB.Font = CType(resources.GetObject("btnCreateDB.Font"), System.Drawing.Font)
        Me.btnCreateDB.Image = CType(resources.GetObject("btnCreateDB.Image"), System.Drawing.Image)
        Me.btnCreateDB.ImageAlign = CType(resources.GetObject("btnCreateDB.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnCreateDB.ImageIndex = CType(resources.GetObject("btnCreateDB.ImageIndex"), Integer)
        Me.btnCreateDB.ImeMode = CType(resources.GetObject("btnCreateDB.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnCreateDB.Location = CType(resources.GetObject("btnCreateDB.Location"), System.Drawing.Point)
        Me.btnCreateDB.Name = "btnCreateDB"
        Me.btnCreateDB.RightToLeft = CType(resources.GetObject("btnCreateDB.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnCreateDB.Size = CType(resources.GetObject("btnCreateDB.Size"), System.Drawing.Size)
        Me.btnCreateDB.TabIndex = CType(resources.GetObject("btnCreateDB.TabIndex"), Integer)
        Me.btnCreateDB.Text = resources.GetString("btnCreateDB.Text")
        Me.btnCreateDB.TextAlign = CType(resources.GetObject("btnCreateDB.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnCreateDB.Visible = CType(resources.GetObject("btnCreateDB.Visible"), Boolean)
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = resources.GetString("btnExit.AccessibleDescription")
        Me.btnExit.AccessibleName = resources.GetString("btnExit.AccessibleName")
        Me.btnExit.Anchor = CType(resources.GetObject("btnExit.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackgroundImage = CType(resources.GetObject("btnExit.BackgroundImage"), System.Drawing.Image)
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
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = resources.GetString("GroupBox3.AccessibleDescription")
        Me.GroupBox3.AccessibleName = resources.GetString("GroupBox3.AccessibleName")
        Me.GroupBox3.Anchor = CType(resources.GetObject("GroupBox3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackgroundImage = CType(resources.GetObject("GroupBox3.BackgroundImage"), System.Drawing.Image)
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
        'txtDBName
        '
        Me.txtDBName.AccessibleDescription = resources.GetString("txtDBName.AccessibleDescription")
        Me.txtDBName.AccessibleName = resources.GetString("txtDBName.AccessibleName")
        Me.txtDBName.Anchor = CType(resources.GetObject("txtDBName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtDBName.AutoSize = CType(resources.GetObject("txtDBName.AutoSize"), Boolean)
        Me.txtDBName.BackgroundImage = CType(resources.GetObject("txtDBName.BackgroundImage"), System.Drawing.Image)
        Me.txtDBName.Dock = CType(resources.GetObject("txtDBName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtDBName.Enabled = CType(resources.GetObject("txtDBName.Enabled"), Boolean)
        Me.txtDBName.Font = CType(resources.GetObject("txtDBName.Font"), System.Drawing.Font)
        Me.txtDBName.ImeMode = CType(resources.GetObject("txtDBName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtDBName.Location = CType(resources.GetObject("txtDBName.Location"), System.Drawing.Point)
        Me.txtDBName.MaxLength = CType(resources.GetObject("txtDBName.MaxLength"), Integer)
        Me.txtDBName.Multiline = CType(resources.GetObject("txtDBName.Multiline"), Boolean)
        Me.txtDBName.Name = "txtDBName"
        Me.txtDBName.PasswordChar = CType(resources.GetObject("txtDBName.PasswordChar"), Char)
        Me.txtDBName.RightToLeft = CType(resources.GetObject("txtDBName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtDBName.ScrollBars = CType(resources.GetObject("txtDBName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtDBName.Size = CType(resources.GetObject("txtDBName.Size"), System.Drawing.Size)
        Me.txtDBName.TabIndex = CType(resources.GetObject("txtDBName.TabIndex"), Integer)
        Me.txtDBName.Text = resources.GetString("txtDBName.Text")
        Me.txtDBName.TextAlign = CType(resources.GetObject("txtDBName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtDBName.Visible = CType(resources.GetObject("txtDBName.Visible"), Boolean)
        Me.txtDBName.WordWrap = CType(resources.GetObject("txtDBName.WordWrap"), Boolean)
        '
        'txtDBFile
        '
        Me.txtDBFile.AccessibleDescription = resources.GetString("txtDBFile.AccessibleDescription")
        Me.txtDBFile.AccessibleName = resources.GetString("txtDBFile.AccessibleName")
        Me.txtDBFile.Anchor = CType(resources.GetObject("txtDBFile.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtDBFile.AutoSize = CType(resources.GetObject("txtDBFile.AutoSize"), Boolean)
        Me.txtDBFile.BackgroundImage = CType(resources.GetObject("txtDBFile.BackgroundImage"), System.Drawing.Image)
        Me.txtDBFile.Dock = CType(resources.GetObject("txtDBFile.Dock"), System.Windows.Forms.DockStyle)
        Me.txtDBFile.Enabled = CType(resources.GetObject("txtDBFile.Enabled"), Boolean)
        Me.txtDBFile.Font = CType(resources.GetObject("txtDBFile.Font"), System.Drawing.Font)
        Me.txtDBFile.ImeMode = CType(resources.GetObject("txtDBFile.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtDBFile.Location = CType(resources.GetObject("txtDBFile.Location"), System.Drawing.Point)
        Me.txtDBFile.MaxLength = CType(resources.GetObject("txtDBFile.MaxLength"), Integer)
        Me.txtDBFile.Multiline = CType(resources.GetObject("txtDBFile.Multiline"), Boolean)
        Me.txtDBFile.Name = "txtDBFile"
        Me.txtDBFile.PasswordChar = CType(resources.GetObject("txtDBFile.PasswordChar"), Char)
        Me.txtDBFile.ReadOnly = True
        Me.txtDBFile.RightToLeft = CType(resources.GetObject("txtDBFile.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtDBFile.ScrollBars = CType(resources.GetObject("txtDBFile.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtDBFile.Size = CType(resources.GetObject("txtDBFile.Size"), System.Drawing.Size)
        Me.txtDBFile.TabIndex = CType(resources.GetObject("txtDBFile.TabIndex"), Integer)
        Me.txtDBFile.Text = resources.GetString("txtDBFile.Text")
        Me.txtDBFile.TextAlign = CType(resources.GetObject("txtDBFile.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtDBFile.Visible = CType(resources.GetObject("txtDBFile.Visible"), Boolean)
        Me.txtDBFile.WordWrap = CType(resources.GetObject("txtDBFile.WordWrap"), Boolean)
        '
        'txtDBLogFile
        '
        Me.txtDBLogFile.AccessibleDescription = resources.GetString("txtDBLogFile.AccessibleDescription")
        Me.txtDBLogFile.AccessibleName = resources.GetString("txtDBLogFile.AccessibleName")
        Me.txtDBLogFile.Anchor = CType(resources.GetObject("txtDBLogFile.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtDBLogFile.AutoSize = CType(resources.GetObject("txtDBLogFile.AutoSize"), Boolean)
        Me.txtDBLogFile.BackgroundImage = CType(resources.GetObject("txtDBLogFile.BackgroundImage"), System.Drawing.Image)
        Me.txtDBLogFile.Dock = CType(resources.GetObject("txtDBLogFile.Dock"), System.Windows.Forms.DockStyle)
        Me.txtDBLogFile.Enabled = CType(resources.GetObject("txtDBLogFile.Enabled"), Boolean)
        Me.txtDBLogFile.Font = CType(resources.GetObject("txtDBLogFile.Font"), System.Drawing.Font)
        Me.txtDBLogFile.ImeMode = CType(resources.GetObject("txtDBLogFile.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtDBLogFile.Location = CType(resources.GetObject("txtDBLogFile.Location"), System.Drawing.Point)
        Me.txtDBLogFile.MaxLength = CType(resources.GetObject("txtDBLogFile.MaxLength"), Integer)
        Me.txtDBLogFile.Multiline = CType(resources.GetObject("txtDBLogFile.Multiline"), Boolean)
        Me.txtDBLogFile.Name = "txtDBLogFile"
        Me.txtDBLogFile.PasswordChar = CType(resources.GetObject("txtDBLogFile.PasswordChar"), Char)
        Me.txtDBLogFile.ReadOnly = True
        Me.txtDBLogFile.RightToLeft = CType(resources.GetObject("txtDBLogFile.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtDBLogFile.ScrollBars = CType(resources.GetObject("txtDBLogFile.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtDBLogFile.Size = CType(resources.GetObject("txtDBLogFile.Size"), System.Drawing.Size)
        Me.txtDBLogFile.TabIndex = CType(resources.GetObject("txtDBLogFile.TabIndex"), Integer)
        Me.txtDBLogFile.Text = resources.GetString("txtDBLogFile.Text")
        Me.txtDBLogFile.TextAlign = CType(resources.GetObject("txtDBLogFile.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtDBLogFile.Visible = CType(resources.GetObject("txtDBLogFile.Visible"), Boolean)
        Me.txtDBLogFile.WordWrap = CType(resources.GetObject("txtDBLogFile.WordWrap"), Boolean)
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
        'btnConfirm
        '
        Me.btnConfirm.AccessibleDescription = resources.GetString("btnConfirm.AccessibleDescription")
        Me.btnConfirm.AccessibleName = resources.GetString("btnConfirm.AccessibleName")
        Me.btnConfirm.Anchor = CType(resources.GetObject("btnConfirm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnConfirm.BackgroundImage = CType(resources.GetObject("btnConfirm.BackgroundImage"), System.Drawing.Image)
        Me.btnConfirm.Dock = CType(resources.GetObject("btnConfirm.Dock"), System.Windows.Forms.DockStyle)
        Me.btnConfirm.Enabled = CType(resources.GetObject("btnConfirm.Enabled"), Boolean)
        Me.btnConfirm.FlatStyle = CType(resources.GetObject("btnConfirm.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnConfirm.Font = CType(resources.GetObject("btnConfirm.Font"), System.Drawing.Font)
        Me.btnConfirm.Image = CType(resources.GetObject("btnConfirm.Image"), System.Drawing.Image)
        Me.btnConfirm.ImageAlign = CType(resources.GetObject("btnConfirm.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnConfirm.ImageIndex = CType(resources.GetObject("btnConfirm.ImageIndex"), Integer)
        Me.btnConfirm.ImeMode = CType(resources.GetObject("btnConfirm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnConfirm.Location = CType(resources.GetObject("btnConfirm.Location"), System.Drawing.Point)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.RightToLeft = CType(resources.GetObject("btnConfirm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnConfirm.Size = CType(resources.GetObject("btnConfirm.Size"), System.Drawing.Size)
        Me.btnConfirm.TabIndex = CType(resources.GetObject("btnConfirm.TabIndex"), Integer)
        Me.btnConfirm.Text = resources.GetString("btnConfirm.Text")
        Me.btnConfirm.TextAlign = CType(resources.GetObject("btnConfirm.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnConfirm.Visible = CType(resources.GetObject("btnConfirm.Visible"), Boolean)
        '
        'btnCheckDBVersion
        '
        Me.btnCheckDBVersion.AccessibleDescription = resources.GetString("btnCheckDBVersion.AccessibleDescription")
        Me.btnCheckDBVersion.AccessibleName = resources.GetString("btnCheckDBVersion.AccessibleName")
        Me.btnCheckDBVersion.Anchor = CType(resources.GetObject("btnCheckDBVersion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnCheckDBVersion.BackgroundImage = CType(resources.GetObject("btnCheckDBVersion.BackgroundImage"), System.Drawing.Image)
        Me.btnCheckDBVersion.Dock = CType(resources.GetObject("btnCheckDBVersion.Dock"), System.Windows.Forms.DockStyle)
        Me.btnCheckDBVersion.Enabled = CType(resources.GetObject("btnCheckDBVersion.Enabled"), Boolean)
        Me.btnCheckDBVersion.FlatStyle = CType(resources.GetObject("btnCheckDBVersion.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnCheckDBVersion.Font = CType(resources.GetObject("btnCheckDBVersion.Font"), System.Drawing.Font)
        Me.btnCheckDBVersion.Image = CType(resources.GetObject("btnCheckDBVersion.Image"), System.Drawing.Image)
        Me.btnCheckDBVersion.ImageAlign = CType(resources.GetObject("btnCheckDBVersion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnCheckDBVersion.ImageIndex = CType(resources.GetObject("btnCheckDBVersion.ImageIndex"), Integer)
        Me.btnCheckDBVersion.ImeMode = CType(resources.GetObject("btnCheckDBVersion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnCheckDBVersion.Location = CType(resources.GetObject("btnCheckDBVersion.Location"), System.Drawing.Point)
        Me.btnCheckDBVersion.Name = "btnCheckDBVersion"
        Me.btnCheckDBVersion.RightToLeft = CType(resources.GetObject("btnCheckDBVersion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnCheckDBVersion.Size = CType(resources.GetObject("btnCheckDBVersion.Size"), System.Drawing.Size)
        Me.btnCheckDBVersion.TabIndex = CType(resources.GetObject("btnCheckDBVersion.TabIndex"), Integer)
        Me.btnCheckDBVersion.Text = resources.GetString("btnCheckDBVersion.Text")
        Me.btnCheckDBVersion.TextAlign = CType(resources.GetObject("btnCheckDBVersion.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnCheckDBVersion.Visible = CType(resources.GetObject("btnCheckDBVersion.Visible"), Boolean)
        '
        'btnNewConnection
        '
        Me.btnNewConnection.AccessibleDescription = resources.GetString("btnNewConnection.AccessibleDescription")
        Me.btnNewConnection.AccessibleName = resources.GetString("btnNewConnection.AccessibleName")
        Me.btnNewConnection.Anchor = CType(resources.GetObject("btnNewConnection.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnNewConnection.BackgroundImage = CType(resources.GetObject("btnNewConnection.BackgroundImage"), System.Drawing.Image)
        Me.btnNewConnection.Dock = CType(resources.GetObject("btnNewConnection.Dock"), System.Windows.Forms.DockStyle)
        Me.btnNewConnection.Enabled = CType(resources.GetObject("btnNewConnection.Enabled"), Boolean)
        Me.btnNewConnection.FlatStyle = CType(resources.GetObject("btnNewConnection.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnNewConnection.Font = CType(resources.GetObject("btnNewConnection.Font"), System.Drawing.Font)
        Me.btnNewConnection.Image = CType(resources.GetObject("btnNewConnection.Image"), System.Drawing.Image)
        Me.btnNewConnection.ImageAlign = CType(resources.GetObject("btnNewConnection.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnNewConnection.ImageIndex = CType(resources.GetObject("btnNewConnection.ImageIndex"), Integer)
        Me.btnNewConnection.ImeMode = CType(resources.GetObject("btnNewConnection.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnNewConnection.Location = CType(resources.GetObject("btnNewConnection.Location"), System.Drawing.Point)
        Me.btnNewConnection.Name = "btnNewConnection"
        Me.btnNewConnection.RightToLeft = CType(resources.GetObject("btnNewConnection.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnNewConnection.Size = CType(resources.GetObject("btnNewConnection.Size"), System.Drawing.Size)
        Me.btnNewConnection.TabIndex = CType(resources.GetObject("btnNewConnection.TabIndex"), Integer)
        Me.btnNewConnection.Text = resources.GetString("btnNewConnection.Text")
        Me.btnNewConnection.TextAlign = CType(resources.GetObject("btnNewConnection.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnNewConnection.Visible = CType(resources.GetObject("btnNewConnection.Visible"), Boolean)
        '
        'frmSqlServerSetup
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.optWindowsAuthentication)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdConnectTest)
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.txtPasswd)
        Me.Controls.Add(Me.txtDBName)
        Me.Controls.Add(Me.txtDBFile)
        Me.Controls.Add(Me.txtDBLogFile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.optSqlAuthentication)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCreateDB)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.btnCheckDBVersion)
        Me.Controls.Add(Me.btnNewConnection)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmSqlServerSetup"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
