Partial Class dfrmOperatorMode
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
    Friend WithEvents C1TDBMain2 As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnReadAllOff As System.Windows.Forms.Button
    Friend WithEvents btnFullControOff As System.Windows.Forms.Button
    Friend WithEvents btnReadOn As System.Windows.Forms.Button
    Friend WithEvents btnFullControlOn As System.Windows.Forms.Button

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmOperatorMode))
        Me.C1TDBMain2 = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnReadAllOff = New System.Windows.Forms.Button
        Me.btnFullControOff = New System.Windows.Forms.Button
        Me.btnReadOn = New System.Windows.Forms.Button
        Me.btnFullControlOn = New System.Windows.Forms.Button
        CType(Me.C1TDBMain2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.C1TDBMain2.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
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
        Me.C1TDBMain2.RowDivider.Color = CType(resources.GetObject("resource.Color"), System.Drawing.Color)
        Me.C1TDBMain2.RowDivider.Style = CType(resources.GetObject("resource.Style"), C1.Win.C1TrueDBGrid.LineStyleEnum)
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
        'btnReadAllOff
        '
        Me.btnReadAllOff.AccessibleDescription = resources.GetString("btnReadAllOff.AccessibleDescription")
        Me.btnReadAllOff.AccessibleName = resources.GetString("btnReadAllOff.AccessibleName")
        Me.btnReadAllOff.Anchor = CType(resources.GetObject("btnReadAllOff.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnReadAllOff.BackgroundImage = CType(resources.GetObject("btnReadAllOff.BackgroundImage"), System.Drawing.Image)
        Me.btnReadAllOff.Dock = CType(resources.GetObject("btnReadAllOff.Dock"), System.Windows.Forms.DockStyle)
        Me.btnReadAllOff.Enabled = CType(resources.GetObject("btnReadAllOff.Enabled"), Boolean)
        Me.btnReadAllOff.FlatStyle = CType(resources.GetObject("btnReadAllOff.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnReadAllOff.Font = CType(resources.GetObject("btnReadAllOff.Font"), System.Drawing.Font)
        Me.btnReadAllOff.Image = CType(resources.GetObject("btnReadAllOff.Image"), System.Drawing.Image)
        Me.btnReadAllOff.ImageAlign = CType(resources.GetObject("btnReadAllOff.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnReadAllOff.ImageIndex = CType(resources.GetObject("btnReadAllOff.ImageIndex"), Integer)
        Me.btnReadAllOff.ImeMode = CType(resources.GetObject("btnReadAllOff.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnReadAllOff.Location = CType(resources.GetObject("btnReadAllOff.Location"), System.Drawing.Point)
        Me.btnReadAllOff.Name = "btnReadAllOff"
        Me.btnReadAllOff.RightToLeft = CType(resources.GetObject("btnReadAllOff.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnReadAllOff.Size = CType(resources.GetObject("btnReadAllOff.Size"), System.Drawing.Size)
        Me.btnReadAllOff.TabIndex = CType(resources.GetObject("btnReadAllOff.TabIndex"), Integer)
        Me.btnReadAllOff.Text = resources.GetString("btnReadAllOff.Text")
        Me.btnReadAllOff.TextAlign = CType(resources.GetObject("btnReadAllOff.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnReadAllOff.Visible = CType(resources.GetObject("btnReadAllOff.Visible"), Boolean)
        '
        'btnFullControOff
        '
        Me.btnFullControOff.AccessibleDescription = resources.GetString("btnFullControOff.AccessibleDescription")
        Me.btnFullControOff.AccessibleName = resources.GetString("btnFullControOff.AccessibleName")
        Me.btnFullControOff.Anchor = CType(resources.GetObject("btnFullControOff.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnFullControOff.BackgroundImage = CType(resources.GetObject("btnFullControOff.BackgroundImage"), System.Drawing.Image)
        Me.btnFullControOff.Dock = CType(resources.GetObject("btnFullControOff.Dock"), System.Windows.Forms.DockStyle)
        Me.btnFullControOff.Enabled = CType(resources.GetObject("btnFullControOff.Enabled"), Boolean)
        Me.btnFullControOff.FlatStyle = CType(resources.GetObject("btnFullControOff.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnFullControOff.Font = CType(resources.GetObject("btnFullControOff.Font"), System.Drawing.Font)
        Me.btnFullControOff.Image = CType(resources.GetObject("btnFullControOff.Image"), System.Drawing.Image)
        Me.btnFullControOff.ImageAlign = CType(resources.GetObject("btnFullControOff.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnFullControOff.ImageIndex = CType(resources.GetObject("btnFullControOff.ImageIndex"), Integer)
        Me.btnFullControOff.ImeMode = CType(resources.GetObject("btnFullControOff.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnFullControOff.Location = CType(resources.GetObject("btnFullControOff.Location"), System.Drawing.Point)
        Me.btnFullControOff.Name = "btnFullControOff"
        Me.btnFullControOff.RightToLeft = CType(resources.GetObject("btnFullControOff.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnFullControOff.Size = CType(resources.GetObject("btnFullControOff.Size"), System.Drawing.Size)
        Me.btnFullControOff.TabIndex = CType(resources.GetObject("btnFullControOff.TabIndex"), Integer)
        Me.btnFullControOff.Text = resources.GetString("btnFullControOff.Text")
        Me.btnFullControOff.TextAlign = CType(resources.GetObject("btnFullControOff.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnFullControOff.Visible = CType(resources.GetObject("btnFullControOff.Visible"), Boolean)
        '
        'btnReadOn
        '
        Me.btnReadOn.AccessibleDescription = resources.GetString("btnReadOn.AccessibleDescription")
        Me.btnReadOn.AccessibleName = resources.GetString("btnReadOn.AccessibleName")
        Me.btnReadOn.Anchor = CType(resources.GetObject("btnReadOn.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnReadOn.BackgroundImage = CType(resources.GetObject("btnReadOn.BackgroundImage"), System.Drawing.Image)
        Me.btnReadOn.Dock = CType(resources.GetObject("btnReadOn.Dock"), System.Windows.Forms.DockStyle)
        Me.btnReadOn.Enabled = CType(resources.GetObject("btnReadOn.Enabled"), Boolean)
        Me.btnReadOn.FlatStyle = CType(resources.GetObject("btnReadOn.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnReadOn.Font = CType(resources.GetObject("btnReadOn.Font"), System.Drawing.Font)
        Me.btnReadOn.Image = CType(resources.GetObject("btnReadOn.Image"), System.Drawing.Image)
        Me.btnReadOn.ImageAlign = CType(resources.GetObject("btnReadOn.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnReadOn.ImageIndex = CType(resources.GetObject("btnReadOn.ImageIndex"), Integer)
        Me.btnReadOn.ImeMode = CType(resources.GetObject("btnReadOn.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnReadOn.Location = CType(resources.GetObject("btnReadOn.Location"), System.Drawing.Point)
        Me.btnReadOn.Name = "btnReadOn"
        Me.btnReadOn.RightToLeft = CType(resources.GetObject("btnReadOn.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnReadOn.Size = CType(resources.GetObject("btnReadOn.Size"), System.Drawing.Size)
        Me.btnReadOn.TabIndex = CType(resources.GetObject("btnReadOn.TabIndex"), Integer)
        Me.btnReadOn.Text = resources.GetString("btnReadOn.Text")
        Me.btnReadOn.TextAlign = CType(resources.GetObject("btnReadOn.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnReadOn.Visible = CType(resources.GetObject("btnReadOn.Visible"), Boolean)
        '
        'btnFullControlOn
        '
        Me.btnFullControlOn.AccessibleDescription = resources.GetString("btnFullControlOn.AccessibleDescription")
        Me.btnFullControlOn.AccessibleName = resources.GetString("btnFullControlOn.AccessibleName")
        Me.btnFullControlOn.Anchor = CType(resources.GetObject("btnFullControlOn.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnFullControlOn.BackgroundImage = CType(resources.GetObject("btnFullControlOn.BackgroundImage"), System.Drawing.Image)
        Me.btnFullControlOn.Dock = CType(resources.GetObject("btnFullControlOn.Dock"), System.Windows.Forms.DockStyle)
        Me.btnFullControlOn.Enabled = CType(resources.GetObject("btnFullControlOn.Enabled"), Boolean)
        Me.btnFullControlOn.FlatStyle = CType(resources.GetObject("btnFullControlOn.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnFullControlOn.Font = CType(resources.GetObject("btnFullControlOn.Font"), System.Drawing.Font)
        Me.btnFullControlOn.Image = CType(resources.GetObject("btnFullControlOn.Image"), System.Drawing.Image)
        Me.btnFullControlOn.ImageAlign = CType(resources.GetObject("btnFullControlOn.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnFullControlOn.ImageIndex = CType(resources.GetObject("btnFullControlOn.ImageIndex"), Integer)
        Me.btnFullControlOn.ImeMode = CType(resources.GetObject("btnFullControlOn.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnFullControlOn.Location = CType(resources.GetObject("btnFullControlOn.Location"), System.Drawing.Point)
        Me.btnFullControlOn.Name = "btnFullControlOn"
        Me.btnFullControlOn.RightToLeft = CType(resources.GetObject("btnFullControlOn.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnFullControlOn.Size = CType(resources.GetObject("btnFullControlOn.Size"), System.Drawing.Size)
        Me.btnFullControlOn.TabIndex = CType(resources.GetObject("btnFullControlOn.TabIndex"), Integer)
        Me.btnFullControlOn.Text = resources.GetString("btnFullControlOn.Text")
        Me.btnFullControlOn.TextAlign = CType(resources.GetObject("btnFullControlOn.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnFullControlOn.Visible = CType(resources.GetObject("btnFullControlOn.Visible"), Boolean)
        '
        'dfrmOperatorMode
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.btnReadAllOff)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.C1TDBMain2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnFullControOff)
        Me.Controls.Add(Me.btnReadOn)
        Me.Controls.Add(Me.btnFullControlOn)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmOperatorMode"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.C1TDBMain2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
