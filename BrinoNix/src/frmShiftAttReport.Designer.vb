Partial Class frmShiftAttReport
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    Friend WithEvents cmdQuery As C1.Win.C1Command.C1Command
    Friend WithEvents cmdCreateReports As C1.Win.C1Command.C1Command
    Friend WithEvents cmdPrint As C1.Win.C1Command.C1Command
    Friend WithEvents cmdExportToExcel As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink2 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandDock1 As C1.Win.C1Command.C1CommandDock
    Friend WithEvents C1ToolBar1 As C1.Win.C1Command.C1ToolBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbof_ConsumerName As System.Windows.Forms.ComboBox
    Friend WithEvents lblLogCreateReport As System.Windows.Forms.Label
    Friend WithEvents C1TDBMain As C1.Win.C1TrueDBGrid.C1TrueDBGrid

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShiftAttReport))
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder
        Me.cmdQuery = New C1.Win.C1Command.C1Command
        Me.cmdCreateReports = New C1.Win.C1Command.C1Command
        Me.cmdPrint = New C1.Win.C1Command.C1Command
        Me.cmdExportToExcel = New C1.Win.C1Command.C1Command
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandDock1 = New C1.Win.C1Command.C1CommandDock
        Me.C1ToolBar1 = New C1.Win.C1Command.C1ToolBar
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbof_Group = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbof_ConsumerName = New System.Windows.Forms.ComboBox
        Me.lblLogCreateReport = New System.Windows.Forms.Label
        Me.C1TDBMain = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.C1CommandDock1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.cmdQuery)
        Me.C1CommandHolder1.Commands.Add(Me.cmdCreateReports)
        Me.C1CommandHolder1.Commands.Add(Me.cmdPrint)
        Me.C1CommandHolder1.Commands.Add(Me.cmdExportToExcel)
        Me.C1CommandHolder1.Owner = Me
        '
        'cmdQuery
        '
        Me.cmdQuery.Text = resources.GetString("cmdQuery.Text")
        Me.cmdQuery.Name = "cmdQuery"
        '
        'cmdCreateReports
        '
        Me.cmdCreateReports.Text = resources.GetString("cmdCreateReports.Text")
        Me.cmdCreateReports.Name = "cmdCreateReports"
        '
        'cmdPrint
        '
        Me.cmdPrint.Text = resources.GetString("cmdPrint.Text")
        Me.cmdPrint.Name = "cmdPrint"
        '
        'cmdExportToExcel
        '
        Me.cmdExportToExcel.Text = resources.GetString("cmdExportToExcel.Text")
        Me.cmdExportToExcel.Name = "cmdExportToExcel"
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink1.Command = Me.cmdQuery
        '
        'C1CommandLink2
        '
        Me.C1CommandLink2.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink2.Command = Me.cmdCreateReports
        '
        'C1CommandLink3
        '
        Me.C1CommandLink3.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink3.Command = Me.cmdPrint
        '
        'C1CommandLink4
        '
        Me.C1CommandLink4.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink4.Command = Me.cmdExportToExcel
        '
        'C1CommandDock1
        '
        resources.ApplyResources(Me.C1CommandDock1, "C1CommandDock1")
        Me.C1CommandDock1.Name = "C1CommandDock1"
        Me.C1CommandDock1.Id = 1
        '
        'C1ToolBar1
        '
        resources.ApplyResources(Me.C1ToolBar1, "C1ToolBar1")
        Me.C1ToolBar1.Name = "C1ToolBar1"
        Me.C1ToolBar1.CommandHolder = Me.C1CommandHolder1
        Me.C1ToolBar1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink1, Me.C1CommandLink2, Me.C1CommandLink3, Me.C1CommandLink4})
        Me.C1ToolBar1.Movable = False
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'dtpStartDate
        '
        resources.ApplyResources(Me.dtpStartDate, "dtpStartDate")
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'dtpEndDate
        '
        resources.ApplyResources(Me.dtpEndDate, "dtpEndDate")
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cbof_Group
        '
        resources.ApplyResources(Me.cbof_Group, "cbof_Group")
        Me.cbof_Group.Name = "cbof_Group"
        Me.cbof_Group.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cbof_ConsumerName
        '
        resources.ApplyResources(Me.cbof_ConsumerName, "cbof_ConsumerName")
        Me.cbof_ConsumerName.Name = "cbof_ConsumerName"
        '
        'lblLogCreateReport
        '
        resources.ApplyResources(Me.lblLogCreateReport, "lblLogCreateReport")
        Me.lblLogCreateReport.Name = "lblLogCreateReport"
        Me.lblLogCreateReport.ForeColor = System.Drawing.SystemColors.HotTrack
        '
        'C1TDBMain
        '
        resources.ApplyResources(Me.C1TDBMain, "C1TDBMain")
        Me.C1TDBMain.Name = "C1TDBMain"
        '
        'frmShiftAttReport
        '
        resources.ApplyResources(Me, "$this")
        Me.GroupBox1.Controls.Add(Me.lblLogCreateReport)
        Me.GroupBox1.Controls.Add(Me.cbof_ConsumerName)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cbof_Group)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dtpEndDate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtpStartDate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.C1CommandDock1.Controls.Add(Me.C1ToolBar1)
        Me.Controls.Add(Me.C1TDBMain)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.C1CommandDock1)
        Me.KeyPreview = True
        Me.Name = "frmShiftAttReport"
        Me.C1CommandDock1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
