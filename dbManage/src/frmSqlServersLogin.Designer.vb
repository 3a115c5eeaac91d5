Partial Class frmSqlServersLogin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkAuthentication As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtPasswd As System.Windows.Forms.TextBox
    Friend WithEvents txtServer As System.Windows.Forms.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSqlServersLogin))
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkAuthentication = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtPasswd = New System.Windows.Forms.TextBox
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtServer = New System.Windows.Forms.ComboBox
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
        'chkAuthentication
        '
        Me.chkAuthentication.AccessibleDescription = resources.GetString("chkAuthentication.AccessibleDescription")
        Me.chkAuthentication.AccessibleName = resources.GetString("chkAuthentication.AccessibleName")
        Me.chkAuthentication.Anchor = CType(resources.GetObject("chkAuthentication.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkAuthentication.Appearance = CType(resources.GetObject("chkAuthentication.Appearance"), System.Windows.Forms.Appearance)
        Me.chkAuthentication.BackgroundImage = CType(resources.GetObject("chkAuthentication.BackgroundImage"), System.Drawing.Image)
        Me.chkAuthentication.CheckAlign = CType(resources.GetObject("chkAuthentication.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkAuthentication.Checked = True
        Me.chkAuthentication.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAuthentication.Dock = CType(resources.GetObject("chkAuthentication.Dock"), System.Windows.Forms.DockStyle)
        Me.chkAuthentication.Enabled = CType(resources.GetObject("chkAuthentication.Enabled"), Boolean)
        Me.chkAuthentication.FlatStyle = CType(resources.GetObject("chkAuthentication.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkAuthentication.Font = CType(resources.GetObject("chkAuthentication.Font"), System.Drawing.Font)
        Me.chkAuthentication.Image = CType(resources.GetObject("chkAuthentication.Image"), System.Drawing.Image)
        Me.chkAuthentication.ImageAlign = CType(resources.GetObject("chkAuthentication.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkAuthentication.ImageIndex = CType(resources.GetObject("chkAuthentication.ImageIndex"), Integer)
        Me.chkAuthentication.ImeMode = CType(resources.GetObject("chkAuthentication.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkAuthentication.Location = CType(resources.GetObject("chkAuthentication.Location"), System.Drawing.Point)
        Me.chkAuthentication.Name = "chkAuthentication"
        Me.chkAuthentication.RightToLeft = CType(resources.GetObject("chkAuthentication.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkAuthentication.Size = CType(resources.GetObject("chkAuthentication.Size"), System.Drawing.Size)
        Me.chkAuthentication.TabIndex = CType(resources.GetObject("chkAuthentication.TabIndex"), Integer)
        Me.chkAuthentication.Text = resources.GetString("chkAuthentication.Text")
        Me.chkAuthentication.TextAlign = CType(resources.GetObject("chkAuthentication.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkAuthentication.Visible = CType(resources.GetObject("chkAuthentication.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.txtPasswd)
        Me.GroupBox1.Controls.Add(Me.txtUsername)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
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
        'txtServer
        '
        Me.txtServer.AccessibleDescription = resources.GetString("txtServer.AccessibleDescription")
        Me.txtServer.AccessibleName = resources.GetString("txtServer.AccessibleName")
        Me.txtServer.Anchor = CType(resources.GetObject("txtServer.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtServer.BackgroundImage = CType(resources.GetObject("txtServer.BackgroundImage"), System.Drawing.Image)
        Me.txtServer.Dock = CType(resources.GetObject("txtServer.Dock"), System.Windows.Forms.DockStyle)
        Me.txtServer.Enabled = CType(resources.GetObject("txtServer.Enabled"), Boolean)
        Me.txtServer.Font = CType(resources.GetObject("txtServer.Font"), System.Drawing.Font)
        Me.txtServer.ImeMode = CType(resources.GetObject("txtServer.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtServer.IntegralHeight = CType(resources.GetObject("txtServer.IntegralHeight"), Boolean)
        Me.txtServer.ItemHeight = CType(resources.GetObject("txtServer.ItemHeight"), Integer)
        Me.txtServer.Location = CType(resources.GetObject("txtServer.Location"), System.Drawing.Point)
        Me.txtServer.MaxDropDownItems = CType(resources.GetObject("txtServer.MaxDropDownItems"), Integer)
        Me.txtServer.MaxLength = CType(resources.GetObject("txtServer.MaxLength"), Integer)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.RightToLeft = CType(resources.GetObject("txtServer.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtServer.Size = CType(resources.GetObject("txtServer.Size"), System.Drawing.Size)
        Me.txtServer.TabIndex = CType(resources.GetObject("txtServer.TabIndex"), Integer)
        Me.txtServer.Text = resources.GetString("txtServer.Text")
        Me.txtServer.Visible = CType(resources.GetObject("txtServer.Visible"), Boolean)
        '
        'frmSqlServersLogin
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
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkAuthentication)
        Me.Controls.Add(Me.Label1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmSqlServersLogin"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
