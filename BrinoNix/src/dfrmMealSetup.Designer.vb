Partial Class dfrmMealSetup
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkMeal1 As System.Windows.Forms.CheckBox
    Friend WithEvents dtpBegin1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents nudPrice1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkMeal2 As System.Windows.Forms.CheckBox
    Friend WithEvents dtpBegin2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents nudPrice2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkMeal3 As System.Windows.Forms.CheckBox
    Friend WithEvents dtpBegin3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents nudPrice3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkMeal4 As System.Windows.Forms.CheckBox
    Friend WithEvents dtpBegin4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents nudPrice4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkMoreMeals As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudRepeatMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lstOptionalReaders As System.Windows.Forms.ListBox
    Friend WithEvents btnAddReader As System.Windows.Forms.Button
    Friend WithEvents btnDeleteReader As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lstMealReaders As System.Windows.Forms.ListBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmMealSetup))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkMeal1 = New System.Windows.Forms.CheckBox
        Me.dtpBegin1 = New System.Windows.Forms.DateTimePicker
        Me.dtpEnd1 = New System.Windows.Forms.DateTimePicker
        Me.nudPrice1 = New System.Windows.Forms.NumericUpDown
        Me.chkMeal2 = New System.Windows.Forms.CheckBox
        Me.dtpBegin2 = New System.Windows.Forms.DateTimePicker
        Me.dtpEnd2 = New System.Windows.Forms.DateTimePicker
        Me.nudPrice2 = New System.Windows.Forms.NumericUpDown
        Me.chkMeal3 = New System.Windows.Forms.CheckBox
        Me.dtpBegin3 = New System.Windows.Forms.DateTimePicker
        Me.dtpEnd3 = New System.Windows.Forms.DateTimePicker
        Me.nudPrice3 = New System.Windows.Forms.NumericUpDown
        Me.chkMeal4 = New System.Windows.Forms.CheckBox
        Me.dtpBegin4 = New System.Windows.Forms.DateTimePicker
        Me.dtpEnd4 = New System.Windows.Forms.DateTimePicker
        Me.nudPrice4 = New System.Windows.Forms.NumericUpDown
        Me.chkMoreMeals = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.nudRepeatMinutes = New System.Windows.Forms.NumericUpDown
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lstOptionalReaders = New System.Windows.Forms.ListBox
        Me.btnAddReader = New System.Windows.Forms.Button
        Me.btnDeleteReader = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.lstMealReaders = New System.Windows.Forms.ListBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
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
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'chkMeal1
        '
        resources.ApplyResources(Me.chkMeal1, "chkMeal1")
        Me.chkMeal1.Name = "chkMeal1"
        '
        'dtpBegin1
        '
        resources.ApplyResources(Me.dtpBegin1, "dtpBegin1")
        Me.dtpBegin1.Name = "dtpBegin1"
        Me.dtpBegin1.CustomFormat = "HH:mm"
        Me.dtpBegin1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBegin1.ShowUpDown = True
        '
        'dtpEnd1
        '
        resources.ApplyResources(Me.dtpEnd1, "dtpEnd1")
        Me.dtpEnd1.Name = "dtpEnd1"
        Me.dtpEnd1.CustomFormat = "HH:mm"
        Me.dtpEnd1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd1.ShowUpDown = True
        '
        'nudPrice1
        '
        resources.ApplyResources(Me.nudPrice1, "nudPrice1")
        Me.nudPrice1.Name = "nudPrice1"
        Me.nudPrice1.DecimalPlaces = 2
        Me.nudPrice1.Maximum = New Decimal(99999)
        '
        'chkMeal2
        '
        resources.ApplyResources(Me.chkMeal2, "chkMeal2")
        Me.chkMeal2.Name = "chkMeal2"
        '
        'dtpBegin2
        '
        resources.ApplyResources(Me.dtpBegin2, "dtpBegin2")
        Me.dtpBegin2.Name = "dtpBegin2"
        Me.dtpBegin2.CustomFormat = "HH:mm"
        Me.dtpBegin2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBegin2.ShowUpDown = True
        '
        'dtpEnd2
        '
        resources.ApplyResources(Me.dtpEnd2, "dtpEnd2")
        Me.dtpEnd2.Name = "dtpEnd2"
        Me.dtpEnd2.CustomFormat = "HH:mm"
        Me.dtpEnd2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd2.ShowUpDown = True
        '
        'nudPrice2
        '
        resources.ApplyResources(Me.nudPrice2, "nudPrice2")
        Me.nudPrice2.Name = "nudPrice2"
        Me.nudPrice2.DecimalPlaces = 2
        Me.nudPrice2.Maximum = New Decimal(99999)
        '
        'chkMeal3
        '
        resources.ApplyResources(Me.chkMeal3, "chkMeal3")
        Me.chkMeal3.Name = "chkMeal3"
        '
        'dtpBegin3
        '
        resources.ApplyResources(Me.dtpBegin3, "dtpBegin3")
        Me.dtpBegin3.Name = "dtpBegin3"
        Me.dtpBegin3.CustomFormat = "HH:mm"
        Me.dtpBegin3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBegin3.ShowUpDown = True
        '
        'dtpEnd3
        '
        resources.ApplyResources(Me.dtpEnd3, "dtpEnd3")
        Me.dtpEnd3.Name = "dtpEnd3"
        Me.dtpEnd3.CustomFormat = "HH:mm"
        Me.dtpEnd3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd3.ShowUpDown = True
        '
        'nudPrice3
        '
        resources.ApplyResources(Me.nudPrice3, "nudPrice3")
        Me.nudPrice3.Name = "nudPrice3"
        Me.nudPrice3.DecimalPlaces = 2
        Me.nudPrice3.Maximum = New Decimal(99999)
        '
        'chkMeal4
        '
        resources.ApplyResources(Me.chkMeal4, "chkMeal4")
        Me.chkMeal4.Name = "chkMeal4"
        '
        'dtpBegin4
        '
        resources.ApplyResources(Me.dtpBegin4, "dtpBegin4")
        Me.dtpBegin4.Name = "dtpBegin4"
        Me.dtpBegin4.CustomFormat = "HH:mm"
        Me.dtpBegin4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBegin4.ShowUpDown = True
        '
        'dtpEnd4
        '
        resources.ApplyResources(Me.dtpEnd4, "dtpEnd4")
        Me.dtpEnd4.Name = "dtpEnd4"
        Me.dtpEnd4.CustomFormat = "HH:mm"
        Me.dtpEnd4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd4.ShowUpDown = True
        '
        'nudPrice4
        '
        resources.ApplyResources(Me.nudPrice4, "nudPrice4")
        Me.nudPrice4.Name = "nudPrice4"
        Me.nudPrice4.DecimalPlaces = 2
        Me.nudPrice4.Maximum = New Decimal(99999)
        '
        'chkMoreMeals
        '
        resources.ApplyResources(Me.chkMoreMeals, "chkMoreMeals")
        Me.chkMoreMeals.Name = "chkMoreMeals"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'nudRepeatMinutes
        '
        resources.ApplyResources(Me.nudRepeatMinutes, "nudRepeatMinutes")
        Me.nudRepeatMinutes.Name = "nudRepeatMinutes"
        Me.nudRepeatMinutes.Maximum = New Decimal(1440)
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'lstOptionalReaders
        '
        resources.ApplyResources(Me.lstOptionalReaders, "lstOptionalReaders")
        Me.lstOptionalReaders.Name = "lstOptionalReaders"
        '
        'btnAddReader
        '
        resources.ApplyResources(Me.btnAddReader, "btnAddReader")
        Me.btnAddReader.Name = "btnAddReader"
        '
        'btnDeleteReader
        '
        resources.ApplyResources(Me.btnDeleteReader, "btnDeleteReader")
        Me.btnDeleteReader.Name = "btnDeleteReader"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'lstMealReaders
        '
        resources.ApplyResources(Me.lstMealReaders, "lstMealReaders")
        Me.lstMealReaders.Name = "lstMealReaders"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        '
        'dfrmMealSetup
        '
        resources.ApplyResources(Me, "$this")
        Me.GroupBox2.Controls.Add(Me.lstMealReaders)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.btnDeleteReader)
        Me.GroupBox2.Controls.Add(Me.btnAddReader)
        Me.GroupBox2.Controls.Add(Me.lstOptionalReaders)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.nudRepeatMinutes)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.chkMoreMeals)
        Me.GroupBox1.Controls.Add(Me.nudPrice4)
        Me.GroupBox1.Controls.Add(Me.dtpEnd4)
        Me.GroupBox1.Controls.Add(Me.dtpBegin4)
        Me.GroupBox1.Controls.Add(Me.chkMeal4)
        Me.GroupBox1.Controls.Add(Me.nudPrice3)
        Me.GroupBox1.Controls.Add(Me.dtpEnd3)
        Me.GroupBox1.Controls.Add(Me.dtpBegin3)
        Me.GroupBox1.Controls.Add(Me.chkMeal3)
        Me.GroupBox1.Controls.Add(Me.nudPrice2)
        Me.GroupBox1.Controls.Add(Me.dtpEnd2)
        Me.GroupBox1.Controls.Add(Me.dtpBegin2)
        Me.GroupBox1.Controls.Add(Me.chkMeal2)
        Me.GroupBox1.Controls.Add(Me.nudPrice1)
        Me.GroupBox1.Controls.Add(Me.dtpEnd1)
        Me.GroupBox1.Controls.Add(Me.dtpBegin1)
        Me.GroupBox1.Controls.Add(Me.chkMeal1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.Name = "dfrmMealSetup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
