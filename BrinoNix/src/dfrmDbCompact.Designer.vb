<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmDbCompact
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmdCompactDatabase As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmDbCompact))
        Me.cmdCompactDatabase = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdCompactDatabase
        '
        Me.cmdCompactDatabase.AccessibleDescription = resources.GetString("cmdCompactDatabase.AccessibleDescription")
        Me.cmdCompactDatabase.AccessibleName = resources.GetString("cmdCompactDatabase.AccessibleName")
        Me.cmdCompactDatabase.Anchor = CType(resources.GetObject("cmdCompactDatabase.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmdCompactDatabase.BackgroundImage = CType(resources.GetObject("cmdCompactDatabase.BackgroundImage"), System.Drawing.Image)
        Me.cmdCompactDatabase.Dock = CType(resources.GetObject("cmdCompactDatabase.Dock"), System.Windows.Forms.DockStyle)
        Me.cmdCompactDatabase.Enabled = CType(resources.GetObject("cmdCompactDatabase.Enabled"), Boolean)
        Me.cmdCompactDatabase.FlatStyle = CType(resources.GetObject("cmdCompactDatabase.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cmdCompactDatabase.Font = CType(resources.GetObject("cmdCompactDatabase.Font"), System.Drawing.Font)
        Me.cmdCompactDatabase.Image = CType(resources.GetObject("cmdCompactDatabase.Image"), System.Drawing.Image)
        Me.cmdCompactDatabase.ImageAlign = CType(resources.GetObject("cmdCompactDatabase.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cmdCompactDatabase.ImageIndex = CType(resources.GetObject("cmdCompactDatabase.ImageIndex"), Integer)
        Me.cmdCompactDatabase.ImeMode = CType(resources.GetObject("cmdCompactDatabase.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmdCompactDatabase.Location = CType(resources.GetObject("cmdCompactDatabase.Location"), System.Drawing.Point)
        Me.cmdCompactDatabase.Name = "cmdCompactDatabase"
        Me.cmdCompactDatabase.RightToLeft = CType(resources.GetObject("cmdCompactDatabase.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmdCompactDatabase.Size = CType(resources.GetObject("cmdCompactDatabase.Size"), System.Drawing.Size)
        Me.cmdCompactDatabase.TabIndex = CType(resources.GetObject("cmdCompactDatabase.TabIndex"), Integer)
        Me.cmdCompactDatabase.Text = resources.GetString("cmdCompactDatabase.Text")
        Me.cmdCompactDatabase.TextAlign = CType(resources.GetObject("cmdCompactDatabase.TextAlign"), System.Drawing.ContentAlignment)
        Me.cmdCompactDatabase.Visible = CType(resources.GetObject("cmdCompactDatabase.Visible"), Boolean)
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
        'dfrmDbCompact
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.cmdCompactDatabase)
        Me.Controls.Add(Me.btnCancel)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmDbCompact"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
