Imports System.Data.OleDb
Imports System.Resources

Public Class dfrmOperatorEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the mode that the form opens in, and the caller sets it before the form is shown. A
    ''' value of 0 opens add mode, and any other value is the f_OperatorID of the row to edit. The
    ''' value 1 also locks the privilege list.
    ''' </summary>
    Public operatorID As Integer = 0
    ''' <summary>
    ''' Supplies the PasswordNotSame and strOperatorExisted message texts. It is built in the
    ''' constructor.
    ''' </summary>
    Private resStr As ResourceManager

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' The base name comes from the form's Name. For example, a form named dfrmOperatorEdit
        ' reads from BrinoNix.dfrmOperatorEditStr. IgnoreCase lets key lookups ignore letter case.
        resStr = New ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True

    End Sub

#End Region
#Region "刷新主窗体"
    ''' <summary>
    ''' Blanks all four inputs, then fills the name and the localized privilege from the row whose
    ''' f_OperatorID equals operatorID. If no row matches, the fields stay blank. The password is
    ''' never read back. Errors are only logged, so the user sees empty fields.
    ''' </summary>
    Private Sub refreshMain()

        Me.txtf_OperatorName.Text = ""
        Me.txtf_Password.Text = ""
        Me.txtConfirmPassword.Text = ""
        Me.cmbPrivilege.Text = ""

        Dim myCn As New OleDbConnection(g_cnStrAcc)
        Dim myCmd As OleDbCommand
        Dim myDr As OleDbDataReader
        Dim myStr As String

        Try
            If myCn.State <> ConnectionState.Open Then myCn.Open()

            myStr = " SELECT * FROM [t_s_Operator] "
            myStr += " WHERE [f_OperatorID] = " & Me.operatorID

            myCmd = New OleDbCommand(myStr, myCn)
            ' With SingleRow, the loop below reads at most the first matching row.
            myDr = myCmd.ExecuteReader(CommandBehavior.SingleRow)
            While myDr.Read
                Me.txtf_OperatorName.Text = wgTools.SetObjToStr(myDr.Item("f_OperatorName"))
                Me.cmbPrivilege.Text = getLocalizedOperatePrivilege(myDr.Item("f_Privilege"))
            End While
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' The Finally block closes the connection whether the read succeeds or throws.
            If myCn.State = ConnectionState.Open Then myCn.Close()
        End Try

    End Sub
#End Region

    Private Sub dfrmOperatorEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' In add mode btnNew starts disabled, and txtf_OperatorName_TextChanged enables it
            ' once a non-blank name is typed. Index 0 preselects the first privilege.
            If operatorID = 0 Then
                Me.btnNew.Visible = True
                Me.btnNew.Enabled = False
                Me.btnOK.Visible = False
                Me.cmbPrivilege.SelectedIndex = 0

                ' Moving btnNew onto btnOK's position keeps the single visible action button in
                ' the same place in both modes.
                Me.btnNew.Location = Me.btnOK.Location
                Me.txtf_OperatorName.Focus()
            Else
                ' Operator 1 keeps its current privilege because the list cannot be changed for
                ' it.
                If operatorID = 1 Then
                    Me.cmbPrivilege.Enabled = False
                End If
                Me.btnNew.Visible = False
                Me.btnOK.Visible = True
                Me.btnNew.Location = Me.btnOK.Location

                ' Edit mode hides the password inputs and their labels, because btnOK_Click
                ' updates only the name and the privilege.
                Me.txtConfirmPassword.Visible = False
                Me.txtf_Password.Visible = False
                Me.Label3.Visible = False
                Me.Label4.Visible = False
                Me.refreshMain()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
        End Try
        ' These settings run after the Try in both modes, even if the setup above failed, so names
        ' and passwords are typed in capitals.
        Me.txtConfirmPassword.CharacterCasing = CharacterCasing.Upper
        Me.txtf_Password.CharacterCasing = CharacterCasing.Upper
        Me.txtf_OperatorName.CharacterCasing = CharacterCasing.Upper
        replaceStr4Control(Me, True)
    End Sub


    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click

        ' Both sides are trimmed only for this check, but the untrimmed password is stored. For
        ' example, "AB " and "AB" pass the check and "AB " is saved.
        If Trim(Me.txtf_Password.Text) <> Trim(Me.txtConfirmPassword.Text) Then
            MsgBox(Me.resStr.GetString("PasswordNotSame"), MsgBoxStyle.OkOnly + MsgBoxStyle.ApplicationModal, MSGTITLE)
            Return
        End If
        Dim myCn As New OleDbConnection(g_cnStrAcc)
        Dim myCmd As OleDbCommand
        Dim myStr As String
        Try
            If myCn.State <> ConnectionState.Open Then myCn.Open()
            Dim rowsaffected As Integer
            myStr = " INSERT INTO [t_s_Operator] "
            myStr += "([f_OperatorName], [f_Privilege], [f_Password])"

            myStr += " Values(" & wgTools.PrepareStr(Me.txtf_OperatorName.Text, False, "")
            myStr += " , " & wgTools.PrepareStr(privilegeCode(), False, "")
            myStr += " , " & wgTools.PrepareStr(Me.txtf_Password.Text, False, "")
            myStr += ")"
            myCmd = New OleDbCommand(myStr, myCn)
            rowsaffected = myCmd.ExecuteNonQuery
            ' Copies every t_s_OperatorMode row whose f_OperatorID is 0 as the new operator's
            ' permissions. The new ID is found by matching the operator name, so each operator row
            ' with that name would receive its own copy.
            myStr = " INSERT INTO t_s_OperatorMode ( f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Note, f_Type,f_SerialNo, f_OperatorID ) "
            myStr += " SELECT t_s_OperatorMode.f_FunctionEName, t_s_OperatorMode.f_FunctionName, t_s_OperatorMode.f_Read, t_s_OperatorMode.f_Write, t_s_OperatorMode.f_FullControl, t_s_OperatorMode.f_Note, t_s_OperatorMode.f_Type, t_s_OperatorMode.f_SerialNo, t_s_Operator.f_OperatorID AS f_OperatorID "
            myStr += " FROM t_s_OperatorMode,t_s_Operator "
            myStr += " WHERE (((t_s_OperatorMode.f_OperatorID)=0)) and t_s_Operator.f_OperatorName= " & wgTools.PrepareStr(Me.txtf_OperatorName.Text, False, "")
            myCmd = New OleDbCommand(myStr, myCn)
            rowsaffected = myCmd.ExecuteNonQuery
            ' After success the inputs are cleared and the form stays open for another entry.
            ' Clearing the name also disables btnNew again through TextChanged.
            Me.txtf_OperatorName.Text = ""
            Me.txtf_Password.Text = ""
            Me.txtConfirmPassword.Text = ""
            Me.cmbPrivilege.Text = ""
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            If TypeOf ex Is OleDbException Then
                Dim er As OleDbException
                Dim myErrorCode As Integer
                er = CType(ex, OleDbException)
                myErrorCode = er.ErrorCode
                ' This OleDb error code is treated as a name that already exists, and the typed
                ' name is shown with the strOperatorExisted text. Other errors show their raw
                ' message.
                If myErrorCode = &H80004005 Then
                    MsgBox(Me.txtf_OperatorName.Text & "  " & Me.resStr.GetString("strOperatorExisted"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                Else
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                End If
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
            End If
        Finally
            If myCn.State <> ConnectionState.Closed Then myCn.Close()
        End Try

    End Sub

    ''' <summary>The stored code (as t_s_Operator holds it) of the privilege chosen in the list, whatever language the list shows.</summary>
    Private Function privilegeCode() As String
        ' Text typed in the list that matches no entry gives SelectedIndex -1 and is stored
        ' exactly as typed. Otherwise the index picks the code by position, so index 2 returns the
        ' third code.
        If Me.cmbPrivilege.SelectedIndex < 0 Then Return Me.cmbPrivilege.Text
        Return New String() {"操作员", "管理员", "高级管理员"}(Me.cmbPrivilege.SelectedIndex)
    End Function

    ''' <summary>
    ''' Writes the name and privilege to the row with operatorID. On success it returns
    ''' DialogResult.OK and closes. On failure it reports the error and leaves the form open for
    ''' another try.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim myCn As New OleDbConnection(g_cnStrAcc)
        Dim myCmd As OleDbCommand
        Dim myStr As String
        Try
            If myCn.State <> ConnectionState.Open Then myCn.Open()
            Dim rowsaffected As Integer
            myStr = " UPDATE [t_s_Operator] "
            myStr += "SET [f_OperatorName]=" & wgTools.PrepareStr(Me.txtf_OperatorName.Text, False, "")
            myStr += " , [f_Privilege]= " & wgTools.PrepareStr(privilegeCode(), False, "")
            myStr += " WHERE [f_OperatorID]=" & Me.operatorID

            myCmd = New OleDbCommand(myStr, myCn)
            rowsaffected = myCmd.ExecuteNonQuery
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            If TypeOf ex Is OleDbException Then
                Dim er As OleDbException
                Dim myErrorCode As Integer
                er = CType(ex, OleDbException)
                myErrorCode = er.ErrorCode
                ' Uses the same duplicate-name handling as btnNew_Click, for a rename that fails
                ' with this error code.
                If myErrorCode = &H80004005 Then
                    MsgBox(Me.txtf_OperatorName.Text & "  " & Me.resStr.GetString("strOperatorExisted"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                Else
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                End If
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
            End If
        Finally
            If myCn.State <> ConnectionState.Closed Then myCn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Both buttons are enabled only while the trimmed name is non-empty. For example, "   " keeps
    ''' them disabled.
    ''' </summary>
    Private Sub txtf_OperatorName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtf_OperatorName.TextChanged
        If Trim(Me.txtf_OperatorName.Text) <> "" Then
            Me.btnNew.Enabled = True
            Me.btnOK.Enabled = True
        Else
            Me.btnNew.Enabled = False
            Me.btnOK.Enabled = False
        End If
    End Sub

End Class
