Imports System.Resources
Imports System.Data.OleDb

Public Class dfrmRegister
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Builds the designer controls first, then binds a ResourceManager to the resource named
    ''' "BrinoNix." + the form's Name + "Str" in the running assembly. Every message the handlers
    ''' show is looked up through it by key, and letter case in the key is ignored.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        '设置本窗体用到的通用资源文件对象
        resStr = New ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True


    End Sub

#End Region

    '窗体用到的通用资源文件对象
    Private resStr As ResourceManager

    ''' <summary>
    ''' Load handler. It strips the last two entries from the window's system menu, redraws the menu
    ''' bar, and then fixes the border and keeps the dialog above other windows before control texts
    ''' are replaced.
    ''' </summary>
    Private Sub frmPasswordCheck_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim hwnd As Integer
        Dim styleL As Integer

        '设置无关闭button,无控制菜单
        hwnd = GetSystemMenu(Me.Handle.ToInt32, 0)
        ' GetSystemMenu with 0 returns the window's own menu handle. A zero handle or a zero item
        ' count makes the nonzero tests fail, so nothing is removed.
        If hwnd Then
            styleL = GetMenuItemCount(hwnd)

            If styleL Then
                ' The item count is read once, so removing position count-1 first leaves position
                ' count-2 still pointing at the original item; reversing the two calls would shift
                ' positions.
                RemoveMenu(hwnd, styleL - 1, MF_REMOVE Or MF_BYPOSITION)
                RemoveMenu(hwnd, styleL - 2, MF_REMOVE Or MF_BYPOSITION)
                DrawMenuBar(Me.Handle.ToInt32)
            End If
        End If

        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.TopMost = True

        replaceStr4Control(Me, True)

    End Sub

    ''' <summary>
    ''' Sets DialogResult.No before closing so a caller using ShowDialog can tell a cancel from a
    ''' successful registration, which returns OK.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Cursor.Current = Cursors.WaitCursor

        Cursor.Current = Cursors.Default
        Me.DialogResult = DialogResult.No
        Me.Close()

    End Sub

    ''' <summary>
    ''' Checks three trimmed fields in order and stops at the first blank one with its own message.
    ''' It accepts a code of exactly "2004", or "2006" followed by two digits. Each accepted form
    ''' writes parameter row f_No 12 and, only if a row was written, stores the company names in row
    ''' 36. It then resets rgtries, may send registration info and closes with OK. Any other code
    ''' shows RegisterSNWrong. The Finally block restores the cursor on every path, including the
    ''' Exit Sub returns.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try
            Cursor.Current = Cursors.WaitCursor

            Dim sSql, MsgStr As String

            Dim sRegisterSN As String = txtRegisterCode.Text.Trim


            ' The order of checks decides which message appears: a blank code is reported before a
            ' blank company name.
            If sRegisterSN = "" Then
                MsgBox(resStr.GetString("InputRegisterSN"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            Dim sCompanyName As String = txtCompanyName.Text.Trim
            If sCompanyName = "" Then
                MsgBox(resStr.GetString("InputCompanyName"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            Dim sBuildingCompanyName As String = txtBuildingCompanyName.Text.Trim
            If sBuildingCompanyName = "" Then
                MsgBox(resStr.GetString("InputBuildingCompanyName"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            '年月卡
            If sRegisterSN = "2004" Then
                Dim mConnection As OleDb.OleDbConnection
                Dim mDataReader As OleDb.OleDbDataReader
                Dim mCommand As OleDbCommand
                Dim mConnectionString As String
                Dim RowsAffected As Integer


                Try


                    ' This SELECT text is overwritten before it is used; only the UPDATE and, if
                    ' needed, the INSERT run on this connection.
                    mConnectionString = g_cnStrAcc
                    sSql = "SELECT * FROM t_a_SystemParam "
                    mConnection = New OleDbConnection(mConnectionString)
                    If mConnection.State = ConnectionState.Closed Then
                        mConnection.Open()
                    End If

                    '插入

                    sSql = "UPDATE t_a_SystemParam "
                    sSql += " SET [f_Value] = " + wgTools.PrepareStr("200405", False, "")
                    sSql += " WHERE [f_No] = 12 "

                    mCommand = New OleDbCommand(sSql, mConnection)
                    ' ExecuteNonQuery returns the affected row count, so zero means row 12 does
                    ' not exist and the INSERT below creates it with "Pd" as name and English
                    ' name. RowsAffected keeps the count of whichever statement ran last, and that
                    ' count gates everything after.
                    RowsAffected = mCommand.ExecuteNonQuery()

                    If RowsAffected = 0 Then
                        sSql = "INSERT INTO [t_a_SystemParam]([f_No], [f_Name], [f_EName], [f_Value])"
                        sSql += " VALUES( " + wgTools.PrepareStr("12", False, "")
                        sSql += " , " + wgTools.PrepareStr("Pd", False, "")
                        sSql += " , " + wgTools.PrepareStr("Pd", False, "")
                        sSql += " , " + wgTools.PrepareStr("200405", False, "")
                        sSql += " ) "

                        mCommand = New OleDbCommand(sSql, mConnection)
                        RowsAffected = mCommand.ExecuteNonQuery()

                    End If

                    mDataReader = Nothing
                    mCommand = Nothing
                    mConnection.Close()
                    mConnection.Dispose()
                    If RowsAffected > 0 Then
                        '拷贝注册码到参数中
                        sSql = "UPDATE t_a_SystemParam "
                        ' Row 36 receives the company name in f_Value and the building company
                        ' name in f_Notes. These come from the raw, untrimmed Text values, and
                        ' runSql's outcome is not checked.
                        sSql += " SET [f_Value] = " + wgTools.PrepareStr(txtCompanyName.Text, False, "")
                        sSql += " ,[f_Notes] = " + wgTools.PrepareStr(txtBuildingCompanyName.Text, False, "")
                        sSql += " WHERE [f_No] = 36 "
                        runSql(sSql)

                        '更新尝试次数
                        MsgStr = wgTools.GetKeyVal("rgtries")
                        ' rgtries is reset to "1" only when the key already has a non-empty value.
                        If MsgStr <> "" Then
                            Dim tries As Integer = 1
                            UpdateKeyVal("rgtries", tries.ToString)
                        End If

                        '返送注册信息
                        If wgTools.GetKeyVal("DontSendInfo") <> 1 Then
                            sendRegisterInfo()
                        End If


                        MsgBox(resStr.GetString("RegisterSuccessfully"), MsgBoxStyle.OkOnly, MSGTITLE)

                        ' OK tells the ShowDialog caller that registration succeeded.
                        Me.DialogResult = DialogResult.OK
                        Me.Close()
                    Else
                        MsgBox(resStr.GetString("RegisterFailed"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                    End If

                Catch otherException As Exception
                    ' Any exception in this branch, including one raised after the database write,
                    ' shows RegisterFailed here instead of reaching the outer logging handler.
                    MsgBox(resStr.GetString("RegisterFailed"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                Finally
                    If Not mConnection Is Nothing Then
                        mConnection.Close()
                    End If
                End Try
                ' Exit Sub keeps "2004" from falling through to the "2006" check below; the
                ' Finally blocks still run.
                Exit Sub
            End If


            Dim EndDateStr As String = String.Empty
            ' Example: "200603" gives "03". "2006" or "20061" is too short and leaves EndDateStr
            ' empty, which then fails IsNumeric. Characters after the sixth are ignored, so
            ' "2006031234" is handled like "200603".
            If sRegisterSN.Length >= 6 AndAlso sRegisterSN.Substring(0, 4) = "2006" Then
                EndDateStr = sRegisterSN.Substring(4, 2)
            End If

            '验证
            If IsNumeric(EndDateStr) AndAlso EndDateStr >= 1 Then
                ' Late-bound arithmetic turns "03" into 3 and stores 3 * 30 = 90 back as the
                ' string "90".
                EndDateStr = EndDateStr * 30
                Dim mConnection As OleDb.OleDbConnection
                Try

                    Dim mDataReader As OleDb.OleDbDataReader
                    Dim mCommand As OleDbCommand
                    Dim mConnectionString As String
                    Dim RowsAffected As Integer


                    mConnectionString = g_cnStrAcc
                    sSql = "SELECT * FROM t_a_SystemParam "
                    mConnection = New OleDbConnection(mConnectionString)
                    If mConnection.State = ConnectionState.Closed Then
                        mConnection.Open()
                    End If

                    '插入

                    sSql = "UPDATE t_a_SystemParam "
                    ' "90" + 1 is evaluated numerically, giving 91, so "200603" stores 91 and
                    ' "200612" stores 361. f_EName records today's date as yyyy-MM-dd.
                    sSql += " SET [f_Value] = " + wgTools.PrepareStr(EndDateStr + 1, False, "")
                    sSql += " , [f_EName] = " + wgTools.PrepareStr(Format(Now, "yyyy-MM-dd"), False, "")
                    sSql += " WHERE [f_No] = 12 "

                    mCommand = New OleDbCommand(sSql, mConnection)
                    RowsAffected = mCommand.ExecuteNonQuery()

                    ' The fallback INSERT writes the same date and day value as the UPDATE above.
                    If RowsAffected = 0 Then
                        sSql = "INSERT INTO [t_a_SystemParam]([f_No], [f_Name], [f_EName], [f_Value])"
                        sSql += " VALUES( " + wgTools.PrepareStr("12", False, "")
                        sSql += " , " + wgTools.PrepareStr("Pd", False, "")
                        sSql += " , " + wgTools.PrepareStr(Format(Now, "yyyy-MM-dd"), False, "")
                        sSql += " , " + wgTools.PrepareStr(EndDateStr + 1, False, "")
                        sSql += " ) "

                        mCommand = New OleDbCommand(sSql, mConnection)
                        RowsAffected = mCommand.ExecuteNonQuery()

                    End If

                    mDataReader = Nothing
                    mCommand = Nothing
                    mConnection.Close()
                    mConnection.Dispose()
                    If RowsAffected > 0 Then
                        '拷贝注册码到参数中

                        sSql = "UPDATE t_a_SystemParam "
                        sSql += " SET [f_Value] = " + wgTools.PrepareStr(txtCompanyName.Text, False, "")
                        sSql += " ,[f_Notes] = " + wgTools.PrepareStr(txtBuildingCompanyName.Text, False, "")
                        sSql += " WHERE [f_No] = 36 "
                        ' From here the success path matches the "2004" branch: row 36 update,
                        ' rgtries reset, optional send, success message and close with OK.
                        runSql(sSql)

                        '更新尝试次数
                        MsgStr = wgTools.GetKeyVal("rgtries")
                        If MsgStr <> "" Then
                            Dim tries As Integer = 1
                            UpdateKeyVal("rgtries", tries.ToString)
                        End If

                        '返送注册信息
                        If wgTools.GetKeyVal("DontSendInfo") <> 1 Then
                            sendRegisterInfo()
                        End If


                        MsgBox(resStr.GetString("RegisterSuccessfully"), MsgBoxStyle.OkOnly, MSGTITLE)

                        Me.DialogResult = DialogResult.OK
                        Me.Close()
                    Else
                        MsgBox(resStr.GetString("RegisterFailed"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                    End If


                Catch otherException As Exception
                    MsgBox(resStr.GetString("RegisterFailed"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                Finally
                    If Not mConnection Is Nothing Then
                        mConnection.Close()
                    End If
                End Try
            Else
                ' Reached for any code that is neither "2004" nor a "2006" code with a positive
                ' two-digit number.
                MsgBox(resStr.GetString("RegisterSNWrong"), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
            End If


        Catch ex As Exception
            ' Exceptions outside the inner blocks, such as a failed message lookup during
            ' validation, are only logged through wgDebugWrite and never shown to the user.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            Cursor.Current = Cursors.Default

        End Try


    End Sub

    ''' <summary>
    ''' Shared by the company-name box, the OK button and the register-code box. It tests for the
    ''' Enter character Chr(13) and takes no action on it.
    ''' </summary>
    Private Sub form_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtCompanyName.KeyPress, btnOK.KeyPress, txtRegisterCode.KeyPress
        If e.KeyChar = Chr(13) Then
        End If
    End Sub


End Class
