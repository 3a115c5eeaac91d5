Partial Class dfrmSelectMapDoor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lstMappedDoors As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstUnMappedDoors As System.Windows.Forms.ListBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmSelectMapDoor))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lstUnMappedDoors = New System.Windows.Forms.ListBox
        Me.lstMappedDoors = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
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
        'lstUnMappedDoors
        '
        Me.lstUnMappedDoors.AccessibleDescription = resources.GetString("lstUnMappedDoors.AccessibleDescription")
        Me.lstUnMappedDoors.AccessibleName = resources.GetString("lstUnMappedDoors.AccessibleName")
        Me.lstUnMappedDoors.Anchor = CType(resources.GetObject("lstUnMappedDoors.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstUnMappedDoors.BackgroundImage = CType(resources.GetObject("lstUnMappedDoors.BackgroundImage"), System.Drawing.Image)
        Me.lstUnMappedDoors.ColumnWidth = CType(resources.GetObject("lstUnMappedDoors.ColumnWidth"), Integer)
        Me.lstUnMappedDoors.Dock = CType(resources.GetObject("lstUnMappedDoors.Dock"), System.Windows.Forms.DockStyle)
        Me.lstUnMappedDoors.Enabled = CType(resources.GetObject("lstUnMappedDoors.Enabled"), Boolean)
        Me.lstUnMappedDoors.Font = CType(resources.GetObject("lstUnMappedDoors.Font"), System.Drawing.Font)
        Me.lstUnMappedDoors.HorizontalExtent = CType(resources.GetObject("lstUnMappedDoors.HorizontalExtent"), Integer)
        Me.lstUnMappedDoors.HorizontalScrollbar = CType(resources.GetObject("lstUnMappedDoors.HorizontalScrollbar"), Boolean)
        Me.lstUnMappedDoors.ImeMode = CType(resources.GetObject("lstUnMappedDoors.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstUnMappedDoors.IntegralHeight = CType(resources.GetObject("lstUnMappedDoors.IntegralHeight"), Boolean)
        Me.lstUnMappedDoors.ItemHeight = CType(resources.GetObject("lstUnMappedDoors.ItemHeight"), Integer)
        Me.lstUnMappedDoors.Location = CType(resources.GetObject("lstUnMappedDoors.Location"), System.Drawing.Point)
        Me.lstUnMappedDoors.Name = "lstUnMappedDoors"
        Me.lstUnMappedDoors.RightToLeft = CType(resources.GetObject("lstUnMappedDoors.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstUnMappedDoors.ScrollAlwaysVisible = CType(resources.GetObject("lstUnMappedDoors.ScrollAlwaysVisible"), Boolean)
        Me.lstUnMappedDoors.Size = CType(resources.GetObject("lstUnMappedDoors.Size"), System.Drawing.Size)
        Me.lstUnMappedDoors.TabIndex = CType(resources.GetObject("lstUnMappedDoors.TabIndex"), Integer)
        Me.lstUnMappedDoors.Visible = CType(resources.GetObject("lstUnMappedDoors.Visible"), Boolean)
        '
        'lstMappedDoors
        '
        Me.lstMappedDoors.AccessibleDescription = resources.GetString("lstMappedDoors.AccessibleDescription")
        Me.lstMappedDoors.AccessibleName = resources.GetString("lstMappedDoors.AccessibleName")
        Me.lstMappedDoors.Anchor = CType(resources.GetObject("lstMappedDoors.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstMappedDoors.BackgroundImage = CType(resources.GetObject("lstMappedDoors.BackgroundImage"), System.Drawing.Image)
        Me.lstMappedDoors.ColumnWidth = CType(resources.GetObject("lstMappedDoors.ColumnWidth"), Integer)
        Me.lstMappedDoors.Dock = CType(resources.GetObject("lstMappedDoors.Dock"), System.Windows.Forms.DockStyle)
        Me.lstMappedDoors.Enabled = CType(resources.GetObject("lstMappedDoors.Enabled"), Boolean)
        Me.lstMappedDoors.Font = CType(resources.GetObject("lstMappedDoors.Font"), System.Drawing.Font)
        Me.lstMappedDoors.HorizontalExtent = CType(resources.GetObject("lstMappedDoors.HorizontalExtent"), Integer)
        Me.lstMappedDoors.HorizontalScrollbar = CType(resources.GetObject("lstMappedDoors.HorizontalScrollbar"), Boolean)
        Me.lstMappedDoors.ImeMode = CType(resources.GetObject("lstMappedDoors.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstMappedDoors.IntegralHeight = CType(resources.GetObject("lstMappedDoors.IntegralHeight"), Boolean)
        Me.lstMappedDoors.ItemHeight = CType(resources.GetObject("lstMappedDoors.ItemHeight"), Integer)
        Me.lstMappedDoors.Location = CType(resources.GetObject("lstMappedDoors.Location"), System.Drawing.Point)
        Me.lstMappedDoors.Name = "lstMappedDoors"
        Me.lstMappedDoors.RightToLeft = CType(resources.GetObject("lstMappedDoors.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstMappedDoors.ScrollAlwaysVisible = CType(resources.GetObject("lstMappedDoors.ScrollAlwaysVisible"), Boolean)
        Me.lstMappedDoors.Size = CType(resources.GetObject("lstMappedDoors.Size"), System.Drawing.Size)
        Me.lstMappedDoors.TabIndex = CType(resources.GetObject("lstMappedDoors.TabIndex"), Integer)
        Me.lstMappedDoors.Visible = CType(resources.GetObject("lstMappedDoors.Visible"), Boolean)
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
        'dfrmSelectMapDoor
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
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstUnMappedDoors)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lstMappedDoors)
        Me.Controls.Add(Me.Label2)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmSelectMapDoor"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
