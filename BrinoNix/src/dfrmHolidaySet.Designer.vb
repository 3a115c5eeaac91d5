Partial Class dfrmHolidaySet
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmHolidaySet))
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.C1TDBMain = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optSatWork2 = New System.Windows.Forms.RadioButton
        Me.optSatWork0 = New System.Windows.Forms.RadioButton
        Me.optSatWork1 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.optSunWork2 = New System.Windows.Forms.RadioButton
        Me.optSunWork0 = New System.Windows.Forms.RadioButton
        Me.optSunWork1 = New System.Windows.Forms.RadioButton
        Me.btnAddHoliday = New System.Windows.Forms.Button
        Me.btnDelHoliday = New System.Windows.Forms.Button
        Me.C1TDBMain2 = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.btnAddNeedWork = New System.Windows.Forms.Button
        Me.btnDelNeedWork = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.C1TDBMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.C1TDBMain2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgTool
        '
        Me.imgTool.ImageSize = CType(resources.GetObject("imgTool.ImageSize"), System.Drawing.Size)
        Me.imgTool.ImageStream = CType(resources.GetObject("imgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTool.TransparentColor = System.Drawing.Color.Transparent
        '
        'C1TDBMain
        '
        Me.C1TDBMain.AccessibleDescription = resources.GetString("C1TDBMain.AccessibleDescription")
        Me.C1TDBMain.AccessibleName = resources.GetString("C1TDBMain.AccessibleName")
        Me.C1TDBMain.AllowAddNew = CType(resources.GetObject("C1TDBMain.AllowAddNew"), Boolean)
        Me.C1TDBMain.AllowArrows = CType(resources.GetObject("C1TDBMain.AllowArrows"), Boolean)
        Me.C1TDBMain.AllowColMove = CType(resources.GetObject("C1TDBMain.AllowColMove"), Boolean)
        Me.C1TDBMain.AllowColSelect = CType(resources.GetObject("C1TDBMain.AllowColSelect"), Boolean)
        Me.C1TDBMain.AllowDelete = CType(resources.GetObject("C1TDBMain.AllowDelete"), Boolean)
        Me.C1TDBMain.AllowDrag = CType(resources.GetObject("C1TDBMain.AllowDrag"), Boolean)
        Me.C1TDBMain.AllowFilter = CType(resources.GetObject("C1TDBMain.AllowFilter"), Boolean)
        Me.C1TDBMain.AllowHorizontalSplit = CType(resources.GetObject("C1TDBMain.AllowHorizontalSplit"), Boolean)
        Me.C1TDBMain.AllowRowSelect = CType(resources.GetObject("C1TDBMain.AllowRowSelect"), Boolean)
        Me.C1TDBMain.AllowSort = CType(resources.GetObject("C1TDBMain.AllowSort"), Boolean)
        Me.C1TDBMain.AllowUpdate = CType(resources.GetObject("C1TDBMain.AllowUpdate"), Boolean)
        Me.C1TDBMain.AllowUpdateOnBlur = CType(resources.GetObject("C1TDBMain.AllowUpdateOnBlur"), Boolean)
        Me.C1TDBMain.AllowVerticalSplit = CType(resources.GetObject("C1TDBMain.AllowVerticalSplit"), Boolean)
        Me.C1TDBMain.AlternatingRows = CType(resources.GetObject("C1TDBMain.AlternatingRows"), Boolean)
        Me.C1TDBMain.Anchor = CType(resources.GetObject("C1TDBMain.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1TDBMain.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.C1TDBMain.BackgroundImage = CType(resources.GetObject("C1TDBMain.BackgroundImage"), System.Drawing.Image)
        Me.C1TDBMain.BorderStyle = CType(resources.GetObject("C1TDBMain.BorderStyle"), System.Windows.Forms.BorderStyle)
        Me.C1TDBMain.Caption = resources.GetString("C1TDBMain.Caption")
        Me.C1TDBMain.CaptionHeight = CType(resources.GetObject("C1TDBMain.CaptionHeight"), Integer)
        Me.C1TDBMain.CellTipsDelay = CType(resources.GetObject("C1TDBMain.CellTipsDelay"), Integer)
        Me.C1TDBMain.CellTipsWidth = CType(resources.GetObject("C1TDBMain.CellTipsWidth"), Integer)
        Me.C1TDBMain.ChildGrid = CType(resources.GetObject("C1TDBMain.ChildGrid"), C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        Me.C1TDBMain.CollapseColor = CType(resources.GetObject("C1TDBMain.CollapseColor"), System.Drawing.Color)
        Me.C1TDBMain.ColumnFooters = CType(resources.GetObject("C1TDBMain.ColumnFooters"), Boolean)
        Me.C1TDBMain.ColumnHeaders = CType(resources.GetObject("C1TDBMain.ColumnHeaders"), Boolean)
        Me.C1TDBMain.DefColWidth = CType(resources.GetObject("C1TDBMain.DefColWidth"), Integer)
        Me.C1TDBMain.Dock = CType(resources.GetObject("C1TDBMain.Dock"), System.Windows.Forms.DockStyle)
        Me.C1TDBMain.EditDropDown = CType(resources.GetObject("C1TDBMain.EditDropDown"), Boolean)
        Me.C1TDBMain.EmptyRows = CType(resources.GetObject("C1TDBMain.EmptyRows"), Boolean)
        Me.C1TDBMain.Enabled = CType(resources.GetObject("C1TDBMain.Enabled"), Boolean)
        Me.C1TDBMain.ExpandColor = CType(resources.GetObject("C1TDBMain.ExpandColor"), System.Drawing.Color)
        Me.C1TDBMain.ExposeCellMode = CType(resources.GetObject("C1TDBMain.ExposeCellMode"), C1.Win.C1TrueDBGrid.ExposeCellModeEnum)
        Me.C1TDBMain.ExtendRightColumn = CType(resources.GetObject("C1TDBMain.ExtendRightColumn"), Boolean)
        Me.C1TDBMain.FetchRowStyles = CType(resources.GetObject("C1TDBMain.FetchRowStyles"), Boolean)
        Me.C1TDBMain.FilterBar = CType(resources.GetObject("C1TDBMain.FilterBar"), Boolean)
        Me.C1TDBMain.FlatStyle = CType(resources.GetObject("C1TDBMain.FlatStyle"), C1.Win.C1TrueDBGrid.FlatModeEnum)
        Me.C1TDBMain.Font = CType(resources.GetObject("C1TDBMain.Font"), System.Drawing.Font)
        Me.C1TDBMain.GroupByAreaVisible = CType(resources.GetObject("C1TDBMain.GroupByAreaVisible"), Boolean)
        Me.C1TDBMain.GroupByCaption = resources.GetString("C1TDBMain.GroupByCaption")
        Me.C1TDBMain.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.C1TDBMain.ImeMode = CType(resources.GetObject("C1TDBMain.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1TDBMain.LinesPerRow = CType(resources.GetObject("C1TDBMain.LinesPerRow"), Integer)
        Me.C1TDBMain.Location = CType(resources.GetObject("C1TDBMain.Location"), System.Drawing.Point)
        Me.C1TDBMain.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.C1TDBMain.Name = "C1TDBMain"
        Me.C1TDBMain.PictureAddnewRow = CType(resources.GetObject("C1TDBMain.PictureAddnewRow"), System.Drawing.Image)
        Me.C1TDBMain.PictureCurrentRow = CType(resources.GetObject("C1TDBMain.PictureCurrentRow"), System.Drawing.Image)
        Me.C1TDBMain.PictureFilterBar = CType(resources.GetObject("C1TDBMain.PictureFilterBar"), System.Drawing.Image)
        Me.C1TDBMain.PictureFooterRow = CType(resources.GetObject("C1TDBMain.PictureFooterRow"), System.Drawing.Image)
        Me.C1TDBMain.PictureHeaderRow = CType(resources.GetObject("C1TDBMain.PictureHeaderRow"), System.Drawing.Image)
        Me.C1TDBMain.PictureModifiedRow = CType(resources.GetObject("C1TDBMain.PictureModifiedRow"), System.Drawing.Image)
        Me.C1TDBMain.PictureStandardRow = CType(resources.GetObject("C1TDBMain.PictureStandardRow"), System.Drawing.Image)
        Me.C1TDBMain.PreviewInfo.AllowSizing = CType(resources.GetObject("C1TDBMain.PreviewInfo.AllowSizing"), Boolean)
        Me.C1TDBMain.PreviewInfo.Caption = resources.GetString("C1TDBMain.PreviewInfo.Caption")
        Me.C1TDBMain.PreviewInfo.Location = CType(resources.GetObject("C1TDBMain.PreviewInfo.Location"), System.Drawing.Point)
        Me.C1TDBMain.PreviewInfo.Size = CType(resources.GetObject("C1TDBMain.PreviewInfo.Size"), System.Drawing.Size)
        Me.C1TDBMain.PreviewInfo.ToolBars = CType(resources.GetObject("C1TDBMain.PreviewInfo.ToolBars"), Boolean)
        Me.C1TDBMain.PreviewInfo.UIStrings.Content = CType(resources.GetObject("C1TDBMain.PreviewInfo.UIStrings.Content"), String())
        Me.C1TDBMain.PreviewInfo.ZoomFactor = CType(resources.GetObject("C1TDBMain.PreviewInfo.ZoomFactor"), Double)
        Me.C1TDBMain.PrintInfo.MaxRowHeight = CType(resources.GetObject("C1TDBMain.PrintInfo.MaxRowHeight"), Integer)
        Me.C1TDBMain.PrintInfo.OwnerDrawPageFooter = CType(resources.GetObject("C1TDBMain.PrintInfo.OwnerDrawPageFooter"), Boolean)
        Me.C1TDBMain.PrintInfo.OwnerDrawPageHeader = CType(resources.GetObject("C1TDBMain.PrintInfo.OwnerDrawPageHeader"), Boolean)
        Me.C1TDBMain.PrintInfo.PageFooter = resources.GetString("C1TDBMain.PrintInfo.PageFooter")
        Me.C1TDBMain.PrintInfo.PageFooterHeight = CType(resources.GetObject("C1TDBMain.PrintInfo.PageFooterHeight"), Integer)
        Me.C1TDBMain.PrintInfo.PageHeader = resources.GetString("C1TDBMain.PrintInfo.PageHeader")
        Me.C1TDBMain.PrintInfo.PageHeaderHeight = CType(resources.GetObject("C1TDBMain.PrintInfo.PageHeaderHeight"), Integer)
        Me.C1TDBMain.PrintInfo.PrintHorizontalSplits = CType(resources.GetObject("C1TDBMain.PrintInfo.PrintHorizontalSplits"), Boolean)
        Me.C1TDBMain.PrintInfo.ProgressCaption = resources.GetString("C1TDBMain.PrintInfo.ProgressCaption")
        Me.C1TDBMain.PrintInfo.RepeatColumnFooters = CType(resources.GetObject("C1TDBMain.PrintInfo.RepeatColumnFooters"), Boolean)
        Me.C1TDBMain.PrintInfo.RepeatColumnHeaders = CType(resources.GetObject("C1TDBMain.PrintInfo.RepeatColumnHeaders"), Boolean)
        Me.C1TDBMain.PrintInfo.RepeatGridHeader = CType(resources.GetObject("C1TDBMain.PrintInfo.RepeatGridHeader"), Boolean)
        Me.C1TDBMain.PrintInfo.RepeatSplitHeaders = CType(resources.GetObject("C1TDBMain.PrintInfo.RepeatSplitHeaders"), Boolean)
        Me.C1TDBMain.PrintInfo.ShowOptionsDialog = CType(resources.GetObject("C1TDBMain.PrintInfo.ShowOptionsDialog"), Boolean)
        Me.C1TDBMain.PrintInfo.ShowProgressForm = CType(resources.GetObject("C1TDBMain.PrintInfo.ShowProgressForm"), Boolean)
        Me.C1TDBMain.PrintInfo.ShowSelection = CType(resources.GetObject("C1TDBMain.PrintInfo.ShowSelection"), Boolean)
        Me.C1TDBMain.PrintInfo.UseGridColors = CType(resources.GetObject("C1TDBMain.PrintInfo.UseGridColors"), Boolean)
        Me.C1TDBMain.RecordSelectors = CType(resources.GetObject("C1TDBMain.RecordSelectors"), Boolean)
        Me.C1TDBMain.RecordSelectorWidth = CType(resources.GetObject("C1TDBMain.RecordSelectorWidth"), Integer)
        Me.C1TDBMain.RightToLeft = CType(resources.GetObject("C1TDBMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1TDBMain.RowDivider.Color = CType(resources.GetObject("resource.Color"), System.Drawing.Color)
        Me.C1TDBMain.RowDivider.Style = CType(resources.GetObject("resource.Style"), C1.Win.C1TrueDBGrid.LineStyleEnum)
        Me.C1TDBMain.RowHeight = CType(resources.GetObject("C1TDBMain.RowHeight"), Integer)
        Me.C1TDBMain.RowSubDividerColor = CType(resources.GetObject("C1TDBMain.RowSubDividerColor"), System.Drawing.Color)
        Me.C1TDBMain.ScrollTips = CType(resources.GetObject("C1TDBMain.ScrollTips"), Boolean)
        Me.C1TDBMain.ScrollTrack = CType(resources.GetObject("C1TDBMain.ScrollTrack"), Boolean)
        Me.C1TDBMain.Size = CType(resources.GetObject("C1TDBMain.Size"), System.Drawing.Size)
        Me.C1TDBMain.SpringMode = CType(resources.GetObject("C1TDBMain.SpringMode"), Boolean)
        Me.C1TDBMain.TabAcrossSplits = CType(resources.GetObject("C1TDBMain.TabAcrossSplits"), Boolean)
        Me.C1TDBMain.TabIndex = CType(resources.GetObject("C1TDBMain.TabIndex"), Integer)
        Me.C1TDBMain.Text = resources.GetString("C1TDBMain.Text")
        Me.C1TDBMain.ViewCaptionWidth = CType(resources.GetObject("C1TDBMain.ViewCaptionWidth"), Integer)
        Me.C1TDBMain.ViewColumnWidth = CType(resources.GetObject("C1TDBMain.ViewColumnWidth"), Integer)
        Me.C1TDBMain.Visible = CType(resources.GetObject("C1TDBMain.Visible"), Boolean)
        Me.C1TDBMain.WrapCellPointer = CType(resources.GetObject("C1TDBMain.WrapCellPointer"), Boolean)
        Me.C1TDBMain.PropBag = resources.GetString("C1TDBMain.PropBag")
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.optSatWork2)
        Me.GroupBox1.Controls.Add(Me.optSatWork0)
        Me.GroupBox1.Controls.Add(Me.optSatWork1)
        Me.GroupBox1.Dock = CType(resources.GetObject("GroupBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox1.Enabled = CType(resources.GetObject("GroupBox1.Enabled"), Boolean)
        Me.GroupBox1.Font = CType(resources.GetObject("GroupBox1.Font"), System.Drawing.Font)
        Me.GroupBox1.ImeMode = CType(resources.GetObject("GroupBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox1.Location = CType(resources.GetObject("GroupBox1.Location"), System.Drawing.Point)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = CType(resources.GetObject("GroupBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox1.Size = CType(resources.GetObject("GroupBox1.Size"), System.Drawing.Size)
        Me.GroupBox1.TabIndex = CType(resources.GetObject("GroupBox1.TabIndex"), Integer)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = resources.GetString("GroupBox1.Text")
        Me.GroupBox1.Visible = CType(resources.GetObject("GroupBox1.Visible"), Boolean)
        '
        'optSatWork2
        '
        Me.optSatWork2.AccessibleDescription = resources.GetString("optSatWork2.AccessibleDescription")
        Me.optSatWork2.AccessibleName = resources.GetString("optSatWork2.AccessibleName")
        Me.optSatWork2.Anchor = CType(resources.GetObject("optSatWork2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optSatWork2.Appearance = CType(resources.GetObject("optSatWork2.Appearance"), System.Windows.Forms.Appearance)
        Me.optSatWork2.BackgroundImage = CType(resources.GetObject("optSatWork2.BackgroundImage"), System.Drawing.Image)
        Me.optSatWork2.CheckAlign = CType(resources.GetObject("optSatWork2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optSatWork2.Dock = CType(resources.GetObject("optSatWork2.Dock"), System.Windows.Forms.DockStyle)
        Me.optSatWork2.Enabled = CType(resources.GetObject("optSatWork2.Enabled"), Boolean)
        Me.optSatWork2.FlatStyle = CType(resources.GetObject("optSatWork2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optSatWork2.Font = CType(resources.GetObject("optSatWork2.Font"), System.Drawing.Font)
        Me.optSatWork2.Image = CType(resources.GetObject("optSatWork2.Image"), System.Drawing.Image)
        Me.optSatWork2.ImageAlign = CType(resources.GetObject("optSatWork2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optSatWork2.ImageIndex = CType(resources.GetObject("optSatWork2.ImageIndex"), Integer)
        Me.optSatWork2.ImeMode = CType(resources.GetObject("optSatWork2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optSatWork2.Location = CType(resources.GetObject("optSatWork2.Location"), System.Drawing.Point)
        Me.optSatWork2.Name = "optSatWork2"
        Me.optSatWork2.RightToLeft = CType(resources.GetObject("optSatWork2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optSatWork2.Size = CType(resources.GetObject("optSatWork2.Size"), System.Drawing.Size)
        Me.optSatWork2.TabIndex = CType(resources.GetObject("optSatWork2.TabIndex"), Integer)
        Me.optSatWork2.Text = resources.GetString("optSatWork2.Text")
        Me.optSatWork2.TextAlign = CType(resources.GetObject("optSatWork2.TextAlign"), System.Drawing.ContentAlignment)
        Me.optSatWork2.Visible = CType(resources.GetObject("optSatWork2.Visible"), Boolean)
        '
        'optSatWork0
        '
        Me.optSatWork0.AccessibleDescription = resources.GetString("optSatWork0.AccessibleDescription")
        Me.optSatWork0.AccessibleName = resources.GetString("optSatWork0.AccessibleName")
        Me.optSatWork0.Anchor = CType(resources.GetObject("optSatWork0.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optSatWork0.Appearance = CType(resources.GetObject("optSatWork0.Appearance"), System.Windows.Forms.Appearance)
        Me.optSatWork0.BackgroundImage = CType(resources.GetObject("optSatWork0.BackgroundImage"), System.Drawing.Image)
        Me.optSatWork0.CheckAlign = CType(resources.GetObject("optSatWork0.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optSatWork0.Checked = True
        Me.optSatWork0.Dock = CType(resources.GetObject("optSatWork0.Dock"), System.Windows.Forms.DockStyle)
        Me.optSatWork0.Enabled = CType(resources.GetObject("optSatWork0.Enabled"), Boolean)
        Me.optSatWork0.FlatStyle = CType(resources.GetObject("optSatWork0.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optSatWork0.Font = CType(resources.GetObject("optSatWork0.Font"), System.Drawing.Font)
        Me.optSatWork0.Image = CType(resources.GetObject("optSatWork0.Image"), System.Drawing.Image)
        Me.optSatWork0.ImageAlign = CType(resources.GetObject("optSatWork0.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optSatWork0.ImageIndex = CType(resources.GetObject("optSatWork0.ImageIndex"), Integer)
        Me.optSatWork0.ImeMode = CType(resources.GetObject("optSatWork0.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optSatWork0.Location = CType(resources.GetObject("optSatWork0.Location"), System.Drawing.Point)
        Me.optSatWork0.Name = "optSatWork0"
        Me.optSatWork0.RightToLeft = CType(resources.GetObject("optSatWork0.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optSatWork0.Size = CType(resources.GetObject("optSatWork0.Size"), System.Drawing.Size)
        Me.optSatWork0.TabIndex = CType(resources.GetObject("optSatWork0.TabIndex"), Integer)
        Me.optSatWork0.TabStop = True
        Me.optSatWork0.Text = resources.GetString("optSatWork0.Text")
        Me.optSatWork0.TextAlign = CType(resources.GetObject("optSatWork0.TextAlign"), System.Drawing.ContentAlignment)
        Me.optSatWork0.Visible = CType(resources.GetObject("optSatWork0.Visible"), Boolean)
        '
        'optSatWork1
        '
        Me.optSatWork1.AccessibleDescription = resources.GetString("optSatWork1.AccessibleDescription")
        Me.optSatWork1.AccessibleName = resources.GetString("optSatWork1.AccessibleName")
        Me.optSatWork1.Anchor = CType(resources.GetObject("optSatWork1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optSatWork1.Appearance = CType(resources.GetObject("optSatWork1.Appearance"), System.Windows.Forms.Appearance)
        Me.optSatWork1.BackgroundImage = CType(resources.GetObject("optSatWork1.BackgroundImage"), System.Drawing.Image)
        Me.optSatWork1.CheckAlign = CType(resources.GetObject("optSatWork1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optSatWork1.Dock = CType(resources.GetObject("optSatWork1.Dock"), System.Windows.Forms.DockStyle)
        Me.optSatWork1.Enabled = CType(resources.GetObject("optSatWork1.Enabled"), Boolean)
        Me.optSatWork1.FlatStyle = CType(resources.GetObject("optSatWork1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optSatWork1.Font = CType(resources.GetObject("optSatWork1.Font"), System.Drawing.Font)
        Me.optSatWork1.Image = CType(resources.GetObject("optSatWork1.Image"), System.Drawing.Image)
        Me.optSatWork1.ImageAlign = CType(resources.GetObject("optSatWork1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optSatWork1.ImageIndex = CType(resources.GetObject("optSatWork1.ImageIndex"), Integer)
        Me.optSatWork1.ImeMode = CType(resources.GetObject("optSatWork1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optSatWork1.Location = CType(resources.GetObject("optSatWork1.Location"), System.Drawing.Point)
        Me.optSatWork1.Name = "optSatWork1"
        Me.optSatWork1.RightToLeft = CType(resources.GetObject("optSatWork1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optSatWork1.Size = CType(resources.GetObject("optSatWork1.Size"), System.Drawing.Size)
        Me.optSatWork1.TabIndex = CType(resources.GetObject("optSatWork1.TabIndex"), Integer)
        Me.optSatWork1.Text = resources.GetString("optSatWork1.Text")
        Me.optSatWork1.TextAlign = CType(resources.GetObject("optSatWork1.TextAlign"), System.Drawing.ContentAlignment)
        Me.optSatWork1.Visible = CType(resources.GetObject("optSatWork1.Visible"), Boolean)
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
        Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.Controls.Add(Me.optSunWork2)
        Me.GroupBox2.Controls.Add(Me.optSunWork0)
        Me.GroupBox2.Controls.Add(Me.optSunWork1)
        Me.GroupBox2.Dock = CType(resources.GetObject("GroupBox2.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox2.Enabled = CType(resources.GetObject("GroupBox2.Enabled"), Boolean)
        Me.GroupBox2.Font = CType(resources.GetObject("GroupBox2.Font"), System.Drawing.Font)
        Me.GroupBox2.ImeMode = CType(resources.GetObject("GroupBox2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox2.Location = CType(resources.GetObject("GroupBox2.Location"), System.Drawing.Point)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = CType(resources.GetObject("GroupBox2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox2.Size = CType(resources.GetObject("GroupBox2.Size"), System.Drawing.Size)
        Me.GroupBox2.TabIndex = CType(resources.GetObject("GroupBox2.TabIndex"), Integer)
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = resources.GetString("GroupBox2.Text")
        Me.GroupBox2.Visible = CType(resources.GetObject("GroupBox2.Visible"), Boolean)
        '
        'optSunWork2
        '
        Me.optSunWork2.AccessibleDescription = resources.GetString("optSunWork2.AccessibleDescription")
        Me.optSunWork2.AccessibleName = resources.GetString("optSunWork2.AccessibleName")
        Me.optSunWork2.Anchor = CType(resources.GetObject("optSunWork2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optSunWork2.Appearance = CType(resources.GetObject("optSunWork2.Appearance"), System.Windows.Forms.Appearance)
        Me.optSunWork2.BackgroundImage = CType(resources.GetObject("optSunWork2.BackgroundImage"), System.Drawing.Image)
        Me.optSunWork2.CheckAlign = CType(resources.GetObject("optSunWork2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optSunWork2.Dock = CType(resources.GetObject("optSunWork2.Dock"), System.Windows.Forms.DockStyle)
        Me.optSunWork2.Enabled = CType(resources.GetObject("optSunWork2.Enabled"), Boolean)
        Me.optSunWork2.FlatStyle = CType(resources.GetObject("optSunWork2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optSunWork2.Font = CType(resources.GetObject("optSunWork2.Font"), System.Drawing.Font)
        Me.optSunWork2.Image = CType(resources.GetObject("optSunWork2.Image"), System.Drawing.Image)
        Me.optSunWork2.ImageAlign = CType(resources.GetObject("optSunWork2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optSunWork2.ImageIndex = CType(resources.GetObject("optSunWork2.ImageIndex"), Integer)
        Me.optSunWork2.ImeMode = CType(resources.GetObject("optSunWork2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optSunWork2.Location = CType(resources.GetObject("optSunWork2.Location"), System.Drawing.Point)
        Me.optSunWork2.Name = "optSunWork2"
        Me.optSunWork2.RightToLeft = CType(resources.GetObject("optSunWork2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optSunWork2.Size = CType(resources.GetObject("optSunWork2.Size"), System.Drawing.Size)
        Me.optSunWork2.TabIndex = CType(resources.GetObject("optSunWork2.TabIndex"), Integer)
        Me.optSunWork2.Text = resources.GetString("optSunWork2.Text")
        Me.optSunWork2.TextAlign = CType(resources.GetObject("optSunWork2.TextAlign"), System.Drawing.ContentAlignment)
        Me.optSunWork2.Visible = CType(resources.GetObject("optSunWork2.Visible"), Boolean)
        '
        'optSunWork0
        '
        Me.optSunWork0.AccessibleDescription = resources.GetString("optSunWork0.AccessibleDescription")
        Me.optSunWork0.AccessibleName = resources.GetString("optSunWork0.AccessibleName")
        Me.optSunWork0.Anchor = CType(resources.GetObject("optSunWork0.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optSunWork0.Appearance = CType(resources.GetObject("optSunWork0.Appearance"), System.Windows.Forms.Appearance)
        Me.optSunWork0.BackgroundImage = CType(resources.GetObject("optSunWork0.BackgroundImage"), System.Drawing.Image)
        Me.optSunWork0.CheckAlign = CType(resources.GetObject("optSunWork0.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optSunWork0.Checked = True
        Me.optSunWork0.Dock = CType(resources.GetObject("optSunWork0.Dock"), System.Windows.Forms.DockStyle)
        Me.optSunWork0.Enabled = CType(resources.GetObject("optSunWork0.Enabled"), Boolean)
        Me.optSunWork0.FlatStyle = CType(resources.GetObject("optSunWork0.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optSunWork0.Font = CType(resources.GetObject("optSunWork0.Font"), System.Drawing.Font)
        Me.optSunWork0.Image = CType(resources.GetObject("optSunWork0.Image"), System.Drawing.Image)
        Me.optSunWork0.ImageAlign = CType(resources.GetObject("optSunWork0.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optSunWork0.ImageIndex = CType(resources.GetObject("optSunWork0.ImageIndex"), Integer)
        Me.optSunWork0.ImeMode = CType(resources.GetObject("optSunWork0.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optSunWork0.Location = CType(resources.GetObject("optSunWork0.Location"), System.Drawing.Point)
        Me.optSunWork0.Name = "optSunWork0"
        Me.optSunWork0.RightToLeft = CType(resources.GetObject("optSunWork0.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optSunWork0.Size = CType(resources.GetObject("optSunWork0.Size"), System.Drawing.Size)
        Me.optSunWork0.TabIndex = CType(resources.GetObject("optSunWork0.TabIndex"), Integer)
        Me.optSunWork0.TabStop = True
        Me.optSunWork0.Text = resources.GetString("optSunWork0.Text")
        Me.optSunWork0.TextAlign = CType(resources.GetObject("optSunWork0.TextAlign"), System.Drawing.ContentAlignment)
        Me.optSunWork0.Visible = CType(resources.GetObject("optSunWork0.Visible"), Boolean)
        '
        'optSunWork1
        '
        Me.optSunWork1.AccessibleDescription = resources.GetString("optSunWork1.AccessibleDescription")
        Me.optSunWork1.AccessibleName = resources.GetString("optSunWork1.AccessibleName")
        Me.optSunWork1.Anchor = CType(resources.GetObject("optSunWork1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.optSunWork1.Appearance = CType(resources.GetObject("optSunWork1.Appearance"), System.Windows.Forms.Appearance)
        Me.optSunWork1.BackgroundImage = CType(resources.GetObject("optSunWork1.BackgroundImage"), System.Drawing.Image)
        Me.optSunWork1.CheckAlign = CType(resources.GetObject("optSunWork1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.optSunWork1.Dock = CType(resources.GetObject("optSunWork1.Dock"), System.Windows.Forms.DockStyle)
        Me.optSunWork1.Enabled = CType(resources.GetObject("optSunWork1.Enabled"), Boolean)
        Me.optSunWork1.FlatStyle = CType(resources.GetObject("optSunWork1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.optSunWork1.Font = CType(resources.GetObject("optSunWork1.Font"), System.Drawing.Font)
        Me.optSunWork1.Image = CType(resources.GetObject("optSunWork1.Image"), System.Drawing.Image)
        Me.optSunWork1.ImageAlign = CType(resources.GetObject("optSunWork1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.optSunWork1.ImageIndex = CType(resources.GetObject("optSunWork1.ImageIndex"), Integer)
        Me.optSunWork1.ImeMode = CType(resources.GetObject("optSunWork1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.optSunWork1.Location = CType(resources.GetObject("optSunWork1.Location"), System.Drawing.Point)
        Me.optSunWork1.Name = "optSunWork1"
        Me.optSunWork1.RightToLeft = CType(resources.GetObject("optSunWork1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.optSunWork1.Size = CType(resources.GetObject("optSunWork1.Size"), System.Drawing.Size)
        Me.optSunWork1.TabIndex = CType(resources.GetObject("optSunWork1.TabIndex"), Integer)
        Me.optSunWork1.Text = resources.GetString("optSunWork1.Text")
        Me.optSunWork1.TextAlign = CType(resources.GetObject("optSunWork1.TextAlign"), System.Drawing.ContentAlignment)
        Me.optSunWork1.Visible = CType(resources.GetObject("optSunWork1.Visible"), Boolean)
        '
        'btnAddHoliday
        '
        Me.btnAddHoliday.AccessibleDescription = resources.GetString("btnAddHoliday.AccessibleDescription")
        Me.btnAddHoliday.AccessibleName = resources.GetString("btnAddHoliday.AccessibleName")
        Me.btnAddHoliday.Anchor = CType(resources.GetObject("btnAddHoliday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddHoliday.BackgroundImage = CType(resources.GetObject("btnAddHoliday.BackgroundImage"), System.Drawing.Image)
        Me.btnAddHoliday.Dock = CType(resources.GetObject("btnAddHoliday.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddHoliday.Enabled = CType(resources.GetObject("btnAddHoliday.Enabled"), Boolean)
        Me.btnAddHoliday.FlatStyle = CType(resources.GetObject("btnAddHoliday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddHoliday.Font = CType(resources.GetObject("btnAddHoliday.Font"), System.Drawing.Font)
        Me.btnAddHoliday.Image = CType(resources.GetObject("btnAddHoliday.Image"), System.Drawing.Image)
        Me.btnAddHoliday.ImageAlign = CType(resources.GetObject("btnAddHoliday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddHoliday.ImageIndex = CType(resources.GetObject("btnAddHoliday.ImageIndex"), Integer)
        Me.btnAddHoliday.ImeMode = CType(resources.GetObject("btnAddHoliday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddHoliday.Location = CType(resources.GetObject("btnAddHoliday.Location"), System.Drawing.Point)
        Me.btnAddHoliday.Name = "btnAddHoliday"
        Me.btnAddHoliday.RightToLeft = CType(resources.GetObject("btnAddHoliday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddHoliday.Size = CType(resources.GetObject("btnAddHoliday.Size"), System.Drawing.Size)
        Me.btnAddHoliday.TabIndex = CType(resources.GetObject("btnAddHoliday.TabIndex"), Integer)
        Me.btnAddHoliday.Text = resources.GetString("btnAddHoliday.Text")
        Me.btnAddHoliday.TextAlign = CType(resources.GetObject("btnAddHoliday.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddHoliday.Visible = CType(resources.GetObject("btnAddHoliday.Visible"), Boolean)
        '
        'btnDelHoliday
        '
        Me.btnDelHoliday.AccessibleDescription = resources.GetString("btnDelHoliday.AccessibleDescription")
        Me.btnDelHoliday.AccessibleName = resources.GetString("btnDelHoliday.AccessibleName")
        Me.btnDelHoliday.Anchor = CType(resources.GetObject("btnDelHoliday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDelHoliday.BackgroundImage = CType(resources.GetObject("btnDelHoliday.BackgroundImage"), System.Drawing.Image)
        Me.btnDelHoliday.Dock = CType(resources.GetObject("btnDelHoliday.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDelHoliday.Enabled = CType(resources.GetObject("btnDelHoliday.Enabled"), Boolean)
        Me.btnDelHoliday.FlatStyle = CType(resources.GetObject("btnDelHoliday.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDelHoliday.Font = CType(resources.GetObject("btnDelHoliday.Font"), System.Drawing.Font)
        Me.btnDelHoliday.Image = CType(resources.GetObject("btnDelHoliday.Image"), System.Drawing.Image)
        Me.btnDelHoliday.ImageAlign = CType(resources.GetObject("btnDelHoliday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDelHoliday.ImageIndex = CType(resources.GetObject("btnDelHoliday.ImageIndex"), Integer)
        Me.btnDelHoliday.ImeMode = CType(resources.GetObject("btnDelHoliday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDelHoliday.Location = CType(resources.GetObject("btnDelHoliday.Location"), System.Drawing.Point)
        Me.btnDelHoliday.Name = "btnDelHoliday"
        Me.btnDelHoliday.RightToLeft = CType(resources.GetObject("btnDelHoliday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDelHoliday.Size = CType(resources.GetObject("btnDelHoliday.Size"), System.Drawing.Size)
        Me.btnDelHoliday.TabIndex = CType(resources.GetObject("btnDelHoliday.TabIndex"), Integer)
        Me.btnDelHoliday.Text = resources.GetString("btnDelHoliday.Text")
        Me.btnDelHoliday.TextAlign = CType(resources.GetObject("btnDelHoliday.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDelHoliday.Visible = CType(resources.GetObject("btnDelHoliday.Visible"), Boolean)
        '
        'C1TDBMain2
        '
        Me.C1TDBMain2.AccessibleDescription = resources.GetString("C1TDBMain2.AccessibleDescription")
        Me.C1TDBMain2.AccessibleName = resources.GetString("C1TDBMain2.AccessibleName")
        Me.C1TDBMain2.AllowAddNew = CType(resources.GetObject("C1TDBMain2.AllowAddNew"), Boolean)
        Me.C1TDBMain2.AllowArrows = CType(resources.GetObject("C1TDBMain2.AllowArrows"), Boolean)
        Me.C1TDBMain2.AllowColMove = CType(resources.GetObject("C1TDBMain2.AllowColMove"), Boolean)
        Me.C1TDBMain2.AllowColSelect = CType(resources.GetObject("C1TDBMain2.AllowColSelect"), Boolean)
        Me.C1TDBMain2.AllowDelete = CType(resources.GetObject("C1TDBMain2.AllowDelete"), Boolean)
        Me.C1TDBMain2.AllowDrag = CType(resources.GetObject("C1TDBMain2.AllowDrag"), Boolean)
        Me.C1TDBMain2.AllowFilter = CType(resources.GetObject("C1TDBMain2.AllowFilter"), Boolean)
        Me.C1TDBMain2.AllowHorizontalSplit = CType(resources.GetObject("C1TDBMain2.AllowHorizontalSplit"), Boolean)
        Me.C1TDBMain2.AllowRowSelect = CType(resources.GetObject("C1TDBMain2.AllowRowSelect"), Boolean)
        Me.C1TDBMain2.AllowSort = CType(resources.GetObject("C1TDBMain2.AllowSort"), Boolean)
        Me.C1TDBMain2.AllowUpdate = CType(resources.GetObject("C1TDBMain2.AllowUpdate"), Boolean)
        Me.C1TDBMain2.AllowUpdateOnBlur = CType(resources.GetObject("C1TDBMain2.AllowUpdateOnBlur"), Boolean)
        Me.C1TDBMain2.AllowVerticalSplit = CType(resources.GetObject("C1TDBMain2.AllowVerticalSplit"), Boolean)
        Me.C1TDBMain2.AlternatingRows = CType(resources.GetObject("C1TDBMain2.AlternatingRows"), Boolean)
        Me.C1TDBMain2.Anchor = CType(resources.GetObject("C1TDBMain2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1TDBMain2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.C1TDBMain2.BackgroundImage = CType(resources.GetObject("C1TDBMain2.BackgroundImage"), System.Drawing.Image)
        Me.C1TDBMain2.BorderStyle = CType(resources.GetObject("C1TDBMain2.BorderStyle"), System.Windows.Forms.BorderStyle)
        Me.C1TDBMain2.Caption = resources.GetString("C1TDBMain2.Caption")
        Me.C1TDBMain2.CaptionHeight = CType(resources.GetObject("C1TDBMain2.CaptionHeight"), Integer)
        Me.C1TDBMain2.CellTipsDelay = CType(resources.GetObject("C1TDBMain2.CellTipsDelay"), Integer)
        Me.C1TDBMain2.CellTipsWidth = CType(resources.GetObject("C1TDBMain2.CellTipsWidth"), Integer)
        Me.C1TDBMain2.ChildGrid = CType(resources.GetObject("C1TDBMain2.ChildGrid"), C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        Me.C1TDBMain2.CollapseColor = CType(resources.GetObject("C1TDBMain2.CollapseColor"), System.Drawing.Color)
        Me.C1TDBMain2.ColumnFooters = CType(resources.GetObject("C1TDBMain2.ColumnFooters"), Boolean)
        Me.C1TDBMain2.ColumnHeaders = CType(resources.GetObject("C1TDBMain2.ColumnHeaders"), Boolean)
        Me.C1TDBMain2.DefColWidth = CType(resources.GetObject("C1TDBMain2.DefColWidth"), Integer)
        Me.C1TDBMain2.Dock = CType(resources.GetObject("C1TDBMain2.Dock"), System.Windows.Forms.DockStyle)
        Me.C1TDBMain2.EditDropDown = CType(resources.GetObject("C1TDBMain2.EditDropDown"), Boolean)
        Me.C1TDBMain2.EmptyRows = CType(resources.GetObject("C1TDBMain2.EmptyRows"), Boolean)
        Me.C1TDBMain2.Enabled = CType(resources.GetObject("C1TDBMain2.Enabled"), Boolean)
        Me.C1TDBMain2.ExpandColor = CType(resources.GetObject("C1TDBMain2.ExpandColor"), System.Drawing.Color)
        Me.C1TDBMain2.ExposeCellMode = CType(resources.GetObject("C1TDBMain2.ExposeCellMode"), C1.Win.C1TrueDBGrid.ExposeCellModeEnum)
        Me.C1TDBMain2.ExtendRightColumn = CType(resources.GetObject("C1TDBMain2.ExtendRightColumn"), Boolean)
        Me.C1TDBMain2.FetchRowStyles = CType(resources.GetObject("C1TDBMain2.FetchRowStyles"), Boolean)
        Me.C1TDBMain2.FilterBar = CType(resources.GetObject("C1TDBMain2.FilterBar"), Boolean)
        Me.C1TDBMain2.FlatStyle = CType(resources.GetObject("C1TDBMain2.FlatStyle"), C1.Win.C1TrueDBGrid.FlatModeEnum)
        Me.C1TDBMain2.Font = CType(resources.GetObject("C1TDBMain2.Font"), System.Drawing.Font)
        Me.C1TDBMain2.GroupByAreaVisible = CType(resources.GetObject("C1TDBMain2.GroupByAreaVisible"), Boolean)
        Me.C1TDBMain2.GroupByCaption = resources.GetString("C1TDBMain2.GroupByCaption")
        Me.C1TDBMain2.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.C1TDBMain2.ImeMode = CType(resources.GetObject("C1TDBMain2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1TDBMain2.LinesPerRow = CType(resources.GetObject("C1TDBMain2.LinesPerRow"), Integer)
        Me.C1TDBMain2.Location = CType(resources.GetObject("C1TDBMain2.Location"), System.Drawing.Point)
        Me.C1TDBMain2.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.C1TDBMain2.Name = "C1TDBMain2"
        Me.C1TDBMain2.PictureAddnewRow = CType(resources.GetObject("C1TDBMain2.PictureAddnewRow"), System.Drawing.Image)
        Me.C1TDBMain2.PictureCurrentRow = CType(resources.GetObject("C1TDBMain2.PictureCurrentRow"), System.Drawing.Image)
        Me.C1TDBMain2.PictureFilterBar = CType(resources.GetObject("C1TDBMain2.PictureFilterBar"), System.Drawing.Image)
        Me.C1TDBMain2.PictureFooterRow = CType(resources.GetObject("C1TDBMain2.PictureFooterRow"), System.Drawing.Image)
        Me.C1TDBMain2.PictureHeaderRow = CType(resources.GetObject("C1TDBMain2.PictureHeaderRow"), System.Drawing.Image)
        Me.C1TDBMain2.PictureModifiedRow = CType(resources.GetObject("C1TDBMain2.PictureModifiedRow"), System.Drawing.Image)
        Me.C1TDBMain2.PictureStandardRow = CType(resources.GetObject("C1TDBMain2.PictureStandardRow"), System.Drawing.Image)
        Me.C1TDBMain2.PreviewInfo.AllowSizing = CType(resources.GetObject("C1TDBMain2.PreviewInfo.AllowSizing"), Boolean)
        Me.C1TDBMain2.PreviewInfo.Caption = resources.GetString("C1TDBMain2.PreviewInfo.Caption")
        Me.C1TDBMain2.PreviewInfo.Location = CType(resources.GetObject("C1TDBMain2.PreviewInfo.Location"), System.Drawing.Point)
        Me.C1TDBMain2.PreviewInfo.Size = CType(resources.GetObject("C1TDBMain2.PreviewInfo.Size"), System.Drawing.Size)
        Me.C1TDBMain2.PreviewInfo.ToolBars = CType(resources.GetObject("C1TDBMain2.PreviewInfo.ToolBars"), Boolean)
        Me.C1TDBMain2.PreviewInfo.UIStrings.Content = CType(resources.GetObject("C1TDBMain2.PreviewInfo.UIStrings.Content"), String())
        Me.C1TDBMain2.PreviewInfo.ZoomFactor = CType(resources.GetObject("C1TDBMain2.PreviewInfo.ZoomFactor"), Double)
        Me.C1TDBMain2.PrintInfo.MaxRowHeight = CType(resources.GetObject("C1TDBMain2.PrintInfo.MaxRowHeight"), Integer)
        Me.C1TDBMain2.PrintInfo.OwnerDrawPageFooter = CType(resources.GetObject("C1TDBMain2.PrintInfo.OwnerDrawPageFooter"), Boolean)
        Me.C1TDBMain2.PrintInfo.OwnerDrawPageHeader = CType(resources.GetObject("C1TDBMain2.PrintInfo.OwnerDrawPageHeader"), Boolean)
        Me.C1TDBMain2.PrintInfo.PageFooter = resources.GetString("C1TDBMain2.PrintInfo.PageFooter")
        Me.C1TDBMain2.PrintInfo.PageFooterHeight = CType(resources.GetObject("C1TDBMain2.PrintInfo.PageFooterHeight"), Integer)
        Me.C1TDBMain2.PrintInfo.PageHeader = resources.GetString("C1TDBMain2.PrintInfo.PageHeader")
        Me.C1TDBMain2.PrintInfo.PageHeaderHeight = CType(resources.GetObject("C1TDBMain2.PrintInfo.PageHeaderHeight"), Integer)
        Me.C1TDBMain2.PrintInfo.PrintHorizontalSplits = CType(resources.GetObject("C1TDBMain2.PrintInfo.PrintHorizontalSplits"), Boolean)
        Me.C1TDBMain2.PrintInfo.ProgressCaption = resources.GetString("C1TDBMain2.PrintInfo.ProgressCaption")
        Me.C1TDBMain2.PrintInfo.RepeatColumnFooters = CType(resources.GetObject("C1TDBMain2.PrintInfo.RepeatColumnFooters"), Boolean)
        Me.C1TDBMain2.PrintInfo.RepeatColumnHeaders = CType(resources.GetObject("C1TDBMain2.PrintInfo.RepeatColumnHeaders"), Boolean)
        Me.C1TDBMain2.PrintInfo.RepeatGridHeader = CType(resources.GetObject("C1TDBMain2.PrintInfo.RepeatGridHeader"), Boolean)
        Me.C1TDBMain2.PrintInfo.RepeatSplitHeaders = CType(resources.GetObject("C1TDBMain2.PrintInfo.RepeatSplitHeaders"), Boolean)
        Me.C1TDBMain2.PrintInfo.ShowOptionsDialog = CType(resources.GetObject("C1TDBMain2.PrintInfo.ShowOptionsDialog"), Boolean)
        Me.C1TDBMain2.PrintInfo.ShowProgressForm = CType(resources.GetObject("C1TDBMain2.PrintInfo.ShowProgressForm"), Boolean)
        Me.C1TDBMain2.PrintInfo.ShowSelection = CType(resources.GetObject("C1TDBMain2.PrintInfo.ShowSelection"), Boolean)
        Me.C1TDBMain2.PrintInfo.UseGridColors = CType(resources.GetObject("C1TDBMain2.PrintInfo.UseGridColors"), Boolean)
        Me.C1TDBMain2.RecordSelectors = CType(resources.GetObject("C1TDBMain2.RecordSelectors"), Boolean)
        Me.C1TDBMain2.RecordSelectorWidth = CType(resources.GetObject("C1TDBMain2.RecordSelectorWidth"), Integer)
        Me.C1TDBMain2.RightToLeft = CType(resources.GetObject("C1TDBMain2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1TDBMain2.RowDivider.Color = CType(resources.GetObject("resource.Color1"), System.Drawing.Color)
        Me.C1TDBMain2.RowDivider.Style = CType(resources.GetObject("resource.Style1"), C1.Win.C1TrueDBGrid.LineStyleEnum)
        Me.C1TDBMain2.RowHeight = CType(resources.GetObject("C1TDBMain2.RowHeight"), Integer)
        Me.C1TDBMain2.RowSubDividerColor = CType(resources.GetObject("C1TDBMain2.RowSubDividerColor"), System.Drawing.Color)
        Me.C1TDBMain2.ScrollTips = CType(resources.GetObject("C1TDBMain2.ScrollTips"), Boolean)
        Me.C1TDBMain2.ScrollTrack = CType(resources.GetObject("C1TDBMain2.ScrollTrack"), Boolean)
        Me.C1TDBMain2.Size = CType(resources.GetObject("C1TDBMain2.Size"), System.Drawing.Size)
        Me.C1TDBMain2.SpringMode = CType(resources.GetObject("C1TDBMain2.SpringMode"), Boolean)
        Me.C1TDBMain2.TabAcrossSplits = CType(resources.GetObject("C1TDBMain2.TabAcrossSplits"), Boolean)
        Me.C1TDBMain2.TabIndex = CType(resources.GetObject("C1TDBMain2.TabIndex"), Integer)
        Me.C1TDBMain2.Text = resources.GetString("C1TDBMain2.Text")
        Me.C1TDBMain2.ViewCaptionWidth = CType(resources.GetObject("C1TDBMain2.ViewCaptionWidth"), Integer)
        Me.C1TDBMain2.ViewColumnWidth = CType(resources.GetObject("C1TDBMain2.ViewColumnWidth"), Integer)
        Me.C1TDBMain2.Visible = CType(resources.GetObject("C1TDBMain2.Visible"), Boolean)
        Me.C1TDBMain2.WrapCellPointer = CType(resources.GetObject("C1TDBMain2.WrapCellPointer"), Boolean)
        Me.C1TDBMain2.PropBag = resources.GetString("C1TDBMain2.PropBag")
        '
        'btnAddNeedWork
        '
        Me.btnAddNeedWork.AccessibleDescription = resources.GetString("btnAddNeedWork.AccessibleDescription")
        Me.btnAddNeedWork.AccessibleName = resources.GetString("btnAddNeedWork.AccessibleName")
        Me.btnAddNeedWork.Anchor = CType(resources.GetObject("btnAddNeedWork.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddNeedWork.BackgroundImage = CType(resources.GetObject("btnAddNeedWork.BackgroundImage"), System.Drawing.Image)
        Me.btnAddNeedWork.Dock = CType(resources.GetObject("btnAddNeedWork.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddNeedWork.Enabled = CType(resources.GetObject("btnAddNeedWork.Enabled"), Boolean)
        Me.btnAddNeedWork.FlatStyle = CType(resources.GetObject("btnAddNeedWork.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddNeedWork.Font = CType(resources.GetObject("btnAddNeedWork.Font"), System.Drawing.Font)
        Me.btnAddNeedWork.Image = CType(resources.GetObject("btnAddNeedWork.Image"), System.Drawing.Image)
        Me.btnAddNeedWork.ImageAlign = CType(resources.GetObject("btnAddNeedWork.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddNeedWork.ImageIndex = CType(resources.GetObject("btnAddNeedWork.ImageIndex"), Integer)
        Me.btnAddNeedWork.ImeMode = CType(resources.GetObject("btnAddNeedWork.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddNeedWork.Location = CType(resources.GetObject("btnAddNeedWork.Location"), System.Drawing.Point)
        Me.btnAddNeedWork.Name = "btnAddNeedWork"
        Me.btnAddNeedWork.RightToLeft = CType(resources.GetObject("btnAddNeedWork.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddNeedWork.Size = CType(resources.GetObject("btnAddNeedWork.Size"), System.Drawing.Size)
        Me.btnAddNeedWork.TabIndex = CType(resources.GetObject("btnAddNeedWork.TabIndex"), Integer)
        Me.btnAddNeedWork.Text = resources.GetString("btnAddNeedWork.Text")
        Me.btnAddNeedWork.TextAlign = CType(resources.GetObject("btnAddNeedWork.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddNeedWork.Visible = CType(resources.GetObject("btnAddNeedWork.Visible"), Boolean)
        '
        'btnDelNeedWork
        '
        Me.btnDelNeedWork.AccessibleDescription = resources.GetString("btnDelNeedWork.AccessibleDescription")
        Me.btnDelNeedWork.AccessibleName = resources.GetString("btnDelNeedWork.AccessibleName")
        Me.btnDelNeedWork.Anchor = CType(resources.GetObject("btnDelNeedWork.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDelNeedWork.BackgroundImage = CType(resources.GetObject("btnDelNeedWork.BackgroundImage"), System.Drawing.Image)
        Me.btnDelNeedWork.Dock = CType(resources.GetObject("btnDelNeedWork.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDelNeedWork.Enabled = CType(resources.GetObject("btnDelNeedWork.Enabled"), Boolean)
        Me.btnDelNeedWork.FlatStyle = CType(resources.GetObject("btnDelNeedWork.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDelNeedWork.Font = CType(resources.GetObject("btnDelNeedWork.Font"), System.Drawing.Font)
        Me.btnDelNeedWork.Image = CType(resources.GetObject("btnDelNeedWork.Image"), System.Drawing.Image)
        Me.btnDelNeedWork.ImageAlign = CType(resources.GetObject("btnDelNeedWork.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDelNeedWork.ImageIndex = CType(resources.GetObject("btnDelNeedWork.ImageIndex"), Integer)
        Me.btnDelNeedWork.ImeMode = CType(resources.GetObject("btnDelNeedWork.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDelNeedWork.Location = CType(resources.GetObject("btnDelNeedWork.Location"), System.Drawing.Point)
        Me.btnDelNeedWork.Name = "btnDelNeedWork"
        Me.btnDelNeedWork.RightToLeft = CType(resources.GetObject("btnDelNeedWork.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDelNeedWork.Size = CType(resources.GetObject("btnDelNeedWork.Size"), System.Drawing.Size)
        Me.btnDelNeedWork.TabIndex = CType(resources.GetObject("btnDelNeedWork.TabIndex"), Integer)
        Me.btnDelNeedWork.Text = resources.GetString("btnDelNeedWork.Text")
        Me.btnDelNeedWork.TextAlign = CType(resources.GetObject("btnDelNeedWork.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDelNeedWork.Visible = CType(resources.GetObject("btnDelNeedWork.Visible"), Boolean)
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
        'dfrmHolidaySet
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnAddHoliday)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnDelHoliday)
        Me.Controls.Add(Me.C1TDBMain2)
        Me.Controls.Add(Me.btnAddNeedWork)
        Me.Controls.Add(Me.btnDelNeedWork)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.C1TDBMain)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmHolidaySet"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.C1TDBMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.C1TDBMain2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgTool As System.Windows.Forms.ImageList
    Friend WithEvents C1TDBMain As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optSatWork0 As System.Windows.Forms.RadioButton
    Friend WithEvents optSatWork1 As System.Windows.Forms.RadioButton
    Friend WithEvents optSatWork2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optSunWork0 As System.Windows.Forms.RadioButton
    Friend WithEvents optSunWork1 As System.Windows.Forms.RadioButton
    Friend WithEvents optSunWork2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnAddNeedWork As System.Windows.Forms.Button
    Friend WithEvents C1TDBMain2 As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnDelNeedWork As System.Windows.Forms.Button
    Friend WithEvents btnAddHoliday As System.Windows.Forms.Button
    Friend WithEvents btnDelHoliday As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
