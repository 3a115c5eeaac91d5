Partial Public Class frmGroups
    Inherits System.Windows.Forms.Form

    '覆寫 Dispose 可清除元件清單。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Friend WithEvents imgTool As System.Windows.Forms.ImageList
    Friend WithEvents C1ToolBar1 As C1.Win.C1Command.C1ToolBar
    Private components As System.ComponentModel.IContainer
    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    Friend WithEvents C1CMnuMain As C1.Win.C1Command.C1ContextMenu
    Friend WithEvents cmdNewDept As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdNewSection As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdEdit As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink5 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdDelete As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink6 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdRefresh As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink7 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink2 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink8 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink9 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink10 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandDock1 As C1.Win.C1Command.C1CommandDock
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGroups))
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.C1ToolBar1 = New C1.Win.C1Command.C1ToolBar()
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder()
        Me.C1CMnuMain = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink7 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdNewDept = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdNewSection = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink8 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdEdit = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink9 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdDelete = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink10 = New C1.Win.C1Command.C1CommandLink()
        Me.cmdRefresh = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink5 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink6 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandDock1 = New C1.Win.C1Command.C1CommandDock()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1CommandDock1.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgTool
        '
        Me.imgTool.ImageSize = CType(resources.GetObject("imgTool.ImageSize"), System.Drawing.Size)
        Me.imgTool.ImageStream = CType(resources.GetObject("imgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTool.TransparentColor = System.Drawing.Color.Transparent
        '
        'C1ToolBar1
        '
        Me.C1ToolBar1.AccessibleDescription = resources.GetString("C1ToolBar1.AccessibleDescription")
        Me.C1ToolBar1.AccessibleName = resources.GetString("C1ToolBar1.AccessibleName")
        Me.C1ToolBar1.Anchor = CType(resources.GetObject("C1ToolBar1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1ToolBar1.BackColor = System.Drawing.Color.FromArgb(CType(202, Byte), CType(197, Byte), CType(187, Byte))
        Me.C1ToolBar1.BackgroundImage = CType(resources.GetObject("C1ToolBar1.BackgroundImage"), System.Drawing.Image)
        Me.C1ToolBar1.ButtonLayoutHorz = C1.Win.C1Command.ButtonLayoutEnum.TextBelowImage
        Me.C1ToolBar1.CommandHolder = Me.C1CommandHolder1
        Me.C1ToolBar1.CommandLinks.Add(Me.C1CommandLink1)
        Me.C1ToolBar1.CommandLinks.Add(Me.C1CommandLink3)
        Me.C1ToolBar1.CommandLinks.Add(Me.C1CommandLink4)
        Me.C1ToolBar1.CommandLinks.Add(Me.C1CommandLink5)
        Me.C1ToolBar1.CommandLinks.Add(Me.C1CommandLink6)
        Me.C1ToolBar1.CustomizeOptions = CType(resources.GetObject("C1ToolBar1.CustomizeOptions"), C1.Win.C1Command.CustomizeOptionsFlags)
        Me.C1ToolBar1.Dock = CType(resources.GetObject("C1ToolBar1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1ToolBar1.Enabled = CType(resources.GetObject("C1ToolBar1.Enabled"), Boolean)
        Me.C1ToolBar1.Font = CType(resources.GetObject("C1ToolBar1.Font"), System.Drawing.Font)
        Me.C1ToolBar1.ImeMode = CType(resources.GetObject("C1ToolBar1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1ToolBar1.Location = CType(resources.GetObject("C1ToolBar1.Location"), System.Drawing.Point)
        Me.C1ToolBar1.Movable = False
        Me.C1ToolBar1.Name = "C1ToolBar1"
        Me.C1ToolBar1.RightToLeft = CType(resources.GetObject("C1ToolBar1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1ToolBar1.Size = CType(resources.GetObject("C1ToolBar1.Size"), System.Drawing.Size)
        Me.C1ToolBar1.TabIndex = CType(resources.GetObject("C1ToolBar1.TabIndex"), Integer)
        Me.C1ToolBar1.Text = resources.GetString("C1ToolBar1.Text")
        Me.C1ToolBar1.Visible = CType(resources.GetObject("C1ToolBar1.Visible"), Boolean)
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.C1CMnuMain)
        Me.C1CommandHolder1.Commands.Add(Me.cmdNewDept)
        Me.C1CommandHolder1.Commands.Add(Me.cmdNewSection)
        Me.C1CommandHolder1.Commands.Add(Me.cmdEdit)
        Me.C1CommandHolder1.Commands.Add(Me.cmdDelete)
        Me.C1CommandHolder1.Commands.Add(Me.cmdRefresh)
        Me.C1CommandHolder1.ImageList = Me.imgTool
        Me.C1CommandHolder1.Owner = Me
        Me.C1CommandHolder1.UIStrings.Content = CType(resources.GetObject("C1CommandHolder1.UIStrings.Content"), String())
        '
        'C1CMnuMain
        '
        Me.C1CMnuMain.Category = resources.GetString("C1CMnuMain.Category")
        Me.C1CMnuMain.CommandLinks.Add(Me.C1CommandLink7)
        Me.C1CMnuMain.CommandLinks.Add(Me.C1CommandLink2)
        Me.C1CMnuMain.CommandLinks.Add(Me.C1CommandLink8)
        Me.C1CMnuMain.CommandLinks.Add(Me.C1CommandLink9)
        Me.C1CMnuMain.CommandLinks.Add(Me.C1CommandLink10)
        Me.C1CMnuMain.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(134, Byte))
        Me.C1CMnuMain.Name = "C1CMnuMain"
        Me.C1CMnuMain.Text = resources.GetString("C1CMnuMain.Text")
        Me.C1CMnuMain.ToolTipText = resources.GetString("C1CMnuMain.ToolTipText")
        '
        'C1CommandLink7
        '
        Me.C1CommandLink7.Command = Me.cmdNewDept
        Me.C1CommandLink7.Text = resources.GetString("C1CommandLink7.Text")
        Me.C1CommandLink7.ToolTipText = resources.GetString("C1CommandLink7.ToolTipText")
        '
        'cmdNewDept
        '
        Me.cmdNewDept.Category = resources.GetString("cmdNewDept.Category")
        Me.cmdNewDept.ImageIndex = 1
        Me.cmdNewDept.Name = "cmdNewDept"
        Me.cmdNewDept.Text = resources.GetString("cmdNewDept.Text")
        Me.cmdNewDept.ToolTipText = resources.GetString("cmdNewDept.ToolTipText")
        '
        'C1CommandLink2
        '
        Me.C1CommandLink2.Command = Me.cmdNewSection
        Me.C1CommandLink2.Text = resources.GetString("C1CommandLink2.Text")
        Me.C1CommandLink2.ToolTipText = resources.GetString("C1CommandLink2.ToolTipText")
        '
        'cmdNewSection
        '
        Me.cmdNewSection.Category = resources.GetString("cmdNewSection.Category")
        Me.cmdNewSection.ImageIndex = 1
        Me.cmdNewSection.Name = "cmdNewSection"
        Me.cmdNewSection.Text = resources.GetString("cmdNewSection.Text")
        Me.cmdNewSection.ToolTipText = resources.GetString("cmdNewSection.ToolTipText")
        '
        'C1CommandLink8
        '
        Me.C1CommandLink8.Command = Me.cmdEdit
        Me.C1CommandLink8.Text = resources.GetString("C1CommandLink8.Text")
        Me.C1CommandLink8.ToolTipText = resources.GetString("C1CommandLink8.ToolTipText")
        '
        'cmdEdit
        '
        Me.cmdEdit.Category = resources.GetString("cmdEdit.Category")
        Me.cmdEdit.ImageIndex = 2
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Text = resources.GetString("cmdEdit.Text")
        Me.cmdEdit.ToolTipText = resources.GetString("cmdEdit.ToolTipText")
        '
        'C1CommandLink9
        '
        Me.C1CommandLink9.Command = Me.cmdDelete
        Me.C1CommandLink9.Text = resources.GetString("C1CommandLink9.Text")
        Me.C1CommandLink9.ToolTipText = resources.GetString("C1CommandLink9.ToolTipText")
        '
        'cmdDelete
        '
        Me.cmdDelete.Category = resources.GetString("cmdDelete.Category")
        Me.cmdDelete.ImageIndex = 3
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Text = resources.GetString("cmdDelete.Text")
        Me.cmdDelete.ToolTipText = resources.GetString("cmdDelete.ToolTipText")
        '
        'C1CommandLink10
        '
        Me.C1CommandLink10.Command = Me.cmdRefresh
        Me.C1CommandLink10.Text = resources.GetString("C1CommandLink10.Text")
        Me.C1CommandLink10.ToolTipText = resources.GetString("C1CommandLink10.ToolTipText")
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Category = resources.GetString("cmdRefresh.Category")
        Me.cmdRefresh.ImageIndex = 0
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Text = resources.GetString("cmdRefresh.Text")
        Me.cmdRefresh.ToolTipText = resources.GetString("cmdRefresh.ToolTipText")
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink1.Command = Me.cmdNewDept
        Me.C1CommandLink1.Text = resources.GetString("C1CommandLink1.Text")
        Me.C1CommandLink1.ToolTipText = resources.GetString("C1CommandLink1.ToolTipText")
        '
        'C1CommandLink3
        '
        Me.C1CommandLink3.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink3.Command = Me.cmdNewSection
        Me.C1CommandLink3.Text = resources.GetString("C1CommandLink3.Text")
        Me.C1CommandLink3.ToolTipText = resources.GetString("C1CommandLink3.ToolTipText")
        '
        'C1CommandLink4
        '
        Me.C1CommandLink4.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink4.Command = Me.cmdEdit
        Me.C1CommandLink4.Text = resources.GetString("C1CommandLink4.Text")
        Me.C1CommandLink4.ToolTipText = resources.GetString("C1CommandLink4.ToolTipText")
        '
        'C1CommandLink5
        '
        Me.C1CommandLink5.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink5.Command = Me.cmdDelete
        Me.C1CommandLink5.Text = resources.GetString("C1CommandLink5.Text")
        Me.C1CommandLink5.ToolTipText = resources.GetString("C1CommandLink5.ToolTipText")
        '
        'C1CommandLink6
        '
        Me.C1CommandLink6.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink6.Command = Me.cmdRefresh
        Me.C1CommandLink6.Text = resources.GetString("C1CommandLink6.Text")
        Me.C1CommandLink6.ToolTipText = resources.GetString("C1CommandLink6.ToolTipText")
        '
        'C1CommandDock1
        '
        Me.C1CommandDock1.AccessibleDescription = resources.GetString("C1CommandDock1.AccessibleDescription")
        Me.C1CommandDock1.AccessibleName = resources.GetString("C1CommandDock1.AccessibleName")
        Me.C1CommandDock1.Anchor = CType(resources.GetObject("C1CommandDock1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1CommandDock1.BackgroundImage = CType(resources.GetObject("C1CommandDock1.BackgroundImage"), System.Drawing.Image)
        Me.C1CommandDock1.Controls.Add(Me.C1ToolBar1)
        Me.C1CommandDock1.Dock = CType(resources.GetObject("C1CommandDock1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1CommandDock1.Enabled = CType(resources.GetObject("C1CommandDock1.Enabled"), Boolean)
        Me.C1CommandDock1.Font = CType(resources.GetObject("C1CommandDock1.Font"), System.Drawing.Font)
        Me.C1CommandDock1.Id = 1
        Me.C1CommandDock1.ImeMode = CType(resources.GetObject("C1CommandDock1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1CommandDock1.Location = CType(resources.GetObject("C1CommandDock1.Location"), System.Drawing.Point)
        Me.C1CommandDock1.Name = "C1CommandDock1"
        Me.C1CommandDock1.RightToLeft = CType(resources.GetObject("C1CommandDock1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1CommandDock1.Size = CType(resources.GetObject("C1CommandDock1.Size"), System.Drawing.Size)
        Me.C1CommandDock1.TabIndex = CType(resources.GetObject("C1CommandDock1.TabIndex"), Integer)
        Me.C1CommandDock1.Text = resources.GetString("C1CommandDock1.Text")
        Me.C1CommandDock1.Visible = CType(resources.GetObject("C1CommandDock1.Visible"), Boolean)
        '
        'TreeView1
        '
        Me.TreeView1.AccessibleDescription = resources.GetString("TreeView1.AccessibleDescription")
        Me.TreeView1.AccessibleName = resources.GetString("TreeView1.AccessibleName")
        Me.TreeView1.Anchor = CType(resources.GetObject("TreeView1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TreeView1.BackgroundImage = CType(resources.GetObject("TreeView1.BackgroundImage"), System.Drawing.Image)
        Me.TreeView1.Dock = CType(resources.GetObject("TreeView1.Dock"), System.Windows.Forms.DockStyle)
        Me.TreeView1.Enabled = CType(resources.GetObject("TreeView1.Enabled"), Boolean)
        Me.TreeView1.Font = CType(resources.GetObject("TreeView1.Font"), System.Drawing.Font)
        Me.TreeView1.ImageIndex = CType(resources.GetObject("TreeView1.ImageIndex"), Integer)
        Me.TreeView1.ImeMode = CType(resources.GetObject("TreeView1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TreeView1.Indent = CType(resources.GetObject("TreeView1.Indent"), Integer)
        Me.TreeView1.ItemHeight = CType(resources.GetObject("TreeView1.ItemHeight"), Integer)
        Me.TreeView1.Location = CType(resources.GetObject("TreeView1.Location"), System.Drawing.Point)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.RightToLeft = CType(resources.GetObject("TreeView1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TreeView1.SelectedImageIndex = CType(resources.GetObject("TreeView1.SelectedImageIndex"), Integer)
        Me.TreeView1.Size = CType(resources.GetObject("TreeView1.Size"), System.Drawing.Size)
        Me.TreeView1.TabIndex = CType(resources.GetObject("TreeView1.TabIndex"), Integer)
        Me.TreeView1.Text = resources.GetString("TreeView1.Text")
        Me.TreeView1.Visible = CType(resources.GetObject("TreeView1.Visible"), Boolean)
        '
        'frmGroups
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.C1CommandDock1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmGroups"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1CommandDock1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
