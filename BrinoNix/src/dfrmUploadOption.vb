' Modal dialog for upload options. OK and Cancel set DialogResult before closing, so the caller
' learns which button was pressed. Loading hides chkAdjustTime and shows chkTimeSegment in its
' place only when gbControlTimeSegEnabled is set.
Option Strict On
Option Explicit On
Public Class dfrmUploadOption
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dfrmUploadOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        chkTimeSegment.Visible = gbControlTimeSegEnabled
        ' Takes the hidden checkbox's position, so no empty gap is left.
        chkTimeSegment.Location = chkAdjustTime.Location
        chkAdjustTime.Visible = False
        replaceStr4Control(Me, True)
    End Sub
End Class
