Partial Class frmWatch4SingleClient
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWatch4SingleClient))
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder()
        Me.cmdSelectAll = New C1.Win.C1Command.C1Command()
        Me.cmdControllerInfo = New C1.Win.C1Command.C1Command()
        Me.cmdAdjustTime = New C1.Win.C1Command.C1Command()
        Me.cmdGetRecord = New C1.Win.C1Command.C1Command()
        Me.cmdClearRecords = New C1.Win.C1Command.C1Command()
        Me.cmdUpload = New C1.Win.C1Command.C1Command()
        Me.cmdWatch = New C1.Win.C1Command.C1Command()
        Me.cmdStop = New C1.Win.C1Command.C1Command()
        Me.cmdOpenDoor = New C1.Win.C1Command.C1Command()
        Me.cmdDoorControlSet = New C1.Win.C1Command.C1Command()
        Me.cmdPersonsInside = New C1.Win.C1Command.C1Command()
        Me.cmdLocate = New C1.Win.C1Command.C1Command()
        Me.cmdClearRunInfo = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink5 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink6 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink7 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink8 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink9 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink10 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink11 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink12 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink13 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandDock1 = New C1.Win.C1Command.C1CommandDock()
        Me.C1ToolMain = New C1.Win.C1Command.C1ToolBar()
        Me.C1TDBmain = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.lvwRunInfo = New System.Windows.Forms.ListView()
        Me.TimerStartSlow = New System.Windows.Forms.Timer(Me.components)
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1CommandDock1.SuspendLayout()
        CType(Me.C1TDBmain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.cmdSelectAll)
        Me.C1CommandHolder1.Commands.Add(Me.cmdControllerInfo)
        Me.C1CommandHolder1.Commands.Add(Me.cmdAdjustTime)
        Me.C1CommandHolder1.Commands.Add(Me.cmdGetRecord)
        Me.C1CommandHolder1.Commands.Add(Me.cmdClearRecords)
        Me.C1CommandHolder1.Commands.Add(Me.cmdUpload)
        Me.C1CommandHolder1.Commands.Add(Me.cmdWatch)
        Me.C1CommandHolder1.Commands.Add(Me.cmdStop)
        Me.C1CommandHolder1.Commands.Add(Me.cmdOpenDoor)
        Me.C1CommandHolder1.Commands.Add(Me.cmdDoorControlSet)
        Me.C1CommandHolder1.Commands.Add(Me.cmdPersonsInside)
        Me.C1CommandHolder1.Commands.Add(Me.cmdLocate)
        Me.C1CommandHolder1.Commands.Add(Me.cmdClearRunInfo)
        Me.C1CommandHolder1.Owner = Me
        '
        'cmdSelectAll
        '
        Me.cmdSelectAll.Name = "cmdSelectAll"
        Me.cmdSelectAll.Text = resources.GetString("cmdSelectAll.Text")
        Me.cmdSelectAll.ToolTipText = resources.GetString("cmdSelectAll.ToolTipText")
        '
        'cmdControllerInfo
        '
        Me.cmdControllerInfo.Name = "cmdControllerInfo"
        Me.cmdControllerInfo.Text = resources.GetString("cmdControllerInfo.Text")
        Me.cmdControllerInfo.ToolTipText = resources.GetString("cmdControllerInfo.ToolTipText")
        '
        'cmdAdjustTime
        '
        Me.cmdAdjustTime.Name = "cmdAdjustTime"
        Me.cmdAdjustTime.Text = resources.GetString("cmdAdjustTime.Text")
        Me.cmdAdjustTime.ToolTipText = resources.GetString("cmdAdjustTime.ToolTipText")
        '
        'cmdGetRecord
        '
        Me.cmdGetRecord.Name = "cmdGetRecord"
        Me.cmdGetRecord.Text = resources.GetString("cmdGetRecord.Text")
        Me.cmdGetRecord.ToolTipText = resources.GetString("cmdGetRecord.ToolTipText")
        '
        'cmdClearRecords
        '
        Me.cmdClearRecords.Name = "cmdClearRecords"
        Me.cmdClearRecords.Text = resources.GetString("cmdClearRecords.Text")
        Me.cmdClearRecords.ToolTipText = resources.GetString("cmdClearRecords.ToolTipText")
        '
        'cmdUpload
        '
        Me.cmdUpload.Name = "cmdUpload"
        Me.cmdUpload.Text = resources.GetString("cmdUpload.Text")
        Me.cmdUpload.ToolTipText = resources.GetString("cmdUpload.ToolTipText")
        '
        'cmdWatch
        '
        Me.cmdWatch.Name = "cmdWatch"
        Me.cmdWatch.Text = resources.GetString("cmdWatch.Text")
        Me.cmdWatch.ToolTipText = resources.GetString("cmdWatch.ToolTipText")
        '
        'cmdStop
        '
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.Text = resources.GetString("cmdStop.Text")
        Me.cmdStop.ToolTipText = resources.GetString("cmdStop.ToolTipText")
        '
        'cmdOpenDoor
        '
        Me.cmdOpenDoor.Name = "cmdOpenDoor"
        Me.cmdOpenDoor.Text = resources.GetString("cmdOpenDoor.Text")
        Me.cmdOpenDoor.ToolTipText = resources.GetString("cmdOpenDoor.ToolTipText")
        '
        'cmdDoorControlSet
        '
        Me.cmdDoorControlSet.Name = "cmdDoorControlSet"
        Me.cmdDoorControlSet.Text = resources.GetString("cmdDoorControlSet.Text")
        Me.cmdDoorControlSet.ToolTipText = resources.GetString("cmdDoorControlSet.ToolTipText")
        '
        'cmdPersonsInside
        '
        Me.cmdPersonsInside.Name = "cmdPersonsInside"
        Me.cmdPersonsInside.Text = resources.GetString("cmdPersonsInside.Text")
        Me.cmdPersonsInside.ToolTipText = resources.GetString("cmdPersonsInside.ToolTipText")
        '
        'cmdLocate
        '
        Me.cmdLocate.Name = "cmdLocate"
        Me.cmdLocate.Text = resources.GetString("cmdLocate.Text")
        Me.cmdLocate.ToolTipText = resources.GetString("cmdLocate.ToolTipText")
        '
        'cmdClearRunInfo
        '
        Me.cmdClearRunInfo.Name = "cmdClearRunInfo"
        Me.cmdClearRunInfo.Text = resources.GetString("cmdClearRunInfo.Text")
        Me.cmdClearRunInfo.ToolTipText = resources.GetString("cmdClearRunInfo.ToolTipText")
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink1.Command = Me.cmdSelectAll
        '
        'C1CommandLink2
        '
        Me.C1CommandLink2.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink2.Command = Me.cmdControllerInfo
        '
        'C1CommandLink3
        '
        Me.C1CommandLink3.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink3.Command = Me.cmdAdjustTime
        '
        'C1CommandLink4
        '
        Me.C1CommandLink4.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink4.Command = Me.cmdGetRecord
        '
        'C1CommandLink5
        '
        Me.C1CommandLink5.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink5.Command = Me.cmdClearRecords
        '
        'C1CommandLink6
        '
        Me.C1CommandLink6.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink6.Command = Me.cmdUpload
        '
        'C1CommandLink7
        '
        Me.C1CommandLink7.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink7.Command = Me.cmdWatch
        '
        'C1CommandLink8
        '
        Me.C1CommandLink8.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink8.Command = Me.cmdStop
        '
        'C1CommandLink9
        '
        Me.C1CommandLink9.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink9.Command = Me.cmdOpenDoor
        '
        'C1CommandLink10
        '
        Me.C1CommandLink10.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink10.Command = Me.cmdDoorControlSet
        '
        'C1CommandLink11
        '
        Me.C1CommandLink11.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink11.Command = Me.cmdPersonsInside
        '
        'C1CommandLink12
        '
        Me.C1CommandLink12.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink12.Command = Me.cmdLocate
        '
        'C1CommandLink13
        '
        Me.C1CommandLink13.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink13.Command = Me.cmdClearRunInfo
        '
        'C1CommandDock1
        '
        Me.C1CommandDock1.Controls.Add(Me.C1ToolMain)
        Me.C1CommandDock1.Dock = CType(resources.GetObject("C1CommandDock1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1CommandDock1.Location = CType(resources.GetObject("C1CommandDock1.Location"), System.Drawing.Point)
        Me.C1CommandDock1.Size = CType(resources.GetObject("C1CommandDock1.Size"), System.Drawing.Size)
        Me.C1CommandDock1.TabIndex = CType(resources.GetObject("C1CommandDock1.TabIndex"), Integer)
        Me.C1CommandDock1.Text = resources.GetString("C1CommandDock1.Text")
        Me.C1CommandDock1.Visible = CType(resources.GetObject("C1CommandDock1.Visible"), Boolean)
        Me.C1CommandDock1.Enabled = CType(resources.GetObject("C1CommandDock1.Enabled"), Boolean)
        Me.C1CommandDock1.Name = "C1CommandDock1"
        '
        'C1ToolMain
        '
        Me.C1ToolMain.ButtonLayoutHorz = C1.Win.C1Command.ButtonLayoutEnum.ShowAlways
        Me.C1ToolMain.CommandHolder = Me.C1CommandHolder1
        Me.C1ToolMain.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink1, Me.C1CommandLink2, Me.C1CommandLink3, Me.C1CommandLink4, Me.C1CommandLink5, Me.C1CommandLink6, Me.C1CommandLink7, Me.C1CommandLink8, Me.C1CommandLink9, Me.C1CommandLink10, Me.C1CommandLink11, Me.C1CommandLink12, Me.C1CommandLink13})
        Me.C1ToolMain.Movable = False
        Me.C1ToolMain.Name = "C1ToolMain"
        Me.C1ToolMain.Dock = CType(resources.GetObject("C1ToolMain.Dock"), System.Windows.Forms.DockStyle)
        Me.C1ToolMain.Location = CType(resources.GetObject("C1ToolMain.Location"), System.Drawing.Point)
        Me.C1ToolMain.Size = CType(resources.GetObject("C1ToolMain.Size"), System.Drawing.Size)
        Me.C1ToolMain.TabIndex = CType(resources.GetObject("C1ToolMain.TabIndex"), Integer)
        Me.C1ToolMain.Text = resources.GetString("C1ToolMain.Text")
        Me.C1ToolMain.Visible = CType(resources.GetObject("C1ToolMain.Visible"), Boolean)
        Me.C1ToolMain.Enabled = CType(resources.GetObject("C1ToolMain.Enabled"), Boolean)
        '
        'C1TDBmain
        '
        Me.C1TDBmain.Dock = CType(resources.GetObject("C1TDBmain.Dock"), System.Windows.Forms.DockStyle)
        Me.C1TDBmain.Location = CType(resources.GetObject("C1TDBmain.Location"), System.Drawing.Point)
        Me.C1TDBmain.Size = CType(resources.GetObject("C1TDBmain.Size"), System.Drawing.Size)
        Me.C1TDBmain.TabIndex = CType(resources.GetObject("C1TDBmain.TabIndex"), Integer)
        Me.C1TDBmain.AllowUpdate = CType(resources.GetObject("C1TDBmain.AllowUpdate"), Boolean)
        Me.C1TDBmain.AllowAddNew = CType(resources.GetObject("C1TDBmain.AllowAddNew"), Boolean)
        Me.C1TDBmain.AllowDelete = CType(resources.GetObject("C1TDBmain.AllowDelete"), Boolean)
        Me.C1TDBmain.Caption = resources.GetString("C1TDBmain.Caption")
        Me.C1TDBmain.Text = resources.GetString("C1TDBmain.Text")
        Me.C1TDBmain.Visible = CType(resources.GetObject("C1TDBmain.Visible"), Boolean)
        Me.C1TDBmain.Enabled = CType(resources.GetObject("C1TDBmain.Enabled"), Boolean)
        Me.C1TDBmain.Name = "C1TDBmain"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = CType(resources.GetObject("Splitter1.Dock"), System.Windows.Forms.DockStyle)
        Me.Splitter1.Location = CType(resources.GetObject("Splitter1.Location"), System.Drawing.Point)
        Me.Splitter1.Size = CType(resources.GetObject("Splitter1.Size"), System.Drawing.Size)
        Me.Splitter1.TabIndex = CType(resources.GetObject("Splitter1.TabIndex"), Integer)
        Me.Splitter1.Name = "Splitter1"
        '
        'lvwRunInfo
        '
        Me.lvwRunInfo.Dock = CType(resources.GetObject("lvwRunInfo.Dock"), System.Windows.Forms.DockStyle)
        Me.lvwRunInfo.Location = CType(resources.GetObject("lvwRunInfo.Location"), System.Drawing.Point)
        Me.lvwRunInfo.Size = CType(resources.GetObject("lvwRunInfo.Size"), System.Drawing.Size)
        Me.lvwRunInfo.TabIndex = CType(resources.GetObject("lvwRunInfo.TabIndex"), Integer)
        Me.lvwRunInfo.Text = resources.GetString("lvwRunInfo.Text")
        Me.lvwRunInfo.Visible = CType(resources.GetObject("lvwRunInfo.Visible"), Boolean)
        Me.lvwRunInfo.Enabled = CType(resources.GetObject("lvwRunInfo.Enabled"), Boolean)
        Me.lvwRunInfo.FullRowSelect = True
        Me.lvwRunInfo.Name = "lvwRunInfo"
        '
        'frmWatch4SingleClient
        '
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.lvwRunInfo)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.C1TDBmain)
        Me.Controls.Add(Me.C1CommandDock1)
        Me.KeyPreview = True
        Me.Name = "frmWatch4SingleClient"
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1CommandDock1.ResumeLayout(False)
        CType(Me.C1TDBmain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    Friend WithEvents cmdSelectAll As C1.Win.C1Command.C1Command
    Friend WithEvents cmdControllerInfo As C1.Win.C1Command.C1Command
    Friend WithEvents cmdAdjustTime As C1.Win.C1Command.C1Command
    Friend WithEvents cmdGetRecord As C1.Win.C1Command.C1Command
    Friend WithEvents cmdClearRecords As C1.Win.C1Command.C1Command
    Friend WithEvents cmdUpload As C1.Win.C1Command.C1Command
    Friend WithEvents cmdWatch As C1.Win.C1Command.C1Command
    Friend WithEvents cmdStop As C1.Win.C1Command.C1Command
    Friend WithEvents cmdOpenDoor As C1.Win.C1Command.C1Command
    Friend WithEvents cmdDoorControlSet As C1.Win.C1Command.C1Command
    Friend WithEvents cmdPersonsInside As C1.Win.C1Command.C1Command
    Friend WithEvents cmdLocate As C1.Win.C1Command.C1Command
    Friend WithEvents cmdClearRunInfo As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink2 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink5 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink6 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink7 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink8 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink9 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink10 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink11 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink12 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink13 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandDock1 As C1.Win.C1Command.C1CommandDock
    Friend WithEvents C1ToolMain As C1.Win.C1Command.C1ToolBar
    Friend WithEvents C1TDBmain As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents lvwRunInfo As System.Windows.Forms.ListView
    Friend WithEvents TimerStartSlow As System.Windows.Forms.Timer
End Class
