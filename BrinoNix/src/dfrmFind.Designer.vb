<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmFind
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents btnMarkAll As System.Windows.Forms.Button
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmFind))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.btnFind = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnMarkAll = New System.Windows.Forms.Button
        Me.lblCount = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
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
        'txtFind
        '
        Me.txtFind.AccessibleDescription = resources.GetString("txtFind.AccessibleDescription")
        Me.txtFind.AccessibleName = resources.GetString("txtFind.AccessibleName")
        Me.txtFind.Anchor = CType(resources.GetObject("txtFind.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtFind.AutoSize = CType(resources.GetObject("txtFind.AutoSize"), Boolean)
        Me.txtFind.BackgroundImage = CType(resources.GetObject("txtFind.BackgroundImage"), System.Drawing.Image)
        Me.txtFind.Dock = CType(resources.GetObject("txtFind.Dock"), System.Windows.Forms.DockStyle)
        Me.txtFind.Enabled = CType(resources.GetObject("txtFind.Enabled"), Boolean)
        Me.txtFind.Font = CType(resources.GetObject("txtFind.Font"), System.Drawing.Font)
        Me.txtFind.ImeMode = CType(resources.GetObject("txtFind.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtFind.Location = CType(resources.GetObject("txtFind.Location"), System.Drawing.Point)
        Me.txtFind.MaxLength = CType(resources.GetObject("txtFind.MaxLength"), Integer)
        Me.txtFind.Multiline = CType(resources.GetObject("txtFind.Multiline"), Boolean)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.PasswordChar = CType(resources.GetObject("txtFind.PasswordChar"), Char)
        Me.txtFind.RightToLeft = CType(resources.GetObject("txtFind.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtFind.ScrollBars = CType(resources.GetObject("txtFind.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtFind.Size = CType(resources.GetObject("txtFind.Size"), System.Drawing.Size)
        Me.txtFind.TabIndex = CType(resources.GetObject("txtFind.TabIndex"), Integer)
        Me.txtFind.Text = resources.GetString("txtFind.Text")
        Me.txtFind.TextAlign = CType(resources.GetObject("txtFind.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtFind.Visible = CType(resources.GetObject("txtFind.Visible"), Boolean)
        Me.txtFind.WordWrap = CType(resources.GetObject("txtFind.WordWrap"), Boolean)
        '
        'btnFind
        '
        Me.btnFind.AccessibleDescription = resources.GetString("btnFind.AccessibleDescription")
        Me.btnFind.AccessibleName = resources.GetString("btnFind.AccessibleName")
        Me.btnFind.Anchor = CType(resources.GetObject("btnFind.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnFind.BackgroundImage = CType(resources.GetObject("btnFind.BackgroundImage"), System.Drawing.Image)
        Me.btnFind.Dock = CType(resources.GetObject("btnFind.Dock"), System.Windows.Forms.DockStyle)
        Me.btnFind.Enabled = CType(resources.GetObject("btnFind.Enabled"), Boolean)
        Me.btnFind.FlatStyle = CType(resources.GetObject("btnFind.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnFind.Font = CType(resources.GetObject("btnFind.Font"), System.Drawing.Font)
        Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.btnFind.ImageAlign = CType(resources.GetObject("btnFind.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnFind.ImageIndex = CType(resources.GetObject("btnFind.ImageIndex"), Integer)
        Me.btnFind.ImeMode = CType(resources.GetObject("btnFind.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnFind.Location = CType(resources.GetObject("btnFind.Location"), System.Drawing.Point)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.RightToLeft = CType(resources.GetObject("btnFind.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnFind.Size = CType(resources.GetObject("btnFind.Size"), System.Drawing.Size)
        Me.btnFind.TabIndex = CType(resources.GetObject("btnFind.TabIndex"), Integer)
        Me.btnFind.Text = resources.GetString("btnFind.Text")
        Me.btnFind.TextAlign = CType(resources.GetObject("btnFind.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnFind.Visible = CType(resources.GetObject("btnFind.Visible"), Boolean)
        '
        'btnClose
        '
        Me.btnClose.AccessibleDescription = resources.GetString("btnClose.AccessibleDescription")
        Me.btnClose.AccessibleName = resources.GetString("btnClose.AccessibleName")
        Me.btnClose.Anchor = CType(resources.GetObject("btnClose.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Dock = CType(resources.GetObject("btnClose.Dock"), System.Windows.Forms.DockStyle)
        Me.btnClose.Enabled = CType(resources.GetObject("btnClose.Enabled"), Boolean)
        Me.btnClose.FlatStyle = CType(resources.GetObject("btnClose.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnClose.Font = CType(resources.GetObject("btnClose.Font"), System.Drawing.Font)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = CType(resources.GetObject("btnClose.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.ImageIndex = CType(resources.GetObject("btnClose.ImageIndex"), Integer)
        Me.btnClose.ImeMode = CType(resources.GetObject("btnClose.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnClose.Location = CType(resources.GetObject("btnClose.Location"), System.Drawing.Point)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = CType(resources.GetObject("btnClose.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnClose.Size = CType(resources.GetObject("btnClose.Size"), System.Drawing.Size)
        Me.btnClose.TabIndex = CType(resources.GetObject("btnClose.TabIndex"), Integer)
        Me.btnClose.Text = resources.GetString("btnClose.Text")
        Me.btnClose.TextAlign = CType(resources.GetObject("btnClose.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.Visible = CType(resources.GetObject("btnClose.Visible"), Boolean)
        '
        'btnMarkAll
        '
        Me.btnMarkAll.AccessibleDescription = resources.GetString("btnMarkAll.AccessibleDescription")
        Me.btnMarkAll.AccessibleName = resources.GetString("btnMarkAll.AccessibleName")
        Me.btnMarkAll.Anchor = CType(resources.GetObject("btnMarkAll.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnMarkAll.BackgroundImage = CType(resources.GetObject("btnMarkAll.BackgroundImage"), System.Drawing.Image)
        Me.btnMarkAll.Dock = CType(resources.GetObject("btnMarkAll.Dock"), System.Windows.Forms.DockStyle)
        Me.btnMarkAll.Enabled = CType(resources.GetObject("btnMarkAll.Enabled"), Boolean)
        Me.btnMarkAll.FlatStyle = CType(resources.GetObject("btnMarkAll.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnMarkAll.Font = CType(resources.GetObject("btnMarkAll.Font"), System.Drawing.Font)
        Me.btnMarkAll.Image = CType(resources.GetObject("btnMarkAll.Image"), System.Drawing.Image)
        Me.btnMarkAll.ImageAlign = CType(resources.GetObject("btnMarkAll.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnMarkAll.ImageIndex = CType(resources.GetObject("btnMarkAll.ImageIndex"), Integer)
        Me.btnMarkAll.ImeMode = CType(resources.GetObject("btnMarkAll.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnMarkAll.Location = CType(resources.GetObject("btnMarkAll.Location"), System.Drawing.Point)
        Me.btnMarkAll.Name = "btnMarkAll"
        Me.btnMarkAll.RightToLeft = CType(resources.GetObject("btnMarkAll.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnMarkAll.Size = CType(resources.GetObject("btnMarkAll.Size"), System.Drawing.Size)
        Me.btnMarkAll.TabIndex = CType(resources.GetObject("btnMarkAll.TabIndex"), Integer)
        Me.btnMarkAll.Text = resources.GetString("btnMarkAll.Text")
        Me.btnMarkAll.TextAlign = CType(resources.GetObject("btnMarkAll.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnMarkAll.Visible = CType(resources.GetObject("btnMarkAll.Visible"), Boolean)
        '
        'lblCount
        '
        Me.lblCount.AccessibleDescription = resources.GetString("lblCount.AccessibleDescription")
        Me.lblCount.AccessibleName = resources.GetString("lblCount.AccessibleName")
        Me.lblCount.Anchor = CType(resources.GetObject("lblCount.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblCount.AutoSize = CType(resources.GetObject("lblCount.AutoSize"), Boolean)
        Me.lblCount.Dock = CType(resources.GetObject("lblCount.Dock"), System.Windows.Forms.DockStyle)
        Me.lblCount.Enabled = CType(resources.GetObject("lblCount.Enabled"), Boolean)
        Me.lblCount.Font = CType(resources.GetObject("lblCount.Font"), System.Drawing.Font)
        Me.lblCount.Image = CType(resources.GetObject("lblCount.Image"), System.Drawing.Image)
        Me.lblCount.ImageAlign = CType(resources.GetObject("lblCount.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblCount.ImageIndex = CType(resources.GetObject("lblCount.ImageIndex"), Integer)
        Me.lblCount.ImeMode = CType(resources.GetObject("lblCount.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblCount.Location = CType(resources.GetObject("lblCount.Location"), System.Drawing.Point)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.RightToLeft = CType(resources.GetObject("lblCount.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblCount.Size = CType(resources.GetObject("lblCount.Size"), System.Drawing.Size)
        Me.lblCount.TabIndex = CType(resources.GetObject("lblCount.TabIndex"), Integer)
        Me.lblCount.Text = resources.GetString("lblCount.Text")
        Me.lblCount.TextAlign = CType(resources.GetObject("lblCount.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblCount.Visible = CType(resources.GetObject("lblCount.Visible"), Boolean)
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
        'dfrmFind
        '
        Me.AcceptButton = Me.btnFind
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnMarkAll)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmFind"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
