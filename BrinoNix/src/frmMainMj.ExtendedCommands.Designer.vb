Partial Class frmMainMj
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuInterLock As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink87 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnuMoreCards As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink88 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnuAutoUploadPrivilege As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink93 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnuFirstCard As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink94 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnuControllerCommPasswordSet As C1.Win.C1Command.C1Command
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents progGlobal As System.Windows.Forms.ProgressBar
    Friend WithEvents C1CommandLink95 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnuCameraManage As C1.Win.C1Command.C1Command
    Friend WithEvents mnuLatestSwipe As C1.Win.C1Command.C1Command
    Friend WithEvents mnuInOutDetail As C1.Win.C1Command.C1Command
    Friend WithEvents mnuMealReport As C1.Win.C1Command.C1Command
    Friend WithEvents mnu1ConstMeal As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink100 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnuMealSetup As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink101 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink7 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnuPCCheckAccess As C1.Win.C1Command.C1Command
    Friend WithEvents mnuMeetings As C1.Win.C1Command.C1Command
    Friend WithEvents mnu1Meeting As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink37 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnuMeetingSign As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink19 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink15 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnu1MultiFunc As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink44 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink98 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink102 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink103 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink104 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink105 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents TimerStartSlow As System.Windows.Forms.Timer
    Friend WithEvents txtTips As System.Windows.Forms.TextBox
    Friend WithEvents C1CommandLink12 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command5 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink30 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents mnuUpdateOnline As C1.Win.C1Command.C1Command
End Class
