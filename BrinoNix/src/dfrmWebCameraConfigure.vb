' Adds a camera to the t_b_Camera table or changes an existing one from a dialog. Before showing
' the form, the caller sets bNew, and for an edit also cameraId. Load hides the port and group
' controls. OK validates the name and port, checks for a duplicate name over an OleDb connection,
' then builds an Insert or Update statement and passes it to runSql. On success the dialog returns
' OK and closes; any exception is logged and the dialog stays open.
Imports System.Reflection

Public Class dfrmWebCameraConfigure
    ''' <summary>
    ''' True makes OK insert a new row; False makes it update the row whose f_CameraID equals
    ''' cameraId.
    ''' </summary>
    Public bNew As Boolean = True
    Public cameraId As Long = 0
    ''' <summary>
    ''' Message text comes from a resource set named after the form with a "Str" suffix.
    ''' </summary>
    Dim resStr As System.Resources.ResourceManager

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", Assembly.GetExecutingAssembly)
        ' Keys such as "strNameNotNull" match regardless of letter case.
        resStr.IgnoreCase = True

    End Sub


#End Region
    Private Sub dfrmWebCameraConfigure_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The port entry is hidden here, yet OK still validates it, so the text it holds must
            ' be a number in range or saving stops.
            Label3.Visible = False
            Label4.Visible = False
            txtPort.Visible = False
            GroupBox1.Visible = False

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim aConn As OleDb.OleDbConnection = Nothing
        Try

            ' The trimmed text is written back, so the stored name has no outer spaces and a name
            ' of only spaces counts as empty.
            txtName.Text = txtName.Text.Trim
            If txtName.Text = "" Then
                MsgBox(resStr.GetString("strNameNotNull"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation _
                        , MSGTITLE)

                Exit Sub
            End If
            'check Port
            txtPort.Text = txtPort.Text.Trim
            If Not IsNumeric(txtPort.Text) Then
                MsgBox(txtPort.Text & "?", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation _
                        , MSGTITLE)
                Exit Sub
            Else
                ' Only values strictly between 0 and 65535 pass: 80 is accepted, while 0 or 65535
                ' is echoed back with a question mark.
                If CDbl(txtPort.Text) > 0 And CDbl(txtPort.Text) < 65535 Then

                Else
                    MsgBox(txtPort.Text & "?", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation _
                           , MSGTITLE)
                    Exit Sub
                End If
            End If

            Dim aCmd As OleDb.OleDbCommand
            aConn = New OleDb.OleDbConnection(g_cnStrAcc)

            Dim iSQLStr As String
            Dim iRet As Long
            If bNew Then
                ' Counts rows already using this name; any count above zero blocks the insert.
                iSQLStr = "SELECT count(f_CameraName) FROM t_b_Camera " _
                    & "WHERE f_CameraName = " & wgTools.PrepareStr(txtName.Text, False, "")
                If aConn.State = ConnectionState.Closed Then
                    aConn.Open()
                End If
                aCmd = New OleDb.OleDbCommand(iSQLStr, aConn)
                iRet = aCmd.ExecuteScalar

                If iRet > 0 Then
                    MsgBox(resStr.GetString("strNameDuplicated"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation _
                            , MSGTITLE)
                    ' Closed here because Exit Sub skips the save; Finally still disposes the
                    ' connection.
                    aConn.Close()
                    Exit Sub
                End If

                iSQLStr = "Insert Into t_b_Camera(f_CameraName,f_CameraIP,f_CameraPort,f_CameraNo,f_Enabled,f_Notes) "
                iSQLStr = iSQLStr & " Values(" & wgTools.PrepareStr(txtName.Text, False, "")
                iSQLStr = iSQLStr & "," & wgTools.PrepareStr(txtIP.Text, False, "")
                ' The port goes into the SQL unquoted, exactly as typed, after passing the numeric
                ' check.
                iSQLStr = iSQLStr & "," & txtPort.Text
                ' f_CameraNo holds 1 when RadioButton1 is checked and 2 otherwise; f_Enabled
                ' stores 1 or 0.
                iSQLStr = iSQLStr & "," & IIf(RadioButton1.Checked, 1, 2)
                iSQLStr = iSQLStr & "," & IIf(chkEnabled.Checked, 1, 0)
                iSQLStr = iSQLStr & "," & wgTools.PrepareStr(txtNotes.Text, False, "")
                iSQLStr = iSQLStr & ")"
                runSql(iSQLStr)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                iSQLStr = "SELECT count(f_CameraName) FROM t_b_Camera " _
                    & "WHERE f_CameraName = " & wgTools.PrepareStr(txtName.Text, False, "") _
                    & " AND f_CameraID <> " & cameraId
                If aConn.State = ConnectionState.Closed Then
                    aConn.Open()
                End If
                aCmd = New OleDb.OleDbCommand(iSQLStr, aConn)
                iRet = aCmd.ExecuteScalar

                If iRet > 0 Then
                    MsgBox(resStr.GetString("strNameDuplicated"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation _
                            , MSGTITLE)
                    aConn.Close()
                    Exit Sub
                End If
                iSQLStr = "Update t_b_Camera  "
                iSQLStr = iSQLStr & " SET f_CameraName = " & wgTools.PrepareStr(txtName.Text, False, "")
                iSQLStr = iSQLStr & ",f_CameraIP=" & wgTools.PrepareStr(txtIP.Text, False, "")
                iSQLStr = iSQLStr & ",f_CameraPort=" & txtPort.Text
                iSQLStr = iSQLStr & ",f_CameraNo=" & IIf(RadioButton1.Checked, 1, 2)
                iSQLStr = iSQLStr & ",f_Enabled=" & IIf(chkEnabled.Checked, 1, 0)
                iSQLStr = iSQLStr & ",f_Notes=" & wgTools.PrepareStr(txtNotes.Text, False, "")
                iSQLStr = iSQLStr & " Where f_CameraId=" & cameraId
                runSql(iSQLStr)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            ' Errors are only logged; DialogResult is not set, so the dialog remains open for
            ' another try.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If aConn IsNot Nothing Then
                aConn.Dispose()
            End If
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult on a modal form closes it without touching the database.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
