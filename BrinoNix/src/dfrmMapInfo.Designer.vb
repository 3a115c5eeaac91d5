Partial Class dfrmMapInfo
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents lblMapName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMapName As System.Windows.Forms.TextBox
    Friend WithEvents txtMapFileName As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmMapInfo))
        Me.lblMapName = New System.Windows.Forms.Label
        Me.txtMapName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMapFileName = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblMapName
        '
        Me.lblMapName.AccessibleDescription = resources.GetString("lblMapName.AccessibleDescription")
        Me.lblMapName.AccessibleName = resources.GetString("lblMapName.AccessibleName")
        Me.lblMapName.Anchor = CType(resources.GetObject("lblMapName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblMapName.AutoSize = CType(resources.GetObject("lblMapName.AutoSize"), Boolean)
        Me.lblMapName.Dock = CType(resources.GetObject("lblMapName.Dock"), System.Windows.Forms.DockStyle)
        Me.lblMapName.Enabled = CType(resources.GetObject("lblMapName.Enabled"), Boolean)
        Me.lblMapName.Font = CType(resources.GetObject("lblMapName.Font"), System.Drawing.Font)
        Me.lblMapName.Image = CType(resources.GetObject("lblMapName.Image"), System.Drawing.Image)
        Me.lblMapName.ImageAlign = CType(resources.GetObject("lblMapName.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblMapName.ImageIndex = CType(resources.GetObject("lblMapName.ImageIndex"), Integer)
        Me.lblMapName.ImeMode = CType(resources.GetObject("lblMapName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblMapName.Location = CType(resources.GetObject("lblMapName.Location"), System.Drawing.Point)
        Me.lblMapName.Name = "lblMapName"
        Me.lblMapName.RightToLeft = CType(resources.GetObject("lblMapName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblMapName.Size = CType(resources.GetObject("lblMapName.Size"), System.Drawing.Size)
        Me.lblMapName.TabIndex = CType(resources.GetObject("lblMapName.TabIndex"), Integer)
        Me.lblMapName.Text = resources.GetString("lblMapName.Text")
        Me.lblMapName.TextAlign = CType(resources.GetObject("lblMapName.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblMapName.Visible = CType(resources.GetObject("lblMapName.Visible"), Boolean)
        '
        'txtMapName
        '
        Me.txtMapName.AccessibleDescription = resources.GetString("txtMapName.AccessibleDescription")
        Me.txtMapName.AccessibleName = resources.GetString("txtMapName.AccessibleName")
        Me.txtMapName.Anchor = CType(resources.GetObject("txtMapName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtMapName.AutoSize = CType(resources.GetObject("txtMapName.AutoSize"), Boolean)
        Me.txtMapName.BackgroundImage = CType(resources.GetObject("txtMapName.BackgroundImage"), System.Drawing.Image)
        Me.txtMapName.Dock = CType(resources.GetObject("txtMapName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtMapName.Enabled = CType(resources.GetObject("txtMapName.Enabled"), Boolean)
        Me.txtMapName.Font = CType(resources.GetObject("txtMapName.Font"), System.Drawing.Font)
        Me.txtMapName.ImeMode = CType(resources.GetObject("txtMapName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtMapName.Location = CType(resources.GetObject("txtMapName.Location"), System.Drawing.Point)
        Me.txtMapName.MaxLength = CType(resources.GetObject("txtMapName.MaxLength"), Integer)
        Me.txtMapName.Multiline = CType(resources.GetObject("txtMapName.Multiline"), Boolean)
        Me.txtMapName.Name = "txtMapName"
        Me.txtMapName.PasswordChar = CType(resources.GetObject("txtMapName.PasswordChar"), Char)
        Me.txtMapName.RightToLeft = CType(resources.GetObject("txtMapName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtMapName.ScrollBars = CType(resources.GetObject("txtMapName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtMapName.Size = CType(resources.GetObject("txtMapName.Size"), System.Drawing.Size)
        Me.txtMapName.TabIndex = CType(resources.GetObject("txtMapName.TabIndex"), Integer)
        Me.txtMapName.Text = resources.GetString("txtMapName.Text")
        Me.txtMapName.TextAlign = CType(resources.GetObject("txtMapName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtMapName.Visible = CType(resources.GetObject("txtMapName.Visible"), Boolean)
        Me.txtMapName.WordWrap = CType(resources.GetObject("txtMapName.WordWrap"), Boolean)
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
        'txtMapFileName
        '
        Me.txtMapFileName.AccessibleDescription = resources.GetString("txtMapFileName.AccessibleDescription")
        Me.txtMapFileName.AccessibleName = resources.GetString("txtMapFileName.AccessibleName")
        Me.txtMapFileName.Anchor = CType(resources.GetObject("txtMapFileName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtMapFileName.AutoSize = CType(resources.GetObject("txtMapFileName.AutoSize"), Boolean)
        Me.txtMapFileName.BackgroundImage = CType(resources.GetObject("txtMapFileName.BackgroundImage"), System.Drawing.Image)
        Me.txtMapFileName.Dock = CType(resources.GetObject("txtMapFileName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtMapFileName.Enabled = CType(resources.GetObject("txtMapFileName.Enabled"), Boolean)
        Me.txtMapFileName.Font = CType(resources.GetObject("txtMapFileName.Font"), System.Drawing.Font)
        Me.txtMapFileName.ImeMode = CType(resources.GetObject("txtMapFileName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtMapFileName.Location = CType(resources.GetObject("txtMapFileName.Location"), System.Drawing.Point)
        Me.txtMapFileName.MaxLength = CType(resources.GetObject("txtMapFileName.MaxLength"), Integer)
        Me.txtMapFileName.Multiline = CType(resources.GetObject("txtMapFileName.Multiline"), Boolean)
        Me.txtMapFileName.Name = "txtMapFileName"
        Me.txtMapFileName.PasswordChar = CType(resources.GetObject("txtMapFileName.PasswordChar"), Char)
        Me.txtMapFileName.RightToLeft = CType(resources.GetObject("txtMapFileName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtMapFileName.ScrollBars = CType(resources.GetObject("txtMapFileName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtMapFileName.Size = CType(resources.GetObject("txtMapFileName.Size"), System.Drawing.Size)
        Me.txtMapFileName.TabIndex = CType(resources.GetObject("txtMapFileName.TabIndex"), Integer)
        Me.txtMapFileName.Text = resources.GetString("txtMapFileName.Text")
        Me.txtMapFileName.TextAlign = CType(resources.GetObject("txtMapFileName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtMapFileName.Visible = CType(resources.GetObject("txtMapFileName.Visible"), Boolean)
        Me.txtMapFileName.WordWrap = CType(resources.GetObject("txtMapFileName.WordWrap"), Boolean)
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
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = resources.GetString("OpenFileDialog1.Filter")
        Me.OpenFileDialog1.Title = resources.GetString("OpenFileDialog1.Title")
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
        'dfrmMapInfo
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
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtMapName)
        Me.Controls.Add(Me.lblMapName)
        Me.Controls.Add(Me.txtMapFileName)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmMapInfo"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub
End Class
