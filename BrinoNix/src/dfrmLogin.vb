Imports System.Data.OleDb
Imports System.Resources

''' <summary>
''' The lock screen: the caller fills txtOperatorName with the operator who locked the program,
''' and the dialog closes only once that operator's password is given (or through btnExit when
''' the caller leaves it enabled).
''' </summary>
Public Class dfrmLogin
    Inherits System.Windows.Forms.Form

    Private resStr As ResourceManager
    Private bCanClose As Boolean = False

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the operator who locked the program can unlock it.
        txtOperatorName.ReadOnly = (txtOperatorName.Text <> "")
        replaceStr4Control(Me, True)
    End Sub

    Private Sub dfrmLogin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        txtPassword.Focus()
    End Sub

    ' The same lookup as the login window: names and passwords compare without case, and an empty
    ' password matches an operator stored without one.
    Private Function _checkPassword() As Boolean
        Dim strSQL As String
        If txtPassword.Text = "" Then
            strSQL = "SELECT f_OperatorID FROM t_s_Operator WHERE LCASE(f_OperatorName) = ? and f_Password is NULL "
        Else
            strSQL = "SELECT f_OperatorID FROM t_s_Operator WHERE LCASE(f_OperatorName) = ? and LCASE(f_Password) = ?"
        End If
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            Dim cmd As New OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("@OperatorName", txtOperatorName.Text.Trim.ToLower)
            If txtPassword.Text <> "" Then cmd.Parameters.AddWithValue("@Password", txtPassword.Text.ToLower)
            cn.Open()
            Return CInt("0" & wgTools.SetObjToStr(cmd.ExecuteScalar())) > 0
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cn.Close()
        End Try
        Return False
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If _checkPassword() Then
            bCanClose = True
            wgLog(Me.Text & ": " & txtOperatorName.Text.Trim, EventLogEntryType.Information, Nothing)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            Beep()
            MsgBox(resStr.GetString("strErrPwdOrName"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MSGTITLE)
            txtPassword.Text = ""
            txtPassword.Focus()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        bCanClose = True
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dfrmLogin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the window does not unlock; Windows shutting down still closes it.
        If Not bCanClose AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub
End Class
