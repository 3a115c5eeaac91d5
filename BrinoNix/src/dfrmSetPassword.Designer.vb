Partial Class dfrmSetPassword
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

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

    Friend WithEvents txtPasswordNew As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPasswordNewConfirm As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    '注意: 下列过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmSetPassword))
        Me.txtPasswordNew = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPasswordNewConfirm = New System.Windows.Forms.TextBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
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
        'dfrmSetPassword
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
        Me.Controls.Add(Me.txtPasswordNew)
        Me.Controls.Add(Me.txtPasswordNewConfirm)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnCancel)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmSetPassword"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
