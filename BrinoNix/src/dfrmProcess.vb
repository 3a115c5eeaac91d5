' The small progress window: the start/exit message (iCCardGlobal._displayStartProc) and the
' progress of long uploads (ProgressBar1).
Public Class dfrmProcess
    Inherits System.Windows.Forms.Form
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' Builds the fixed-size label and progress bar; nothing in this class sets their text or
    ''' value.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblInfo = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        Me.lblInfo.Location = New System.Drawing.Point(12, 12)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(368, 24)
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 44)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(368, 20)
        Me.ClientSize = New System.Drawing.Size(392, 78)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.ProgressBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "dfrmProcess"
        Me.ResumeLayout(False)
    End Sub
End Class
