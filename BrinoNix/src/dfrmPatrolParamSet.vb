' A dialog for two patrol timeout settings kept in rows 27 and 28 of t_a_SystemParam. On load,
' getPatrolParam reads both rows into the two numeric controls, then the operator's privileges
' decide whether they can be edited. btnOK_Click checks that the allowed timeout is below the over
' timeout, writes both values back through runSql, and closes with OK. Cancel closes without
' saving. setAttendanceParam writes to a different table, t_a_Attendence, and is not called by the
' other methods here.
#Region " Imports "

Imports System.Data.OleDb
Imports BrinoNix.iCCardGlobal
Imports System.Resources

#End Region

Public Class dfrmPatrolParamSet

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True

    End Sub

#End Region

    Private resStr As ResourceManager

#Region " Functions and Subs "

    ''' <summary>
    ''' Sets f_value of the t_a_Attendence row whose f_NO equals no. Errors are logged rather than
    ''' rethrown, and the Finally block closes the connection on every path.
    ''' </summary>
    Private Sub setAttendanceParam(ByVal no As Long, ByVal val As String, Optional ByVal strValue As String = "")
        Dim cmdToExecute As OleDbCommand
        Dim cnn As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim ret As Integer
        Dim strSql As String

        strSql = "UPDATE t_a_Attendence "
        strSql = strSql + " SET [f_value]=" + wgTools.PrepareStr(val, False, "")
        strSql = strSql + " WHERE [f_NO]= " + CStr(no)

        Try
            If (cnn.State <> ConnectionState.Open) Then cnn.Open()

            cmdToExecute = New OleDbCommand(strSql, cnn)
            ret = cmdToExecute.ExecuteNonQuery()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cnn.State <> ConnectionState.Closed Then cnn.Close()
        End Try
    End Sub

    Private Sub getPatrolParam()
        Dim cmdToExecute As OleDbCommand
        Dim cnn As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim rdr As OleDbDataReader
        Dim strSql As String

        strSql = "SELECT * FROM t_a_SystemParam"

        Try
            If (cnn.State <> ConnectionState.Open) Then cnn.Open()

            cmdToExecute = New OleDbCommand(strSql, cnn)
            rdr = cmdToExecute.ExecuteReader()

            Do While rdr.Read

                ' Rows other than 27 and 28 are ignored. A null value, or one outside a control's
                ' Minimum or Maximum, throws and goes to the Catch, so any rows not yet read keep
                ' their current control values.
                Select Case rdr("f_No")
                    Case 27
                        nudOverTimeout.Value = CDec(rdr("f_Value"))
                    Case 28
                        nudAllowTimeout.Value = CDec(rdr("f_Value"))
                End Select
            Loop

            rdr.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cnn.State <> ConnectionState.Closed Then cnn.Close()
        End Try
    End Sub

    Private Sub dfrmPatrolParamSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fullControl, query, modify As Integer

        getPatrolParam()
        ' The privilege is looked up under the "dfrmWorkShedule" key. Operators with query rights
        ' but no full control get a read-only view, with both the inputs and OK disabled.
        If getOperatorPrivilege(fullControl, query, modify, currentOperatorID, "dfrmWorkShedule", "") Then
            If fullControl <= 0 AndAlso query > 0 Then
                Me.GroupBox1.Enabled() = False
                Me.btnOK.Enabled() = False
            End If
        End If

        replaceStr4Control(Me, True)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strSql As String

        ' Equal values are rejected too. For example, allow 10 and over 10 shows strErrVal and the
        ' dialog stays open.
        If Me.nudAllowTimeout.Value >= Me.nudOverTimeout.Value Then
            MsgBox(resStr.GetString("strErrVal"), MsgBoxStyle.Information, MSGTITLE)
        Else
            Try
                strSql = " UPDATE t_a_SystemParam SET [f_Value]= " + wgTools.PrepareStr(nudOverTimeout.Value, False, "")
                strSql = strSql + " WHERE [f_NO]= 27 "
                ' The two updates run separately. If the second throws, row 27 is already saved
                ' and the dialog stays open, because the Catch skips the Close.
                Call runSql(strSql)

                strSql = " UPDATE t_a_SystemParam SET [f_Value]= " + wgTools.PrepareStr(nudAllowTimeout.Value, False, "")
                strSql = strSql + " WHERE [f_NO]= 28 "
                Call runSql(strSql)

                Me.DialogResult = DialogResult.OK
                Me.Close()
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

End Class
