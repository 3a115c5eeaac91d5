''' <summary>
''' Lets the user pick one database task, records it as a numeric code from 3 to 6 in the shared
''' gLoginOn, and closes the form. The four task buttons each set their code directly. Next sets the
''' same codes from whichever radio button is checked.
''' </summary>
Public Class frmDbOtion
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '该调用是 Windows Form 设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    Private Sub btnOptionReadDBVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptionReadDBVersion.Click
        gLoginOn = 3
        Me.Close()
    End Sub

    Private Sub btnOptionCreateUpgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptionCreateUpgrade.Click
        gLoginOn = 4
        Me.Close()
    End Sub

    Private Sub btnOptionBackupRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptionBackupRestore.Click
        gLoginOn = 5
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without assigning gLoginOn, so it keeps whatever value it held before.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSystemParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSystemParam.Click
        gLoginOn = 6
        Me.Close()
    End Sub

    ''' <summary>
    ''' RadioButton1 through RadioButton4 give codes 3 through 6. If none is checked, nothing is
    ''' assigned and the form stays open.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If RadioButton1.Checked Then
            gLoginOn = 3
            Me.Close()
        End If

        If RadioButton2.Checked Then
            gLoginOn = 4
            Me.Close()
        End If

        If RadioButton3.Checked Then
            gLoginOn = 5
            Me.Close()
        End If

        If RadioButton4.Checked Then
            gLoginOn = 6
            Me.Close()
        End If
    End Sub
End Class
