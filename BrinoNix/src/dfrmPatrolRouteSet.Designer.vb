Partial Class dfrmPatrolRouteSet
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

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents C1TDBMain As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents C1NumericEdit1 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1TrueDBDropdown1 As C1.Win.C1TrueDBGrid.C1TrueDBDropdown
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents txtRouteName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmPatrolRouteSet))
        Me.C1TDBMain = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.C1TrueDBDropdown1 = New C1.Win.C1TrueDBGrid.C1TrueDBDropdown
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtRouteName = New System.Windows.Forms.TextBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnUp = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDown = New System.Windows.Forms.Button
        Me.C1NumericEdit1 = New C1.Win.C1Input.C1NumericEdit
        CType(Me.C1TDBMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TrueDBDropdown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.C1TDBMain.BackColor = System.Drawing.Color.White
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
        'cmdExit
        '
        Me.cmdExit.AccessibleDescription = resources.GetString("cmdExit.AccessibleDescription")
        Me.cmdExit.AccessibleName = resources.GetString("cmdExit.AccessibleName")
        Me.cmdExit.Anchor = CType(resources.GetObject("cmdExit.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Dock = CType(resources.GetObject("cmdExit.Dock"), System.Windows.Forms.DockStyle)
        Me.cmdExit.Enabled = CType(resources.GetObject("cmdExit.Enabled"), Boolean)
        Me.cmdExit.FlatStyle = CType(resources.GetObject("cmdExit.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cmdExit.Font = CType(resources.GetObject("cmdExit.Font"), System.Drawing.Font)
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.ImageAlign = CType(resources.GetObject("cmdExit.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cmdExit.ImageIndex = CType(resources.GetObject("cmdExit.ImageIndex"), Integer)
        Me.cmdExit.ImeMode = CType(resources.GetObject("cmdExit.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmdExit.Location = CType(resources.GetObject("cmdExit.Location"), System.Drawing.Point)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = CType(resources.GetObject("cmdExit.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmdExit.Size = CType(resources.GetObject("cmdExit.Size"), System.Drawing.Size)
        Me.cmdExit.TabIndex = CType(resources.GetObject("cmdExit.TabIndex"), Integer)
        Me.cmdExit.Text = resources.GetString("cmdExit.Text")
        Me.cmdExit.TextAlign = CType(resources.GetObject("cmdExit.TextAlign"), System.Drawing.ContentAlignment)
        Me.cmdExit.Visible = CType(resources.GetObject("cmdExit.Visible"), Boolean)
        '
        'cmdOK
        '
        Me.cmdOK.AccessibleDescription = resources.GetString("cmdOK.AccessibleDescription")
        Me.cmdOK.AccessibleName = resources.GetString("cmdOK.AccessibleName")
        Me.cmdOK.Anchor = CType(resources.GetObject("cmdOK.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.BackgroundImage = CType(resources.GetObject("cmdOK.BackgroundImage"), System.Drawing.Image)
        Me.cmdOK.Dock = CType(resources.GetObject("cmdOK.Dock"), System.Windows.Forms.DockStyle)
        Me.cmdOK.Enabled = CType(resources.GetObject("cmdOK.Enabled"), Boolean)
        Me.cmdOK.FlatStyle = CType(resources.GetObject("cmdOK.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cmdOK.Font = CType(resources.GetObject("cmdOK.Font"), System.Drawing.Font)
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.ImageAlign = CType(resources.GetObject("cmdOK.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cmdOK.ImageIndex = CType(resources.GetObject("cmdOK.ImageIndex"), Integer)
        Me.cmdOK.ImeMode = CType(resources.GetObject("cmdOK.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmdOK.Location = CType(resources.GetObject("cmdOK.Location"), System.Drawing.Point)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = CType(resources.GetObject("cmdOK.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmdOK.Size = CType(resources.GetObject("cmdOK.Size"), System.Drawing.Size)
        Me.cmdOK.TabIndex = CType(resources.GetObject("cmdOK.TabIndex"), Integer)
        Me.cmdOK.Text = resources.GetString("cmdOK.Text")
        Me.cmdOK.TextAlign = CType(resources.GetObject("cmdOK.TextAlign"), System.Drawing.ContentAlignment)
        Me.cmdOK.Visible = CType(resources.GetObject("cmdOK.Visible"), Boolean)
        '
        'C1TrueDBDropdown1
        '
        Me.C1TrueDBDropdown1.AccessibleDescription = resources.GetString("C1TrueDBDropdown1.AccessibleDescription")
        Me.C1TrueDBDropdown1.AccessibleName = resources.GetString("C1TrueDBDropdown1.AccessibleName")
        Me.C1TrueDBDropdown1.AllowColMove = True
        Me.C1TrueDBDropdown1.AllowColSelect = True
        Me.C1TrueDBDropdown1.AllowFilter = CType(resources.GetObject("C1TrueDBDropdown1.AllowFilter"), Boolean)
        Me.C1TrueDBDropdown1.AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.AllRows
        Me.C1TrueDBDropdown1.AllowSort = CType(resources.GetObject("C1TrueDBDropdown1.AllowSort"), Boolean)
        Me.C1TrueDBDropdown1.AlternatingRows = False
        Me.C1TrueDBDropdown1.Anchor = CType(resources.GetObject("C1TrueDBDropdown1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1TrueDBDropdown1.BackgroundImage = CType(resources.GetObject("C1TrueDBDropdown1.BackgroundImage"), System.Drawing.Image)
        Me.C1TrueDBDropdown1.BorderStyle = CType(resources.GetObject("C1TrueDBDropdown1.BorderStyle"), System.Windows.Forms.BorderStyle)
        Me.C1TrueDBDropdown1.Caption = resources.GetString("C1TrueDBDropdown1.Caption")
        Me.C1TrueDBDropdown1.CaptionHeight = CType(resources.GetObject("C1TrueDBDropdown1.CaptionHeight"), Integer)
        Me.C1TrueDBDropdown1.ColumnCaptionHeight = 18
        Me.C1TrueDBDropdown1.ColumnFooterHeight = 18
        Me.C1TrueDBDropdown1.Dock = CType(resources.GetObject("C1TrueDBDropdown1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1TrueDBDropdown1.Enabled = CType(resources.GetObject("C1TrueDBDropdown1.Enabled"), Boolean)
        Me.C1TrueDBDropdown1.FetchRowStyles = False
        Me.C1TrueDBDropdown1.Font = CType(resources.GetObject("C1TrueDBDropdown1.Font"), System.Drawing.Font)
        Me.C1TrueDBDropdown1.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.C1TrueDBDropdown1.ImeMode = CType(resources.GetObject("C1TrueDBDropdown1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1TrueDBDropdown1.Location = CType(resources.GetObject("C1TrueDBDropdown1.Location"), System.Drawing.Point)
        Me.C1TrueDBDropdown1.Name = "C1TrueDBDropdown1"
        Me.C1TrueDBDropdown1.RightToLeft = CType(resources.GetObject("C1TrueDBDropdown1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1TrueDBDropdown1.RowDivider.Color = CType(resources.GetObject("resource.Color1"), System.Drawing.Color)
        Me.C1TrueDBDropdown1.RowDivider.Style = CType(resources.GetObject("resource.Style1"), C1.Win.C1TrueDBGrid.LineStyleEnum)
        Me.C1TrueDBDropdown1.RowHeight = CType(resources.GetObject("C1TrueDBDropdown1.RowHeight"), Integer)
        Me.C1TrueDBDropdown1.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1TrueDBDropdown1.ScrollTips = False
        Me.C1TrueDBDropdown1.ScrollTrack = CType(resources.GetObject("C1TrueDBDropdown1.ScrollTrack"), Boolean)
        Me.C1TrueDBDropdown1.Size = CType(resources.GetObject("C1TrueDBDropdown1.Size"), System.Drawing.Size)
        Me.C1TrueDBDropdown1.TabIndex = CType(resources.GetObject("C1TrueDBDropdown1.TabIndex"), Integer)
        Me.C1TrueDBDropdown1.TabStop = False
        Me.C1TrueDBDropdown1.Text = resources.GetString("C1TrueDBDropdown1.Text")
        Me.C1TrueDBDropdown1.Visible = CType(resources.GetObject("C1TrueDBDropdown1.Visible"), Boolean)
        Me.C1TrueDBDropdown1.PropBag = resources.GetString("C1TrueDBDropdown1.PropBag")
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
        'txtRouteName
        '
        Me.txtRouteName.AccessibleDescription = resources.GetString("txtRouteName.AccessibleDescription")
        Me.txtRouteName.AccessibleName = resources.GetString("txtRouteName.AccessibleName")
        Me.txtRouteName.Anchor = CType(resources.GetObject("txtRouteName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtRouteName.AutoSize = CType(resources.GetObject("txtRouteName.AutoSize"), Boolean)
        Me.txtRouteName.BackgroundImage = CType(resources.GetObject("txtRouteName.BackgroundImage"), System.Drawing.Image)
        Me.txtRouteName.Dock = CType(resources.GetObject("txtRouteName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtRouteName.Enabled = CType(resources.GetObject("txtRouteName.Enabled"), Boolean)
        Me.txtRouteName.Font = CType(resources.GetObject("txtRouteName.Font"), System.Drawing.Font)
        Me.txtRouteName.ImeMode = CType(resources.GetObject("txtRouteName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtRouteName.Location = CType(resources.GetObject("txtRouteName.Location"), System.Drawing.Point)
        Me.txtRouteName.MaxLength = CType(resources.GetObject("txtRouteName.MaxLength"), Integer)
        Me.txtRouteName.Multiline = CType(resources.GetObject("txtRouteName.Multiline"), Boolean)
        Me.txtRouteName.Name = "txtRouteName"
        Me.txtRouteName.PasswordChar = CType(resources.GetObject("txtRouteName.PasswordChar"), Char)
        Me.txtRouteName.RightToLeft = CType(resources.GetObject("txtRouteName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtRouteName.ScrollBars = CType(resources.GetObject("txtRouteName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtRouteName.Size = CType(resources.GetObject("txtRouteName.Size"), System.Drawing.Size)
        Me.txtRouteName.TabIndex = CType(resources.GetObject("txtRouteName.TabIndex"), Integer)
        Me.txtRouteName.Text = resources.GetString("txtRouteName.Text")
        Me.txtRouteName.TextAlign = CType(resources.GetObject("txtRouteName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtRouteName.Visible = CType(resources.GetObject("txtRouteName.Visible"), Boolean)
        Me.txtRouteName.WordWrap = CType(resources.GetObject("txtRouteName.WordWrap"), Boolean)
        '
        'txtNotes
        '
        Me.txtNotes.AccessibleDescription = resources.GetString("txtNotes.AccessibleDescription")
        Me.txtNotes.AccessibleName = resources.GetString("txtNotes.AccessibleName")
        Me.txtNotes.Anchor = CType(resources.GetObject("txtNotes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.AutoSize = CType(resources.GetObject("txtNotes.AutoSize"), Boolean)
        Me.txtNotes.BackgroundImage = CType(resources.GetObject("txtNotes.BackgroundImage"), System.Drawing.Image)
        Me.txtNotes.Dock = CType(resources.GetObject("txtNotes.Dock"), System.Windows.Forms.DockStyle)
        Me.txtNotes.Enabled = CType(resources.GetObject("txtNotes.Enabled"), Boolean)
        Me.txtNotes.Font = CType(resources.GetObject("txtNotes.Font"), System.Drawing.Font)
        Me.txtNotes.ImeMode = CType(resources.GetObject("txtNotes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtNotes.Location = CType(resources.GetObject("txtNotes.Location"), System.Drawing.Point)
        Me.txtNotes.MaxLength = CType(resources.GetObject("txtNotes.MaxLength"), Integer)
        Me.txtNotes.Multiline = CType(resources.GetObject("txtNotes.Multiline"), Boolean)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.PasswordChar = CType(resources.GetObject("txtNotes.PasswordChar"), Char)
        Me.txtNotes.RightToLeft = CType(resources.GetObject("txtNotes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtNotes.ScrollBars = CType(resources.GetObject("txtNotes.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtNotes.Size = CType(resources.GetObject("txtNotes.Size"), System.Drawing.Size)
        Me.txtNotes.TabIndex = CType(resources.GetObject("txtNotes.TabIndex"), Integer)
        Me.txtNotes.Text = resources.GetString("txtNotes.Text")
        Me.txtNotes.TextAlign = CType(resources.GetObject("txtNotes.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtNotes.Visible = CType(resources.GetObject("txtNotes.Visible"), Boolean)
        Me.txtNotes.WordWrap = CType(resources.GetObject("txtNotes.WordWrap"), Boolean)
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
        'btnUp
        '
        Me.btnUp.AccessibleDescription = resources.GetString("btnUp.AccessibleDescription")
        Me.btnUp.AccessibleName = resources.GetString("btnUp.AccessibleName")
        Me.btnUp.Anchor = CType(resources.GetObject("btnUp.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnUp.BackgroundImage = CType(resources.GetObject("btnUp.BackgroundImage"), System.Drawing.Image)
        Me.btnUp.Dock = CType(resources.GetObject("btnUp.Dock"), System.Windows.Forms.DockStyle)
        Me.btnUp.Enabled = CType(resources.GetObject("btnUp.Enabled"), Boolean)
        Me.btnUp.FlatStyle = CType(resources.GetObject("btnUp.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnUp.Font = CType(resources.GetObject("btnUp.Font"), System.Drawing.Font)
        Me.btnUp.Image = CType(resources.GetObject("btnUp.Image"), System.Drawing.Image)
        Me.btnUp.ImageAlign = CType(resources.GetObject("btnUp.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnUp.ImageIndex = CType(resources.GetObject("btnUp.ImageIndex"), Integer)
        Me.btnUp.ImageList = Me.ImageList1
        Me.btnUp.ImeMode = CType(resources.GetObject("btnUp.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnUp.Location = CType(resources.GetObject("btnUp.Location"), System.Drawing.Point)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.RightToLeft = CType(resources.GetObject("btnUp.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnUp.Size = CType(resources.GetObject("btnUp.Size"), System.Drawing.Size)
        Me.btnUp.TabIndex = CType(resources.GetObject("btnUp.TabIndex"), Integer)
        Me.btnUp.Text = resources.GetString("btnUp.Text")
        Me.btnUp.TextAlign = CType(resources.GetObject("btnUp.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnUp.Visible = CType(resources.GetObject("btnUp.Visible"), Boolean)
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = CType(resources.GetObject("ImageList1.ImageSize"), System.Drawing.Size)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnDown
        '
        Me.btnDown.AccessibleDescription = resources.GetString("btnDown.AccessibleDescription")
        Me.btnDown.AccessibleName = resources.GetString("btnDown.AccessibleName")
        Me.btnDown.Anchor = CType(resources.GetObject("btnDown.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDown.BackgroundImage = CType(resources.GetObject("btnDown.BackgroundImage"), System.Drawing.Image)
        Me.btnDown.Dock = CType(resources.GetObject("btnDown.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDown.Enabled = CType(resources.GetObject("btnDown.Enabled"), Boolean)
        Me.btnDown.FlatStyle = CType(resources.GetObject("btnDown.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDown.Font = CType(resources.GetObject("btnDown.Font"), System.Drawing.Font)
        Me.btnDown.Image = CType(resources.GetObject("btnDown.Image"), System.Drawing.Image)
        Me.btnDown.ImageAlign = CType(resources.GetObject("btnDown.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDown.ImageIndex = CType(resources.GetObject("btnDown.ImageIndex"), Integer)
        Me.btnDown.ImageList = Me.ImageList1
        Me.btnDown.ImeMode = CType(resources.GetObject("btnDown.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDown.Location = CType(resources.GetObject("btnDown.Location"), System.Drawing.Point)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.RightToLeft = CType(resources.GetObject("btnDown.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDown.Size = CType(resources.GetObject("btnDown.Size"), System.Drawing.Size)
        Me.btnDown.TabIndex = CType(resources.GetObject("btnDown.TabIndex"), Integer)
        Me.btnDown.Text = resources.GetString("btnDown.Text")
        Me.btnDown.TextAlign = CType(resources.GetObject("btnDown.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDown.Visible = CType(resources.GetObject("btnDown.Visible"), Boolean)
        '
        'C1NumericEdit1
        '
        Me.C1NumericEdit1.AcceptsEscape = CType(resources.GetObject("C1NumericEdit1.AcceptsEscape"), Boolean)
        Me.C1NumericEdit1.AccessibleDescription = resources.GetString("C1NumericEdit1.AccessibleDescription")
        Me.C1NumericEdit1.AccessibleName = resources.GetString("C1NumericEdit1.AccessibleName")
        Me.C1NumericEdit1.Anchor = CType(resources.GetObject("C1NumericEdit1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1NumericEdit1.AutoSize = CType(resources.GetObject("C1NumericEdit1.AutoSize"), Boolean)
        Me.C1NumericEdit1.BackgroundImage = CType(resources.GetObject("C1NumericEdit1.BackgroundImage"), System.Drawing.Image)
        Me.C1NumericEdit1.BorderStyle = CType(resources.GetObject("C1NumericEdit1.BorderStyle"), System.Windows.Forms.BorderStyle)
        Me.C1NumericEdit1.Calculator.AccessibleDescription = resources.GetString("C1NumericEdit1.Calculator.AccessibleDescription")
        Me.C1NumericEdit1.Calculator.AccessibleName = resources.GetString("C1NumericEdit1.Calculator.AccessibleName")
        Me.C1NumericEdit1.Calculator.BackgroundImage = CType(resources.GetObject("C1NumericEdit1.Calculator.BackgroundImage"), System.Drawing.Image)
        Me.C1NumericEdit1.Calculator.ButtonFlatStyle = CType(resources.GetObject("C1NumericEdit1.Calculator.ButtonFlatStyle"), System.Windows.Forms.FlatStyle)
        Me.C1NumericEdit1.Calculator.DisplayFormat = resources.GetString("C1NumericEdit1.Calculator.DisplayFormat")
        Me.C1NumericEdit1.Calculator.Font = CType(resources.GetObject("C1NumericEdit1.Calculator.Font"), System.Drawing.Font)
        Me.C1NumericEdit1.Calculator.FormatOnClose = CType(resources.GetObject("C1NumericEdit1.Calculator.FormatOnClose"), Boolean)
        Me.C1NumericEdit1.Calculator.RightToLeft = CType(resources.GetObject("C1NumericEdit1.Calculator.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1NumericEdit1.Calculator.StoredFormat = resources.GetString("C1NumericEdit1.Calculator.StoredFormat")
        Me.C1NumericEdit1.Calculator.UIStrings.Content = CType(resources.GetObject("C1NumericEdit1.Calculator.UIStrings.Content"), String())
        Me.C1NumericEdit1.CaseSensitive = CType(resources.GetObject("C1NumericEdit1.CaseSensitive"), Boolean)
        Me.C1NumericEdit1.CopyWithLiterals = CType(resources.GetObject("C1NumericEdit1.CopyWithLiterals"), Boolean)
        Me.C1NumericEdit1.Culture = CType(resources.GetObject("C1NumericEdit1.Culture"), Integer)
        Me.C1NumericEdit1.CustomFormat = resources.GetString("C1NumericEdit1.CustomFormat")
        Me.C1NumericEdit1.DataType = CType(resources.GetObject("C1NumericEdit1.DataType"), System.Type)
        Me.C1NumericEdit1.DisplayFormat.CustomFormat = resources.GetString("C1NumericEdit1.DisplayFormat.CustomFormat")
        Me.C1NumericEdit1.DisplayFormat.FormatType = CType(resources.GetObject("C1NumericEdit1.DisplayFormat.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.C1NumericEdit1.DisplayFormat.Inherit = CType(resources.GetObject("C1NumericEdit1.DisplayFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1NumericEdit1.DisplayFormat.NullText = resources.GetString("C1NumericEdit1.DisplayFormat.NullText")
        Me.C1NumericEdit1.DisplayFormat.TrimEnd = CType(resources.GetObject("C1NumericEdit1.DisplayFormat.TrimEnd"), Boolean)
        Me.C1NumericEdit1.DisplayFormat.TrimStart = CType(resources.GetObject("C1NumericEdit1.DisplayFormat.TrimStart"), Boolean)
        Me.C1NumericEdit1.Dock = CType(resources.GetObject("C1NumericEdit1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1NumericEdit1.DropDownFormAlign = CType(resources.GetObject("C1NumericEdit1.DropDownFormAlign"), C1.Win.C1Input.DropDownFormAlignmentEnum)
        Me.C1NumericEdit1.EditFormat.CustomFormat = resources.GetString("C1NumericEdit1.EditFormat.CustomFormat")
        Me.C1NumericEdit1.EditFormat.FormatType = CType(resources.GetObject("C1NumericEdit1.EditFormat.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.C1NumericEdit1.EditFormat.Inherit = CType(resources.GetObject("C1NumericEdit1.EditFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1NumericEdit1.EditFormat.NullText = resources.GetString("C1NumericEdit1.EditFormat.NullText")
        Me.C1NumericEdit1.EditFormat.TrimEnd = CType(resources.GetObject("C1NumericEdit1.EditFormat.TrimEnd"), Boolean)
        Me.C1NumericEdit1.EditFormat.TrimStart = CType(resources.GetObject("C1NumericEdit1.EditFormat.TrimStart"), Boolean)
        Me.C1NumericEdit1.EditMask = resources.GetString("C1NumericEdit1.EditMask")
        Me.C1NumericEdit1.EmptyAsNull = CType(resources.GetObject("C1NumericEdit1.EmptyAsNull"), Boolean)
        Me.C1NumericEdit1.Enabled = CType(resources.GetObject("C1NumericEdit1.Enabled"), Boolean)
        Me.C1NumericEdit1.ErrorInfo.BeepOnError = CType(resources.GetObject("C1NumericEdit1.ErrorInfo.BeepOnError"), Boolean)
        Me.C1NumericEdit1.ErrorInfo.ErrorMessage = resources.GetString("C1NumericEdit1.ErrorInfo.ErrorMessage")
        Me.C1NumericEdit1.ErrorInfo.ErrorMessageCaption = resources.GetString("C1NumericEdit1.ErrorInfo.ErrorMessageCaption")
        Me.C1NumericEdit1.ErrorInfo.ShowErrorMessage = CType(resources.GetObject("C1NumericEdit1.ErrorInfo.ShowErrorMessage"), Boolean)
        Me.C1NumericEdit1.ErrorInfo.ValueOnError = resources.GetObject("C1NumericEdit1.ErrorInfo.ValueOnError")
        Me.C1NumericEdit1.Font = CType(resources.GetObject("C1NumericEdit1.Font"), System.Drawing.Font)
        Me.C1NumericEdit1.FormatType = CType(resources.GetObject("C1NumericEdit1.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.C1NumericEdit1.GapHeight = CType(resources.GetObject("C1NumericEdit1.GapHeight"), Integer)
        Me.C1NumericEdit1.ImeMode = CType(resources.GetObject("C1NumericEdit1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1NumericEdit1.Increment = resources.GetObject("C1NumericEdit1.Increment")
        Me.C1NumericEdit1.InitialSelection = CType(resources.GetObject("C1NumericEdit1.InitialSelection"), C1.Win.C1Input.InitialSelectionEnum)
        Me.C1NumericEdit1.Location = CType(resources.GetObject("C1NumericEdit1.Location"), System.Drawing.Point)
        Me.C1NumericEdit1.MaskInfo.AutoTabWhenFilled = CType(resources.GetObject("C1NumericEdit1.MaskInfo.AutoTabWhenFilled"), Boolean)
        Me.C1NumericEdit1.MaskInfo.CaseSensitive = CType(resources.GetObject("C1NumericEdit1.MaskInfo.CaseSensitive"), Boolean)
        Me.C1NumericEdit1.MaskInfo.CopyWithLiterals = CType(resources.GetObject("C1NumericEdit1.MaskInfo.CopyWithLiterals"), Boolean)
        Me.C1NumericEdit1.MaskInfo.EditMask = resources.GetString("C1NumericEdit1.MaskInfo.EditMask")
        Me.C1NumericEdit1.MaskInfo.EmptyAsNull = CType(resources.GetObject("C1NumericEdit1.MaskInfo.EmptyAsNull"), Boolean)
        Me.C1NumericEdit1.MaskInfo.ErrorMessage = resources.GetString("C1NumericEdit1.MaskInfo.ErrorMessage")
        Me.C1NumericEdit1.MaskInfo.Inherit = CType(resources.GetObject("C1NumericEdit1.MaskInfo.Inherit"), C1.Win.C1Input.MaskInfoInheritFlags)
        Me.C1NumericEdit1.MaskInfo.PromptChar = CType(resources.GetObject("C1NumericEdit1.MaskInfo.PromptChar"), Char)
        Me.C1NumericEdit1.MaskInfo.ShowLiterals = CType(resources.GetObject("C1NumericEdit1.MaskInfo.ShowLiterals"), C1.Win.C1Input.ShowLiteralsEnum)
        Me.C1NumericEdit1.MaskInfo.StoredEmptyChar = CType(resources.GetObject("C1NumericEdit1.MaskInfo.StoredEmptyChar"), Char)
        Me.C1NumericEdit1.MaxLength = CType(resources.GetObject("C1NumericEdit1.MaxLength"), Integer)
        Me.C1NumericEdit1.Name = "C1NumericEdit1"
        Me.C1NumericEdit1.NullText = resources.GetString("C1NumericEdit1.NullText")
        Me.C1NumericEdit1.ParseInfo.CaseSensitive = CType(resources.GetObject("C1NumericEdit1.ParseInfo.CaseSensitive"), Boolean)
        Me.C1NumericEdit1.ParseInfo.CustomFormat = resources.GetString("C1NumericEdit1.ParseInfo.CustomFormat")
        Me.C1NumericEdit1.ParseInfo.EmptyAsNull = CType(resources.GetObject("C1NumericEdit1.ParseInfo.EmptyAsNull"), Boolean)
        Me.C1NumericEdit1.ParseInfo.ErrorMessage = resources.GetString("C1NumericEdit1.ParseInfo.ErrorMessage")
        Me.C1NumericEdit1.ParseInfo.FormatType = CType(resources.GetObject("C1NumericEdit1.ParseInfo.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.C1NumericEdit1.ParseInfo.Inherit = CType(resources.GetObject("C1NumericEdit1.ParseInfo.Inherit"), C1.Win.C1Input.ParseInfoInheritFlags)
        Me.C1NumericEdit1.ParseInfo.NullText = resources.GetString("C1NumericEdit1.ParseInfo.NullText")
        Me.C1NumericEdit1.ParseInfo.NumberStyle = CType(resources.GetObject("C1NumericEdit1.ParseInfo.NumberStyle"), C1.Win.C1Input.NumberStyleFlags)
        Me.C1NumericEdit1.ParseInfo.TrimEnd = CType(resources.GetObject("C1NumericEdit1.ParseInfo.TrimEnd"), Boolean)
        Me.C1NumericEdit1.ParseInfo.TrimStart = CType(resources.GetObject("C1NumericEdit1.ParseInfo.TrimStart"), Boolean)
        Me.C1NumericEdit1.PasswordChar = CType(resources.GetObject("C1NumericEdit1.PasswordChar"), Char)
        Me.C1NumericEdit1.PostValidation.CaseSensitive = CType(resources.GetObject("C1NumericEdit1.PostValidation.CaseSensitive"), Boolean)
        Me.C1NumericEdit1.PostValidation.ErrorMessage = resources.GetString("C1NumericEdit1.PostValidation.ErrorMessage")
        Me.C1NumericEdit1.PostValidation.Inherit = CType(resources.GetObject("C1NumericEdit1.PostValidation.Inherit"), C1.Win.C1Input.PostValidationInheritFlags)
        Me.C1NumericEdit1.PostValidation.Validation = CType(resources.GetObject("C1NumericEdit1.PostValidation.Validation"), C1.Win.C1Input.PostValidationTypeEnum)
        Me.C1NumericEdit1.PostValidation.Values = CType(resources.GetObject("C1NumericEdit1.PostValidation.Values"), System.Array)
        Me.C1NumericEdit1.PostValidation.ValuesExcluded = CType(resources.GetObject("C1NumericEdit1.PostValidation.ValuesExcluded"), System.Array)
        Me.C1NumericEdit1.PreValidation.CaseSensitive = CType(resources.GetObject("C1NumericEdit1.PreValidation.CaseSensitive"), Boolean)
        Me.C1NumericEdit1.PreValidation.ErrorMessage = resources.GetString("C1NumericEdit1.PreValidation.ErrorMessage")
        Me.C1NumericEdit1.PreValidation.Inherit = CType(resources.GetObject("C1NumericEdit1.PreValidation.Inherit"), C1.Win.C1Input.PreValidationInheritFlags)
        Me.C1NumericEdit1.PreValidation.ItemSeparator = resources.GetString("C1NumericEdit1.PreValidation.ItemSeparator")
        Me.C1NumericEdit1.PreValidation.PatternString = resources.GetString("C1NumericEdit1.PreValidation.PatternString")
        Me.C1NumericEdit1.PreValidation.RegexOptions = CType(resources.GetObject("C1NumericEdit1.PreValidation.RegexOptions"), C1.Win.C1Input.RegexOptionFlags)
        Me.C1NumericEdit1.PreValidation.TrimEnd = CType(resources.GetObject("C1NumericEdit1.PreValidation.TrimEnd"), Boolean)
        Me.C1NumericEdit1.PreValidation.TrimStart = CType(resources.GetObject("C1NumericEdit1.PreValidation.TrimStart"), Boolean)
        Me.C1NumericEdit1.PreValidation.Validation = CType(resources.GetObject("C1NumericEdit1.PreValidation.Validation"), C1.Win.C1Input.PreValidationTypeEnum)
        Me.C1NumericEdit1.RightToLeft = CType(resources.GetObject("C1NumericEdit1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1NumericEdit1.ShowFocusRectangle = CType(resources.GetObject("C1NumericEdit1.ShowFocusRectangle"), Boolean)
        Me.C1NumericEdit1.Size = CType(resources.GetObject("C1NumericEdit1.Size"), System.Drawing.Size)
        Me.C1NumericEdit1.TabIndex = CType(resources.GetObject("C1NumericEdit1.TabIndex"), Integer)
        Me.C1NumericEdit1.Tag = resources.GetObject("C1NumericEdit1.Tag")
        Me.C1NumericEdit1.TextAlign = CType(resources.GetObject("C1NumericEdit1.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.C1NumericEdit1.TrimEnd = CType(resources.GetObject("C1NumericEdit1.TrimEnd"), Boolean)
        Me.C1NumericEdit1.TrimStart = CType(resources.GetObject("C1NumericEdit1.TrimStart"), Boolean)
        Me.C1NumericEdit1.UserCultureOverride = CType(resources.GetObject("C1NumericEdit1.UserCultureOverride"), Boolean)
        Me.C1NumericEdit1.Value = resources.GetObject("C1NumericEdit1.Value")
        Me.C1NumericEdit1.VerticalAlign = CType(resources.GetObject("C1NumericEdit1.VerticalAlign"), C1.Win.C1Input.VerticalAlignEnum)
        Me.C1NumericEdit1.Visible = CType(resources.GetObject("C1NumericEdit1.Visible"), Boolean)
        Me.C1NumericEdit1.VisibleButtons = CType(resources.GetObject("C1NumericEdit1.VisibleButtons"), C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'dfrmPatrolRouteSet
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
        Me.Controls.Add(Me.C1NumericEdit1)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.txtRouteName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.C1TrueDBDropdown1)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.C1TDBMain)
        Me.Controls.Add(Me.cmdOK)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmPatrolRouteSet"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.C1TDBMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TrueDBDropdown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
