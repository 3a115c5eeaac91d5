Partial Class dfrmPersonsInside
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdRestoreDefaultLayout As C1.Win.C1Command.C1Command
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboReader As System.Windows.Forms.ComboBox
    Friend WithEvents clbReader As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdCameraView As C1.Win.C1Command.C1Command
    Friend WithEvents cmdCreateLatestSwipe As C1.Win.C1Command.C1Command
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPersons As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents C1CommandLink8 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmdClose As C1.Win.C1Command.C1Command
    Friend WithEvents TimerStartSlow As System.Windows.Forms.Timer
    Friend WithEvents C1DockingTab2 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents txtPersonsOutSide As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents C1TDBOutside As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkAutoRefresh As System.Windows.Forms.CheckBox
    Friend WithEvents nudCycle As System.Windows.Forms.NumericUpDown
End Class
