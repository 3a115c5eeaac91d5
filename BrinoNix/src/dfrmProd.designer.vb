<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmProd
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtRunInfo2011 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblPCTime As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtControllerTime As System.Windows.Forms.Label
    Friend WithEvents txtLastController As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents optAutoSearch As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUpload As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdjustTime As System.Windows.Forms.CheckBox
    Friend WithEvents optFormat As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAllPinsOk As System.Windows.Forms.CheckBox
    Friend WithEvents chkTimeOK As System.Windows.Forms.CheckBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents btnWarn As System.Windows.Forms.Button
    Friend WithEvents btnError As System.Windows.Forms.Button
    Friend WithEvents txtErr As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lblPriviegeNum As System.Windows.Forms.Label

   Private components As System.ComponentModel.IContainer
   ' 注释: 以下过程为 Windows 窗体设计器所必需的
   ' 可以使用 Windows 窗体设计器修改它。  
   ' 不要使用代码编辑器修改它。
   <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container()
      Me.btnWarn = New System.Windows.Forms.Button()
      Me.txtRunInfo2011 = New System.Windows.Forms.TextBox()
      Me.Label21 = New System.Windows.Forms.Label()
      Me.Label20 = New System.Windows.Forms.Label()
      Me.lblPCTime = New System.Windows.Forms.Label()
      Me.Label19 = New System.Windows.Forms.Label()
      Me.txtControllerTime = New System.Windows.Forms.Label()
      Me.txtLastController = New System.Windows.Forms.Label()
      Me.Label17 = New System.Windows.Forms.Label()
      Me.Label16 = New System.Windows.Forms.Label()
      Me.Label18 = New System.Windows.Forms.Label()
      Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
      Me.optAutoSearch = New System.Windows.Forms.RadioButton()
      Me.GroupBox1 = New System.Windows.Forms.GroupBox()
      Me.chkAdjustTime = New System.Windows.Forms.CheckBox()
      Me.chkUpload = New System.Windows.Forms.CheckBox()
      Me.optFormat = New System.Windows.Forms.RadioButton()
      Me.GroupBox2 = New System.Windows.Forms.GroupBox()
      Me.chkTimeOK = New System.Windows.Forms.CheckBox()
      Me.chkAllPinsOk = New System.Windows.Forms.CheckBox()
      Me.lblVersion = New System.Windows.Forms.Label()
      Me.txtPIN = New System.Windows.Forms.TextBox()
      Me.TextBox1 = New System.Windows.Forms.TextBox()
      Me.btnError = New System.Windows.Forms.Button()
      Me.txtErr = New System.Windows.Forms.TextBox()
      Me.lblPriviegeNum = New System.Windows.Forms.Label()
      Me.GroupBox1.SuspendLayout()
      Me.GroupBox2.SuspendLayout()
      Me.SuspendLayout()
      '
      'btnWarn
      '
      Me.btnWarn.BackColor = System.Drawing.Color.Red
      Me.btnWarn.Location = New System.Drawing.Point(720, 120)
      Me.btnWarn.Name = "btnWarn"
      Me.btnWarn.Size = New System.Drawing.Size(136, 24)
      Me.btnWarn.TabIndex = 95
      '
      'txtRunInfo2011
      '
      Me.txtRunInfo2011.Location = New System.Drawing.Point(880, 16)
      Me.txtRunInfo2011.Multiline = True
      Me.txtRunInfo2011.Name = "txtRunInfo2011"
      Me.txtRunInfo2011.Size = New System.Drawing.Size(120, 112)
      Me.txtRunInfo2011.TabIndex = 92
      Me.txtRunInfo2011.Text = "TextBox1"
      Me.txtRunInfo2011.Visible = False
      '
      'Label21
      '
      Me.Label21.Location = New System.Drawing.Point(792, 360)
      Me.Label21.Name = "Label21"
      Me.Label21.Size = New System.Drawing.Size(216, 56)
      Me.Label21.TabIndex = 91
      Me.Label21.Text = "104 时表示只是时钟问题;         103 时表示时钟和100脚有问题       其他百位=1表示时钟" & _
    "问题  十个=相应管脚问题"
      Me.Label21.Visible = False
      '
      'Label20
      '
      Me.Label20.Location = New System.Drawing.Point(797, 147)
      Me.Label20.Name = "Label20"
      Me.Label20.Size = New System.Drawing.Size(216, 32)
      Me.Label20.TabIndex = 90
      Me.Label20.Text = "控制器SN变黄色--通信不正常; 时钟变红色--时钟不对"
      Me.Label20.Visible = False
      '
      'lblPCTime
      '
      Me.lblPCTime.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
      Me.lblPCTime.Location = New System.Drawing.Point(797, 211)
      Me.lblPCTime.Name = "lblPCTime"
      Me.lblPCTime.Size = New System.Drawing.Size(208, 24)
      Me.lblPCTime.TabIndex = 89
      '
      'Label19
      '
      Me.Label19.Location = New System.Drawing.Point(797, 187)
      Me.Label19.Name = "Label19"
      Me.Label19.Size = New System.Drawing.Size(72, 23)
      Me.Label19.TabIndex = 88
      Me.Label19.Text = "电脑时间:"
      '
      'txtControllerTime
      '
      Me.txtControllerTime.BackColor = System.Drawing.SystemColors.Info
      Me.txtControllerTime.Font = New System.Drawing.Font("宋体", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
      Me.txtControllerTime.Location = New System.Drawing.Point(5, 371)
      Me.txtControllerTime.Name = "txtControllerTime"
      Me.txtControllerTime.Size = New System.Drawing.Size(1000, 104)
      Me.txtControllerTime.TabIndex = 87
      Me.txtControllerTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
      '
      'txtLastController
      '
      Me.txtLastController.BackColor = System.Drawing.SystemColors.Info
      Me.txtLastController.Font = New System.Drawing.Font("Arial", 150.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtLastController.Location = New System.Drawing.Point(133, 147)
      Me.txtLastController.Name = "txtLastController"
      Me.txtLastController.Size = New System.Drawing.Size(648, 208)
      Me.txtLastController.TabIndex = 86
      Me.txtLastController.TextAlign = System.Drawing.ContentAlignment.TopCenter
      '
      'Label17
      '
      Me.Label17.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
      Me.Label17.ForeColor = System.Drawing.Color.Red
      Me.Label17.Location = New System.Drawing.Point(136, 88)
      Me.Label17.Name = "Label17"
      Me.Label17.Size = New System.Drawing.Size(200, 23)
      Me.Label17.TabIndex = 85
      Me.Label17.Text = "注意:只能接一台控制器"
      '
      'Label16
      '
      Me.Label16.Location = New System.Drawing.Point(32, 152)
      Me.Label16.Name = "Label16"
      Me.Label16.Size = New System.Drawing.Size(96, 16)
      Me.Label16.TabIndex = 83
      Me.Label16.Text = ".NET控制器号SN"
      '
      'Label18
      '
      Me.Label18.Location = New System.Drawing.Point(21, 339)
      Me.Label18.Name = "Label18"
      Me.Label18.Size = New System.Drawing.Size(72, 16)
      Me.Label18.TabIndex = 84
      Me.Label18.Text = "控制器时钟"
      '
      'Timer2
      '
      Me.Timer2.Enabled = True
      Me.Timer2.Interval = 500
      '
      'optAutoSearch
      '
      Me.optAutoSearch.Checked = True
      Me.optAutoSearch.Location = New System.Drawing.Point(152, 24)
      Me.optAutoSearch.Name = "optAutoSearch"
      Me.optAutoSearch.Size = New System.Drawing.Size(192, 24)
      Me.optAutoSearch.TabIndex = 100
      Me.optAutoSearch.TabStop = True
      Me.optAutoSearch.Text = "控制器序列号自动检测"
      '
      'GroupBox1
      '
      Me.GroupBox1.Controls.Add(Me.chkAdjustTime)
      Me.GroupBox1.Controls.Add(Me.chkUpload)
      Me.GroupBox1.Location = New System.Drawing.Point(344, 8)
      Me.GroupBox1.Name = "GroupBox1"
      Me.GroupBox1.Size = New System.Drawing.Size(368, 48)
      Me.GroupBox1.TabIndex = 101
      Me.GroupBox1.TabStop = False
      '
      'chkAdjustTime
      '
      Me.chkAdjustTime.Checked = True
      Me.chkAdjustTime.CheckState = System.Windows.Forms.CheckState.Checked
      Me.chkAdjustTime.Location = New System.Drawing.Point(8, 16)
      Me.chkAdjustTime.Name = "chkAdjustTime"
      Me.chkAdjustTime.TabIndex = 1
      Me.chkAdjustTime.Text = "自动校准时间"
      '
      'chkUpload
      '
      Me.chkUpload.Checked = True
      Me.chkUpload.CheckState = System.Windows.Forms.CheckState.Checked
      Me.chkUpload.Location = New System.Drawing.Point(176, 16)
      Me.chkUpload.Name = "chkUpload"
      Me.chkUpload.Size = New System.Drawing.Size(141, 24)
      Me.chkUpload.TabIndex = 0
      Me.chkUpload.Text = "自动上传设置及权限"
      '
      'optFormat
      '
      Me.optFormat.Location = New System.Drawing.Point(152, 56)
      Me.optFormat.Name = "optFormat"
      Me.optFormat.Size = New System.Drawing.Size(184, 24)
      Me.optFormat.TabIndex = 102
      Me.optFormat.Text = "自动格式化前, 必须满足条件"
      '
      'GroupBox2
      '
      Me.GroupBox2.Controls.Add(Me.chkTimeOK)
      Me.GroupBox2.Controls.Add(Me.chkAllPinsOk)
      Me.GroupBox2.Location = New System.Drawing.Point(344, 48)
      Me.GroupBox2.Name = "GroupBox2"
      Me.GroupBox2.Size = New System.Drawing.Size(368, 40)
      Me.GroupBox2.TabIndex = 103
      Me.GroupBox2.TabStop = False
      Me.GroupBox2.Visible = False
      '
      'chkTimeOK
      '
      Me.chkTimeOK.Checked = True
      Me.chkTimeOK.CheckState = System.Windows.Forms.CheckState.Checked
      Me.chkTimeOK.Location = New System.Drawing.Point(176, 8)
      Me.chkTimeOK.Name = "chkTimeOK"
      Me.chkTimeOK.TabIndex = 2
      Me.chkTimeOK.Text = "时间无偏差"
      '
      'chkAllPinsOk
      '
      Me.chkAllPinsOk.Checked = True
      Me.chkAllPinsOk.CheckState = System.Windows.Forms.CheckState.Checked
      Me.chkAllPinsOk.Location = New System.Drawing.Point(8, 8)
      Me.chkAllPinsOk.Name = "chkAllPinsOk"
      Me.chkAllPinsOk.Size = New System.Drawing.Size(141, 24)
      Me.chkAllPinsOk.TabIndex = 0
      Me.chkAllPinsOk.Text = "管脚没有问题"
      '
      'lblVersion
      '
      Me.lblVersion.BackColor = System.Drawing.Color.White
      Me.lblVersion.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
      Me.lblVersion.Location = New System.Drawing.Point(32, 120)
      Me.lblVersion.Name = "lblVersion"
      Me.lblVersion.Size = New System.Drawing.Size(184, 24)
      Me.lblVersion.TabIndex = 104
      Me.lblVersion.Text = "驱动版本:"
      '
      'txtPIN
      '
      Me.txtPIN.Location = New System.Drawing.Point(456, 120)
      Me.txtPIN.Multiline = True
      Me.txtPIN.Name = "txtPIN"
      Me.txtPIN.Size = New System.Drawing.Size(256, 24)
      Me.txtPIN.TabIndex = 105
      Me.txtPIN.Text = ""
      '
      'TextBox1
      '
      Me.TextBox1.BackColor = System.Drawing.Color.White
      Me.TextBox1.Location = New System.Drawing.Point(784, 240)
      Me.TextBox1.Multiline = True
      Me.TextBox1.Name = "TextBox1"
      Me.TextBox1.ReadOnly = True
      Me.TextBox1.Size = New System.Drawing.Size(224, 104)
      Me.TextBox1.TabIndex = 105
      Me.TextBox1.Text = "管脚问题描述:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0-XX  表示端口与其他口有短接" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1-XX  表示端口自身被接地或接了低平" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
    "2-XX  表示端口损坏"
      '
      'btnError
      '
      Me.btnError.BackColor = System.Drawing.Color.Red
      Me.btnError.Location = New System.Drawing.Point(720, 96)
      Me.btnError.Name = "btnError"
      Me.btnError.Size = New System.Drawing.Size(136, 24)
      Me.btnError.TabIndex = 95
      '
      'txtErr
      '
      Me.txtErr.Location = New System.Drawing.Point(456, 96)
      Me.txtErr.Multiline = True
      Me.txtErr.Name = "txtErr"
      Me.txtErr.Size = New System.Drawing.Size(256, 24)
      Me.txtErr.TabIndex = 105
      Me.txtErr.Text = ""
      '
      'lblPriviegeNum
      '
      Me.lblPriviegeNum.BackColor = System.Drawing.Color.White
      Me.lblPriviegeNum.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
      Me.lblPriviegeNum.Location = New System.Drawing.Point(240, 120)
      Me.lblPriviegeNum.Name = "lblPriviegeNum"
      Me.lblPriviegeNum.Size = New System.Drawing.Size(184, 24)
      Me.lblPriviegeNum.TabIndex = 104
      Me.lblPriviegeNum.Text = "权限数:"
      '
      'dfrmProd
      '
      Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
      Me.ClientSize = New System.Drawing.Size(1018, 486)
      Me.Controls.Add(Me.Label21)
      Me.Controls.Add(Me.txtControllerTime)
      Me.Controls.Add(Me.txtPIN)
      Me.Controls.Add(Me.lblVersion)
      Me.Controls.Add(Me.GroupBox2)
      Me.Controls.Add(Me.optFormat)
      Me.Controls.Add(Me.GroupBox1)
      Me.Controls.Add(Me.optAutoSearch)
      Me.Controls.Add(Me.btnWarn)
      Me.Controls.Add(Me.txtRunInfo2011)
      Me.Controls.Add(Me.Label20)
      Me.Controls.Add(Me.lblPCTime)
      Me.Controls.Add(Me.Label19)
      Me.Controls.Add(Me.txtLastController)
      Me.Controls.Add(Me.Label17)
      Me.Controls.Add(Me.Label16)
      Me.Controls.Add(Me.Label18)
      Me.Controls.Add(Me.TextBox1)
      Me.Controls.Add(Me.btnError)
      Me.Controls.Add(Me.txtErr)
      Me.Controls.Add(Me.lblPriviegeNum)
      Me.Name = "dfrmProd"
      Me.Text = "dfrmProd"
      Me.TopMost = True
      Me.GroupBox1.ResumeLayout(False)
      Me.GroupBox2.ResumeLayout(False)
      Me.ResumeLayout(False)

   End Sub
End Class
