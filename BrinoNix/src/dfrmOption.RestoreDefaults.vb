' Restores default settings when the default button is clicked. Communication parameters in dtComm
' and function switches in dtFunction are first reset in memory. Each row is then written back to
' its database table with its own UPDATE statement. Turning off function options 6 and 7 also
' clears related reader or controller settings.
#Region "imports"

Imports System.Data
Imports System.Data.SqlClient
Imports C1.Win.C1TrueDBGrid


#End Region

Partial Public Class dfrmOption
    Inherits System.Windows.Forms.Form


    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click
        Try
            ' Only the listed f_NO rows get a new value, but every row is written back below.
            For i As Integer = 0 To dtComm.Rows.Count - 1
                Select Case dtComm.Rows(i)("f_NO")
                    Case 10 '局域网通讯超时
                        dtComm.Rows(i)("f_Value") = 100
                    Case 13 '服务器联网超时
                        dtComm.Rows(i)("f_Value") = 1000
                    Case 14 '服务器重试次数
                        dtComm.Rows(i)("f_Value") = 2
                    Case 15 '24小时重传
                        dtComm.Rows(i)("f_Value") = 500
                    Case 16 '短时断线重传
                        dtComm.Rows(i)("f_Value") = 500
                End Select
            Next
            ' AcceptChanges marks the rows unchanged because the database is updated by the
            ' explicit SQL loops, not by a data adapter.
            dtComm.AcceptChanges()

            Dim sqlStr As String
            For i As Integer = 0 To dtComm.Rows.Count - 1
                ' Values are joined into the SQL text, so f_Value and f_NO must hold numbers for
                ' the statement to parse.
                sqlStr = " UPDATE t_a_SystemParam SET [f_Value]= " & dtComm.Rows(i)("f_Value")
                sqlStr = sqlStr & " WHERE [f_NO]= " & dtComm.Rows(i)("f_NO")
                runSql(sqlStr)
            Next
            ' Every branch, Case Else included, sets 0, so all function options end up off.
            For i As Integer = 0 To dtFunction.Rows.Count - 1
                Select Case dtFunction.Rows(i)("f_NO")
                    Case 1 '是否启用电梯控制
                        dtFunction.Rows(i)("f_Value") = 0
                    Case 2  '是否启用项目版本
                        dtFunction.Rows(i)("f_Value") = 0
                    Case 3  '刷卡是否发送蜂鸣指令
                        dtFunction.Rows(i)("f_Value") = 0
                    Case 4  '快速模式下自动隐藏主菜单设置
                        dtFunction.Rows(i)("f_Value") = 0
                    Case 6 '启用验证码
                        dtFunction.Rows(i)("f_Value") = 0
                    Case 7  '启用口令
                        dtFunction.Rows(i)("f_Value") = 0
                    Case Else
                        dtFunction.Rows(i)("f_Value") = 0
                End Select
            Next
            dtFunction.AcceptChanges()
            For i As Integer = 0 To dtFunction.Rows.Count - 1
                sqlStr = " UPDATE t_s_FunctionOption SET [f_Value]= " & dtFunction.Rows(i)("f_Value")
                sqlStr = sqlStr & " WHERE [f_NO]= " & dtFunction.Rows(i)("f_NO")
                runSql(sqlStr)
                ' Every value was just set to 0, so this check always passes for row 6 and turns
                ' off passwords on every reader.
                If dtFunction.Rows(i)("f_NO") = 6 Then
                    If dtFunction.Rows(i)("f_Value") = 0 Then
                        sqlStr = "UPDATE t_b_Reader SET f_PasswordEnabled=0 "
                        runSql(sqlStr)
                    End If
                End If
                If dtFunction.Rows(i)("f_NO") = 7 Then
                    If dtFunction.Rows(i)("f_Value") = 0 Then
                        sqlStr = "UPDATE t_b_Reader SET f_PasswordEnabled=0 "

                        ' For row 7, the update clears the anti-passback, interlock, door-alarm
                        ' and multi-card flags on every controller.
                        sqlStr = " update [t_b_Controller] "
                        sqlStr += "set [f_AntiBack]=0"
                        sqlStr += "  ,[f_InterLock12]=0"
                        sqlStr += "  ,[f_InterLock34]=0"
                        sqlStr += "  ,[f_DoorInvalidOpen]=0"
                        sqlStr += "  ,[f_DoorOpenTooLong]=0"
                        sqlStr += "  ,[f_ForceWarn]=0"
                        sqlStr += "  ,[f_MoreCards]=0"

                        runSql(sqlStr)
                    End If
                End If
            Next

        Catch ex As Exception
            ' A failure partway through keeps the UPDATEs already run and skips the rest.
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        End Try
    End Sub


End Class
