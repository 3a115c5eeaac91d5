Partial Class dfrmWebCamera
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
    Friend WithEvents AxJpgView1 As AxJPGVIEWLib.AxJpgView

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmWebCamera))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.AxJpgView2 = New AxJPGVIEWLib.AxJpgView
        CType(Me.AxJpgView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'AxJpgView2
        '
        Me.AxJpgView2.Enabled = True
        Me.AxJpgView2.Location = New System.Drawing.Point(1, 1)
        Me.AxJpgView2.Name = "AxJpgView2"
        Me.AxJpgView2.OcxState = CType(resources.GetObject("AxJpgView2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxJpgView2.Size = New System.Drawing.Size(320, 240)
        Me.AxJpgView2.TabIndex = 0
        '
        'dfrmWebCamera
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(320, 250)
        Me.Controls.Add(Me.AxJpgView2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "dfrmWebCamera"
        Me.Text = "dfrmWebCamera"
        Me.TopMost = True
        CType(Me.AxJpgView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#Region "Process Windows Message"


#End Region
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents AxJpgView2 As AxJPGVIEWLib.AxJpgView
End Class
