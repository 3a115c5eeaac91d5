Partial Class dfrmMeetingSign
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
    Friend WithEvents lblMeetingInfo As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents lblLastSign As System.Windows.Forms.Label
    Friend WithEvents C1TDBMain As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnManualSign As System.Windows.Forms.Button
    Friend WithEvents btnLeave As System.Windows.Forms.Button
    Friend WithEvents btnStat As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmMeetingSign))
        Me.lblMeetingName = New System.Windows.Forms.Label
        Me.lblMeetingInfo = New System.Windows.Forms.Label
        Me.lblCount = New System.Windows.Forms.Label
        Me.lblLastSign = New System.Windows.Forms.Label
        Me.C1TDBMain = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.btnManualSign = New System.Windows.Forms.Button
        Me.btnLeave = New System.Windows.Forms.Button
        Me.btnStat = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblMeetingName
        '
        resources.ApplyResources(Me.lblMeetingName, "lblMeetingName")
        Me.lblMeetingName.Name = "lblMeetingName"
        Me.lblMeetingName.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        '
        'lblMeetingInfo
        '
        resources.ApplyResources(Me.lblMeetingInfo, "lblMeetingInfo")
        Me.lblMeetingInfo.Name = "lblMeetingInfo"
        '
        'lblCount
        '
        resources.ApplyResources(Me.lblCount, "lblCount")
        Me.lblCount.Name = "lblCount"
        '
        'lblLastSign
        '
        resources.ApplyResources(Me.lblLastSign, "lblLastSign")
        Me.lblLastSign.Name = "lblLastSign"
        Me.lblLastSign.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblLastSign.ForeColor = System.Drawing.Color.Blue
        '
        'C1TDBMain
        '
        resources.ApplyResources(Me.C1TDBMain, "C1TDBMain")
        Me.C1TDBMain.Name = "C1TDBMain"
        '
        'btnManualSign
        '
        resources.ApplyResources(Me.btnManualSign, "btnManualSign")
        Me.btnManualSign.Name = "btnManualSign"
        '
        'btnLeave
        '
        resources.ApplyResources(Me.btnLeave, "btnLeave")
        Me.btnLeave.Name = "btnLeave"
        '
        'btnStat
        '
        resources.ApplyResources(Me.btnStat, "btnStat")
        Me.btnStat.Name = "btnStat"
        '
        'btnExit
        '
        resources.ApplyResources(Me.btnExit, "btnExit")
        Me.btnExit.Name = "btnExit"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'dfrmMeetingSign
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnStat)
        Me.Controls.Add(Me.btnLeave)
        Me.Controls.Add(Me.btnManualSign)
        Me.Controls.Add(Me.C1TDBMain)
        Me.Controls.Add(Me.lblLastSign)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.lblMeetingInfo)
        Me.Controls.Add(Me.lblMeetingName)
        Me.CancelButton = Me.btnExit
        Me.Name = "dfrmMeetingSign"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
