Partial Class dfrmShowError
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDetail As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtErrorDetail As System.Windows.Forms.TextBox
    Friend WithEvents btnCopyDetail As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmShowError))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtErrorDetail = New System.Windows.Forms.TextBox
        Me.btnDetail = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCopyDetail = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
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
        'txtErrorDetail
        '
        Me.txtErrorDetail.AccessibleDescription = resources.GetString("txtErrorDetail.AccessibleDescription")
        Me.txtErrorDetail.AccessibleName = resources.GetString("txtErrorDetail.AccessibleName")
        Me.txtErrorDetail.Anchor = CType(resources.GetObject("txtErrorDetail.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtErrorDetail.AutoSize = CType(resources.GetObject("txtErrorDetail.AutoSize"), Boolean)
        Me.txtErrorDetail.BackgroundImage = CType(resources.GetObject("txtErrorDetail.BackgroundImage"), System.Drawing.Image)
        Me.txtErrorDetail.Dock = CType(resources.GetObject("txtErrorDetail.Dock"), System.Windows.Forms.DockStyle)
        Me.txtErrorDetail.Enabled = CType(resources.GetObject("txtErrorDetail.Enabled"), Boolean)
        Me.txtErrorDetail.Font = CType(resources.GetObject("txtErrorDetail.Font"), System.Drawing.Font)
        Me.txtErrorDetail.ImeMode = CType(resources.GetObject("txtErrorDetail.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtErrorDetail.Location = CType(resources.GetObject("txtErrorDetail.Location"), System.Drawing.Point)
        Me.txtErrorDetail.MaxLength = CType(resources.GetObject("txtErrorDetail.MaxLength"), Integer)
        Me.txtErrorDetail.Multiline = CType(resources.GetObject("txtErrorDetail.Multiline"), Boolean)
        Me.txtErrorDetail.Name = "txtErrorDetail"
        Me.txtErrorDetail.PasswordChar = CType(resources.GetObject("txtErrorDetail.PasswordChar"), Char)
        Me.txtErrorDetail.ReadOnly = True
        Me.txtErrorDetail.RightToLeft = CType(resources.GetObject("txtErrorDetail.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtErrorDetail.ScrollBars = CType(resources.GetObject("txtErrorDetail.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtErrorDetail.Size = CType(resources.GetObject("txtErrorDetail.Size"), System.Drawing.Size)
        Me.txtErrorDetail.TabIndex = CType(resources.GetObject("txtErrorDetail.TabIndex"), Integer)
        Me.txtErrorDetail.Text = resources.GetString("txtErrorDetail.Text")
        Me.txtErrorDetail.TextAlign = CType(resources.GetObject("txtErrorDetail.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtErrorDetail.Visible = CType(resources.GetObject("txtErrorDetail.Visible"), Boolean)
        Me.txtErrorDetail.WordWrap = CType(resources.GetObject("txtErrorDetail.WordWrap"), Boolean)
        '
        'btnDetail
        '
        Me.btnDetail.AccessibleDescription = resources.GetString("btnDetail.AccessibleDescription")
        Me.btnDetail.AccessibleName = resources.GetString("btnDetail.AccessibleName")
        Me.btnDetail.Anchor = CType(resources.GetObject("btnDetail.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDetail.BackgroundImage = CType(resources.GetObject("btnDetail.BackgroundImage"), System.Drawing.Image)
        Me.btnDetail.Dock = CType(resources.GetObject("btnDetail.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDetail.Enabled = CType(resources.GetObject("btnDetail.Enabled"), Boolean)
        Me.btnDetail.FlatStyle = CType(resources.GetObject("btnDetail.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDetail.Font = CType(resources.GetObject("btnDetail.Font"), System.Drawing.Font)
        Me.btnDetail.Image = CType(resources.GetObject("btnDetail.Image"), System.Drawing.Image)
        Me.btnDetail.ImageAlign = CType(resources.GetObject("btnDetail.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDetail.ImageIndex = CType(resources.GetObject("btnDetail.ImageIndex"), Integer)
        Me.btnDetail.ImeMode = CType(resources.GetObject("btnDetail.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDetail.Location = CType(resources.GetObject("btnDetail.Location"), System.Drawing.Point)
        Me.btnDetail.Name = "btnDetail"
        Me.btnDetail.RightToLeft = CType(resources.GetObject("btnDetail.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDetail.Size = CType(resources.GetObject("btnDetail.Size"), System.Drawing.Size)
        Me.btnDetail.TabIndex = CType(resources.GetObject("btnDetail.TabIndex"), Integer)
        Me.btnDetail.Text = resources.GetString("btnDetail.Text")
        Me.btnDetail.TextAlign = CType(resources.GetObject("btnDetail.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDetail.Visible = CType(resources.GetObject("btnDetail.Visible"), Boolean)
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
        'btnCopyDetail
        '
        Me.btnCopyDetail.AccessibleDescription = resources.GetString("btnCopyDetail.AccessibleDescription")
        Me.btnCopyDetail.AccessibleName = resources.GetString("btnCopyDetail.AccessibleName")
        Me.btnCopyDetail.Anchor = CType(resources.GetObject("btnCopyDetail.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnCopyDetail.BackgroundImage = CType(resources.GetObject("btnCopyDetail.BackgroundImage"), System.Drawing.Image)
        Me.btnCopyDetail.Dock = CType(resources.GetObject("btnCopyDetail.Dock"), System.Windows.Forms.DockStyle)
        Me.btnCopyDetail.Enabled = CType(resources.GetObject("btnCopyDetail.Enabled"), Boolean)
        Me.btnCopyDetail.FlatStyle = CType(resources.GetObject("btnCopyDetail.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnCopyDetail.Font = CType(resources.GetObject("btnCopyDetail.Font"), System.Drawing.Font)
        Me.btnCopyDetail.Image = CType(resources.GetObject("btnCopyDetail.Image"), System.Drawing.Image)
        Me.btnCopyDetail.ImageAlign = CType(resources.GetObject("btnCopyDetail.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnCopyDetail.ImageIndex = CType(resources.GetObject("btnCopyDetail.ImageIndex"), Integer)
        Me.btnCopyDetail.ImeMode = CType(resources.GetObject("btnCopyDetail.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnCopyDetail.Location = CType(resources.GetObject("btnCopyDetail.Location"), System.Drawing.Point)
        Me.btnCopyDetail.Name = "btnCopyDetail"
        Me.btnCopyDetail.RightToLeft = CType(resources.GetObject("btnCopyDetail.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnCopyDetail.Size = CType(resources.GetObject("btnCopyDetail.Size"), System.Drawing.Size)
        Me.btnCopyDetail.TabIndex = CType(resources.GetObject("btnCopyDetail.TabIndex"), Integer)
        Me.btnCopyDetail.Text = resources.GetString("btnCopyDetail.Text")
        Me.btnCopyDetail.TextAlign = CType(resources.GetObject("btnCopyDetail.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnCopyDetail.Visible = CType(resources.GetObject("btnCopyDetail.Visible"), Boolean)
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = resources.GetString("PictureBox1.AccessibleDescription")
        Me.PictureBox1.AccessibleName = resources.GetString("PictureBox1.AccessibleName")
        Me.PictureBox1.Anchor = CType(resources.GetObject("PictureBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Dock = CType(resources.GetObject("PictureBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBox1.Enabled = CType(resources.GetObject("PictureBox1.Enabled"), Boolean)
        Me.PictureBox1.Font = CType(resources.GetObject("PictureBox1.Font"), System.Drawing.Font)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = CType(resources.GetObject("PictureBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBox1.Location = CType(resources.GetObject("PictureBox1.Location"), System.Drawing.Point)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.RightToLeft = CType(resources.GetObject("PictureBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBox1.Size = CType(resources.GetObject("PictureBox1.Size"), System.Drawing.Size)
        Me.PictureBox1.SizeMode = CType(resources.GetObject("PictureBox1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox1.TabIndex = CType(resources.GetObject("PictureBox1.TabIndex"), Integer)
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Text = resources.GetString("PictureBox1.Text")
        Me.PictureBox1.Visible = CType(resources.GetObject("PictureBox1.Visible"), Boolean)
        '
        'dfrmShowError
        '
        Me.AcceptButton = Me.btnOK
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txtErrorDetail)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCopyDetail)
        Me.Controls.Add(Me.btnDetail)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmShowError"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
