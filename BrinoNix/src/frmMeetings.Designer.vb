<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMeetings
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
    Friend WithEvents C1CommandDock1 As C1.Win.C1Command.C1CommandDock
    Friend WithEvents cmdProperty As C1.Win.C1Command.C1Command
    Friend WithEvents cmdNew As C1.Win.C1Command.C1Command
    Friend WithEvents cmdEdit As C1.Win.C1Command.C1Command
    Friend WithEvents cmdDelete As C1.Win.C1Command.C1Command
    Friend WithEvents imgTool As System.Windows.Forms.ImageList
    Friend WithEvents C1CMnuMain As C1.Win.C1Command.C1ContextMenu
    Friend WithEvents C1CommandLink7 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink8 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    Friend WithEvents C1ToolBar1 As C1.Win.C1Command.C1ToolBar
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink5 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1TDBMain As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents cmdUpload As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink2 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdMeetingAdr As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink6 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdRealtimeSign As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink9 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdMeetingStat As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink10 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdExit As C1.Win.C1Command.C1Command
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TimerStartSlow As System.Windows.Forms.Timer
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMeetings))
        Me.C1CommandDock1 = New C1.Win.C1Command.C1CommandDock
        Me.C1ToolBar1 = New C1.Win.C1Command.C1ToolBar
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder
        Me.C1CMnuMain = New C1.Win.C1Command.C1ContextMenu
        Me.C1CommandLink7 = New C1.Win.C1Command.C1CommandLink
        Me.cmdNew = New C1.Win.C1Command.C1Command
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink
        Me.cmdEdit = New C1.Win.C1Command.C1Command
        Me.C1CommandLink8 = New C1.Win.C1Command.C1CommandLink
        Me.cmdDelete = New C1.Win.C1Command.C1Command
        Me.cmdProperty = New C1.Win.C1Command.C1Command
        Me.cmdUpload = New C1.Win.C1Command.C1Command
        Me.cmdMeetingAdr = New C1.Win.C1Command.C1Command
        Me.cmdRealtimeSign = New C1.Win.C1Command.C1Command
        Me.cmdMeetingStat = New C1.Win.C1Command.C1Command
        Me.cmdExit = New C1.Win.C1Command.C1Command
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink5 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink9 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink6 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink10 = New C1.Win.C1Command.C1CommandLink
        Me.C1TDBMain = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.Label1 = New System.Windows.Forms.Label
        Me.TimerStartSlow = New System.Windows.Forms.Timer(Me.components)
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1CommandDock1.SuspendLayout()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TDBMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'C1ToolBar1
        '
        Me.C1ToolBar1.AccessibleDescription = resources.GetString("C1ToolBar1.AccessibleDescription")
        Me.C1ToolBar1.AccessibleName = resources.GetString("C1ToolBar1.AccessibleName")
        Me.C1ToolBar1.Anchor = CType(resources.GetObject("C1ToolBar1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1ToolBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.C1ToolBar1.BackgroundImage = CType(resources.GetObject("C1ToolBar1.BackgroundImage"), System.Drawing.Image)
        Me.C1ToolBar1.ButtonLayoutHorz = C1.Win.C1Command.ButtonLayoutEnum.TextBelowImage
        Me.C1ToolBar1.CommandHolder = Me.C1CommandHolder1
        Me.C1ToolBar1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink1, Me.C1CommandLink4, Me.C1CommandLink5, Me.C1CommandLink2, Me.C1CommandLink9, Me.C1CommandLink6, Me.C1CommandLink10})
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
        Me.C1CommandHolder1.Commands.Add(Me.cmdProperty)
        Me.C1CommandHolder1.Commands.Add(Me.cmdNew)
        Me.C1CommandHolder1.Commands.Add(Me.cmdEdit)
        Me.C1CommandHolder1.Commands.Add(Me.cmdDelete)
        Me.C1CommandHolder1.Commands.Add(Me.cmdUpload)
        Me.C1CommandHolder1.Commands.Add(Me.cmdMeetingAdr)
        Me.C1CommandHolder1.Commands.Add(Me.cmdRealtimeSign)
        Me.C1CommandHolder1.Commands.Add(Me.cmdMeetingStat)
        Me.C1CommandHolder1.Commands.Add(Me.cmdExit)
        Me.C1CommandHolder1.ImageList = Me.imgTool
        Me.C1CommandHolder1.Owner = Me
        Me.C1CommandHolder1.UIStrings.Content = CType(resources.GetObject("C1CommandHolder1.UIStrings.Content"), String())
        '
        'C1CMnuMain
        '
        Me.C1CMnuMain.Category = resources.GetString("C1CMnuMain.Category")
        Me.C1CMnuMain.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink7, Me.C1CommandLink3, Me.C1CommandLink8})
        Me.C1CMnuMain.Name = "C1CMnuMain"
        Me.C1CMnuMain.Shortcut = CType(resources.GetObject("C1CMnuMain.Shortcut"), System.Windows.Forms.Shortcut)
        Me.C1CMnuMain.Text = resources.GetString("C1CMnuMain.Text")
        Me.C1CMnuMain.ToolTipText = resources.GetString("C1CMnuMain.ToolTipText")
        '
        'C1CommandLink7
        '
        Me.C1CommandLink7.Command = Me.cmdNew
        Me.C1CommandLink7.Text = resources.GetString("C1CommandLink7.Text")
        '
        'cmdNew
        '
        Me.cmdNew.Category = resources.GetString("cmdNew.Category")
        Me.cmdNew.ImageIndex = 1
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Shortcut = CType(resources.GetObject("cmdNew.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdNew.Text = resources.GetString("cmdNew.Text")
        Me.cmdNew.ToolTipText = resources.GetString("cmdNew.ToolTipText")
        '
        'C1CommandLink3
        '
        Me.C1CommandLink3.Command = Me.cmdEdit
        Me.C1CommandLink3.Text = resources.GetString("C1CommandLink3.Text")
        '
        'cmdEdit
        '
        Me.cmdEdit.Category = resources.GetString("cmdEdit.Category")
        Me.cmdEdit.ImageIndex = 2
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Shortcut = CType(resources.GetObject("cmdEdit.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdEdit.Text = resources.GetString("cmdEdit.Text")
        Me.cmdEdit.ToolTipText = resources.GetString("cmdEdit.ToolTipText")
        '
        'C1CommandLink8
        '
        Me.C1CommandLink8.Command = Me.cmdDelete
        Me.C1CommandLink8.Text = resources.GetString("C1CommandLink8.Text")
        '
        'cmdDelete
        '
        Me.cmdDelete.Category = resources.GetString("cmdDelete.Category")
        Me.cmdDelete.ImageIndex = 3
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Shortcut = CType(resources.GetObject("cmdDelete.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdDelete.Text = resources.GetString("cmdDelete.Text")
        Me.cmdDelete.ToolTipText = resources.GetString("cmdDelete.ToolTipText")
        '
        'cmdProperty
        '
        Me.cmdProperty.Category = resources.GetString("cmdProperty.Category")
        Me.cmdProperty.ImageIndex = 0
        Me.cmdProperty.Name = "cmdProperty"
        Me.cmdProperty.Shortcut = CType(resources.GetObject("cmdProperty.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdProperty.Text = resources.GetString("cmdProperty.Text")
        Me.cmdProperty.ToolTipText = resources.GetString("cmdProperty.ToolTipText")
        '
        'cmdUpload
        '
        Me.cmdUpload.Category = resources.GetString("cmdUpload.Category")
        Me.cmdUpload.ImageIndex = 7
        Me.cmdUpload.Name = "cmdUpload"
        Me.cmdUpload.Shortcut = CType(resources.GetObject("cmdUpload.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdUpload.Text = resources.GetString("cmdUpload.Text")
        Me.cmdUpload.ToolTipText = resources.GetString("cmdUpload.ToolTipText")
        '
        'cmdMeetingAdr
        '
        Me.cmdMeetingAdr.Category = resources.GetString("cmdMeetingAdr.Category")
        Me.cmdMeetingAdr.Name = "cmdMeetingAdr"
        Me.cmdMeetingAdr.Shortcut = CType(resources.GetObject("cmdMeetingAdr.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdMeetingAdr.Text = resources.GetString("cmdMeetingAdr.Text")
        Me.cmdMeetingAdr.ToolTipText = resources.GetString("cmdMeetingAdr.ToolTipText")
        '
        'cmdRealtimeSign
        '
        Me.cmdRealtimeSign.Category = resources.GetString("cmdRealtimeSign.Category")
        Me.cmdRealtimeSign.Name = "cmdRealtimeSign"
        Me.cmdRealtimeSign.Shortcut = CType(resources.GetObject("cmdRealtimeSign.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdRealtimeSign.Text = resources.GetString("cmdRealtimeSign.Text")
        Me.cmdRealtimeSign.ToolTipText = resources.GetString("cmdRealtimeSign.ToolTipText")
        '
        'cmdMeetingStat
        '
        Me.cmdMeetingStat.Category = resources.GetString("cmdMeetingStat.Category")
        Me.cmdMeetingStat.Name = "cmdMeetingStat"
        Me.cmdMeetingStat.Shortcut = CType(resources.GetObject("cmdMeetingStat.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdMeetingStat.Text = resources.GetString("cmdMeetingStat.Text")
        Me.cmdMeetingStat.ToolTipText = resources.GetString("cmdMeetingStat.ToolTipText")
        '
        'cmdExit
        '
        Me.cmdExit.Category = resources.GetString("cmdExit.Category")
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Shortcut = CType(resources.GetObject("cmdExit.Shortcut"), System.Windows.Forms.Shortcut)
        Me.cmdExit.Text = resources.GetString("cmdExit.Text")
        Me.cmdExit.ToolTipText = resources.GetString("cmdExit.ToolTipText")
        '
        'imgTool
        '
        Me.imgTool.ImageSize = CType(resources.GetObject("imgTool.ImageSize"), System.Drawing.Size)
        Me.imgTool.ImageStream = CType(resources.GetObject("imgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTool.TransparentColor = System.Drawing.Color.Transparent
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink1.Command = Me.cmdNew
        Me.C1CommandLink1.Text = resources.GetString("C1CommandLink1.Text")
        '
        'C1CommandLink4
        '
        Me.C1CommandLink4.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink4.Command = Me.cmdEdit
        Me.C1CommandLink4.Text = resources.GetString("C1CommandLink4.Text")
        '
        'C1CommandLink5
        '
        Me.C1CommandLink5.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Image Or C1.Win.C1Command.ButtonLookFlags.Text), C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink5.Command = Me.cmdDelete
        Me.C1CommandLink5.Text = resources.GetString("C1CommandLink5.Text")
        '
        'C1CommandLink2
        '
        Me.C1CommandLink2.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink2.Command = Me.cmdMeetingAdr
        '
        'C1CommandLink9
        '
        Me.C1CommandLink9.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink9.Command = Me.cmdMeetingStat
        Me.C1CommandLink9.Text = resources.GetString("C1CommandLink9.Text")
        '
        'C1CommandLink6
        '
        Me.C1CommandLink6.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink6.Command = Me.cmdRealtimeSign
        Me.C1CommandLink6.Text = resources.GetString("C1CommandLink6.Text")
        '
        'C1CommandLink10
        '
        Me.C1CommandLink10.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink10.Command = Me.cmdExit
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
        'TimerStartSlow
        '
        Me.TimerStartSlow.Enabled = True
        Me.TimerStartSlow.Interval = 300
        '
        'frmMeetings
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.C1TDBMain)
        Me.Controls.Add(Me.C1CommandDock1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmMeetings"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1CommandDock1.ResumeLayout(False)
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TDBMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
