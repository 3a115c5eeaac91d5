Partial Class frmControlSegs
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
    Friend WithEvents cmdNew As C1.Win.C1Command.C1Command
    Friend WithEvents cmdEdit As C1.Win.C1Command.C1Command
    Friend WithEvents cmdDelete As C1.Win.C1Command.C1Command
    Friend WithEvents cmdHoliday As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink2 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandDock1 As C1.Win.C1Command.C1CommandDock
    Friend WithEvents C1ToolBar1 As C1.Win.C1Command.C1ToolBar
    Friend WithEvents C1TDBMain As C1.Win.C1TrueDBGrid.C1TrueDBGrid

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControlSegs))
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder
        Me.cmdNew = New C1.Win.C1Command.C1Command
        Me.cmdEdit = New C1.Win.C1Command.C1Command
        Me.cmdDelete = New C1.Win.C1Command.C1Command
        Me.cmdHoliday = New C1.Win.C1Command.C1Command
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandDock1 = New C1.Win.C1Command.C1CommandDock
        Me.C1ToolBar1 = New C1.Win.C1Command.C1ToolBar
        Me.C1TDBMain = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.C1CommandDock1.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.cmdNew)
        Me.C1CommandHolder1.Commands.Add(Me.cmdEdit)
        Me.C1CommandHolder1.Commands.Add(Me.cmdDelete)
        Me.C1CommandHolder1.Commands.Add(Me.cmdHoliday)
        Me.C1CommandHolder1.Owner = Me
        '
        'cmdNew
        '
        Me.cmdNew.Text = resources.GetString("cmdNew.Text")
        Me.cmdNew.Name = "cmdNew"
        '
        'cmdEdit
        '
        Me.cmdEdit.Text = resources.GetString("cmdEdit.Text")
        Me.cmdEdit.Name = "cmdEdit"
        '
        'cmdDelete
        '
        Me.cmdDelete.Text = resources.GetString("cmdDelete.Text")
        Me.cmdDelete.Name = "cmdDelete"
        '
        'cmdHoliday
        '
        Me.cmdHoliday.Text = resources.GetString("cmdHoliday.Text")
        Me.cmdHoliday.Name = "cmdHoliday"
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink1.Command = Me.cmdNew
        '
        'C1CommandLink2
        '
        Me.C1CommandLink2.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink2.Command = Me.cmdEdit
        '
        'C1CommandLink3
        '
        Me.C1CommandLink3.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink3.Command = Me.cmdDelete
        '
        'C1CommandLink4
        '
        Me.C1CommandLink4.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink4.Command = Me.cmdHoliday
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
        'C1TDBMain
        '
        resources.ApplyResources(Me.C1TDBMain, "C1TDBMain")
        Me.C1TDBMain.Name = "C1TDBMain"
        '
        'frmControlSegs
        '
        resources.ApplyResources(Me, "$this")
        Me.C1CommandDock1.Controls.Add(Me.C1ToolBar1)
        Me.Controls.Add(Me.C1TDBMain)
        Me.Controls.Add(Me.C1CommandDock1)
        Me.KeyPreview = True
        Me.Name = "frmControlSegs"
        Me.C1CommandDock1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
