Partial Class dfrmCameraManage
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

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmCameraManage))
		Me.btnClose = New System.Windows.Forms.Button
		Me.C1TDBCamera = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.lblRatio = New System.Windows.Forms.Label
		Me.btnNewCamera = New System.Windows.Forms.Button
		Me.btnEditCamera = New System.Windows.Forms.Button
		Me.btnDeleteCamera = New System.Windows.Forms.Button
		Me.btnCameraServerSearch = New System.Windows.Forms.Button
		Me.Button2 = New System.Windows.Forms.Button
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.chkOnlyCapturePhoto = New System.Windows.Forms.CheckBox
		Me.C1TDBReaderCamera = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
		Me.btnSelectCamera = New System.Windows.Forms.Button
		Me.btnReloadCamera = New System.Windows.Forms.Button
		Me.Button1 = New System.Windows.Forms.Button
		Me.btnDeleteJpgAvi = New System.Windows.Forms.Button
		Me.btnSetVideoIP = New System.Windows.Forms.Button
		Me.btnSetDirectory = New System.Windows.Forms.Button
		CType(Me.C1TDBCamera, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		CType(Me.C1TDBReaderCamera, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'btnClose
		'
		Me.btnClose.AccessibleDescription = resources.GetString("btnClose.AccessibleDescription")
		Me.btnClose.AccessibleName = resources.GetString("btnClose.AccessibleName")
		Me.btnClose.Anchor = CType(resources.GetObject("btnClose.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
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
		'C1TDBCamera
		'
		Me.C1TDBCamera.AccessibleDescription = resources.GetString("C1TDBCamera.AccessibleDescription")
		Me.C1TDBCamera.AccessibleName = resources.GetString("C1TDBCamera.AccessibleName")
		Me.C1TDBCamera.AllowAddNew = CType(resources.GetObject("C1TDBCamera.AllowAddNew"), Boolean)
		Me.C1TDBCamera.AllowArrows = CType(resources.GetObject("C1TDBCamera.AllowArrows"), Boolean)
		Me.C1TDBCamera.AllowColMove = CType(resources.GetObject("C1TDBCamera.AllowColMove"), Boolean)
		Me.C1TDBCamera.AllowColSelect = CType(resources.GetObject("C1TDBCamera.AllowColSelect"), Boolean)
		Me.C1TDBCamera.AllowDelete = CType(resources.GetObject("C1TDBCamera.AllowDelete"), Boolean)
		Me.C1TDBCamera.AllowDrag = CType(resources.GetObject("C1TDBCamera.AllowDrag"), Boolean)
		Me.C1TDBCamera.AllowFilter = CType(resources.GetObject("C1TDBCamera.AllowFilter"), Boolean)
		Me.C1TDBCamera.AllowHorizontalSplit = CType(resources.GetObject("C1TDBCamera.AllowHorizontalSplit"), Boolean)
		Me.C1TDBCamera.AllowRowSelect = CType(resources.GetObject("C1TDBCamera.AllowRowSelect"), Boolean)
		Me.C1TDBCamera.AllowSort = CType(resources.GetObject("C1TDBCamera.AllowSort"), Boolean)
		Me.C1TDBCamera.AllowUpdate = CType(resources.GetObject("C1TDBCamera.AllowUpdate"), Boolean)
		Me.C1TDBCamera.AllowUpdateOnBlur = CType(resources.GetObject("C1TDBCamera.AllowUpdateOnBlur"), Boolean)
		Me.C1TDBCamera.AllowVerticalSplit = CType(resources.GetObject("C1TDBCamera.AllowVerticalSplit"), Boolean)
		Me.C1TDBCamera.AlternatingRows = CType(resources.GetObject("C1TDBCamera.AlternatingRows"), Boolean)
		Me.C1TDBCamera.Anchor = CType(resources.GetObject("C1TDBCamera.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.C1TDBCamera.BackColor = System.Drawing.Color.White
		Me.C1TDBCamera.BackgroundImage = CType(resources.GetObject("C1TDBCamera.BackgroundImage"), System.Drawing.Image)
		Me.C1TDBCamera.BorderStyle = CType(resources.GetObject("C1TDBCamera.BorderStyle"), System.Windows.Forms.BorderStyle)
		Me.C1TDBCamera.Caption = resources.GetString("C1TDBCamera.Caption")
		Me.C1TDBCamera.CaptionHeight = CType(resources.GetObject("C1TDBCamera.CaptionHeight"), Integer)
		Me.C1TDBCamera.CellTipsDelay = CType(resources.GetObject("C1TDBCamera.CellTipsDelay"), Integer)
		Me.C1TDBCamera.CellTipsWidth = CType(resources.GetObject("C1TDBCamera.CellTipsWidth"), Integer)
		Me.C1TDBCamera.ChildGrid = CType(resources.GetObject("C1TDBCamera.ChildGrid"), C1.Win.C1TrueDBGrid.C1TrueDBGrid)
		Me.C1TDBCamera.CollapseColor = CType(resources.GetObject("C1TDBCamera.CollapseColor"), System.Drawing.Color)
		Me.C1TDBCamera.ColumnFooters = CType(resources.GetObject("C1TDBCamera.ColumnFooters"), Boolean)
		Me.C1TDBCamera.ColumnHeaders = CType(resources.GetObject("C1TDBCamera.ColumnHeaders"), Boolean)
		Me.C1TDBCamera.DefColWidth = CType(resources.GetObject("C1TDBCamera.DefColWidth"), Integer)
		Me.C1TDBCamera.Dock = CType(resources.GetObject("C1TDBCamera.Dock"), System.Windows.Forms.DockStyle)
		Me.C1TDBCamera.EditDropDown = CType(resources.GetObject("C1TDBCamera.EditDropDown"), Boolean)
		Me.C1TDBCamera.EmptyRows = CType(resources.GetObject("C1TDBCamera.EmptyRows"), Boolean)
		Me.C1TDBCamera.Enabled = CType(resources.GetObject("C1TDBCamera.Enabled"), Boolean)
		Me.C1TDBCamera.ExpandColor = CType(resources.GetObject("C1TDBCamera.ExpandColor"), System.Drawing.Color)
		Me.C1TDBCamera.ExposeCellMode = CType(resources.GetObject("C1TDBCamera.ExposeCellMode"), C1.Win.C1TrueDBGrid.ExposeCellModeEnum)
		Me.C1TDBCamera.ExtendRightColumn = CType(resources.GetObject("C1TDBCamera.ExtendRightColumn"), Boolean)
		Me.C1TDBCamera.FetchRowStyles = CType(resources.GetObject("C1TDBCamera.FetchRowStyles"), Boolean)
		Me.C1TDBCamera.FilterBar = CType(resources.GetObject("C1TDBCamera.FilterBar"), Boolean)
		Me.C1TDBCamera.FlatStyle = CType(resources.GetObject("C1TDBCamera.FlatStyle"), C1.Win.C1TrueDBGrid.FlatModeEnum)
		Me.C1TDBCamera.Font = CType(resources.GetObject("C1TDBCamera.Font"), System.Drawing.Font)
		Me.C1TDBCamera.GroupByAreaVisible = CType(resources.GetObject("C1TDBCamera.GroupByAreaVisible"), Boolean)
		Me.C1TDBCamera.GroupByCaption = resources.GetString("C1TDBCamera.GroupByCaption")
		Me.C1TDBCamera.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
		Me.C1TDBCamera.ImeMode = CType(resources.GetObject("C1TDBCamera.ImeMode"), System.Windows.Forms.ImeMode)
		Me.C1TDBCamera.LinesPerRow = CType(resources.GetObject("C1TDBCamera.LinesPerRow"), Integer)
		Me.C1TDBCamera.Location = CType(resources.GetObject("C1TDBCamera.Location"), System.Drawing.Point)
		Me.C1TDBCamera.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
		Me.C1TDBCamera.Name = "C1TDBCamera"
		Me.C1TDBCamera.PictureAddnewRow = CType(resources.GetObject("C1TDBCamera.PictureAddnewRow"), System.Drawing.Image)
		Me.C1TDBCamera.PictureCurrentRow = CType(resources.GetObject("C1TDBCamera.PictureCurrentRow"), System.Drawing.Image)
		Me.C1TDBCamera.PictureFilterBar = CType(resources.GetObject("C1TDBCamera.PictureFilterBar"), System.Drawing.Image)
		Me.C1TDBCamera.PictureFooterRow = CType(resources.GetObject("C1TDBCamera.PictureFooterRow"), System.Drawing.Image)
		Me.C1TDBCamera.PictureHeaderRow = CType(resources.GetObject("C1TDBCamera.PictureHeaderRow"), System.Drawing.Image)
		Me.C1TDBCamera.PictureModifiedRow = CType(resources.GetObject("C1TDBCamera.PictureModifiedRow"), System.Drawing.Image)
		Me.C1TDBCamera.PictureStandardRow = CType(resources.GetObject("C1TDBCamera.PictureStandardRow"), System.Drawing.Image)
		Me.C1TDBCamera.PreviewInfo.AllowSizing = CType(resources.GetObject("C1TDBCamera.PreviewInfo.AllowSizing"), Boolean)
		Me.C1TDBCamera.PreviewInfo.Caption = resources.GetString("C1TDBCamera.PreviewInfo.Caption")
		Me.C1TDBCamera.PreviewInfo.Location = CType(resources.GetObject("C1TDBCamera.PreviewInfo.Location"), System.Drawing.Point)
		Me.C1TDBCamera.PreviewInfo.Size = CType(resources.GetObject("C1TDBCamera.PreviewInfo.Size"), System.Drawing.Size)
		Me.C1TDBCamera.PreviewInfo.ToolBars = CType(resources.GetObject("C1TDBCamera.PreviewInfo.ToolBars"), Boolean)
		Me.C1TDBCamera.PreviewInfo.UIStrings.Content = CType(resources.GetObject("C1TDBCamera.PreviewInfo.UIStrings.Content"), String())
		Me.C1TDBCamera.PreviewInfo.ZoomFactor = CType(resources.GetObject("C1TDBCamera.PreviewInfo.ZoomFactor"), Double)
		Me.C1TDBCamera.PrintInfo.MaxRowHeight = CType(resources.GetObject("C1TDBCamera.PrintInfo.MaxRowHeight"), Integer)
		Me.C1TDBCamera.PrintInfo.OwnerDrawPageFooter = CType(resources.GetObject("C1TDBCamera.PrintInfo.OwnerDrawPageFooter"), Boolean)
		Me.C1TDBCamera.PrintInfo.OwnerDrawPageHeader = CType(resources.GetObject("C1TDBCamera.PrintInfo.OwnerDrawPageHeader"), Boolean)
		Me.C1TDBCamera.PrintInfo.PageFooter = resources.GetString("C1TDBCamera.PrintInfo.PageFooter")
		Me.C1TDBCamera.PrintInfo.PageFooterHeight = CType(resources.GetObject("C1TDBCamera.PrintInfo.PageFooterHeight"), Integer)
		Me.C1TDBCamera.PrintInfo.PageHeader = resources.GetString("C1TDBCamera.PrintInfo.PageHeader")
		Me.C1TDBCamera.PrintInfo.PageHeaderHeight = CType(resources.GetObject("C1TDBCamera.PrintInfo.PageHeaderHeight"), Integer)
		Me.C1TDBCamera.PrintInfo.PrintHorizontalSplits = CType(resources.GetObject("C1TDBCamera.PrintInfo.PrintHorizontalSplits"), Boolean)
		Me.C1TDBCamera.PrintInfo.ProgressCaption = resources.GetString("C1TDBCamera.PrintInfo.ProgressCaption")
		Me.C1TDBCamera.PrintInfo.RepeatColumnFooters = CType(resources.GetObject("C1TDBCamera.PrintInfo.RepeatColumnFooters"), Boolean)
		Me.C1TDBCamera.PrintInfo.RepeatColumnHeaders = CType(resources.GetObject("C1TDBCamera.PrintInfo.RepeatColumnHeaders"), Boolean)
		Me.C1TDBCamera.PrintInfo.RepeatGridHeader = CType(resources.GetObject("C1TDBCamera.PrintInfo.RepeatGridHeader"), Boolean)
		Me.C1TDBCamera.PrintInfo.RepeatSplitHeaders = CType(resources.GetObject("C1TDBCamera.PrintInfo.RepeatSplitHeaders"), Boolean)
		Me.C1TDBCamera.PrintInfo.ShowOptionsDialog = CType(resources.GetObject("C1TDBCamera.PrintInfo.ShowOptionsDialog"), Boolean)
		Me.C1TDBCamera.PrintInfo.ShowProgressForm = CType(resources.GetObject("C1TDBCamera.PrintInfo.ShowProgressForm"), Boolean)
		Me.C1TDBCamera.PrintInfo.ShowSelection = CType(resources.GetObject("C1TDBCamera.PrintInfo.ShowSelection"), Boolean)
		Me.C1TDBCamera.PrintInfo.UseGridColors = CType(resources.GetObject("C1TDBCamera.PrintInfo.UseGridColors"), Boolean)
		Me.C1TDBCamera.RecordSelectors = CType(resources.GetObject("C1TDBCamera.RecordSelectors"), Boolean)
		Me.C1TDBCamera.RecordSelectorWidth = CType(resources.GetObject("C1TDBCamera.RecordSelectorWidth"), Integer)
		Me.C1TDBCamera.RightToLeft = CType(resources.GetObject("C1TDBCamera.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.C1TDBCamera.RowDivider.Color = CType(resources.GetObject("resource.Color"), System.Drawing.Color)
		Me.C1TDBCamera.RowDivider.Style = CType(resources.GetObject("resource.Style"), C1.Win.C1TrueDBGrid.LineStyleEnum)
		Me.C1TDBCamera.RowHeight = CType(resources.GetObject("C1TDBCamera.RowHeight"), Integer)
		Me.C1TDBCamera.RowSubDividerColor = CType(resources.GetObject("C1TDBCamera.RowSubDividerColor"), System.Drawing.Color)
		Me.C1TDBCamera.ScrollTips = CType(resources.GetObject("C1TDBCamera.ScrollTips"), Boolean)
		Me.C1TDBCamera.ScrollTrack = CType(resources.GetObject("C1TDBCamera.ScrollTrack"), Boolean)
		Me.C1TDBCamera.Size = CType(resources.GetObject("C1TDBCamera.Size"), System.Drawing.Size)
		Me.C1TDBCamera.SpringMode = CType(resources.GetObject("C1TDBCamera.SpringMode"), Boolean)
		Me.C1TDBCamera.TabAcrossSplits = CType(resources.GetObject("C1TDBCamera.TabAcrossSplits"), Boolean)
		Me.C1TDBCamera.TabIndex = CType(resources.GetObject("C1TDBCamera.TabIndex"), Integer)
		Me.C1TDBCamera.Text = resources.GetString("C1TDBCamera.Text")
		Me.C1TDBCamera.ViewCaptionWidth = CType(resources.GetObject("C1TDBCamera.ViewCaptionWidth"), Integer)
		Me.C1TDBCamera.ViewColumnWidth = CType(resources.GetObject("C1TDBCamera.ViewColumnWidth"), Integer)
		Me.C1TDBCamera.Visible = CType(resources.GetObject("C1TDBCamera.Visible"), Boolean)
		Me.C1TDBCamera.WrapCellPointer = CType(resources.GetObject("C1TDBCamera.WrapCellPointer"), Boolean)
		Me.C1TDBCamera.PropBag = resources.GetString("C1TDBCamera.PropBag")
		'
		'GroupBox1
		'
		Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
		Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
		Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
		Me.GroupBox1.Controls.Add(Me.lblRatio)
		Me.GroupBox1.Controls.Add(Me.btnNewCamera)
		Me.GroupBox1.Controls.Add(Me.C1TDBCamera)
		Me.GroupBox1.Controls.Add(Me.btnEditCamera)
		Me.GroupBox1.Controls.Add(Me.btnDeleteCamera)
		Me.GroupBox1.Controls.Add(Me.btnCameraServerSearch)
		Me.GroupBox1.Controls.Add(Me.Button2)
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
		'lblRatio
		'
		Me.lblRatio.AccessibleDescription = resources.GetString("lblRatio.AccessibleDescription")
		Me.lblRatio.AccessibleName = resources.GetString("lblRatio.AccessibleName")
		Me.lblRatio.Anchor = CType(resources.GetObject("lblRatio.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.lblRatio.AutoSize = CType(resources.GetObject("lblRatio.AutoSize"), Boolean)
		Me.lblRatio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblRatio.Dock = CType(resources.GetObject("lblRatio.Dock"), System.Windows.Forms.DockStyle)
		Me.lblRatio.Enabled = CType(resources.GetObject("lblRatio.Enabled"), Boolean)
		Me.lblRatio.Font = CType(resources.GetObject("lblRatio.Font"), System.Drawing.Font)
		Me.lblRatio.Image = CType(resources.GetObject("lblRatio.Image"), System.Drawing.Image)
		Me.lblRatio.ImageAlign = CType(resources.GetObject("lblRatio.ImageAlign"), System.Drawing.ContentAlignment)
		Me.lblRatio.ImageIndex = CType(resources.GetObject("lblRatio.ImageIndex"), Integer)
		Me.lblRatio.ImeMode = CType(resources.GetObject("lblRatio.ImeMode"), System.Windows.Forms.ImeMode)
		Me.lblRatio.Location = CType(resources.GetObject("lblRatio.Location"), System.Drawing.Point)
		Me.lblRatio.Name = "lblRatio"
		Me.lblRatio.RightToLeft = CType(resources.GetObject("lblRatio.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.lblRatio.Size = CType(resources.GetObject("lblRatio.Size"), System.Drawing.Size)
		Me.lblRatio.TabIndex = CType(resources.GetObject("lblRatio.TabIndex"), Integer)
		Me.lblRatio.Text = resources.GetString("lblRatio.Text")
		Me.lblRatio.TextAlign = CType(resources.GetObject("lblRatio.TextAlign"), System.Drawing.ContentAlignment)
		Me.lblRatio.Visible = CType(resources.GetObject("lblRatio.Visible"), Boolean)
		'
		'btnNewCamera
		'
		Me.btnNewCamera.AccessibleDescription = resources.GetString("btnNewCamera.AccessibleDescription")
		Me.btnNewCamera.AccessibleName = resources.GetString("btnNewCamera.AccessibleName")
		Me.btnNewCamera.Anchor = CType(resources.GetObject("btnNewCamera.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.btnNewCamera.BackgroundImage = CType(resources.GetObject("btnNewCamera.BackgroundImage"), System.Drawing.Image)
		Me.btnNewCamera.Dock = CType(resources.GetObject("btnNewCamera.Dock"), System.Windows.Forms.DockStyle)
		Me.btnNewCamera.Enabled = CType(resources.GetObject("btnNewCamera.Enabled"), Boolean)
		Me.btnNewCamera.FlatStyle = CType(resources.GetObject("btnNewCamera.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.btnNewCamera.Font = CType(resources.GetObject("btnNewCamera.Font"), System.Drawing.Font)
		Me.btnNewCamera.Image = CType(resources.GetObject("btnNewCamera.Image"), System.Drawing.Image)
		Me.btnNewCamera.ImageAlign = CType(resources.GetObject("btnNewCamera.ImageAlign"), System.Drawing.ContentAlignment)
		Me.btnNewCamera.ImageIndex = CType(resources.GetObject("btnNewCamera.ImageIndex"), Integer)
		Me.btnNewCamera.ImeMode = CType(resources.GetObject("btnNewCamera.ImeMode"), System.Windows.Forms.ImeMode)
		Me.btnNewCamera.Location = CType(resources.GetObject("btnNewCamera.Location"), System.Drawing.Point)
		Me.btnNewCamera.Name = "btnNewCamera"
		Me.btnNewCamera.RightToLeft = CType(resources.GetObject("btnNewCamera.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.btnNewCamera.Size = CType(resources.GetObject("btnNewCamera.Size"), System.Drawing.Size)
		Me.btnNewCamera.TabIndex = CType(resources.GetObject("btnNewCamera.TabIndex"), Integer)
		Me.btnNewCamera.Text = resources.GetString("btnNewCamera.Text")
		Me.btnNewCamera.TextAlign = CType(resources.GetObject("btnNewCamera.TextAlign"), System.Drawing.ContentAlignment)
		Me.btnNewCamera.Visible = CType(resources.GetObject("btnNewCamera.Visible"), Boolean)
		'
		'btnEditCamera
		'
		Me.btnEditCamera.AccessibleDescription = resources.GetString("btnEditCamera.AccessibleDescription")
		Me.btnEditCamera.AccessibleName = resources.GetString("btnEditCamera.AccessibleName")
		Me.btnEditCamera.Anchor = CType(resources.GetObject("btnEditCamera.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.btnEditCamera.BackgroundImage = CType(resources.GetObject("btnEditCamera.BackgroundImage"), System.Drawing.Image)
		Me.btnEditCamera.Dock = CType(resources.GetObject("btnEditCamera.Dock"), System.Windows.Forms.DockStyle)
		Me.btnEditCamera.Enabled = CType(resources.GetObject("btnEditCamera.Enabled"), Boolean)
		Me.btnEditCamera.FlatStyle = CType(resources.GetObject("btnEditCamera.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.btnEditCamera.Font = CType(resources.GetObject("btnEditCamera.Font"), System.Drawing.Font)
		Me.btnEditCamera.Image = CType(resources.GetObject("btnEditCamera.Image"), System.Drawing.Image)
		Me.btnEditCamera.ImageAlign = CType(resources.GetObject("btnEditCamera.ImageAlign"), System.Drawing.ContentAlignment)
		Me.btnEditCamera.ImageIndex = CType(resources.GetObject("btnEditCamera.ImageIndex"), Integer)
		Me.btnEditCamera.ImeMode = CType(resources.GetObject("btnEditCamera.ImeMode"), System.Windows.Forms.ImeMode)
		Me.btnEditCamera.Location = CType(resources.GetObject("btnEditCamera.Location"), System.Drawing.Point)
		Me.btnEditCamera.Name = "btnEditCamera"
		Me.btnEditCamera.RightToLeft = CType(resources.GetObject("btnEditCamera.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.btnEditCamera.Size = CType(resources.GetObject("btnEditCamera.Size"), System.Drawing.Size)
		Me.btnEditCamera.TabIndex = CType(resources.GetObject("btnEditCamera.TabIndex"), Integer)
		Me.btnEditCamera.Text = resources.GetString("btnEditCamera.Text")
		Me.btnEditCamera.TextAlign = CType(resources.GetObject("btnEditCamera.TextAlign"), System.Drawing.ContentAlignment)
		Me.btnEditCamera.Visible = CType(resources.GetObject("btnEditCamera.Visible"), Boolean)
		'
		'btnDeleteCamera
		'
		Me.btnDeleteCamera.AccessibleDescription = resources.GetString("btnDeleteCamera.AccessibleDescription")
		Me.btnDeleteCamera.AccessibleName = resources.GetString("btnDeleteCamera.AccessibleName")
		Me.btnDeleteCamera.Anchor = CType(resources.GetObject("btnDeleteCamera.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.btnDeleteCamera.BackgroundImage = CType(resources.GetObject("btnDeleteCamera.BackgroundImage"), System.Drawing.Image)
		Me.btnDeleteCamera.Dock = CType(resources.GetObject("btnDeleteCamera.Dock"), System.Windows.Forms.DockStyle)
		Me.btnDeleteCamera.Enabled = CType(resources.GetObject("btnDeleteCamera.Enabled"), Boolean)
		Me.btnDeleteCamera.FlatStyle = CType(resources.GetObject("btnDeleteCamera.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.btnDeleteCamera.Font = CType(resources.GetObject("btnDeleteCamera.Font"), System.Drawing.Font)
		Me.btnDeleteCamera.Image = CType(resources.GetObject("btnDeleteCamera.Image"), System.Drawing.Image)
		Me.btnDeleteCamera.ImageAlign = CType(resources.GetObject("btnDeleteCamera.ImageAlign"), System.Drawing.ContentAlignment)
		Me.btnDeleteCamera.ImageIndex = CType(resources.GetObject("btnDeleteCamera.ImageIndex"), Integer)
		Me.btnDeleteCamera.ImeMode = CType(resources.GetObject("btnDeleteCamera.ImeMode"), System.Windows.Forms.ImeMode)
		Me.btnDeleteCamera.Location = CType(resources.GetObject("btnDeleteCamera.Location"), System.Drawing.Point)
		Me.btnDeleteCamera.Name = "btnDeleteCamera"
		Me.btnDeleteCamera.RightToLeft = CType(resources.GetObject("btnDeleteCamera.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.btnDeleteCamera.Size = CType(resources.GetObject("btnDeleteCamera.Size"), System.Drawing.Size)
		Me.btnDeleteCamera.TabIndex = CType(resources.GetObject("btnDeleteCamera.TabIndex"), Integer)
		Me.btnDeleteCamera.Text = resources.GetString("btnDeleteCamera.Text")
		Me.btnDeleteCamera.TextAlign = CType(resources.GetObject("btnDeleteCamera.TextAlign"), System.Drawing.ContentAlignment)
		Me.btnDeleteCamera.Visible = CType(resources.GetObject("btnDeleteCamera.Visible"), Boolean)
		'
		'btnCameraServerSearch
		'
		Me.btnCameraServerSearch.AccessibleDescription = resources.GetString("btnCameraServerSearch.AccessibleDescription")
		Me.btnCameraServerSearch.AccessibleName = resources.GetString("btnCameraServerSearch.AccessibleName")
		Me.btnCameraServerSearch.Anchor = CType(resources.GetObject("btnCameraServerSearch.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.btnCameraServerSearch.BackgroundImage = CType(resources.GetObject("btnCameraServerSearch.BackgroundImage"), System.Drawing.Image)
		Me.btnCameraServerSearch.Dock = CType(resources.GetObject("btnCameraServerSearch.Dock"), System.Windows.Forms.DockStyle)
		Me.btnCameraServerSearch.Enabled = CType(resources.GetObject("btnCameraServerSearch.Enabled"), Boolean)
		Me.btnCameraServerSearch.FlatStyle = CType(resources.GetObject("btnCameraServerSearch.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.btnCameraServerSearch.Font = CType(resources.GetObject("btnCameraServerSearch.Font"), System.Drawing.Font)
		Me.btnCameraServerSearch.Image = CType(resources.GetObject("btnCameraServerSearch.Image"), System.Drawing.Image)
		Me.btnCameraServerSearch.ImageAlign = CType(resources.GetObject("btnCameraServerSearch.ImageAlign"), System.Drawing.ContentAlignment)
		Me.btnCameraServerSearch.ImageIndex = CType(resources.GetObject("btnCameraServerSearch.ImageIndex"), Integer)
		Me.btnCameraServerSearch.ImeMode = CType(resources.GetObject("btnCameraServerSearch.ImeMode"), System.Windows.Forms.ImeMode)
		Me.btnCameraServerSearch.Location = CType(resources.GetObject("btnCameraServerSearch.Location"), System.Drawing.Point)
		Me.btnCameraServerSearch.Name = "btnCameraServerSearch"
		Me.btnCameraServerSearch.RightToLeft = CType(resources.GetObject("btnCameraServerSearch.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.btnCameraServerSearch.Size = CType(resources.GetObject("btnCameraServerSearch.Size"), System.Drawing.Size)
		Me.btnCameraServerSearch.TabIndex = CType(resources.GetObject("btnCameraServerSearch.TabIndex"), Integer)
		Me.btnCameraServerSearch.Text = resources.GetString("btnCameraServerSearch.Text")
		Me.btnCameraServerSearch.TextAlign = CType(resources.GetObject("btnCameraServerSearch.TextAlign"), System.Drawing.ContentAlignment)
		Me.btnCameraServerSearch.Visible = CType(resources.GetObject("btnCameraServerSearch.Visible"), Boolean)
		'
		'Button2
		'
		Me.Button2.AccessibleDescription = resources.GetString("Button2.AccessibleDescription")
		Me.Button2.AccessibleName = resources.GetString("Button2.AccessibleName")
		Me.Button2.Anchor = CType(resources.GetObject("Button2.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
		Me.Button2.Dock = CType(resources.GetObject("Button2.Dock"), System.Windows.Forms.DockStyle)
		Me.Button2.Enabled = CType(resources.GetObject("Button2.Enabled"), Boolean)
		Me.Button2.FlatStyle = CType(resources.GetObject("Button2.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.Button2.Font = CType(resources.GetObject("Button2.Font"), System.Drawing.Font)
		Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
		Me.Button2.ImageAlign = CType(resources.GetObject("Button2.ImageAlign"), System.Drawing.ContentAlignment)
		Me.Button2.ImageIndex = CType(resources.GetObject("Button2.ImageIndex"), Integer)
		Me.Button2.ImeMode = CType(resources.GetObject("Button2.ImeMode"), System.Windows.Forms.ImeMode)
		Me.Button2.Location = CType(resources.GetObject("Button2.Location"), System.Drawing.Point)
		Me.Button2.Name = "Button2"
		Me.Button2.RightToLeft = CType(resources.GetObject("Button2.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.Button2.Size = CType(resources.GetObject("Button2.Size"), System.Drawing.Size)
		Me.Button2.TabIndex = CType(resources.GetObject("Button2.TabIndex"), Integer)
		Me.Button2.Text = resources.GetString("Button2.Text")
		Me.Button2.TextAlign = CType(resources.GetObject("Button2.TextAlign"), System.Drawing.ContentAlignment)
		Me.Button2.Visible = CType(resources.GetObject("Button2.Visible"), Boolean)
		'
		'GroupBox2
		'
		Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
		Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
		Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
		Me.GroupBox2.Controls.Add(Me.chkOnlyCapturePhoto)
		Me.GroupBox2.Controls.Add(Me.C1TDBReaderCamera)
		Me.GroupBox2.Controls.Add(Me.btnSelectCamera)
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
		'chkOnlyCapturePhoto
		'
		Me.chkOnlyCapturePhoto.AccessibleDescription = resources.GetString("chkOnlyCapturePhoto.AccessibleDescription")
		Me.chkOnlyCapturePhoto.AccessibleName = resources.GetString("chkOnlyCapturePhoto.AccessibleName")
		Me.chkOnlyCapturePhoto.Anchor = CType(resources.GetObject("chkOnlyCapturePhoto.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.chkOnlyCapturePhoto.Appearance = CType(resources.GetObject("chkOnlyCapturePhoto.Appearance"), System.Windows.Forms.Appearance)
		Me.chkOnlyCapturePhoto.BackgroundImage = CType(resources.GetObject("chkOnlyCapturePhoto.BackgroundImage"), System.Drawing.Image)
		Me.chkOnlyCapturePhoto.CheckAlign = CType(resources.GetObject("chkOnlyCapturePhoto.CheckAlign"), System.Drawing.ContentAlignment)
		Me.chkOnlyCapturePhoto.Dock = CType(resources.GetObject("chkOnlyCapturePhoto.Dock"), System.Windows.Forms.DockStyle)
		Me.chkOnlyCapturePhoto.Enabled = CType(resources.GetObject("chkOnlyCapturePhoto.Enabled"), Boolean)
		Me.chkOnlyCapturePhoto.FlatStyle = CType(resources.GetObject("chkOnlyCapturePhoto.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.chkOnlyCapturePhoto.Font = CType(resources.GetObject("chkOnlyCapturePhoto.Font"), System.Drawing.Font)
		Me.chkOnlyCapturePhoto.Image = CType(resources.GetObject("chkOnlyCapturePhoto.Image"), System.Drawing.Image)
		Me.chkOnlyCapturePhoto.ImageAlign = CType(resources.GetObject("chkOnlyCapturePhoto.ImageAlign"), System.Drawing.ContentAlignment)
		Me.chkOnlyCapturePhoto.ImageIndex = CType(resources.GetObject("chkOnlyCapturePhoto.ImageIndex"), Integer)
		Me.chkOnlyCapturePhoto.ImeMode = CType(resources.GetObject("chkOnlyCapturePhoto.ImeMode"), System.Windows.Forms.ImeMode)
		Me.chkOnlyCapturePhoto.Location = CType(resources.GetObject("chkOnlyCapturePhoto.Location"), System.Drawing.Point)
		Me.chkOnlyCapturePhoto.Name = "chkOnlyCapturePhoto"
		Me.chkOnlyCapturePhoto.RightToLeft = CType(resources.GetObject("chkOnlyCapturePhoto.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.chkOnlyCapturePhoto.Size = CType(resources.GetObject("chkOnlyCapturePhoto.Size"), System.Drawing.Size)
		Me.chkOnlyCapturePhoto.TabIndex = CType(resources.GetObject("chkOnlyCapturePhoto.TabIndex"), Integer)
		Me.chkOnlyCapturePhoto.Text = resources.GetString("chkOnlyCapturePhoto.Text")
		Me.chkOnlyCapturePhoto.TextAlign = CType(resources.GetObject("chkOnlyCapturePhoto.TextAlign"), System.Drawing.ContentAlignment)
		Me.chkOnlyCapturePhoto.Visible = CType(resources.GetObject("chkOnlyCapturePhoto.Visible"), Boolean)
		'
		'C1TDBReaderCamera
		'
		Me.C1TDBReaderCamera.AccessibleDescription = resources.GetString("C1TDBReaderCamera.AccessibleDescription")
		Me.C1TDBReaderCamera.AccessibleName = resources.GetString("C1TDBReaderCamera.AccessibleName")
		Me.C1TDBReaderCamera.AllowAddNew = CType(resources.GetObject("C1TDBReaderCamera.AllowAddNew"), Boolean)
		Me.C1TDBReaderCamera.AllowArrows = CType(resources.GetObject("C1TDBReaderCamera.AllowArrows"), Boolean)
		Me.C1TDBReaderCamera.AllowColMove = CType(resources.GetObject("C1TDBReaderCamera.AllowColMove"), Boolean)
		Me.C1TDBReaderCamera.AllowColSelect = CType(resources.GetObject("C1TDBReaderCamera.AllowColSelect"), Boolean)
		Me.C1TDBReaderCamera.AllowDelete = CType(resources.GetObject("C1TDBReaderCamera.AllowDelete"), Boolean)
		Me.C1TDBReaderCamera.AllowDrag = CType(resources.GetObject("C1TDBReaderCamera.AllowDrag"), Boolean)
		Me.C1TDBReaderCamera.AllowFilter = CType(resources.GetObject("C1TDBReaderCamera.AllowFilter"), Boolean)
		Me.C1TDBReaderCamera.AllowHorizontalSplit = CType(resources.GetObject("C1TDBReaderCamera.AllowHorizontalSplit"), Boolean)
		Me.C1TDBReaderCamera.AllowRowSelect = CType(resources.GetObject("C1TDBReaderCamera.AllowRowSelect"), Boolean)
		Me.C1TDBReaderCamera.AllowSort = CType(resources.GetObject("C1TDBReaderCamera.AllowSort"), Boolean)
		Me.C1TDBReaderCamera.AllowUpdate = CType(resources.GetObject("C1TDBReaderCamera.AllowUpdate"), Boolean)
		Me.C1TDBReaderCamera.AllowUpdateOnBlur = CType(resources.GetObject("C1TDBReaderCamera.AllowUpdateOnBlur"), Boolean)
		Me.C1TDBReaderCamera.AllowVerticalSplit = CType(resources.GetObject("C1TDBReaderCamera.AllowVerticalSplit"), Boolean)
		Me.C1TDBReaderCamera.AlternatingRows = CType(resources.GetObject("C1TDBReaderCamera.AlternatingRows"), Boolean)
		Me.C1TDBReaderCamera.Anchor = CType(resources.GetObject("C1TDBReaderCamera.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.C1TDBReaderCamera.BackColor = System.Drawing.Color.White
		Me.C1TDBReaderCamera.BackgroundImage = CType(resources.GetObject("C1TDBReaderCamera.BackgroundImage"), System.Drawing.Image)
		Me.C1TDBReaderCamera.BorderStyle = CType(resources.GetObject("C1TDBReaderCamera.BorderStyle"), System.Windows.Forms.BorderStyle)
		Me.C1TDBReaderCamera.Caption = resources.GetString("C1TDBReaderCamera.Caption")
		Me.C1TDBReaderCamera.CaptionHeight = CType(resources.GetObject("C1TDBReaderCamera.CaptionHeight"), Integer)
		Me.C1TDBReaderCamera.CellTipsDelay = CType(resources.GetObject("C1TDBReaderCamera.CellTipsDelay"), Integer)
		Me.C1TDBReaderCamera.CellTipsWidth = CType(resources.GetObject("C1TDBReaderCamera.CellTipsWidth"), Integer)
		Me.C1TDBReaderCamera.ChildGrid = CType(resources.GetObject("C1TDBReaderCamera.ChildGrid"), C1.Win.C1TrueDBGrid.C1TrueDBGrid)
		Me.C1TDBReaderCamera.CollapseColor = CType(resources.GetObject("C1TDBReaderCamera.CollapseColor"), System.Drawing.Color)
		Me.C1TDBReaderCamera.ColumnFooters = CType(resources.GetObject("C1TDBReaderCamera.ColumnFooters"), Boolean)
		Me.C1TDBReaderCamera.ColumnHeaders = CType(resources.GetObject("C1TDBReaderCamera.ColumnHeaders"), Boolean)
		Me.C1TDBReaderCamera.DefColWidth = CType(resources.GetObject("C1TDBReaderCamera.DefColWidth"), Integer)
		Me.C1TDBReaderCamera.Dock = CType(resources.GetObject("C1TDBReaderCamera.Dock"), System.Windows.Forms.DockStyle)
		Me.C1TDBReaderCamera.EditDropDown = CType(resources.GetObject("C1TDBReaderCamera.EditDropDown"), Boolean)
		Me.C1TDBReaderCamera.EmptyRows = CType(resources.GetObject("C1TDBReaderCamera.EmptyRows"), Boolean)
		Me.C1TDBReaderCamera.Enabled = CType(resources.GetObject("C1TDBReaderCamera.Enabled"), Boolean)
		Me.C1TDBReaderCamera.ExpandColor = CType(resources.GetObject("C1TDBReaderCamera.ExpandColor"), System.Drawing.Color)
		Me.C1TDBReaderCamera.ExposeCellMode = CType(resources.GetObject("C1TDBReaderCamera.ExposeCellMode"), C1.Win.C1TrueDBGrid.ExposeCellModeEnum)
		Me.C1TDBReaderCamera.ExtendRightColumn = CType(resources.GetObject("C1TDBReaderCamera.ExtendRightColumn"), Boolean)
		Me.C1TDBReaderCamera.FetchRowStyles = CType(resources.GetObject("C1TDBReaderCamera.FetchRowStyles"), Boolean)
		Me.C1TDBReaderCamera.FilterBar = CType(resources.GetObject("C1TDBReaderCamera.FilterBar"), Boolean)
		Me.C1TDBReaderCamera.FlatStyle = CType(resources.GetObject("C1TDBReaderCamera.FlatStyle"), C1.Win.C1TrueDBGrid.FlatModeEnum)
		Me.C1TDBReaderCamera.Font = CType(resources.GetObject("C1TDBReaderCamera.Font"), System.Drawing.Font)
		Me.C1TDBReaderCamera.GroupByAreaVisible = CType(resources.GetObject("C1TDBReaderCamera.GroupByAreaVisible"), Boolean)
		Me.C1TDBReaderCamera.GroupByCaption = resources.GetString("C1TDBReaderCamera.GroupByCaption")
		Me.C1TDBReaderCamera.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
		Me.C1TDBReaderCamera.ImeMode = CType(resources.GetObject("C1TDBReaderCamera.ImeMode"), System.Windows.Forms.ImeMode)
		Me.C1TDBReaderCamera.LinesPerRow = CType(resources.GetObject("C1TDBReaderCamera.LinesPerRow"), Integer)
		Me.C1TDBReaderCamera.Location = CType(resources.GetObject("C1TDBReaderCamera.Location"), System.Drawing.Point)
		Me.C1TDBReaderCamera.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
		Me.C1TDBReaderCamera.Name = "C1TDBReaderCamera"
		Me.C1TDBReaderCamera.PictureAddnewRow = CType(resources.GetObject("C1TDBReaderCamera.PictureAddnewRow"), System.Drawing.Image)
		Me.C1TDBReaderCamera.PictureCurrentRow = CType(resources.GetObject("C1TDBReaderCamera.PictureCurrentRow"), System.Drawing.Image)
		Me.C1TDBReaderCamera.PictureFilterBar = CType(resources.GetObject("C1TDBReaderCamera.PictureFilterBar"), System.Drawing.Image)
		Me.C1TDBReaderCamera.PictureFooterRow = CType(resources.GetObject("C1TDBReaderCamera.PictureFooterRow"), System.Drawing.Image)
		Me.C1TDBReaderCamera.PictureHeaderRow = CType(resources.GetObject("C1TDBReaderCamera.PictureHeaderRow"), System.Drawing.Image)
		Me.C1TDBReaderCamera.PictureModifiedRow = CType(resources.GetObject("C1TDBReaderCamera.PictureModifiedRow"), System.Drawing.Image)
		Me.C1TDBReaderCamera.PictureStandardRow = CType(resources.GetObject("C1TDBReaderCamera.PictureStandardRow"), System.Drawing.Image)
		Me.C1TDBReaderCamera.PreviewInfo.AllowSizing = CType(resources.GetObject("C1TDBReaderCamera.PreviewInfo.AllowSizing"), Boolean)
		Me.C1TDBReaderCamera.PreviewInfo.Caption = resources.GetString("C1TDBReaderCamera.PreviewInfo.Caption")
		Me.C1TDBReaderCamera.PreviewInfo.Location = CType(resources.GetObject("C1TDBReaderCamera.PreviewInfo.Location"), System.Drawing.Point)
		Me.C1TDBReaderCamera.PreviewInfo.Size = CType(resources.GetObject("C1TDBReaderCamera.PreviewInfo.Size"), System.Drawing.Size)
		Me.C1TDBReaderCamera.PreviewInfo.ToolBars = CType(resources.GetObject("C1TDBReaderCamera.PreviewInfo.ToolBars"), Boolean)
		Me.C1TDBReaderCamera.PreviewInfo.UIStrings.Content = CType(resources.GetObject("C1TDBReaderCamera.PreviewInfo.UIStrings.Content"), String())
		Me.C1TDBReaderCamera.PreviewInfo.ZoomFactor = CType(resources.GetObject("C1TDBReaderCamera.PreviewInfo.ZoomFactor"), Double)
		Me.C1TDBReaderCamera.PrintInfo.MaxRowHeight = CType(resources.GetObject("C1TDBReaderCamera.PrintInfo.MaxRowHeight"), Integer)
		Me.C1TDBReaderCamera.PrintInfo.OwnerDrawPageFooter = CType(resources.GetObject("C1TDBReaderCamera.PrintInfo.OwnerDrawPageFooter"), Boolean)
		Me.C1TDBReaderCamera.PrintInfo.OwnerDrawPageHeader = CType(resources.GetObject("C1TDBReaderCamera.PrintInfo.OwnerDrawPageHeader"), Boolean)
		Me.C1TDBReaderCamera.PrintInfo.PageFooter = resources.GetString("C1TDBReaderCamera.PrintInfo.PageFooter")
		Me.C1TDBReaderCamera.PrintInfo.PageFooterHeight = CType(resources.GetObject("C1TDBReaderCamera.PrintInfo.PageFooterHeight"), Integer)
		Me.C1TDBReaderCamera.PrintInfo.PageHeader = resources.GetString("C1TDBReaderCamera.PrintInfo.PageHeader")
		Me.C1TDBReaderCamera.PrintInfo.PageHeaderHeight = CType(resources.GetObject("C1TDBReaderCamera.PrintInfo.PageHeaderHeight"), Integer)
		Me.C1TDBReaderCamera.PrintInfo.PrintHorizontalSplits = CType(resources.GetObject("C1TDBReaderCamera.PrintInfo.PrintHorizontalSplits"), Boolean)
		Me.C1TDBReaderCamera.PrintInfo.ProgressCaption = resources.GetString("C1TDBReaderCamera.PrintInfo.ProgressCaption")
		Me.C1TDBReaderCamera.PrintInfo.RepeatColumnFooters = CType(resources.GetObject("C1TDBReaderCamera.PrintInfo.RepeatColumnFooters"), Boolean)
		Me.C1TDBReaderCamera.PrintInfo.RepeatColumnHeaders = CType(resources.GetObject("C1TDBReaderCamera.PrintInfo.RepeatColumnHeaders"), Boolean)
		Me.C1TDBReaderCamera.PrintInfo.RepeatGridHeader = CType(resources.GetObject("C1TDBReaderCamera.PrintInfo.RepeatGridHeader"), Boolean)
		Me.C1TDBReaderCamera.PrintInfo.RepeatSplitHeaders = CType(resources.GetObject("C1TDBReaderCamera.PrintInfo.RepeatSplitHeaders"), Boolean)
		Me.C1TDBReaderCamera.PrintInfo.ShowOptionsDialog = CType(resources.GetObject("C1TDBReaderCamera.PrintInfo.ShowOptionsDialog"), Boolean)
		Me.C1TDBReaderCamera.PrintInfo.ShowProgressForm = CType(resources.GetObject("C1TDBReaderCamera.PrintInfo.ShowProgressForm"), Boolean)
		Me.C1TDBReaderCamera.PrintInfo.ShowSelection = CType(resources.GetObject("C1TDBReaderCamera.PrintInfo.ShowSelection"), Boolean)
		Me.C1TDBReaderCamera.PrintInfo.UseGridColors = CType(resources.GetObject("C1TDBReaderCamera.PrintInfo.UseGridColors"), Boolean)
		Me.C1TDBReaderCamera.RecordSelectors = CType(resources.GetObject("C1TDBReaderCamera.RecordSelectors"), Boolean)
		Me.C1TDBReaderCamera.RecordSelectorWidth = CType(resources.GetObject("C1TDBReaderCamera.RecordSelectorWidth"), Integer)
		Me.C1TDBReaderCamera.RightToLeft = CType(resources.GetObject("C1TDBReaderCamera.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.C1TDBReaderCamera.RowDivider.Color = CType(resources.GetObject("resource.Color1"), System.Drawing.Color)
		Me.C1TDBReaderCamera.RowDivider.Style = CType(resources.GetObject("resource.Style1"), C1.Win.C1TrueDBGrid.LineStyleEnum)
		Me.C1TDBReaderCamera.RowHeight = CType(resources.GetObject("C1TDBReaderCamera.RowHeight"), Integer)
		Me.C1TDBReaderCamera.RowSubDividerColor = CType(resources.GetObject("C1TDBReaderCamera.RowSubDividerColor"), System.Drawing.Color)
		Me.C1TDBReaderCamera.ScrollTips = CType(resources.GetObject("C1TDBReaderCamera.ScrollTips"), Boolean)
		Me.C1TDBReaderCamera.ScrollTrack = CType(resources.GetObject("C1TDBReaderCamera.ScrollTrack"), Boolean)
		Me.C1TDBReaderCamera.Size = CType(resources.GetObject("C1TDBReaderCamera.Size"), System.Drawing.Size)
		Me.C1TDBReaderCamera.SpringMode = CType(resources.GetObject("C1TDBReaderCamera.SpringMode"), Boolean)
		Me.C1TDBReaderCamera.TabAcrossSplits = CType(resources.GetObject("C1TDBReaderCamera.TabAcrossSplits"), Boolean)
		Me.C1TDBReaderCamera.TabIndex = CType(resources.GetObject("C1TDBReaderCamera.TabIndex"), Integer)
		Me.C1TDBReaderCamera.Text = resources.GetString("C1TDBReaderCamera.Text")
		Me.C1TDBReaderCamera.ViewCaptionWidth = CType(resources.GetObject("C1TDBReaderCamera.ViewCaptionWidth"), Integer)
		Me.C1TDBReaderCamera.ViewColumnWidth = CType(resources.GetObject("C1TDBReaderCamera.ViewColumnWidth"), Integer)
		Me.C1TDBReaderCamera.Visible = CType(resources.GetObject("C1TDBReaderCamera.Visible"), Boolean)
		Me.C1TDBReaderCamera.WrapCellPointer = CType(resources.GetObject("C1TDBReaderCamera.WrapCellPointer"), Boolean)
		Me.C1TDBReaderCamera.PropBag = resources.GetString("C1TDBReaderCamera.PropBag")
		'
		'btnSelectCamera
		'
		Me.btnSelectCamera.AccessibleDescription = resources.GetString("btnSelectCamera.AccessibleDescription")
		Me.btnSelectCamera.AccessibleName = resources.GetString("btnSelectCamera.AccessibleName")
		Me.btnSelectCamera.Anchor = CType(resources.GetObject("btnSelectCamera.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.btnSelectCamera.BackgroundImage = CType(resources.GetObject("btnSelectCamera.BackgroundImage"), System.Drawing.Image)
		Me.btnSelectCamera.Dock = CType(resources.GetObject("btnSelectCamera.Dock"), System.Windows.Forms.DockStyle)
		Me.btnSelectCamera.Enabled = CType(resources.GetObject("btnSelectCamera.Enabled"), Boolean)
		Me.btnSelectCamera.FlatStyle = CType(resources.GetObject("btnSelectCamera.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.btnSelectCamera.Font = CType(resources.GetObject("btnSelectCamera.Font"), System.Drawing.Font)
		Me.btnSelectCamera.Image = CType(resources.GetObject("btnSelectCamera.Image"), System.Drawing.Image)
		Me.btnSelectCamera.ImageAlign = CType(resources.GetObject("btnSelectCamera.ImageAlign"), System.Drawing.ContentAlignment)
		Me.btnSelectCamera.ImageIndex = CType(resources.GetObject("btnSelectCamera.ImageIndex"), Integer)
		Me.btnSelectCamera.ImeMode = CType(resources.GetObject("btnSelectCamera.ImeMode"), System.Windows.Forms.ImeMode)
		Me.btnSelectCamera.Location = CType(resources.GetObject("btnSelectCamera.Location"), System.Drawing.Point)
		Me.btnSelectCamera.Name = "btnSelectCamera"
		Me.btnSelectCamera.RightToLeft = CType(resources.GetObject("btnSelectCamera.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.btnSelectCamera.Size = CType(resources.GetObject("btnSelectCamera.Size"), System.Drawing.Size)
		Me.btnSelectCamera.TabIndex = CType(resources.GetObject("btnSelectCamera.TabIndex"), Integer)
		Me.btnSelectCamera.Text = resources.GetString("btnSelectCamera.Text")
		Me.btnSelectCamera.TextAlign = CType(resources.GetObject("btnSelectCamera.TextAlign"), System.Drawing.ContentAlignment)
		Me.btnSelectCamera.Visible = CType(resources.GetObject("btnSelectCamera.Visible"), Boolean)
		'
		'btnReloadCamera
		'
		Me.btnReloadCamera.AccessibleDescription = resources.GetString("btnReloadCamera.AccessibleDescription")
		Me.btnReloadCamera.AccessibleName = resources.GetString("btnReloadCamera.AccessibleName")
		Me.btnReloadCamera.Anchor = CType(resources.GetObject("btnReloadCamera.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.btnReloadCamera.BackgroundImage = CType(resources.GetObject("btnReloadCamera.BackgroundImage"), System.Drawing.Image)
		Me.btnReloadCamera.Dock = CType(resources.GetObject("btnReloadCamera.Dock"), System.Windows.Forms.DockStyle)
		Me.btnReloadCamera.Enabled = CType(resources.GetObject("btnReloadCamera.Enabled"), Boolean)
		Me.btnReloadCamera.FlatStyle = CType(resources.GetObject("btnReloadCamera.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.btnReloadCamera.Font = CType(resources.GetObject("btnReloadCamera.Font"), System.Drawing.Font)
		Me.btnReloadCamera.Image = CType(resources.GetObject("btnReloadCamera.Image"), System.Drawing.Image)
		Me.btnReloadCamera.ImageAlign = CType(resources.GetObject("btnReloadCamera.ImageAlign"), System.Drawing.ContentAlignment)
		Me.btnReloadCamera.ImageIndex = CType(resources.GetObject("btnReloadCamera.ImageIndex"), Integer)
		Me.btnReloadCamera.ImeMode = CType(resources.GetObject("btnReloadCamera.ImeMode"), System.Windows.Forms.ImeMode)
		Me.btnReloadCamera.Location = CType(resources.GetObject("btnReloadCamera.Location"), System.Drawing.Point)
		Me.btnReloadCamera.Name = "btnReloadCamera"
		Me.btnReloadCamera.RightToLeft = CType(resources.GetObject("btnReloadCamera.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.btnReloadCamera.Size = CType(resources.GetObject("btnReloadCamera.Size"), System.Drawing.Size)
		Me.btnReloadCamera.TabIndex = CType(resources.GetObject("btnReloadCamera.TabIndex"), Integer)
		Me.btnReloadCamera.Text = resources.GetString("btnReloadCamera.Text")
		Me.btnReloadCamera.TextAlign = CType(resources.GetObject("btnReloadCamera.TextAlign"), System.Drawing.ContentAlignment)
		Me.btnReloadCamera.Visible = CType(resources.GetObject("btnReloadCamera.Visible"), Boolean)
		'
		'Button1
		'
		Me.Button1.AccessibleDescription = resources.GetString("Button1.AccessibleDescription")
		Me.Button1.AccessibleName = resources.GetString("Button1.AccessibleName")
		Me.Button1.Anchor = CType(resources.GetObject("Button1.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
		Me.Button1.Dock = CType(resources.GetObject("Button1.Dock"), System.Windows.Forms.DockStyle)
		Me.Button1.Enabled = CType(resources.GetObject("Button1.Enabled"), Boolean)
		Me.Button1.FlatStyle = CType(resources.GetObject("Button1.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.Button1.Font = CType(resources.GetObject("Button1.Font"), System.Drawing.Font)
		Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
		Me.Button1.ImageAlign = CType(resources.GetObject("Button1.ImageAlign"), System.Drawing.ContentAlignment)
		Me.Button1.ImageIndex = CType(resources.GetObject("Button1.ImageIndex"), Integer)
		Me.Button1.ImeMode = CType(resources.GetObject("Button1.ImeMode"), System.Windows.Forms.ImeMode)
		Me.Button1.Location = CType(resources.GetObject("Button1.Location"), System.Drawing.Point)
		Me.Button1.Name = "Button1"
		Me.Button1.RightToLeft = CType(resources.GetObject("Button1.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.Button1.Size = CType(resources.GetObject("Button1.Size"), System.Drawing.Size)
		Me.Button1.TabIndex = CType(resources.GetObject("Button1.TabIndex"), Integer)
		Me.Button1.Text = resources.GetString("Button1.Text")
		Me.Button1.TextAlign = CType(resources.GetObject("Button1.TextAlign"), System.Drawing.ContentAlignment)
		Me.Button1.Visible = CType(resources.GetObject("Button1.Visible"), Boolean)
		'
		'btnDeleteJpgAvi
		'
		Me.btnDeleteJpgAvi.AccessibleDescription = resources.GetString("btnDeleteJpgAvi.AccessibleDescription")
		Me.btnDeleteJpgAvi.AccessibleName = resources.GetString("btnDeleteJpgAvi.AccessibleName")
		Me.btnDeleteJpgAvi.Anchor = CType(resources.GetObject("btnDeleteJpgAvi.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.btnDeleteJpgAvi.BackgroundImage = CType(resources.GetObject("btnDeleteJpgAvi.BackgroundImage"), System.Drawing.Image)
		Me.btnDeleteJpgAvi.Dock = CType(resources.GetObject("btnDeleteJpgAvi.Dock"), System.Windows.Forms.DockStyle)
		Me.btnDeleteJpgAvi.Enabled = CType(resources.GetObject("btnDeleteJpgAvi.Enabled"), Boolean)
		Me.btnDeleteJpgAvi.FlatStyle = CType(resources.GetObject("btnDeleteJpgAvi.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.btnDeleteJpgAvi.Font = CType(resources.GetObject("btnDeleteJpgAvi.Font"), System.Drawing.Font)
		Me.btnDeleteJpgAvi.Image = CType(resources.GetObject("btnDeleteJpgAvi.Image"), System.Drawing.Image)
		Me.btnDeleteJpgAvi.ImageAlign = CType(resources.GetObject("btnDeleteJpgAvi.ImageAlign"), System.Drawing.ContentAlignment)
		Me.btnDeleteJpgAvi.ImageIndex = CType(resources.GetObject("btnDeleteJpgAvi.ImageIndex"), Integer)
		Me.btnDeleteJpgAvi.ImeMode = CType(resources.GetObject("btnDeleteJpgAvi.ImeMode"), System.Windows.Forms.ImeMode)
		Me.btnDeleteJpgAvi.Location = CType(resources.GetObject("btnDeleteJpgAvi.Location"), System.Drawing.Point)
		Me.btnDeleteJpgAvi.Name = "btnDeleteJpgAvi"
		Me.btnDeleteJpgAvi.RightToLeft = CType(resources.GetObject("btnDeleteJpgAvi.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.btnDeleteJpgAvi.Size = CType(resources.GetObject("btnDeleteJpgAvi.Size"), System.Drawing.Size)
		Me.btnDeleteJpgAvi.TabIndex = CType(resources.GetObject("btnDeleteJpgAvi.TabIndex"), Integer)
		Me.btnDeleteJpgAvi.Text = resources.GetString("btnDeleteJpgAvi.Text")
		Me.btnDeleteJpgAvi.TextAlign = CType(resources.GetObject("btnDeleteJpgAvi.TextAlign"), System.Drawing.ContentAlignment)
		Me.btnDeleteJpgAvi.Visible = CType(resources.GetObject("btnDeleteJpgAvi.Visible"), Boolean)
		'
		'btnSetVideoIP
		'
		Me.btnSetVideoIP.AccessibleDescription = resources.GetString("btnSetVideoIP.AccessibleDescription")
		Me.btnSetVideoIP.AccessibleName = resources.GetString("btnSetVideoIP.AccessibleName")
		Me.btnSetVideoIP.Anchor = CType(resources.GetObject("btnSetVideoIP.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.btnSetVideoIP.BackgroundImage = CType(resources.GetObject("btnSetVideoIP.BackgroundImage"), System.Drawing.Image)
		Me.btnSetVideoIP.Dock = CType(resources.GetObject("btnSetVideoIP.Dock"), System.Windows.Forms.DockStyle)
		Me.btnSetVideoIP.Enabled = CType(resources.GetObject("btnSetVideoIP.Enabled"), Boolean)
		Me.btnSetVideoIP.FlatStyle = CType(resources.GetObject("btnSetVideoIP.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.btnSetVideoIP.Font = CType(resources.GetObject("btnSetVideoIP.Font"), System.Drawing.Font)
		Me.btnSetVideoIP.Image = CType(resources.GetObject("btnSetVideoIP.Image"), System.Drawing.Image)
		Me.btnSetVideoIP.ImageAlign = CType(resources.GetObject("btnSetVideoIP.ImageAlign"), System.Drawing.ContentAlignment)
		Me.btnSetVideoIP.ImageIndex = CType(resources.GetObject("btnSetVideoIP.ImageIndex"), Integer)
		Me.btnSetVideoIP.ImeMode = CType(resources.GetObject("btnSetVideoIP.ImeMode"), System.Windows.Forms.ImeMode)
		Me.btnSetVideoIP.Location = CType(resources.GetObject("btnSetVideoIP.Location"), System.Drawing.Point)
		Me.btnSetVideoIP.Name = "btnSetVideoIP"
		Me.btnSetVideoIP.RightToLeft = CType(resources.GetObject("btnSetVideoIP.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.btnSetVideoIP.Size = CType(resources.GetObject("btnSetVideoIP.Size"), System.Drawing.Size)
		Me.btnSetVideoIP.TabIndex = CType(resources.GetObject("btnSetVideoIP.TabIndex"), Integer)
		Me.btnSetVideoIP.Text = resources.GetString("btnSetVideoIP.Text")
		Me.btnSetVideoIP.TextAlign = CType(resources.GetObject("btnSetVideoIP.TextAlign"), System.Drawing.ContentAlignment)
		Me.btnSetVideoIP.Visible = CType(resources.GetObject("btnSetVideoIP.Visible"), Boolean)
		'
		'btnSetDirectory
		'
		Me.btnSetDirectory.AccessibleDescription = resources.GetString("btnSetDirectory.AccessibleDescription")
		Me.btnSetDirectory.AccessibleName = resources.GetString("btnSetDirectory.AccessibleName")
		Me.btnSetDirectory.Anchor = CType(resources.GetObject("btnSetDirectory.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.btnSetDirectory.BackgroundImage = CType(resources.GetObject("btnSetDirectory.BackgroundImage"), System.Drawing.Image)
		Me.btnSetDirectory.Dock = CType(resources.GetObject("btnSetDirectory.Dock"), System.Windows.Forms.DockStyle)
		Me.btnSetDirectory.Enabled = CType(resources.GetObject("btnSetDirectory.Enabled"), Boolean)
		Me.btnSetDirectory.FlatStyle = CType(resources.GetObject("btnSetDirectory.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.btnSetDirectory.Font = CType(resources.GetObject("btnSetDirectory.Font"), System.Drawing.Font)
		Me.btnSetDirectory.Image = CType(resources.GetObject("btnSetDirectory.Image"), System.Drawing.Image)
		Me.btnSetDirectory.ImageAlign = CType(resources.GetObject("btnSetDirectory.ImageAlign"), System.Drawing.ContentAlignment)
		Me.btnSetDirectory.ImageIndex = CType(resources.GetObject("btnSetDirectory.ImageIndex"), Integer)
		Me.btnSetDirectory.ImeMode = CType(resources.GetObject("btnSetDirectory.ImeMode"), System.Windows.Forms.ImeMode)
		Me.btnSetDirectory.Location = CType(resources.GetObject("btnSetDirectory.Location"), System.Drawing.Point)
		Me.btnSetDirectory.Name = "btnSetDirectory"
		Me.btnSetDirectory.RightToLeft = CType(resources.GetObject("btnSetDirectory.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.btnSetDirectory.Size = CType(resources.GetObject("btnSetDirectory.Size"), System.Drawing.Size)
		Me.btnSetDirectory.TabIndex = CType(resources.GetObject("btnSetDirectory.TabIndex"), Integer)
		Me.btnSetDirectory.Text = resources.GetString("btnSetDirectory.Text")
		Me.btnSetDirectory.TextAlign = CType(resources.GetObject("btnSetDirectory.TextAlign"), System.Drawing.ContentAlignment)
		Me.btnSetDirectory.Visible = CType(resources.GetObject("btnSetDirectory.Visible"), Boolean)
		'
		'dfrmCameraManage
		'
		Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
		Me.AccessibleName = resources.GetString("$this.AccessibleName")
		Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
		Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
		Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
		Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
		Me.Controls.Add(Me.btnSetDirectory)
		Me.Controls.Add(Me.btnSetVideoIP)
		Me.Controls.Add(Me.btnReloadCamera)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.btnClose)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.btnDeleteJpgAvi)
		Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
		Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
		Me.KeyPreview = True
		Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
		Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
		Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
		Me.Name = "dfrmCameraManage"
		Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
		Me.Text = resources.GetString("$this.Text")
		CType(Me.C1TDBCamera, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		CType(Me.C1TDBReaderCamera, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents btnClose As System.Windows.Forms.Button
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents btnNewCamera As System.Windows.Forms.Button
	Friend WithEvents btnEditCamera As System.Windows.Forms.Button
	Friend WithEvents btnDeleteJpgAvi As System.Windows.Forms.Button
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents lblRatio As System.Windows.Forms.Label
	Friend WithEvents btnReloadCamera As System.Windows.Forms.Button
	Friend WithEvents C1TDBReaderCamera As C1.Win.C1TrueDBGrid.C1TrueDBGrid
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents C1TDBCamera As C1.Win.C1TrueDBGrid.C1TrueDBGrid
	Friend WithEvents btnSetVideoIP As System.Windows.Forms.Button
	Friend WithEvents btnSelectCamera As System.Windows.Forms.Button
	Friend WithEvents btnSetDirectory As System.Windows.Forms.Button
	Friend WithEvents btnDeleteCamera As System.Windows.Forms.Button
	Friend WithEvents chkOnlyCapturePhoto As System.Windows.Forms.CheckBox
	Friend WithEvents btnCameraServerSearch As System.Windows.Forms.Button
End Class
