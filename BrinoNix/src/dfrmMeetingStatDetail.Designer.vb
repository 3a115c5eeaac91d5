Partial Class dfrmMeetingStatDetail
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

    Friend WithEvents lblMeetingName As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents C1TDBMain As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmMeetingStatDetail))
        Me.lblMeetingName = New System.Windows.Forms.Label
        Me.lblCount = New System.Windows.Forms.Label
        Me.C1TDBMain = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblMeetingName
        '
        resources.ApplyResources(Me.lblMeetingName, "lblMeetingName")
        Me.lblMeetingName.Name = "lblMeetingName"
        Me.lblMeetingName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        '
        'lblCount
        '
        resources.ApplyResources(Me.lblCount, "lblCount")
        Me.lblCount.Name = "lblCount"
        '
        'C1TDBMain
        '
        resources.ApplyResources(Me.C1TDBMain, "C1TDBMain")
        Me.C1TDBMain.Name = "C1TDBMain"
        '
        'btnPrint
        '
        resources.ApplyResources(Me.btnPrint, "btnPrint")
        Me.btnPrint.Name = "btnPrint"
        '
        'btnExit
        '
        resources.ApplyResources(Me.btnExit, "btnExit")
        Me.btnExit.Name = "btnExit"
        '
        'dfrmMeetingStatDetail
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.C1TDBMain)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.lblMeetingName)
        Me.CancelButton = Me.btnExit
        Me.Name = "dfrmMeetingStatDetail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
