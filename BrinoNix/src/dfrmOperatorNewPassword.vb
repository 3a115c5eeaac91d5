Imports System.Data.OleDb
Public Class dfrmOperatorNewPassword
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Looks up this form's message strings by key. The resource base name is the assembly
    ''' namespace plus the form's Name plus "Str".
    ''' </summary>
    Dim resStr As System.Resources.ResourceManager

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())
        ' Makes key lookups such as "strNotSamePwd" match regardless of the key's letter case.
        resStr.IgnoreCase = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The new password and its confirmation must match exactly before the database is touched;
        ' on a mismatch the form stays open.
        If txtPasswordNew.Text <> txtPasswordNewConfirm.Text Then
            MsgBox(resStr.GetString("strNotSamePwd"), vbExclamation, MSGTITLE)
            Exit Sub
        End If

        Dim cn As OleDbConnection = New OleDbConnection(g_cnStrAcc)

        Try

            Dim lngRecordsAffected As Long
            Dim cm As OleDbCommand
            Dim strSQL As String

            ' An empty old password can only match an operator whose stored f_Password is NULL. An
            ' operator who already has a password is never changed this way.
            If txtPasswordOld.Text = "" Then
                strSQL = "update t_s_Operator set f_Password= " + wgTools.PrepareStr(txtPasswordNew.Text, False, "") _
                    + " where f_Password is NULL " _
                    + " and  f_OperatorID= " + CStr(currentOperatorID)
            ElseIf wgTools.isSqlServer Then
                strSQL = "update t_s_Operator set f_Password= " + wgTools.PrepareStr(txtPasswordNew.Text, False, "") _
                    + " where LOWER(f_Password) = " + wgTools.PrepareStr(txtPasswordOld.Text, False, "") _
                    + " and  f_OperatorID= " + CStr(currentOperatorID)
            Else
                strSQL = "update t_s_Operator set f_Password= " + wgTools.PrepareStr(txtPasswordNew.Text, False, "") _
                    + " where LCASE(f_Password) = " + wgTools.PrepareStr(txtPasswordOld.Text, False, "") _
                    + " and  f_OperatorID= " + CStr(currentOperatorID)
            End If

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            cm = New OleDbCommand(strSQL, cn)
            ' The affected-row count decides the outcome. Zero means no row matched both the
            ' operator ID and the old password, for example when "abc" is typed but "xyz" is
            ' stored.
            lngRecordsAffected = cm.ExecuteNonQuery()


            cm = Nothing

            If lngRecordsAffected <= 0 Then
                MsgBox(resStr.GetString("oldPasswordWrong"), vbExclamation, MSGTITLE)
            Else
                MsgBox(resStr.GetString("changePasswordSuccess"), MsgBoxStyle.OKOnly, MSGTITLE)
                Me.Close()
            End If

        Catch ex As System.Data.OleDb.OleDbException
            ' Database errors get their own dialog title, separate from other failures.
            MsgBox(ex.Message, vbCritical, "SQL Error")
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "General Error")
        Finally
            ' Runs on success, on a mismatch message and after either exception, so the connection
            ' is never left open.
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
        End Try
    End Sub

    Private Sub dfrmOperatorNewPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All three boxes lowercase their input as it is typed. New passwords are therefore saved
        ' in lower case and match the lowercased comparison on later changes.
        txtPasswordNew.CharacterCasing = CharacterCasing.Lower
        txtPasswordNewConfirm.CharacterCasing = CharacterCasing.Lower
        txtPasswordOld.CharacterCasing = CharacterCasing.Lower
        replaceStr4Control(Me, True)
    End Sub


End Class
