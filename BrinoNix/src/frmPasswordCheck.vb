Imports System.Drawing.Text
Imports System.Data.OleDb

''' <summary>
''' Lets an operator log in and, before checking the name and password, runs a licence and
''' evaluation check from the t_a_SystemParam table. Failure is signalled by leaving
''' currentOperatorID at 0.
''' </summary>
Public Class frmPasswordCheck

    Dim resStr As System.Resources.ResourceManager

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        ' IgnoreCase lets keys such as "Evaluation" or "strLogin" match whatever casing the
        ' resource file uses. The resource set is named from the form's Name, which is set inside
        ' InitializeComponent, so this step must come after that call.
        resStr.IgnoreCase = True

        ' When an auto-login name is stored, both fields are filled here so that Timer1_Tick can
        ' later submit them without user input.
        If wgTools.GetKeyVal("autologinName") <> "" Then
            txtOperatorName.Text = wgTools.GetKeyVal("autologinName")
            txtPassword.Text = wgTools.GetKeyVal("autologinPassword")
        End If
    End Sub

    Private photoMemoryStream As System.IO.MemoryStream
    Private photoImageData() As Byte

    Public Sub ShowMyImage(ByVal fileToDisplay As String)
        Dim fStream As System.IO.FileStream

        Try
            '/ Don't proceed if the file does not exist.
            If IsNothing(fileToDisplay) Then Exit Sub

            ' The whole file is read into memory and the file is closed at once, so the image file
            ' on disk is not kept open. Any failure, such as a missing or unreadable file, is
            ' swallowed and the background stays as it was.
            If FileIsExisted(fileToDisplay) Then
                '/ Open the file in a stream, read the stream into
                '/ a byte array, close the stream.
                fStream = New System.IO.FileStream(fileToDisplay, IO.FileMode.Open, IO.FileAccess.Read)
                ReDim photoImageData(fStream.Length - 1)
                fStream.Read(photoImageData, 0, fStream.Length)
                fStream.Close()

                '/ Release the memory stream if it already exists
                If Not photoMemoryStream Is Nothing Then
                    photoMemoryStream = Nothing
                End If

                '/ Create a new memory stream from the byte image
                '/ array.
                photoMemoryStream = New System.IO.MemoryStream(photoImageData)

                '/ Display the new image as the form background.
                Me.BackgroundImage = Image.FromStream(photoMemoryStream)
            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub

    Private Sub frmPasswordCheck_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler Application.ThreadException, AddressOf GlobalExceptionHandler

        _HideStartProc()
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.TopMost = True
        ' Forcing lower case on both boxes goes with the LOWER/LCASE comparisons in btnOK_Click,
        ' which makes the login case-insensitive.
        txtOperatorName.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        txtPassword.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower

        ShowMyImage("loginImage.jpg")

        ' Auto-login is deferred to the timer so that the form finishes loading and showing before
        ' btnOK is clicked.
        Timer1.Enabled = True

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Zero is the same value the OK path uses to mean that no operator is logged in.
        currentOperatorID = 0
        Me.Close()
    End Sub


#Region "ç·³·"

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strRegValue = ""
        Dim strRegDate = ""
        Dim strSQL, strDate, strInfo As String
        Dim cn As OleDbConnection
        Dim rdr As OleDbDataReader
        Dim intResult As Long

        Try

            strSQL = "SELECT * FROM t_a_SystemParam "

            cn = New OleDbConnection(g_cnStrAcc)
            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQL, cn)
            rdr = cmd.ExecuteReader(CommandBehavior.Default)

            While rdr.Read
                ' Row 12 supplies both the licence value (f_Value) and its date or counter
                ' (f_EName). Row 17 supplies the custom title.
                If rdr("f_No") = 12 Then
                    strRegValue = wgTools.SetObjToStr(rdr("f_Value"))
                    strRegDate = wgTools.SetObjToStr(rdr("f_EName"))
                End If

                If rdr("f_No") = 17 Then
                    gCustomTitle = wgTools.SetObjToStr(rdr("f_Value"))
                End If


            End While
            rdr = Nothing
            cmd = Nothing
            cn.Close()
            cn.Dispose()

            ' When row 12's value is "0", a number in f_EName between 0 and 1000 becomes the new
            ' value plus one, and f_EName is overwritten with today's date. For example, f_EName
            ' "14" gives f_Value 15. Any other f_EName gives 1.
            If strRegValue = "0" Then
                strSQL = "UPDATE t_a_SystemParam "

                If strRegDate = "" Then
                    strSQL = strSQL & " SET [f_Value] = " & wgTools.PrepareStr(1, False, "")
                Else
                    If IsNumeric(strRegDate) AndAlso CDbl(strRegDate) > 0 AndAlso CDbl(strRegDate) < 1000 Then
                        strSQL = strSQL & " SET [f_Value] = " & wgTools.PrepareStr(CLng(strRegDate) + 1, False, "")
                    Else
                        strSQL = strSQL & " SET [f_Value] = " & wgTools.PrepareStr(1, False, "")
                    End If
                End If
                strSQL = strSQL & " , [f_EName] = " & wgTools.PrepareStr(Format(Now, "yyyy-MM-dd"), False, "")
                strSQL = strSQL & " WHERE [f_No] = 12 "


                ' Using the current time here makes the date check below pass on this run.
                ' strRegValue is still "0", so it takes the 60-day branch with today as the start.
                strRegDate = Now
                runSql(strSQL)

                strInfo = sysInfo(False)
                strSQL = " update  t_a_SystemParam "
                strSQL = strSQL & " set f_Notes=" & wgTools.PrepareStr(strInfo, False, "")
                strSQL = strSQL & " WHERE f_no= 38 "
                runSql(strSQL)

            End If

            ' With a numeric value above 1, the window spans value minus 1 days on either side of
            ' the stored date. For a value of 15, a login more than 14 days after or before that
            ' date clears strRegValue. The window is symmetric, so a clock set far back also
            ' fails.
            If strRegValue <> "200405" Then
                If IsNumeric(strRegValue) AndAlso CDbl(strRegValue) > 1 Then
                    If IsDate(strRegDate) Then
                        Dim dateTmp = CType(strRegDate, DateTime)

                        If (dateTmp.AddDays(CDbl(strRegValue) - 1) < Now) Or (dateTmp.AddDays(-(CDbl(strRegValue) - 1)) > Now) Then
                            strRegValue = ""
                        Else
                            strRegValue = resStr.GetString("Evaluation")
                        End If
                    Else
                        strRegValue = ""
                    End If
                Else
                    ' Values that are not numeric, or are 1 or less, use a fixed window of 60 days
                    ' on either side of the stored date.
                    If IsDate(strRegDate) Then
                        Dim dateTmp = CType(strRegDate, DateTime)

                        If (dateTmp.AddDays(60) < Now) Or (dateTmp.AddDays(-60) > Now) Then
                            strRegValue = ""
                        Else
                            strRegValue = resStr.GetString("Evaluation")
                        End If

                    Else
                        strRegValue = ""
                    End If
                End If
            End If

            ' An empty result means the licence check failed. Cancelling the register dialog ends
            ' the click without a login attempt, and only an OK result lets the login continue.
            If strRegValue = "" Then
                Try
                    Dim dfrmReg As New dfrmRegister
                    dfrmReg.Text = (resStr.GetString("LicenseExpired"))
                    If dfrmReg.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                        Exit Sub
                    End If
                Catch ex As Exception
                    wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                End Try
            End If

        Catch ex As Exception

        Finally
            ' This runs even after the Exit Sub above, so the parameter connection is closed on
            ' every path.
            If Not cn Is Nothing Then
                cn.Close()
            End If
        End Try

        Dim vOldCursor = Windows.Forms.Cursor.Current

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        currentOperatorID = 0
        Dim cnLogin = New OleDbConnection(g_cnStrAcc)
        Dim comLogin = New OleDbCommand
        txtOperatorName.Text = txtOperatorName.Text.Trim
        ' An empty password can only match an operator whose f_Password is NULL. In that case only
        ' the name parameter is added.
        If txtPassword.Text = "" Then
            If wgTools.isSqlServer Then
                strSQL = "SELECT * FROM t_s_Operator WHERE LOWER(f_OperatorName) = ? and f_Password is NULL "

            Else
                strSQL = "SELECT * FROM t_s_Operator WHERE LCASE(f_OperatorName) = ? and f_Password is NULL "

            End If
        Else
            If wgTools.isSqlServer Then
                strSQL = "SELECT * FROM t_s_Operator WHERE LOWER(f_OperatorName) = ? and LOWER(f_Password) = ?"
            Else
                strSQL = "SELECT * FROM t_s_Operator WHERE LCASE(f_OperatorName) = ? and LCASE(f_Password) = ?"
            End If
        End If
        comLogin.CommandType = CommandType.Text
        comLogin.CommandText = strSQL
        ' OLE DB placeholders are positional, so the parameters must be added in the order of the
        ' ? marks, name then password. The parameter names themselves are ignored.
        comLogin.Parameters.AddWithValue("@OperatorName", txtOperatorName.Text)
        If txtPassword.Text <> "" Then
            comLogin.Parameters.AddWithValue("@Password", txtPassword.Text)
        End If
        comLogin.Connection = cnLogin
        Dim rdrLogin As OleDbDataReader = Nothing
        Try
            cnLogin.Open()
            comLogin.Connection = cnLogin
            comLogin.CommandText = strSQL
            comLogin.ExecuteNonQuery()
            ' CloseConnection ties cnLogin's lifetime to the reader. Column 0 is read as the ID, 1
            ' as the name, and 3 as the privilege text.
            rdrLogin = comLogin.ExecuteReader(CommandBehavior.CloseConnection)
            ' If several rows match, the values from the last row read are the ones kept.
            While rdrLogin.Read
                currentOperatorID = rdrLogin.GetInt32(0)
                currentOperatorName = rdrLogin.GetString(1)
                currentOperatorPriority = getLocalizedOperatePrivilege(rdrLogin.GetString(3))
            End While

            rdrLogin.Close()
            If currentOperatorID = 0 Then
                currentOperatorName = txtOperatorName.Text.Trim
                Beep()
                MsgBox(resStr.GetString("strErrPwdOrName"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MSGTITLE)
            Else
                loginOn = True
                ' When the two connection strings differ, system parameter 37 is set to "1", but
                ' only if it does not already hold that value.
                If g_cnStrAcc <> g_cnStrAccNotShared Then
                    If getSystemParam(37, "") <> "1" Then
                        setSystemParam(37, "1", "")
                    End If
                End If
                wgLog(resStr.GetString("strLogin"), EventLogEntryType.Information, Nothing)
                Me.Close()
            End If

        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            MsgBox(exp.Message, MsgBoxStyle.OkOnly, MSGTITLE)
        Finally
            If Not rdrLogin Is Nothing Then rdrLogin.Close()
            cnLogin.Close()
        End Try
    End Sub

#End Region

    Private Sub form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOperatorName.KeyPress, txtPassword.KeyPress, btnOK.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Enter in either text box or on the OK button submits the login the same way a click
            ' does.
            If Object.Equals(sender, txtPassword) Or Object.Equals(sender, txtOperatorName) Or Object.Equals(sender, btnOK) Then
                btnOK_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is disabled first so that auto-login is attempted only once.
        Timer1.Enabled = False
        If wgTools.GetKeyVal("autologinName") <> "" Then
            ' An autologinFunction of "1" or "2" sets a global flag before the simulated click.
            If wgTools.GetKeyVal("autologinFunction") = "1" Then
                gbDirectToConsole = True
            End If
            If wgTools.GetKeyVal("autologinFunction") = "2" Then
                gbDirectToRealtimeGet = True
            End If
            If wgTools.GetKeyVal("autologinMinimized") = "1" Then
                Me.WindowState = FormWindowState.Minimized
            End If
            ' PerformClick runs btnOK_Click with the name and password filled in by the
            ' constructor, so the licence check also runs for an auto-login.
            btnOK.PerformClick()
        End If
    End Sub

End Class
