Partial Class frmPatrolRoutes
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents C1CommandLink2 As C1.Win.C1Command.C1CommandLink

    Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents imgTool As System.Windows.Forms.ImageList
    Friend WithEvents cmdNew As C1.Win.C1Command.C1Command
    Friend WithEvents cmdEdit As C1.Win.C1Command.C1Command
    Friend WithEvents cmdDelete As C1.Win.C1Command.C1Command
    Friend WithEvents cmdProperty As C1.Win.C1Command.C1Command
    Friend WithEvents cmdSetPort As C1.Win.C1Command.C1Command
    Friend WithEvents C1ToolMain As C1.Win.C1Command.C1ToolBar
    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    Friend WithEvents C1CMnuMain As C1.Win.C1Command.C1ContextMenu
    Friend WithEvents C1CommandLink6 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink7 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink8 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink9 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandDock1 As C1.Win.C1Command.C1CommandDock
    Friend WithEvents C1TDBmain As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents cmdUpload As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink13 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdPrint As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink14 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1TrueDBGrid1 As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer


    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPatrolRoutes))
        Me.C1ToolMain = New C1.Win.C1Command.C1ToolBar
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder
        Me.cmdNew = New C1.Win.C1Command.C1Command
        Me.cmdEdit = New C1.Win.C1Command.C1Command
        Me.cmdDelete = New C1.Win.C1Command.C1Command
        Me.cmdProperty = New C1.Win.C1Command.C1Command
        Me.cmdSetPort = New C1.Win.C1Command.C1Command
        Me.C1CMnuMain = New C1.Win.C1Command.C1ContextMenu
        Me.C1CommandLink6 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink7 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink8 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink9 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink14 = New C1.Win.C1Command.C1CommandLink
        Me.cmdPrint = New C1.Win.C1Command.C1Command
        Me.cmdUpload = New C1.Win.C1Command.C1Command
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink13 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandDock1 = New C1.Win.C1Command.C1CommandDock
        Me.C1TDBmain = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.C1TrueDBGrid1 = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1CommandDock1.SuspendLayout()
        CType(Me.C1TDBmain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TrueDBGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1ToolMain
        '
        Me.C1ToolMain.AccessibleDescription = resources.GetString("C1ToolMain.AccessibleDescription")
        Me.C1ToolMain.AccessibleName = resources.GetString("C1ToolMain.AccessibleName")
        Me.C1ToolMain.Anchor = CType(resources.GetObject("C1ToolMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1ToolMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.C1ToolMain.BackgroundImage = CType(resources.GetObject("C1ToolMain.BackgroundImage"), System.Drawing.Image)
        Me.C1ToolMain.ButtonLayoutHorz = CType(2, C1.Win.C1Command.ButtonLayoutEnum)
        Me.C1ToolMain.CommandHolder = Me.C1CommandHolder1
        Me.C1ToolMain.CommandLinks.Add(Me.C1CommandLink4)
        Me.C1ToolMain.CommandLinks.Add(Me.C1CommandLink1)
        Me.C1ToolMain.CommandLinks.Add(Me.C1CommandLink2)
        Me.C1ToolMain.CommandLinks.Add(Me.C1CommandLink3)
        Me.C1ToolMain.CommandLinks.Add(Me.C1CommandLink13)
        Me.C1ToolMain.CustomizeOptions = CType(resources.GetObject("C1ToolMain.CustomizeOptions"), C1.Win.C1Command.CustomizeOptionsFlags)
        Me.C1ToolMain.Dock = CType(resources.GetObject("C1ToolMain.Dock"), System.Windows.Forms.DockStyle)
        Me.C1ToolMain.Enabled = CType(resources.GetObject("C1ToolMain.Enabled"), Boolean)
        Me.C1ToolMain.Font = CType(resources.GetObject("C1ToolMain.Font"), System.Drawing.Font)
        Me.C1ToolMain.ImeMode = CType(resources.GetObject("C1ToolMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1ToolMain.Location = CType(resources.GetObject("C1ToolMain.Location"), System.Drawing.Point)
        Me.C1ToolMain.Movable = False
        Me.C1ToolMain.Name = "C1ToolMain"
        Me.C1ToolMain.RightToLeft = CType(resources.GetObject("C1ToolMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1ToolMain.Size = CType(resources.GetObject("C1ToolMain.Size"), System.Drawing.Size)
        Me.C1ToolMain.TabIndex = CType(resources.GetObject("C1ToolMain.TabIndex"), Integer)
        Me.C1ToolMain.Text = resources.GetString("C1ToolMain.Text")
        Me.C1ToolMain.Visible = CType(resources.GetObject("C1ToolMain.Visible"), Boolean)
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.cmdNew)
        Me.C1CommandHolder1.Commands.Add(Me.cmdEdit)
        Me.C1CommandHolder1.Commands.Add(Me.cmdDelete)
        Me.C1CommandHolder1.Commands.Add(Me.cmdProperty)
        Me.C1CommandHolder1.Commands.Add(Me.cmdSetPort)
        Me.C1CommandHolder1.Commands.Add(Me.C1CMnuMain)
        Me.C1CommandHolder1.Commands.Add(Me.cmdUpload)
        Me.C1CommandHolder1.Commands.Add(Me.cmdPrint)
        Me.C1CommandHolder1.ImageList = Me.imgTool
        Me.C1CommandHolder1.Owner = Me
        Me.C1CommandHolder1.UIStrings.Content = CType(resources.GetObject("C1CommandHolder1.UIStrings.Content"), String())
        '
        'cmdNew
        '
        Me.cmdNew.Category = resources.GetString("cmdNew.Category")
        Me.cmdNew.ImageIndex = 1
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Text = resources.GetString("cmdNew.Text")
        Me.cmdNew.ToolTipText = resources.GetString("cmdNew.ToolTipText")
        '
        'cmdEdit
        '
        Me.cmdEdit.Category = resources.GetString("cmdEdit.Category")
        Me.cmdEdit.ImageIndex = 2
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Text = resources.GetString("cmdEdit.Text")
        Me.cmdEdit.ToolTipText = resources.GetString("cmdEdit.ToolTipText")
        '
        'cmdDelete
        '
        Me.cmdDelete.Category = resources.GetString("cmdDelete.Category")
        Me.cmdDelete.ImageIndex = 3
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Text = resources.GetString("cmdDelete.Text")
        Me.cmdDelete.ToolTipText = resources.GetString("cmdDelete.ToolTipText")
        '
        'cmdProperty
        '
        Me.cmdProperty.Category = resources.GetString("cmdProperty.Category")
        Me.cmdProperty.ImageIndex = 0
        Me.cmdProperty.Name = "cmdProperty"
        Me.cmdProperty.Text = resources.GetString("cmdProperty.Text")
        Me.cmdProperty.ToolTipText = resources.GetString("cmdProperty.ToolTipText")
        '
        'cmdSetPort
        '
        Me.cmdSetPort.Category = resources.GetString("cmdSetPort.Category")
        Me.cmdSetPort.ImageIndex = 6
        Me.cmdSetPort.Name = "cmdSetPort"
        Me.cmdSetPort.Text = resources.GetString("cmdSetPort.Text")
        Me.cmdSetPort.ToolTipText = resources.GetString("cmdSetPort.ToolTipText")
        '
        'C1CMnuMain
        '
        Me.C1CMnuMain.Category = resources.GetString("C1CMnuMain.Category")
        Me.C1CMnuMain.CommandLinks.Add(Me.C1CommandLink6)
        Me.C1CMnuMain.CommandLinks.Add(Me.C1CommandLink7)
        Me.C1CMnuMain.CommandLinks.Add(Me.C1CommandLink8)
        Me.C1CMnuMain.CommandLinks.Add(Me.C1CommandLink9)
        Me.C1CMnuMain.CommandLinks.Add(Me.C1CommandLink14)
        Me.C1CMnuMain.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(134, Byte))
        Me.C1CMnuMain.Name = "C1CMnuMain"
        Me.C1CMnuMain.Text = resources.GetString("C1CMnuMain.Text")
        Me.C1CMnuMain.ToolTipText = resources.GetString("C1CMnuMain.ToolTipText")
        '
        'C1CommandLink6
        '
        Me.C1CommandLink6.Command = Me.cmdProperty
        Me.C1CommandLink6.Text = resources.GetString("C1CommandLink6.Text")
        Me.C1CommandLink6.ToolTipText = resources.GetString("C1CommandLink6.ToolTipText")
        '
        'C1CommandLink7
        '
        Me.C1CommandLink7.Command = Me.cmdNew
        Me.C1CommandLink7.Text = resources.GetString("C1CommandLink7.Text")
        Me.C1CommandLink7.ToolTipText = resources.GetString("C1CommandLink7.ToolTipText")
        '
        'C1CommandLink8
        '
        Me.C1CommandLink8.Command = Me.cmdEdit
        Me.C1CommandLink8.Text = resources.GetString("C1CommandLink8.Text")
        Me.C1CommandLink8.ToolTipText = resources.GetString("C1CommandLink8.ToolTipText")
        '
        'C1CommandLink9
        '
        Me.C1CommandLink9.Command = Me.cmdDelete
        Me.C1CommandLink9.Text = resources.GetString("C1CommandLink9.Text")
        Me.C1CommandLink9.ToolTipText = resources.GetString("C1CommandLink9.ToolTipText")
        '
        'C1CommandLink14
        '
        Me.C1CommandLink14.Command = Me.cmdPrint
        Me.C1CommandLink14.Text = resources.GetString("C1CommandLink14.Text")
        Me.C1CommandLink14.ToolTipText = resources.GetString("C1CommandLink14.ToolTipText")
        '
        'cmdPrint
        '
        Me.cmdPrint.Category = resources.GetString("cmdPrint.Category")
        Me.cmdPrint.ImageIndex = 19
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Text = resources.GetString("cmdPrint.Text")
        Me.cmdPrint.ToolTipText = resources.GetString("cmdPrint.ToolTipText")
        '
        'cmdUpload
        '
        Me.cmdUpload.Category = resources.GetString("cmdUpload.Category")
        Me.cmdUpload.ImageIndex = 16
        Me.cmdUpload.Name = "cmdUpload"
        Me.cmdUpload.Text = resources.GetString("cmdUpload.Text")
        Me.cmdUpload.ToolTipText = resources.GetString("cmdUpload.ToolTipText")
        '
        'imgTool
        '
        Me.imgTool.ImageSize = CType(resources.GetObject("imgTool.ImageSize"), System.Drawing.Size)
        Me.imgTool.ImageStream = CType(resources.GetObject("imgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTool.TransparentColor = System.Drawing.Color.Transparent
        '
        'C1CommandLink4
        '
        Me.C1CommandLink4.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink4.Command = Me.cmdProperty
        Me.C1CommandLink4.Text = resources.GetString("C1CommandLink4.Text")
        Me.C1CommandLink4.ToolTipText = resources.GetString("C1CommandLink4.ToolTipText")
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink1.Command = Me.cmdNew
        Me.C1CommandLink1.Text = resources.GetString("C1CommandLink1.Text")
        Me.C1CommandLink1.ToolTipText = resources.GetString("C1CommandLink1.ToolTipText")
        '
        'C1CommandLink2
        '
        Me.C1CommandLink2.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink2.Command = Me.cmdEdit
        Me.C1CommandLink2.Text = resources.GetString("C1CommandLink2.Text")
        Me.C1CommandLink2.ToolTipText = resources.GetString("C1CommandLink2.ToolTipText")
        '
        'C1CommandLink3
        '
        Me.C1CommandLink3.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink3.Command = Me.cmdDelete
        Me.C1CommandLink3.Text = resources.GetString("C1CommandLink3.Text")
        Me.C1CommandLink3.ToolTipText = resources.GetString("C1CommandLink3.ToolTipText")
        '
        'C1CommandLink13
        '
        Me.C1CommandLink13.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink13.Command = Me.cmdPrint
        Me.C1CommandLink13.Text = resources.GetString("C1CommandLink13.Text")
        Me.C1CommandLink13.ToolTipText = resources.GetString("C1CommandLink13.ToolTipText")
        '
        'C1CommandDock1
        '
        Me.C1CommandDock1.AccessibleDescription = resources.GetString("C1CommandDock1.AccessibleDescription")
        Me.C1CommandDock1.AccessibleName = resources.GetString("C1CommandDock1.AccessibleName")
        Me.C1CommandDock1.Anchor = CType(resources.GetObject("C1CommandDock1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1CommandDock1.BackgroundImage = CType(resources.GetObject("C1CommandDock1.BackgroundImage"), System.Drawing.Image)
        Me.C1CommandDock1.Controls.Add(Me.C1ToolMain)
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
        'C1TDBmain
        '
        Me.C1TDBmain.AccessibleDescription = resources.GetString("C1TDBmain.AccessibleDescription")
        Me.C1TDBmain.AccessibleName = resources.GetString("C1TDBmain.AccessibleName")
        Me.C1TDBmain.AllowAddNew = CType(resources.GetObject("C1TDBmain.AllowAddNew"), Boolean)
        Me.C1TDBmain.AllowArrows = CType(resources.GetObject("C1TDBmain.AllowArrows"), Boolean)
        Me.C1TDBmain.AllowColMove = CType(resources.GetObject("C1TDBmain.AllowColMove"), Boolean)
        Me.C1TDBmain.AllowColSelect = CType(resources.GetObject("C1TDBmain.AllowColSelect"), Boolean)
        Me.C1TDBmain.AllowDelete = CType(resources.GetObject("C1TDBmain.AllowDelete"), Boolean)
        Me.C1TDBmain.AllowDrag = CType(resources.GetObject("C1TDBmain.AllowDrag"), Boolean)
        Me.C1TDBmain.AllowFilter = CType(resources.GetObject("C1TDBmain.AllowFilter"), Boolean)
        Me.C1TDBmain.AllowHorizontalSplit = CType(resources.GetObject("C1TDBmain.AllowHorizontalSplit"), Boolean)
        Me.C1TDBmain.AllowRowSelect = CType(resources.GetObject("C1TDBmain.AllowRowSelect"), Boolean)
        Me.C1TDBmain.AllowSort = CType(resources.GetObject("C1TDBmain.AllowSort"), Boolean)
        Me.C1TDBmain.AllowUpdate = CType(resources.GetObject("C1TDBmain.AllowUpdate"), Boolean)
        Me.C1TDBmain.AllowUpdateOnBlur = CType(resources.GetObject("C1TDBmain.AllowUpdateOnBlur"), Boolean)
        Me.C1TDBmain.AllowVerticalSplit = CType(resources.GetObject("C1TDBmain.AllowVerticalSplit"), Boolean)
        Me.C1TDBmain.AlternatingRows = CType(resources.GetObject("C1TDBmain.AlternatingRows"), Boolean)
        Me.C1TDBmain.Anchor = CType(resources.GetObject("C1TDBmain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1TDBmain.BackColor = System.Drawing.Color.White
        Me.C1TDBmain.BackgroundImage = CType(resources.GetObject("C1TDBmain.BackgroundImage"), System.Drawing.Image)
        Me.C1TDBmain.BorderStyle = CType(resources.GetObject("C1TDBmain.BorderStyle"), System.Windows.Forms.BorderStyle)
        Me.C1TDBmain.Caption = resources.GetString("C1TDBmain.Caption")
        Me.C1TDBmain.CaptionHeight = CType(resources.GetObject("C1TDBmain.CaptionHeight"), Integer)
        Me.C1TDBmain.CellTipsDelay = CType(resources.GetObject("C1TDBmain.CellTipsDelay"), Integer)
        Me.C1TDBmain.CellTipsWidth = CType(resources.GetObject("C1TDBmain.CellTipsWidth"), Integer)
        Me.C1TDBmain.ChildGrid = CType(resources.GetObject("C1TDBmain.ChildGrid"), C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        Me.C1TDBmain.CollapseColor = CType(resources.GetObject("C1TDBmain.CollapseColor"), System.Drawing.Color)
        Me.C1TDBmain.ColumnFooters = CType(resources.GetObject("C1TDBmain.ColumnFooters"), Boolean)
        Me.C1TDBmain.ColumnHeaders = CType(resources.GetObject("C1TDBmain.ColumnHeaders"), Boolean)
        Me.C1TDBmain.DefColWidth = CType(resources.GetObject("C1TDBmain.DefColWidth"), Integer)
        Me.C1TDBmain.Dock = CType(resources.GetObject("C1TDBmain.Dock"), System.Windows.Forms.DockStyle)
        Me.C1TDBmain.EditDropDown = CType(resources.GetObject("C1TDBmain.EditDropDown"), Boolean)
        Me.C1TDBmain.EmptyRows = CType(resources.GetObject("C1TDBmain.EmptyRows"), Boolean)
        Me.C1TDBmain.Enabled = CType(resources.GetObject("C1TDBmain.Enabled"), Boolean)
        Me.C1TDBmain.ExpandColor = CType(resources.GetObject("C1TDBmain.ExpandColor"), System.Drawing.Color)
        Me.C1TDBmain.ExposeCellMode = CType(resources.GetObject("C1TDBmain.ExposeCellMode"), C1.Win.C1TrueDBGrid.ExposeCellModeEnum)
        Me.C1TDBmain.ExtendRightColumn = CType(resources.GetObject("C1TDBmain.ExtendRightColumn"), Boolean)
        Me.C1TDBmain.FetchRowStyles = CType(resources.GetObject("C1TDBmain.FetchRowStyles"), Boolean)
        Me.C1TDBmain.FilterBar = CType(resources.GetObject("C1TDBmain.FilterBar"), Boolean)
        Me.C1TDBmain.FlatStyle = CType(resources.GetObject("C1TDBmain.FlatStyle"), C1.Win.C1TrueDBGrid.FlatModeEnum)
        Me.C1TDBmain.Font = CType(resources.GetObject("C1TDBmain.Font"), System.Drawing.Font)
        Me.C1TDBmain.GroupByAreaVisible = CType(resources.GetObject("C1TDBmain.GroupByAreaVisible"), Boolean)
        Me.C1TDBmain.GroupByCaption = resources.GetString("C1TDBmain.GroupByCaption")
        Me.C1TDBmain.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.C1TDBmain.ImeMode = CType(resources.GetObject("C1TDBmain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1TDBmain.LinesPerRow = CType(resources.GetObject("C1TDBmain.LinesPerRow"), Integer)
        Me.C1TDBmain.Location = CType(resources.GetObject("C1TDBmain.Location"), System.Drawing.Point)
        Me.C1TDBmain.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.C1TDBmain.Name = "C1TDBmain"
        Me.C1TDBmain.PictureAddnewRow = CType(resources.GetObject("C1TDBmain.PictureAddnewRow"), System.Drawing.Image)
        Me.C1TDBmain.PictureCurrentRow = CType(resources.GetObject("C1TDBmain.PictureCurrentRow"), System.Drawing.Image)
        Me.C1TDBmain.PictureFilterBar = CType(resources.GetObject("C1TDBmain.PictureFilterBar"), System.Drawing.Image)
        Me.C1TDBmain.PictureFooterRow = CType(resources.GetObject("C1TDBmain.PictureFooterRow"), System.Drawing.Image)
        Me.C1TDBmain.PictureHeaderRow = CType(resources.GetObject("C1TDBmain.PictureHeaderRow"), System.Drawing.Image)
        Me.C1TDBmain.PictureModifiedRow = CType(resources.GetObject("C1TDBmain.PictureModifiedRow"), System.Drawing.Image)
        Me.C1TDBmain.PictureStandardRow = CType(resources.GetObject("C1TDBmain.PictureStandardRow"), System.Drawing.Image)
        Me.C1TDBmain.PreviewInfo.AllowSizing = CType(resources.GetObject("C1TDBmain.PreviewInfo.AllowSizing"), Boolean)
        Me.C1TDBmain.PreviewInfo.Caption = resources.GetString("C1TDBmain.PreviewInfo.Caption")
        Me.C1TDBmain.PreviewInfo.Location = CType(resources.GetObject("C1TDBmain.PreviewInfo.Location"), System.Drawing.Point)
        Me.C1TDBmain.PreviewInfo.Size = CType(resources.GetObject("C1TDBmain.PreviewInfo.Size"), System.Drawing.Size)
        Me.C1TDBmain.PreviewInfo.ToolBars = CType(resources.GetObject("C1TDBmain.PreviewInfo.ToolBars"), Boolean)
        Me.C1TDBmain.PreviewInfo.UIStrings.Content = CType(resources.GetObject("C1TDBmain.PreviewInfo.UIStrings.Content"), String())
        Me.C1TDBmain.PreviewInfo.ZoomFactor = CType(resources.GetObject("C1TDBmain.PreviewInfo.ZoomFactor"), Double)
        Me.C1TDBmain.PrintInfo.MaxRowHeight = CType(resources.GetObject("C1TDBmain.PrintInfo.MaxRowHeight"), Integer)
        Me.C1TDBmain.PrintInfo.OwnerDrawPageFooter = CType(resources.GetObject("C1TDBmain.PrintInfo.OwnerDrawPageFooter"), Boolean)
        Me.C1TDBmain.PrintInfo.OwnerDrawPageHeader = CType(resources.GetObject("C1TDBmain.PrintInfo.OwnerDrawPageHeader"), Boolean)
        Me.C1TDBmain.PrintInfo.PageFooter = resources.GetString("C1TDBmain.PrintInfo.PageFooter")
        Me.C1TDBmain.PrintInfo.PageFooterHeight = CType(resources.GetObject("C1TDBmain.PrintInfo.PageFooterHeight"), Integer)
        Me.C1TDBmain.PrintInfo.PageHeader = resources.GetString("C1TDBmain.PrintInfo.PageHeader")
        Me.C1TDBmain.PrintInfo.PageHeaderHeight = CType(resources.GetObject("C1TDBmain.PrintInfo.PageHeaderHeight"), Integer)
        Me.C1TDBmain.PrintInfo.PrintHorizontalSplits = CType(resources.GetObject("C1TDBmain.PrintInfo.PrintHorizontalSplits"), Boolean)
        Me.C1TDBmain.PrintInfo.ProgressCaption = resources.GetString("C1TDBmain.PrintInfo.ProgressCaption")
        Me.C1TDBmain.PrintInfo.RepeatColumnFooters = CType(resources.GetObject("C1TDBmain.PrintInfo.RepeatColumnFooters"), Boolean)
        Me.C1TDBmain.PrintInfo.RepeatColumnHeaders = CType(resources.GetObject("C1TDBmain.PrintInfo.RepeatColumnHeaders"), Boolean)
        Me.C1TDBmain.PrintInfo.RepeatGridHeader = CType(resources.GetObject("C1TDBmain.PrintInfo.RepeatGridHeader"), Boolean)
        Me.C1TDBmain.PrintInfo.RepeatSplitHeaders = CType(resources.GetObject("C1TDBmain.PrintInfo.RepeatSplitHeaders"), Boolean)
        Me.C1TDBmain.PrintInfo.ShowOptionsDialog = CType(resources.GetObject("C1TDBmain.PrintInfo.ShowOptionsDialog"), Boolean)
        Me.C1TDBmain.PrintInfo.ShowProgressForm = CType(resources.GetObject("C1TDBmain.PrintInfo.ShowProgressForm"), Boolean)
        Me.C1TDBmain.PrintInfo.ShowSelection = CType(resources.GetObject("C1TDBmain.PrintInfo.ShowSelection"), Boolean)
        Me.C1TDBmain.PrintInfo.UseGridColors = CType(resources.GetObject("C1TDBmain.PrintInfo.UseGridColors"), Boolean)
        Me.C1TDBmain.RecordSelectors = CType(resources.GetObject("C1TDBmain.RecordSelectors"), Boolean)
        Me.C1TDBmain.RecordSelectorWidth = CType(resources.GetObject("C1TDBmain.RecordSelectorWidth"), Integer)
        Me.C1TDBmain.RightToLeft = CType(resources.GetObject("C1TDBmain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1TDBmain.RowDivider.Color = CType(resources.GetObject("resource.Color"), System.Drawing.Color)
        Me.C1TDBmain.RowDivider.Style = CType(resources.GetObject("resource.Style"), C1.Win.C1TrueDBGrid.LineStyleEnum)
        Me.C1TDBmain.RowHeight = CType(resources.GetObject("C1TDBmain.RowHeight"), Integer)
        Me.C1TDBmain.RowSubDividerColor = CType(resources.GetObject("C1TDBmain.RowSubDividerColor"), System.Drawing.Color)
        Me.C1TDBmain.ScrollTips = CType(resources.GetObject("C1TDBmain.ScrollTips"), Boolean)
        Me.C1TDBmain.ScrollTrack = CType(resources.GetObject("C1TDBmain.ScrollTrack"), Boolean)
        Me.C1TDBmain.Size = CType(resources.GetObject("C1TDBmain.Size"), System.Drawing.Size)
        Me.C1TDBmain.SpringMode = CType(resources.GetObject("C1TDBmain.SpringMode"), Boolean)
        Me.C1TDBmain.TabAcrossSplits = CType(resources.GetObject("C1TDBmain.TabAcrossSplits"), Boolean)
        Me.C1TDBmain.TabIndex = CType(resources.GetObject("C1TDBmain.TabIndex"), Integer)
        Me.C1TDBmain.Text = resources.GetString("C1TDBmain.Text")
        Me.C1TDBmain.ViewCaptionWidth = CType(resources.GetObject("C1TDBmain.ViewCaptionWidth"), Integer)
        Me.C1TDBmain.ViewColumnWidth = CType(resources.GetObject("C1TDBmain.ViewColumnWidth"), Integer)
        Me.C1TDBmain.Visible = CType(resources.GetObject("C1TDBmain.Visible"), Boolean)
        Me.C1TDBmain.WrapCellPointer = CType(resources.GetObject("C1TDBmain.WrapCellPointer"), Boolean)
        Me.C1TDBmain.PropBag = resources.GetString("C1TDBmain.PropBag")
        '
        'C1TrueDBGrid1
        '
        Me.C1TrueDBGrid1.AccessibleDescription = resources.GetString("C1TrueDBGrid1.AccessibleDescription")
        Me.C1TrueDBGrid1.AccessibleName = resources.GetString("C1TrueDBGrid1.AccessibleName")
        Me.C1TrueDBGrid1.AllowAddNew = CType(resources.GetObject("C1TrueDBGrid1.AllowAddNew"), Boolean)
        Me.C1TrueDBGrid1.AllowArrows = CType(resources.GetObject("C1TrueDBGrid1.AllowArrows"), Boolean)
        Me.C1TrueDBGrid1.AllowColMove = CType(resources.GetObject("C1TrueDBGrid1.AllowColMove"), Boolean)
        Me.C1TrueDBGrid1.AllowColSelect = CType(resources.GetObject("C1TrueDBGrid1.AllowColSelect"), Boolean)
        Me.C1TrueDBGrid1.AllowDelete = CType(resources.GetObject("C1TrueDBGrid1.AllowDelete"), Boolean)
        Me.C1TrueDBGrid1.AllowDrag = CType(resources.GetObject("C1TrueDBGrid1.AllowDrag"), Boolean)
        Me.C1TrueDBGrid1.AllowFilter = CType(resources.GetObject("C1TrueDBGrid1.AllowFilter"), Boolean)
        Me.C1TrueDBGrid1.AllowHorizontalSplit = CType(resources.GetObject("C1TrueDBGrid1.AllowHorizontalSplit"), Boolean)
        Me.C1TrueDBGrid1.AllowRowSelect = CType(resources.GetObject("C1TrueDBGrid1.AllowRowSelect"), Boolean)
        Me.C1TrueDBGrid1.AllowSort = CType(resources.GetObject("C1TrueDBGrid1.AllowSort"), Boolean)
        Me.C1TrueDBGrid1.AllowUpdate = CType(resources.GetObject("C1TrueDBGrid1.AllowUpdate"), Boolean)
        Me.C1TrueDBGrid1.AllowUpdateOnBlur = CType(resources.GetObject("C1TrueDBGrid1.AllowUpdateOnBlur"), Boolean)
        Me.C1TrueDBGrid1.AllowVerticalSplit = CType(resources.GetObject("C1TrueDBGrid1.AllowVerticalSplit"), Boolean)
        Me.C1TrueDBGrid1.AlternatingRows = CType(resources.GetObject("C1TrueDBGrid1.AlternatingRows"), Boolean)
        Me.C1TrueDBGrid1.Anchor = CType(resources.GetObject("C1TrueDBGrid1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1TrueDBGrid1.BackgroundImage = CType(resources.GetObject("C1TrueDBGrid1.BackgroundImage"), System.Drawing.Image)
        Me.C1TrueDBGrid1.BorderStyle = CType(resources.GetObject("C1TrueDBGrid1.BorderStyle"), System.Windows.Forms.BorderStyle)
        Me.C1TrueDBGrid1.Caption = resources.GetString("C1TrueDBGrid1.Caption")
        Me.C1TrueDBGrid1.CaptionHeight = CType(resources.GetObject("C1TrueDBGrid1.CaptionHeight"), Integer)
        Me.C1TrueDBGrid1.CellTipsDelay = CType(resources.GetObject("C1TrueDBGrid1.CellTipsDelay"), Integer)
        Me.C1TrueDBGrid1.CellTipsWidth = CType(resources.GetObject("C1TrueDBGrid1.CellTipsWidth"), Integer)
        Me.C1TrueDBGrid1.ChildGrid = CType(resources.GetObject("C1TrueDBGrid1.ChildGrid"), C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        Me.C1TrueDBGrid1.CollapseColor = CType(resources.GetObject("C1TrueDBGrid1.CollapseColor"), System.Drawing.Color)
        Me.C1TrueDBGrid1.ColumnFooters = CType(resources.GetObject("C1TrueDBGrid1.ColumnFooters"), Boolean)
        Me.C1TrueDBGrid1.ColumnHeaders = CType(resources.GetObject("C1TrueDBGrid1.ColumnHeaders"), Boolean)
        Me.C1TrueDBGrid1.DefColWidth = CType(resources.GetObject("C1TrueDBGrid1.DefColWidth"), Integer)
        Me.C1TrueDBGrid1.Dock = CType(resources.GetObject("C1TrueDBGrid1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1TrueDBGrid1.EditDropDown = CType(resources.GetObject("C1TrueDBGrid1.EditDropDown"), Boolean)
        Me.C1TrueDBGrid1.EmptyRows = CType(resources.GetObject("C1TrueDBGrid1.EmptyRows"), Boolean)
        Me.C1TrueDBGrid1.Enabled = CType(resources.GetObject("C1TrueDBGrid1.Enabled"), Boolean)
        Me.C1TrueDBGrid1.ExpandColor = CType(resources.GetObject("C1TrueDBGrid1.ExpandColor"), System.Drawing.Color)
        Me.C1TrueDBGrid1.ExposeCellMode = CType(resources.GetObject("C1TrueDBGrid1.ExposeCellMode"), C1.Win.C1TrueDBGrid.ExposeCellModeEnum)
        Me.C1TrueDBGrid1.ExtendRightColumn = CType(resources.GetObject("C1TrueDBGrid1.ExtendRightColumn"), Boolean)
        Me.C1TrueDBGrid1.FetchRowStyles = CType(resources.GetObject("C1TrueDBGrid1.FetchRowStyles"), Boolean)
        Me.C1TrueDBGrid1.FilterBar = CType(resources.GetObject("C1TrueDBGrid1.FilterBar"), Boolean)
        Me.C1TrueDBGrid1.FlatStyle = CType(resources.GetObject("C1TrueDBGrid1.FlatStyle"), C1.Win.C1TrueDBGrid.FlatModeEnum)
        Me.C1TrueDBGrid1.Font = CType(resources.GetObject("C1TrueDBGrid1.Font"), System.Drawing.Font)
        Me.C1TrueDBGrid1.GroupByAreaVisible = CType(resources.GetObject("C1TrueDBGrid1.GroupByAreaVisible"), Boolean)
        Me.C1TrueDBGrid1.GroupByCaption = resources.GetString("C1TrueDBGrid1.GroupByCaption")
        Me.C1TrueDBGrid1.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.C1TrueDBGrid1.ImeMode = CType(resources.GetObject("C1TrueDBGrid1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1TrueDBGrid1.LinesPerRow = CType(resources.GetObject("C1TrueDBGrid1.LinesPerRow"), Integer)
        Me.C1TrueDBGrid1.Location = CType(resources.GetObject("C1TrueDBGrid1.Location"), System.Drawing.Point)
        Me.C1TrueDBGrid1.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.C1TrueDBGrid1.Name = "C1TrueDBGrid1"
        Me.C1TrueDBGrid1.PictureAddnewRow = CType(resources.GetObject("C1TrueDBGrid1.PictureAddnewRow"), System.Drawing.Image)
        Me.C1TrueDBGrid1.PictureCurrentRow = CType(resources.GetObject("C1TrueDBGrid1.PictureCurrentRow"), System.Drawing.Image)
        Me.C1TrueDBGrid1.PictureFilterBar = CType(resources.GetObject("C1TrueDBGrid1.PictureFilterBar"), System.Drawing.Image)
        Me.C1TrueDBGrid1.PictureFooterRow = CType(resources.GetObject("C1TrueDBGrid1.PictureFooterRow"), System.Drawing.Image)
        Me.C1TrueDBGrid1.PictureHeaderRow = CType(resources.GetObject("C1TrueDBGrid1.PictureHeaderRow"), System.Drawing.Image)
        Me.C1TrueDBGrid1.PictureModifiedRow = CType(resources.GetObject("C1TrueDBGrid1.PictureModifiedRow"), System.Drawing.Image)
        Me.C1TrueDBGrid1.PictureStandardRow = CType(resources.GetObject("C1TrueDBGrid1.PictureStandardRow"), System.Drawing.Image)
        Me.C1TrueDBGrid1.PreviewInfo.AllowSizing = CType(resources.GetObject("C1TrueDBGrid1.PreviewInfo.AllowSizing"), Boolean)
        Me.C1TrueDBGrid1.PreviewInfo.Caption = resources.GetString("C1TrueDBGrid1.PreviewInfo.Caption")
        Me.C1TrueDBGrid1.PreviewInfo.Location = CType(resources.GetObject("C1TrueDBGrid1.PreviewInfo.Location"), System.Drawing.Point)
        Me.C1TrueDBGrid1.PreviewInfo.Size = CType(resources.GetObject("C1TrueDBGrid1.PreviewInfo.Size"), System.Drawing.Size)
        Me.C1TrueDBGrid1.PreviewInfo.ToolBars = CType(resources.GetObject("C1TrueDBGrid1.PreviewInfo.ToolBars"), Boolean)
        Me.C1TrueDBGrid1.PreviewInfo.UIStrings.Content = CType(resources.GetObject("C1TrueDBGrid1.PreviewInfo.UIStrings.Content"), String())
        Me.C1TrueDBGrid1.PreviewInfo.ZoomFactor = CType(resources.GetObject("C1TrueDBGrid1.PreviewInfo.ZoomFactor"), Double)
        Me.C1TrueDBGrid1.PrintInfo.MaxRowHeight = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.MaxRowHeight"), Integer)
        Me.C1TrueDBGrid1.PrintInfo.OwnerDrawPageFooter = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.OwnerDrawPageFooter"), Boolean)
        Me.C1TrueDBGrid1.PrintInfo.OwnerDrawPageHeader = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.OwnerDrawPageHeader"), Boolean)
        Me.C1TrueDBGrid1.PrintInfo.PageFooter = resources.GetString("C1TrueDBGrid1.PrintInfo.PageFooter")
        Me.C1TrueDBGrid1.PrintInfo.PageFooterHeight = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.PageFooterHeight"), Integer)
        Me.C1TrueDBGrid1.PrintInfo.PageHeader = resources.GetString("C1TrueDBGrid1.PrintInfo.PageHeader")
        Me.C1TrueDBGrid1.PrintInfo.PageHeaderHeight = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.PageHeaderHeight"), Integer)
        Me.C1TrueDBGrid1.PrintInfo.PrintHorizontalSplits = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.PrintHorizontalSplits"), Boolean)
        Me.C1TrueDBGrid1.PrintInfo.ProgressCaption = resources.GetString("C1TrueDBGrid1.PrintInfo.ProgressCaption")
        Me.C1TrueDBGrid1.PrintInfo.RepeatColumnFooters = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.RepeatColumnFooters"), Boolean)
        Me.C1TrueDBGrid1.PrintInfo.RepeatColumnHeaders = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.RepeatColumnHeaders"), Boolean)
        Me.C1TrueDBGrid1.PrintInfo.RepeatGridHeader = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.RepeatGridHeader"), Boolean)
        Me.C1TrueDBGrid1.PrintInfo.RepeatSplitHeaders = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.RepeatSplitHeaders"), Boolean)
        Me.C1TrueDBGrid1.PrintInfo.ShowOptionsDialog = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.ShowOptionsDialog"), Boolean)
        Me.C1TrueDBGrid1.PrintInfo.ShowProgressForm = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.ShowProgressForm"), Boolean)
        Me.C1TrueDBGrid1.PrintInfo.ShowSelection = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.ShowSelection"), Boolean)
        Me.C1TrueDBGrid1.PrintInfo.UseGridColors = CType(resources.GetObject("C1TrueDBGrid1.PrintInfo.UseGridColors"), Boolean)
        Me.C1TrueDBGrid1.RecordSelectors = CType(resources.GetObject("C1TrueDBGrid1.RecordSelectors"), Boolean)
        Me.C1TrueDBGrid1.RecordSelectorWidth = CType(resources.GetObject("C1TrueDBGrid1.RecordSelectorWidth"), Integer)
        Me.C1TrueDBGrid1.RightToLeft = CType(resources.GetObject("C1TrueDBGrid1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1TrueDBGrid1.RowDivider.Color = CType(resources.GetObject("resource.Color1"), System.Drawing.Color)
        Me.C1TrueDBGrid1.RowDivider.Style = CType(resources.GetObject("resource.Style1"), C1.Win.C1TrueDBGrid.LineStyleEnum)
        Me.C1TrueDBGrid1.RowHeight = CType(resources.GetObject("C1TrueDBGrid1.RowHeight"), Integer)
        Me.C1TrueDBGrid1.RowSubDividerColor = CType(resources.GetObject("C1TrueDBGrid1.RowSubDividerColor"), System.Drawing.Color)
        Me.C1TrueDBGrid1.ScrollTips = CType(resources.GetObject("C1TrueDBGrid1.ScrollTips"), Boolean)
        Me.C1TrueDBGrid1.ScrollTrack = CType(resources.GetObject("C1TrueDBGrid1.ScrollTrack"), Boolean)
        Me.C1TrueDBGrid1.Size = CType(resources.GetObject("C1TrueDBGrid1.Size"), System.Drawing.Size)
        Me.C1TrueDBGrid1.SpringMode = CType(resources.GetObject("C1TrueDBGrid1.SpringMode"), Boolean)
        Me.C1TrueDBGrid1.TabAcrossSplits = CType(resources.GetObject("C1TrueDBGrid1.TabAcrossSplits"), Boolean)
        Me.C1TrueDBGrid1.TabIndex = CType(resources.GetObject("C1TrueDBGrid1.TabIndex"), Integer)
        Me.C1TrueDBGrid1.Text = resources.GetString("C1TrueDBGrid1.Text")
        Me.C1TrueDBGrid1.ViewCaptionWidth = CType(resources.GetObject("C1TrueDBGrid1.ViewCaptionWidth"), Integer)
        Me.C1TrueDBGrid1.ViewColumnWidth = CType(resources.GetObject("C1TrueDBGrid1.ViewColumnWidth"), Integer)
        Me.C1TrueDBGrid1.Visible = CType(resources.GetObject("C1TrueDBGrid1.Visible"), Boolean)
        Me.C1TrueDBGrid1.WrapCellPointer = CType(resources.GetObject("C1TrueDBGrid1.WrapCellPointer"), Boolean)
        Me.C1TrueDBGrid1.PropBag = resources.GetString("C1TrueDBGrid1.PropBag")
        '
        'frmPatrolRoutes
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.C1TrueDBGrid1)
        Me.Controls.Add(Me.C1TDBmain)
        Me.Controls.Add(Me.C1CommandDock1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmPatrolRoutes"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1CommandDock1.ResumeLayout(False)
        CType(Me.C1TDBmain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TrueDBGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
