Partial Class dfrmSetSamePort
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cbof_ComPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIPAddr As System.Windows.Forms.TextBox
    Friend WithEvents optTCPIP As System.Windows.Forms.RadioButton
    Friend WithEvents optSerial As System.Windows.Forms.RadioButton
    Friend WithEvents nudPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents lblPORT As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmSetSamePort))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.cbof_ComPort = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtIPAddr = New System.Windows.Forms.TextBox
        Me.optTCPIP = New System.Windows.Forms.RadioButton
        Me.optSerial = New System.Windows.Forms.RadioButton
        Me.nudPort = New System.Windows.Forms.NumericUpDown
        Me.lblIP = New System.Windows.Forms.Label
        Me.lblPORT = New System.Windows.Forms.Label
        CType(Me.nudPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'cbof_ComPort
        '
        Me.cbof_ComPort.AccessibleDescription = resources.GetString("cbof_ComPort.AccessibleDescription")
        Me.cbof_ComPort.AccessibleName = resources.GetString("cbof_ComPort.AccessibleName")
        Me.cbof_ComPort.Anchor = CType(resources.GetObject("cbof_ComPort.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbof_ComPort.BackgroundImage = CType(resources.GetObject("cbof_ComPort.BackgroundImage"), System.Drawing.Image)
        Me.cbof_ComPort.Dock = CType(resources.GetObject("cbof_ComPort.Dock"), System.Windows.Forms.DockStyle)
        Me.cbof_ComPort.Enabled = CType(resources.GetObject("cbof_ComPort.Enabled"), Boolean)
        Me.cbof_ComPort.Font = CType(resources.GetObject("cbof_ComPort.Font"), System.Drawing.Font)
        Me.cbof_ComPort.ImeMode = CType(resources.GetObject("cbof_ComPort.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbof_ComPort.IntegralHeight = CType(resources.GetObject("cbof_ComPort.IntegralHeight"), Boolean)
        Me.cbof_ComPort.ItemHeight = CType(resources.GetObject("cbof_ComPort.ItemHeight"), Integer)
        Me.cbof_ComPort.Location = CType(resources.GetObject("cbof_ComPort.Location"), System.Drawing.Point)
        Me.cbof_ComPort.MaxDropDownItems = CType(resources.GetObject("cbof_ComPort.MaxDropDownItems"), Integer)
        Me.cbof_ComPort.MaxLength = CType(resources.GetObject("cbof_ComPort.MaxLength"), Integer)
        Me.cbof_ComPort.Name = "cbof_ComPort"
        Me.cbof_ComPort.RightToLeft = CType(resources.GetObject("cbof_ComPort.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cbof_ComPort.Size = CType(resources.GetObject("cbof_ComPort.Size"), System.Drawing.Size)
        Me.cbof_ComPort.TabIndex = CType(resources.GetObject("cbof_ComPort.TabIndex"), Integer)
        Me.cbof_ComPort.Text = resources.GetString("cbof_ComPort.Text")
        Me.cbof_ComPort.Visible = CType(resources.GetObject("cbof_ComPort.Visible"), Boolean)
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
        'txtIPAddr
        '
        Me.txtIPAddr.AccessibleDescription = resources.GetString("txtIPAddr.AccessibleDescription")
        Me.txtIPAddr.AccessibleName = resources.GetString("txtIPAddr.AccessibleName")
        Me.txtIPAddr.Anchor = CType(resources.GetObject("txtIPAddr.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtIPAddr.AutoSize = CType(resources.GetObject("txtIPAddr.AutoSize"), Boolean)
        Me.txtIPAddr.BackgroundImage = CType(resources.GetObject("txtIPAddr.BackgroundImage"), System.Drawing.Image)
        Me.txtIPAddr.Dock = CType(resources.GetObject("txtIPAddr.Dock"), System.Windows.Forms.DockStyle)
        Me.txtIPAddr.Enabled = CType(resources.GetObject("txtIPAddr.Enabled"), Boolean)
        Me.txtIPAddr.Font = CType(resources.GetObject("txtIPAddr.Font"), System.Drawing.Font)
        Me.txtIPAddr.ImeMode = CType(resources.GetObject("txtIPAddr.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtIPAddr.Location = CType(resources.GetObject("txtIPAddr.Location"), System.Drawing.Point)
        Me.txtIPAddr.MaxLength = CType(resources.GetObject("txtIPAddr.MaxLength"), Integer)
        Me.txtIPAddr.Multiline = CType(resources.GetObject("txtIPAddr.Multiline"), Boolean)
        Me.txtIPAddr.Name = "txtIPAddr"
        Me.txtIPAddr.PasswordChar = CType(resources.GetObject("txtIPAddr.PasswordChar"), Char)
        Me.txtIPAddr.RightToLeft = CType(resources.GetObject("txtIPAddr.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtIPAddr.ScrollBars = CType(resources.GetObject("txtIPAddr.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtIPAddr.Size = CType(resources.GetObject("txtIPAddr.Size"), System.Drawing.Size)
        Me.txtIPAddr.TabIndex = CType(resources.GetObject("txtIPAddr.TabIndex"), Integer)
        Me.txtIPAddr.Text = resources.GetString("txtIPAddr.Text")
        Me.txtIPAddr.TextAlign = CType(resources.GetObject("txtIPAddr.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtIPAddr.Visible = CType(resources.GetObject("txtIPAddr.Visible"), Boolean)
        Me.txtIPAddr.WordWrap = CType(resources.GetObject("txtIPAddr.WordWrap"), Boolean)
        '
        'optTCPIP
        '
        Me.optTCPIP.AccessibleDescription = resources.GetString("optTCPIP.AccessibleDescription")
        Me.optTCPIP.AccessibleName = resources.GetString("optTCPIP.AccessibleName")
        Me.optTCPIP.Anchor = CType(resources.GetObject("optTCPIP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optTCPIP.Appearance = CType(resources.GetObject("optTCPIP.Appearance"), System.Windows.Forms.Appearance)
        Me.optTCPIP.BackgroundImage = CType(resources.GetObject("optTCPIP.BackgroundImage"), System.Drawing.Image)
        Me.optTCPIP.CheckAlign = CType(resources.GetObject("optTCPIP.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optTCPIP.Dock = CType(resources.GetObject("optTCPIP.Dock"), System.Windows.Forms.DockStyle)
        Me.optTCPIP.Enabled = CType(resources.GetObject("optTCPIP.Enabled"), Boolean)
        Me.optTCPIP.FlatStyle = CType(resources.GetObject("optTCPIP.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optTCPIP.Font = CType(resources.GetObject("optTCPIP.Font"), System.Drawing.Font)
        Me.optTCPIP.Image = CType(resources.GetObject("optTCPIP.Image"), System.Drawing.Image)
        Me.optTCPIP.ImageAlign = CType(resources.GetObject("optTCPIP.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optTCPIP.ImageIndex = CType(resources.GetObject("optTCPIP.ImageIndex"), Integer)
        Me.optTCPIP.ImeMode = CType(resources.GetObject("optTCPIP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optTCPIP.Location = CType(resources.GetObject("optTCPIP.Location"), System.Drawing.Point)
        Me.optTCPIP.Name = "optTCPIP"
        Me.optTCPIP.RightToLeft = CType(resources.GetObject("optTCPIP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optTCPIP.Size = CType(resources.GetObject("optTCPIP.Size"), System.Drawing.Size)
        Me.optTCPIP.TabIndex = CType(resources.GetObject("optTCPIP.TabIndex"), Integer)
        Me.optTCPIP.Text = resources.GetString("optTCPIP.Text")
        Me.optTCPIP.TextAlign = CType(resources.GetObject("optTCPIP.TextAlign"), System.Drawing.ContentAlignment)
        Me.optTCPIP.Visible = CType(resources.GetObject("optTCPIP.Visible"), Boolean)
        '
        'optSerial
        '
        Me.optSerial.AccessibleDescription = resources.GetString("optSerial.AccessibleDescription")
        Me.optSerial.AccessibleName = resources.GetString("optSerial.AccessibleName")
        Me.optSerial.Anchor = CType(resources.GetObject("optSerial.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optSerial.Appearance = CType(resources.GetObject("optSerial.Appearance"), System.Windows.Forms.Appearance)
        Me.optSerial.BackgroundImage = CType(resources.GetObject("optSerial.BackgroundImage"), System.Drawing.Image)
        Me.optSerial.CheckAlign = CType(resources.GetObject("optSerial.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optSerial.Checked = True
        Me.optSerial.Dock = CType(resources.GetObject("optSerial.Dock"), System.Windows.Forms.DockStyle)
        Me.optSerial.Enabled = CType(resources.GetObject("optSerial.Enabled"), Boolean)
        Me.optSerial.FlatStyle = CType(resources.GetObject("optSerial.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optSerial.Font = CType(resources.GetObject("optSerial.Font"), System.Drawing.Font)
        Me.optSerial.Image = CType(resources.GetObject("optSerial.Image"), System.Drawing.Image)
        Me.optSerial.ImageAlign = CType(resources.GetObject("optSerial.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optSerial.ImageIndex = CType(resources.GetObject("optSerial.ImageIndex"), Integer)
        Me.optSerial.ImeMode = CType(resources.GetObject("optSerial.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optSerial.Location = CType(resources.GetObject("optSerial.Location"), System.Drawing.Point)
        Me.optSerial.Name = "optSerial"
        Me.optSerial.RightToLeft = CType(resources.GetObject("optSerial.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optSerial.Size = CType(resources.GetObject("optSerial.Size"), System.Drawing.Size)
        Me.optSerial.TabIndex = CType(resources.GetObject("optSerial.TabIndex"), Integer)
        Me.optSerial.TabStop = True
        Me.optSerial.Text = resources.GetString("optSerial.Text")
        Me.optSerial.TextAlign = CType(resources.GetObject("optSerial.TextAlign"), System.Drawing.ContentAlignment)
        Me.optSerial.Visible = CType(resources.GetObject("optSerial.Visible"), Boolean)
        '
        'nudPort
        '
        Me.nudPort.AccessibleDescription = resources.GetString("nudPort.AccessibleDescription")
        Me.nudPort.AccessibleName = resources.GetString("nudPort.AccessibleName")
        Me.nudPort.Anchor = CType(resources.GetObject("nudPort.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudPort.Dock = CType(resources.GetObject("nudPort.Dock"), System.Windows.Forms.DockStyle)
        Me.nudPort.Enabled = CType(resources.GetObject("nudPort.Enabled"), Boolean)
        Me.nudPort.Font = CType(resources.GetObject("nudPort.Font"), System.Drawing.Font)
        Me.nudPort.ImeMode = CType(resources.GetObject("nudPort.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudPort.Location = CType(resources.GetObject("nudPort.Location"), System.Drawing.Point)
        Me.nudPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudPort.Name = "nudPort"
        Me.nudPort.RightToLeft = CType(resources.GetObject("nudPort.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudPort.Size = CType(resources.GetObject("nudPort.Size"), System.Drawing.Size)
        Me.nudPort.TabIndex = CType(resources.GetObject("nudPort.TabIndex"), Integer)
        Me.nudPort.TextAlign = CType(resources.GetObject("nudPort.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudPort.ThousandsSeparator = CType(resources.GetObject("nudPort.ThousandsSeparator"), Boolean)
        Me.nudPort.UpDownAlign = CType(resources.GetObject("nudPort.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudPort.Value = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.nudPort.Visible = CType(resources.GetObject("nudPort.Visible"), Boolean)
        '
        'lblIP
        '
        Me.lblIP.AccessibleDescription = resources.GetString("lblIP.AccessibleDescription")
        Me.lblIP.AccessibleName = resources.GetString("lblIP.AccessibleName")
        Me.lblIP.Anchor = CType(resources.GetObject("lblIP.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblIP.AutoSize = CType(resources.GetObject("lblIP.AutoSize"), Boolean)
        Me.lblIP.Dock = CType(resources.GetObject("lblIP.Dock"), System.Windows.Forms.DockStyle)
        Me.lblIP.Enabled = CType(resources.GetObject("lblIP.Enabled"), Boolean)
        Me.lblIP.Font = CType(resources.GetObject("lblIP.Font"), System.Drawing.Font)
        Me.lblIP.Image = CType(resources.GetObject("lblIP.Image"), System.Drawing.Image)
        Me.lblIP.ImageAlign = CType(resources.GetObject("lblIP.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblIP.ImageIndex = CType(resources.GetObject("lblIP.ImageIndex"), Integer)
        Me.lblIP.ImeMode = CType(resources.GetObject("lblIP.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblIP.Location = CType(resources.GetObject("lblIP.Location"), System.Drawing.Point)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.RightToLeft = CType(resources.GetObject("lblIP.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblIP.Size = CType(resources.GetObject("lblIP.Size"), System.Drawing.Size)
        Me.lblIP.TabIndex = CType(resources.GetObject("lblIP.TabIndex"), Integer)
        Me.lblIP.Text = resources.GetString("lblIP.Text")
        Me.lblIP.TextAlign = CType(resources.GetObject("lblIP.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblIP.Visible = CType(resources.GetObject("lblIP.Visible"), Boolean)
        '
        'lblPORT
        '
        Me.lblPORT.AccessibleDescription = resources.GetString("lblPORT.AccessibleDescription")
        Me.lblPORT.AccessibleName = resources.GetString("lblPORT.AccessibleName")
        Me.lblPORT.Anchor = CType(resources.GetObject("lblPORT.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblPORT.AutoSize = CType(resources.GetObject("lblPORT.AutoSize"), Boolean)
        Me.lblPORT.Dock = CType(resources.GetObject("lblPORT.Dock"), System.Windows.Forms.DockStyle)
        Me.lblPORT.Enabled = CType(resources.GetObject("lblPORT.Enabled"), Boolean)
        Me.lblPORT.Font = CType(resources.GetObject("lblPORT.Font"), System.Drawing.Font)
        Me.lblPORT.Image = CType(resources.GetObject("lblPORT.Image"), System.Drawing.Image)
        Me.lblPORT.ImageAlign = CType(resources.GetObject("lblPORT.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblPORT.ImageIndex = CType(resources.GetObject("lblPORT.ImageIndex"), Integer)
        Me.lblPORT.ImeMode = CType(resources.GetObject("lblPORT.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblPORT.Location = CType(resources.GetObject("lblPORT.Location"), System.Drawing.Point)
        Me.lblPORT.Name = "lblPORT"
        Me.lblPORT.RightToLeft = CType(resources.GetObject("lblPORT.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblPORT.Size = CType(resources.GetObject("lblPORT.Size"), System.Drawing.Size)
        Me.lblPORT.TabIndex = CType(resources.GetObject("lblPORT.TabIndex"), Integer)
        Me.lblPORT.Text = resources.GetString("lblPORT.Text")
        Me.lblPORT.TextAlign = CType(resources.GetObject("lblPORT.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblPORT.Visible = CType(resources.GetObject("lblPORT.Visible"), Boolean)
        '
        'dfrmSetSamePort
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
        Me.Controls.Add(Me.nudPort)
        Me.Controls.Add(Me.txtIPAddr)
        Me.Controls.Add(Me.optTCPIP)
        Me.Controls.Add(Me.optSerial)
        Me.Controls.Add(Me.lblIP)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbof_ComPort)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblPORT)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmSetSamePort"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.nudPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
