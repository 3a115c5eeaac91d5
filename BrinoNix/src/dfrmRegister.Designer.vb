<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmRegister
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents txtRegisterCode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBuildingCompanyName As System.Windows.Forms.TextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmRegister))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.txtRegisterCode = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBuildingCompanyName = New System.Windows.Forms.TextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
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
        Me.Label2.BackColor = System.Drawing.Color.Transparent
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
        'txtCompanyName
        '
        Me.txtCompanyName.AccessibleDescription = resources.GetString("txtCompanyName.AccessibleDescription")
        Me.txtCompanyName.AccessibleName = resources.GetString("txtCompanyName.AccessibleName")
        Me.txtCompanyName.Anchor = CType(resources.GetObject("txtCompanyName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtCompanyName.AutoSize = CType(resources.GetObject("txtCompanyName.AutoSize"), Boolean)
        Me.txtCompanyName.BackgroundImage = CType(resources.GetObject("txtCompanyName.BackgroundImage"), System.Drawing.Image)
        Me.txtCompanyName.Dock = CType(resources.GetObject("txtCompanyName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtCompanyName.Enabled = CType(resources.GetObject("txtCompanyName.Enabled"), Boolean)
        Me.txtCompanyName.Font = CType(resources.GetObject("txtCompanyName.Font"), System.Drawing.Font)
        Me.txtCompanyName.ImeMode = CType(resources.GetObject("txtCompanyName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtCompanyName.Location = CType(resources.GetObject("txtCompanyName.Location"), System.Drawing.Point)
        Me.txtCompanyName.MaxLength = CType(resources.GetObject("txtCompanyName.MaxLength"), Integer)
        Me.txtCompanyName.Multiline = CType(resources.GetObject("txtCompanyName.Multiline"), Boolean)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.PasswordChar = CType(resources.GetObject("txtCompanyName.PasswordChar"), Char)
        Me.txtCompanyName.RightToLeft = CType(resources.GetObject("txtCompanyName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtCompanyName.ScrollBars = CType(resources.GetObject("txtCompanyName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtCompanyName.Size = CType(resources.GetObject("txtCompanyName.Size"), System.Drawing.Size)
        Me.txtCompanyName.TabIndex = CType(resources.GetObject("txtCompanyName.TabIndex"), Integer)
        Me.txtCompanyName.Text = resources.GetString("txtCompanyName.Text")
        Me.txtCompanyName.TextAlign = CType(resources.GetObject("txtCompanyName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtCompanyName.Visible = CType(resources.GetObject("txtCompanyName.Visible"), Boolean)
        Me.txtCompanyName.WordWrap = CType(resources.GetObject("txtCompanyName.WordWrap"), Boolean)
        '
        'txtRegisterCode
        '
        Me.txtRegisterCode.AccessibleDescription = resources.GetString("txtRegisterCode.AccessibleDescription")
        Me.txtRegisterCode.AccessibleName = resources.GetString("txtRegisterCode.AccessibleName")
        Me.txtRegisterCode.Anchor = CType(resources.GetObject("txtRegisterCode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtRegisterCode.AutoSize = CType(resources.GetObject("txtRegisterCode.AutoSize"), Boolean)
        Me.txtRegisterCode.BackgroundImage = CType(resources.GetObject("txtRegisterCode.BackgroundImage"), System.Drawing.Image)
        Me.txtRegisterCode.Dock = CType(resources.GetObject("txtRegisterCode.Dock"), System.Windows.Forms.DockStyle)
        Me.txtRegisterCode.Enabled = CType(resources.GetObject("txtRegisterCode.Enabled"), Boolean)
        Me.txtRegisterCode.Font = CType(resources.GetObject("txtRegisterCode.Font"), System.Drawing.Font)
        Me.txtRegisterCode.ImeMode = CType(resources.GetObject("txtRegisterCode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtRegisterCode.Location = CType(resources.GetObject("txtRegisterCode.Location"), System.Drawing.Point)
        Me.txtRegisterCode.MaxLength = CType(resources.GetObject("txtRegisterCode.MaxLength"), Integer)
        Me.txtRegisterCode.Multiline = CType(resources.GetObject("txtRegisterCode.Multiline"), Boolean)
        Me.txtRegisterCode.Name = "txtRegisterCode"
        Me.txtRegisterCode.PasswordChar = CType(resources.GetObject("txtRegisterCode.PasswordChar"), Char)
        Me.txtRegisterCode.RightToLeft = CType(resources.GetObject("txtRegisterCode.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtRegisterCode.ScrollBars = CType(resources.GetObject("txtRegisterCode.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtRegisterCode.Size = CType(resources.GetObject("txtRegisterCode.Size"), System.Drawing.Size)
        Me.txtRegisterCode.TabIndex = CType(resources.GetObject("txtRegisterCode.TabIndex"), Integer)
        Me.txtRegisterCode.Text = resources.GetString("txtRegisterCode.Text")
        Me.txtRegisterCode.TextAlign = CType(resources.GetObject("txtRegisterCode.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtRegisterCode.Visible = CType(resources.GetObject("txtRegisterCode.Visible"), Boolean)
        Me.txtRegisterCode.WordWrap = CType(resources.GetObject("txtRegisterCode.WordWrap"), Boolean)
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = resources.GetString("Panel1.AccessibleDescription")
        Me.Panel1.AccessibleName = resources.GetString("Panel1.AccessibleName")
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtCompanyName)
        Me.Panel1.Controls.Add(Me.txtRegisterCode)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtBuildingCompanyName)
        Me.Panel1.Dock = CType(resources.GetObject("Panel1.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel1.Enabled = CType(resources.GetObject("Panel1.Enabled"), Boolean)
        Me.Panel1.Font = CType(resources.GetObject("Panel1.Font"), System.Drawing.Font)
        Me.Panel1.ImeMode = CType(resources.GetObject("Panel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel1.Location = CType(resources.GetObject("Panel1.Location"), System.Drawing.Point)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = CType(resources.GetObject("Panel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
        Me.Panel1.TabIndex = CType(resources.GetObject("Panel1.TabIndex"), Integer)
        Me.Panel1.Text = resources.GetString("Panel1.Text")
        Me.Panel1.Visible = CType(resources.GetObject("Panel1.Visible"), Boolean)
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = resources.GetString("btnOK.AccessibleDescription")
        Me.btnOK.AccessibleName = resources.GetString("btnOK.AccessibleName")
        Me.btnOK.Anchor = CType(resources.GetObject("btnOK.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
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
        'btnExit
        '
        Me.btnExit.AccessibleDescription = resources.GetString("btnExit.AccessibleDescription")
        Me.btnExit.AccessibleName = resources.GetString("btnExit.AccessibleName")
        Me.btnExit.Anchor = CType(resources.GetObject("btnExit.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.SystemColors.Control
        Me.btnExit.BackgroundImage = CType(resources.GetObject("btnExit.BackgroundImage"), System.Drawing.Image)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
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
        'Label4
        '
        Me.Label4.AccessibleDescription = resources.GetString("Label4.AccessibleDescription")
        Me.Label4.AccessibleName = resources.GetString("Label4.AccessibleName")
        Me.Label4.Anchor = CType(resources.GetObject("Label4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = CType(resources.GetObject("Label4.AutoSize"), Boolean)
        Me.Label4.BackColor = System.Drawing.Color.Transparent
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
        'txtBuildingCompanyName
        '
        Me.txtBuildingCompanyName.AccessibleDescription = resources.GetString("txtBuildingCompanyName.AccessibleDescription")
        Me.txtBuildingCompanyName.AccessibleName = resources.GetString("txtBuildingCompanyName.AccessibleName")
        Me.txtBuildingCompanyName.Anchor = CType(resources.GetObject("txtBuildingCompanyName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtBuildingCompanyName.AutoSize = CType(resources.GetObject("txtBuildingCompanyName.AutoSize"), Boolean)
        Me.txtBuildingCompanyName.BackgroundImage = CType(resources.GetObject("txtBuildingCompanyName.BackgroundImage"), System.Drawing.Image)
        Me.txtBuildingCompanyName.Dock = CType(resources.GetObject("txtBuildingCompanyName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtBuildingCompanyName.Enabled = CType(resources.GetObject("txtBuildingCompanyName.Enabled"), Boolean)
        Me.txtBuildingCompanyName.Font = CType(resources.GetObject("txtBuildingCompanyName.Font"), System.Drawing.Font)
        Me.txtBuildingCompanyName.ImeMode = CType(resources.GetObject("txtBuildingCompanyName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtBuildingCompanyName.Location = CType(resources.GetObject("txtBuildingCompanyName.Location"), System.Drawing.Point)
        Me.txtBuildingCompanyName.MaxLength = CType(resources.GetObject("txtBuildingCompanyName.MaxLength"), Integer)
        Me.txtBuildingCompanyName.Multiline = CType(resources.GetObject("txtBuildingCompanyName.Multiline"), Boolean)
        Me.txtBuildingCompanyName.Name = "txtBuildingCompanyName"
        Me.txtBuildingCompanyName.PasswordChar = CType(resources.GetObject("txtBuildingCompanyName.PasswordChar"), Char)
        Me.txtBuildingCompanyName.RightToLeft = CType(resources.GetObject("txtBuildingCompanyName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtBuildingCompanyName.ScrollBars = CType(resources.GetObject("txtBuildingCompanyName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtBuildingCompanyName.Size = CType(resources.GetObject("txtBuildingCompanyName.Size"), System.Drawing.Size)
        Me.txtBuildingCompanyName.TabIndex = CType(resources.GetObject("txtBuildingCompanyName.TabIndex"), Integer)
        Me.txtBuildingCompanyName.Text = resources.GetString("txtBuildingCompanyName.Text")
        Me.txtBuildingCompanyName.TextAlign = CType(resources.GetObject("txtBuildingCompanyName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtBuildingCompanyName.Visible = CType(resources.GetObject("txtBuildingCompanyName.Visible"), Boolean)
        Me.txtBuildingCompanyName.WordWrap = CType(resources.GetObject("txtBuildingCompanyName.WordWrap"), Boolean)
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = CType(resources.GetObject("ImageList1.ImageSize"), System.Drawing.Size)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'dfrmRegister
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Panel1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmRegister"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
