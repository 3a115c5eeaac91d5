Imports System.Data.OleDb
Imports System.Resources


Public Class dfrmSetPassword
    Inherits System.Windows.Forms.Form

#Region "手写代码"

    Public newPassword As String
    ''' <summary>
    ''' Callers should set this before showing the dialog; the value 0 turns on the numeric-only
    ''' password rule in btnOk_Click and also picks the row the UPDATE changes.
    ''' </summary>
    Public operatorID As Integer
    Private resStr As ResourceManager

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
        Me.resStr = New Resources.ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())
        ' The resource base name is the form's Name plus "Str", and IgnoreCase lets string keys
        ' match regardless of letter case.
        resStr.IgnoreCase = True

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The mismatch check runs first, so no other rule is checked and nothing is written until
        ' both boxes agree.
        If txtPasswordNew.Text <> txtPasswordNewConfirm.Text Then
            MsgBox(Me.resStr.GetString("strNotSamePwd"), vbExclamation, MSGTITLE)
            Exit Sub
        End If
        ' For operator 0, an empty password becomes "0". The password must then be numeric and at
        ' most six characters: "123456" passes, "1234567" fails the length check and "12A" fails
        ' the numeric check.
        If operatorID = 0 Then
            If txtPasswordNew.Text = "" Then
                txtPasswordNew.Text = 0
                txtPasswordNewConfirm.Text = 0
            End If
            If IsNumeric(txtPasswordNew.Text) = False Or Len(txtPasswordNew.Text) > 6 Then
                MsgBox(Me.resStr.GetString("strPasswordWarn"), vbExclamation, MSGTITLE)
                Exit Sub
            End If
        End If
        Dim cnADOCommand As OleDbCommand
        Dim cnADO As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Try
            If cnADO.State <> ConnectionState.Open Then
                cnADO.Open()
            End If
            ' This is assigned before the UPDATE runs, so if the update throws, the field still
            ' holds the attempted text.
            Me.newPassword = Me.txtPasswordNew.Text
            Dim intCount As Integer
            Dim strSql As String = ""
            strSql = " UPDATE [t_s_Operator] "
            strSql += "SET [f_Password]=" & _
            wgTools.PrepareStr(Me.txtPasswordNew.Text, False, "")
            strSql += " WHERE [f_OperatorID]=" & Me.operatorID
            cnADOCommand = New OleDbCommand(strSql, cnADO)
            intCount = cnADOCommand.ExecuteNonQuery()
            MsgBox(Me.resStr.GetString("strSuccess"), vbInformation, MSGTITLE)
            DialogResult = DialogResult.OK
            Me.Close()
        Catch exc As Exception
            wgDebugWrite(exc.ToString, EventLogEntryType.Error)
            MsgBox(exc.Message, vbCritical, MSGTITLE)
        Finally
            If cnADO.State <> ConnectionState.Closed Then
                cnADO.Close()
            End If
        End Try


    End Sub

#End Region

    Private Sub dfrmSetPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Forcing upper case means both boxes hold upper-case text, so the confirm comparison and
        ' the stored password are always upper case.
        txtPasswordNew.CharacterCasing = CharacterCasing.Upper
        txtPasswordNewConfirm.CharacterCasing = CharacterCasing.Upper

        replaceStr4Control(Me, True)
    End Sub

End Class
