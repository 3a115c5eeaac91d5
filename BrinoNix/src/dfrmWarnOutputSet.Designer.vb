Partial Class dfrmWarnOutputSet
#Region "Windows 窗体设计器生成的代码 "
	'Windows 窗体设计器所要求的宣告
	Inherits System.Windows.Forms.Form

	'Form 覆寫 Dispose 以清除元件清單。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows 窗體設計器所要求的
	Private components As System.ComponentModel.IContainer
    Friend WithEvents C1TDBDoor As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
	'注意: 以下為 Windows 窗體設計器所需的程序
	'可以使用 Windows 窗體設計器修改它。
	'請不要使用程式碼編輯器來修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmWarnOutputSet))
        Me.C1TDBDoor = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.C1TDBDoor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1TDBDoor
        '
        Me.C1TDBDoor.AccessibleDescription = resources.GetString("C1TDBDoor.AccessibleDescription")
        Me.C1TDBDoor.AccessibleName = resources.GetString("C1TDBDoor.AccessibleName")
        Me.C1TDBDoor.AllowAddNew = CType(resources.GetObject("C1TDBDoor.AllowAddNew"), Boolean)
        Me.C1TDBDoor.AllowArrows = CType(resources.GetObject("C1TDBDoor.AllowArrows"), Boolean)
        Me.C1TDBDoor.AllowColMove = CType(resources.GetObject("C1TDBDoor.AllowColMove"), Boolean)
        Me.C1TDBDoor.AllowColSelect = CType(resources.GetObject("C1TDBDoor.AllowColSelect"), Boolean)
        Me.C1TDBDoor.AllowDelete = CType(resources.GetObject("C1TDBDoor.AllowDelete"), Boolean)
        Me.C1TDBDoor.AllowDrag = CType(resources.GetObject("C1TDBDoor.AllowDrag"), Boolean)
        Me.C1TDBDoor.AllowFilter = CType(resources.GetObject("C1TDBDoor.AllowFilter"), Boolean)
        Me.C1TDBDoor.AllowHorizontalSplit = CType(resources.GetObject("C1TDBDoor.AllowHorizontalSplit"), Boolean)
        Me.C1TDBDoor.AllowRowSelect = CType(resources.GetObject("C1TDBDoor.AllowRowSelect"), Boolean)
        Me.C1TDBDoor.AllowSort = CType(resources.GetObject("C1TDBDoor.AllowSort"), Boolean)
        Me.C1TDBDoor.AllowUpdate = CType(resources.GetObject("C1TDBDoor.AllowUpdate"), Boolean)
        Me.C1TDBDoor.AllowUpdateOnBlur = CType(resources.GetObject("C1TDBDoor.AllowUpdateOnBlur"), Boolean)
        Me.C1TDBDoor.AllowVerticalSplit = CType(resources.GetObject("C1TDBDoor.AllowVerticalSplit"), Boolean)
        Me.C1TDBDoor.AlternatingRows = CType(resources.GetObject("C1TDBDoor.AlternatingRows"), Boolean)
        Me.C1TDBDoor.Anchor = CType(resources.GetObject("C1TDBDoor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1TDBDoor.BackColor = System.Drawing.Color.White
        Me.C1TDBDoor.BackgroundImage = CType(resources.GetObject("C1TDBDoor.BackgroundImage"), System.Drawing.Image)
        Me.C1TDBDoor.BorderStyle = CType(resources.GetObject("C1TDBDoor.BorderStyle"), System.Windows.Forms.BorderStyle)
        Me.C1TDBDoor.Caption = resources.GetString("C1TDBDoor.Caption")
        Me.C1TDBDoor.CaptionHeight = CType(resources.GetObject("C1TDBDoor.CaptionHeight"), Integer)
        Me.C1TDBDoor.CellTipsDelay = CType(resources.GetObject("C1TDBDoor.CellTipsDelay"), Integer)
        Me.C1TDBDoor.CellTipsWidth = CType(resources.GetObject("C1TDBDoor.CellTipsWidth"), Integer)
        Me.C1TDBDoor.ChildGrid = CType(resources.GetObject("C1TDBDoor.ChildGrid"), C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        Me.C1TDBDoor.CollapseColor = CType(resources.GetObject("C1TDBDoor.CollapseColor"), System.Drawing.Color)
        Me.C1TDBDoor.ColumnFooters = CType(resources.GetObject("C1TDBDoor.ColumnFooters"), Boolean)
        Me.C1TDBDoor.ColumnHeaders = CType(resources.GetObject("C1TDBDoor.ColumnHeaders"), Boolean)
        Me.C1TDBDoor.DefColWidth = CType(resources.GetObject("C1TDBDoor.DefColWidth"), Integer)
        Me.C1TDBDoor.Dock = CType(resources.GetObject("C1TDBDoor.Dock"), System.Windows.Forms.DockStyle)
        Me.C1TDBDoor.EditDropDown = CType(resources.GetObject("C1TDBDoor.EditDropDown"), Boolean)
        Me.C1TDBDoor.EmptyRows = CType(resources.GetObject("C1TDBDoor.EmptyRows"), Boolean)
        Me.C1TDBDoor.Enabled = CType(resources.GetObject("C1TDBDoor.Enabled"), Boolean)
        Me.C1TDBDoor.ExpandColor = CType(resources.GetObject("C1TDBDoor.ExpandColor"), System.Drawing.Color)
        Me.C1TDBDoor.ExposeCellMode = CType(resources.GetObject("C1TDBDoor.ExposeCellMode"), C1.Win.C1TrueDBGrid.ExposeCellModeEnum)
        Me.C1TDBDoor.ExtendRightColumn = CType(resources.GetObject("C1TDBDoor.ExtendRightColumn"), Boolean)
        Me.C1TDBDoor.FetchRowStyles = CType(resources.GetObject("C1TDBDoor.FetchRowStyles"), Boolean)
        Me.C1TDBDoor.FilterBar = CType(resources.GetObject("C1TDBDoor.FilterBar"), Boolean)
        Me.C1TDBDoor.FlatStyle = CType(resources.GetObject("C1TDBDoor.FlatStyle"), C1.Win.C1TrueDBGrid.FlatModeEnum)
        Me.C1TDBDoor.Font = CType(resources.GetObject("C1TDBDoor.Font"), System.Drawing.Font)
        Me.C1TDBDoor.GroupByAreaVisible = CType(resources.GetObject("C1TDBDoor.GroupByAreaVisible"), Boolean)
        Me.C1TDBDoor.GroupByCaption = resources.GetString("C1TDBDoor.GroupByCaption")
        Me.C1TDBDoor.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.C1TDBDoor.ImeMode = CType(resources.GetObject("C1TDBDoor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1TDBDoor.LinesPerRow = CType(resources.GetObject("C1TDBDoor.LinesPerRow"), Integer)
        Me.C1TDBDoor.Location = CType(resources.GetObject("C1TDBDoor.Location"), System.Drawing.Point)
        Me.C1TDBDoor.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.C1TDBDoor.Name = "C1TDBDoor"
        Me.C1TDBDoor.PictureAddnewRow = CType(resources.GetObject("C1TDBDoor.PictureAddnewRow"), System.Drawing.Image)
        Me.C1TDBDoor.PictureCurrentRow = CType(resources.GetObject("C1TDBDoor.PictureCurrentRow"), System.Drawing.Image)
        Me.C1TDBDoor.PictureFilterBar = CType(resources.GetObject("C1TDBDoor.PictureFilterBar"), System.Drawing.Image)
        Me.C1TDBDoor.PictureFooterRow = CType(resources.GetObject("C1TDBDoor.PictureFooterRow"), System.Drawing.Image)
        Me.C1TDBDoor.PictureHeaderRow = CType(resources.GetObject("C1TDBDoor.PictureHeaderRow"), System.Drawing.Image)
        Me.C1TDBDoor.PictureModifiedRow = CType(resources.GetObject("C1TDBDoor.PictureModifiedRow"), System.Drawing.Image)
        Me.C1TDBDoor.PictureStandardRow = CType(resources.GetObject("C1TDBDoor.PictureStandardRow"), System.Drawing.Image)
        Me.C1TDBDoor.PreviewInfo.AllowSizing = CType(resources.GetObject("C1TDBDoor.PreviewInfo.AllowSizing"), Boolean)
        Me.C1TDBDoor.PreviewInfo.Caption = resources.GetString("C1TDBDoor.PreviewInfo.Caption")
        Me.C1TDBDoor.PreviewInfo.Location = CType(resources.GetObject("C1TDBDoor.PreviewInfo.Location"), System.Drawing.Point)
        Me.C1TDBDoor.PreviewInfo.Size = CType(resources.GetObject("C1TDBDoor.PreviewInfo.Size"), System.Drawing.Size)
        Me.C1TDBDoor.PreviewInfo.ToolBars = CType(resources.GetObject("C1TDBDoor.PreviewInfo.ToolBars"), Boolean)
        Me.C1TDBDoor.PreviewInfo.UIStrings.Content = CType(resources.GetObject("C1TDBDoor.PreviewInfo.UIStrings.Content"), String())
        Me.C1TDBDoor.PreviewInfo.ZoomFactor = CType(resources.GetObject("C1TDBDoor.PreviewInfo.ZoomFactor"), Double)
        Me.C1TDBDoor.PrintInfo.MaxRowHeight = CType(resources.GetObject("C1TDBDoor.PrintInfo.MaxRowHeight"), Integer)
        Me.C1TDBDoor.PrintInfo.OwnerDrawPageFooter = CType(resources.GetObject("C1TDBDoor.PrintInfo.OwnerDrawPageFooter"), Boolean)
        Me.C1TDBDoor.PrintInfo.OwnerDrawPageHeader = CType(resources.GetObject("C1TDBDoor.PrintInfo.OwnerDrawPageHeader"), Boolean)
        Me.C1TDBDoor.PrintInfo.PageFooter = resources.GetString("C1TDBDoor.PrintInfo.PageFooter")
        Me.C1TDBDoor.PrintInfo.PageFooterHeight = CType(resources.GetObject("C1TDBDoor.PrintInfo.PageFooterHeight"), Integer)
        Me.C1TDBDoor.PrintInfo.PageHeader = resources.GetString("C1TDBDoor.PrintInfo.PageHeader")
        Me.C1TDBDoor.PrintInfo.PageHeaderHeight = CType(resources.GetObject("C1TDBDoor.PrintInfo.PageHeaderHeight"), Integer)
        Me.C1TDBDoor.PrintInfo.PrintHorizontalSplits = CType(resources.GetObject("C1TDBDoor.PrintInfo.PrintHorizontalSplits"), Boolean)
        Me.C1TDBDoor.PrintInfo.ProgressCaption = resources.GetString("C1TDBDoor.PrintInfo.ProgressCaption")
        Me.C1TDBDoor.PrintInfo.RepeatColumnFooters = CType(resources.GetObject("C1TDBDoor.PrintInfo.RepeatColumnFooters"), Boolean)
        Me.C1TDBDoor.PrintInfo.RepeatColumnHeaders = CType(resources.GetObject("C1TDBDoor.PrintInfo.RepeatColumnHeaders"), Boolean)
        Me.C1TDBDoor.PrintInfo.RepeatGridHeader = CType(resources.GetObject("C1TDBDoor.PrintInfo.RepeatGridHeader"), Boolean)
        Me.C1TDBDoor.PrintInfo.RepeatSplitHeaders = CType(resources.GetObject("C1TDBDoor.PrintInfo.RepeatSplitHeaders"), Boolean)
        Me.C1TDBDoor.PrintInfo.ShowOptionsDialog = CType(resources.GetObject("C1TDBDoor.PrintInfo.ShowOptionsDialog"), Boolean)
        Me.C1TDBDoor.PrintInfo.ShowProgressForm = CType(resources.GetObject("C1TDBDoor.PrintInfo.ShowProgressForm"), Boolean)
        Me.C1TDBDoor.PrintInfo.ShowSelection = CType(resources.GetObject("C1TDBDoor.PrintInfo.ShowSelection"), Boolean)
        Me.C1TDBDoor.PrintInfo.UseGridColors = CType(resources.GetObject("C1TDBDoor.PrintInfo.UseGridColors"), Boolean)
        Me.C1TDBDoor.RecordSelectors = CType(resources.GetObject("C1TDBDoor.RecordSelectors"), Boolean)
        Me.C1TDBDoor.RecordSelectorWidth = CType(resources.GetObject("C1TDBDoor.RecordSelectorWidth"), Integer)
        Me.C1TDBDoor.RightToLeft = CType(resources.GetObject("C1TDBDoor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1TDBDoor.RowDivider.Color = CType(resources.GetObject("resource.Color"), System.Drawing.Color)
        Me.C1TDBDoor.RowDivider.Style = CType(resources.GetObject("resource.Style"), C1.Win.C1TrueDBGrid.LineStyleEnum)
        Me.C1TDBDoor.RowHeight = CType(resources.GetObject("C1TDBDoor.RowHeight"), Integer)
        Me.C1TDBDoor.RowSubDividerColor = CType(resources.GetObject("C1TDBDoor.RowSubDividerColor"), System.Drawing.Color)
        Me.C1TDBDoor.ScrollTips = CType(resources.GetObject("C1TDBDoor.ScrollTips"), Boolean)
        Me.C1TDBDoor.ScrollTrack = CType(resources.GetObject("C1TDBDoor.ScrollTrack"), Boolean)
        Me.C1TDBDoor.Size = CType(resources.GetObject("C1TDBDoor.Size"), System.Drawing.Size)
        Me.C1TDBDoor.SpringMode = CType(resources.GetObject("C1TDBDoor.SpringMode"), Boolean)
        Me.C1TDBDoor.TabAcrossSplits = CType(resources.GetObject("C1TDBDoor.TabAcrossSplits"), Boolean)
        Me.C1TDBDoor.TabIndex = CType(resources.GetObject("C1TDBDoor.TabIndex"), Integer)
        Me.C1TDBDoor.Text = resources.GetString("C1TDBDoor.Text")
        Me.C1TDBDoor.ViewCaptionWidth = CType(resources.GetObject("C1TDBDoor.ViewCaptionWidth"), Integer)
        Me.C1TDBDoor.ViewColumnWidth = CType(resources.GetObject("C1TDBDoor.ViewColumnWidth"), Integer)
        Me.C1TDBDoor.Visible = CType(resources.GetObject("C1TDBDoor.Visible"), Boolean)
        Me.C1TDBDoor.WrapCellPointer = CType(resources.GetObject("C1TDBDoor.WrapCellPointer"), Boolean)
        Me.C1TDBDoor.PropBag = resources.GetString("C1TDBDoor.PropBag")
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
        'dfrmWarnOutputSet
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
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.C1TDBDoor)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmWarnOutputSet"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.C1TDBDoor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
