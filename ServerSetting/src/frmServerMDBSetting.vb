' Lets the user point the program at an Access database file, set its password and save the result
' as a Jet OLE DB connection string under the "dbConnection" key of an XML config file in the
' current directory. GetKeyVal and UpdateKeyVal are the only readers and writers of that file. The
' load handler splits the stored string back into the file and password controls. OK, test and
' restore build the string from the same three pieces the loader parses, so the two formats must
' stay in step. A second group of buttons restores the working database file from a chosen .bak
' copy, saving a timestamped copy of the current file first.
Imports System.Xml
Imports System.Data.OleDb
Public Class frmServerMDBSetting

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

    ''' <summary>
    ''' Resolved against CurDir() on every call, so changing the process working directory changes
    ''' which file is read and written.
    ''' </summary>
    Public customConfigureFileName As String = "iCCardCust.config"

    ''' <summary>
    ''' 根据 key获取值
    ''' </summary>
    ''' <param name="key">key</param>
    ''' <returns>value [string]</returns>
    Public Function GetKeyVal(ByVal key As String) As String
        ' Returns the value of the last <add> under configuration/appSettings whose key matches,
        ' because the loop does not stop at the first hit. The return value is set in Finally, so
        ' every exit yields sRet: a missing file gives "". A missing appSettings element or an
        ' <add> without a key attribute throws; the empty Catch swallows it, returning "" or
        ' whatever matched before the throw.
        Dim xmlDoc As New XmlDocument
        ' With no resolver, Load does not fetch external DTDs or entities named in the file.
        xmlDoc.XmlResolver = Nothing
        Dim strConfiFile As String
        Dim sRet As String
        strConfiFile = customConfigureFileName
        sRet = ""
        Try
            strConfiFile = CurDir() & "\" & strConfiFile
            ' Dir returns an empty string when the file is absent, so a missing file ends the call
            ' here with the default result.
            If Len(Dir(strConfiFile)) <= 0 Then

                Exit Function
            End If
            xmlDoc.Load(strConfiFile)

            For Each node As XmlNode In xmlDoc("configuration")("appSettings")
                If node.Name = "add" Then
                    If node.Attributes.GetNamedItem("key").Value = key Then
                        sRet = node.Attributes.GetNamedItem("value").Value
                    End If
                End If
            Next
            Exit Function
        Catch ex As Exception
        Finally
            GetKeyVal = sRet
        End Try
    End Function
    ''' <summary>
    ''' 更新key
    ''' </summary>
    ''' <param name="key">key名称</param>
    ''' <param name="keyVal">key值</param>
    ''' <returns>成功,失败[bool]</returns>
    Public Function UpdateKeyVal(ByVal key As String, ByVal keyVal As String) As Boolean
        ' Changes only an existing <add> entry and never creates one, so an absent key returns
        ' False and the file is left untouched. The first match is written and saved at once, then
        ' the loop stops. Exceptions are shown to the user, and the Finally block turns bRet into
        ' the return value.
        Dim xmlDoc As New XmlDocument
        xmlDoc.XmlResolver = Nothing
        Dim strConfiFile As String
        Dim bRet As Boolean
        strConfiFile = customConfigureFileName
        bRet = False
        Try
            strConfiFile = CurDir() & "\" & strConfiFile
            If Len(Dir(strConfiFile)) <= 0 Then

                Exit Function
            End If
            xmlDoc.Load(strConfiFile)

            For Each node As XmlNode In xmlDoc("configuration")("appSettings")
                If node.Name = "add" Then
                    If node.Attributes.GetNamedItem("key").Value = key Then
                        node.Attributes.GetNamedItem("value").Value = keyVal
                        bRet = True
                        xmlDoc.Save(strConfiFile)
                        Exit For
                    End If
                End If
            Next
            Exit Function
        Catch ex As Exception
            MsgBox(ex.ToString())
            Exit Function
        Finally
            UpdateKeyVal = bRet
        End Try
    End Function
    ''' <summary>
    ''' MSG title
    ''' </summary>
    Public MSGTITLE As String = "IC_Card"

    ''' <summary>
    ''' Opens the file dialog in the folder of the path already typed, or in the current directory
    ''' if the box is empty. It fills txtFile only when the user confirms.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            ' GetDirectoryName throws on a malformed path; the empty Catch keeps the dialog's
            ' previous InitialDirectory, and browsing goes on.
            Try
                If txtFile.Text <> "" Then
                    OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(txtFile.Text)
                Else
                    OpenFileDialog1.InitialDirectory = System.Environment.CurrentDirectory
                End If
            Catch ex As Exception

            End Try

            ' The global culture string picks the filter wording; any culture other than the two
            ' Chinese ones gets English.
            Dim sCultureInfo As String = SubMain.g_CultureInfoStr
            Select Case sCultureInfo
                Case "zh-CHS"
                    OpenFileDialog1.Filter = "数据库文件 (*.MDB)|*.MDB|所有文件 (*.*)|*.*"
                Case "zh-CHT"
                    OpenFileDialog1.Filter = "數據庫文件 (*.MDB)|*.MDB|所有文件 (*.*)|*.*"
                Case Else
                    OpenFileDialog1.Filter = "DB (*.MDB)|*.MDB|All (*.*)|*.*"
            End Select

            OpenFileDialog1.FilterIndex = 1
            OpenFileDialog1.RestoreDirectory = True
            If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
                txtFile.Text = OpenFileDialog1.FileName
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' CONNECTION STRING 
    ''' </summary>
    Private dbConDefault As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=  \\192.168.168.168\C\iCCard.mdb;User ID=admin;Password=;JET OLEDB:Database Password="
    ''' <summary>
    ''' " Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
    ''' </summary>
    Private dbConDefaultDataSource As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
    ''' <summary>
    ''' ";User ID=admin;Password=;JET OLEDB:Database Password="
    ''' </summary>
    Private dbConDefaultPassword As String = ";User ID=admin;Password=;JET OLEDB:Database Password="
    ''' <summary>
    ''' Parses the stored string by position: the file is the text between "Data Source=" and ";User
    ''' ID", and the password is everything after "Database Password=". For "Data Source=X.mdb;User
    ''' ID=admin", "Data Source=" starts at 0 and is 12 characters long, so the slice begins at 12.
    ''' ";User ID" is at 17, so the length is 17 - 0 - 12 = 5, giving "X.mdb". An empty stored value
    ''' skips parsing, and any exception is swallowed, leaving the controls as designed.
    ''' </summary>
    Private Sub frmServerMDBSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim connStr As String = GetKeyVal("dbConnection")
            If connStr <> "" Then
                Dim sFile As String = connStr.Substring(connStr.IndexOf("Data Source=") + Len("Data Source="), connStr.IndexOf(";User ID") - connStr.IndexOf("Data Source=") - Len("Data Source="))
                txtFile.Text = sFile

                Dim sPassword As String = connStr.Substring(connStr.IndexOf("Database Password=") + Len("Database Password="), connStr.Length - connStr.IndexOf("Database Password=") - Len("Database Password="))
                ' A stored password equal to DefaultPassword selects the default option and clears
                ' and locks the text box; anything else, including an empty password, is shown for
                ' editing.
                If sPassword = DefaultPassword Then
                    optDefaultPassword.Checked = True
                    optNewPassword.Checked = False
                    txtPassword.Text = ""
                    txtPassword.Enabled = False
                Else
                    optDefaultPassword.Checked = False
                    optNewPassword.Checked = True
                    txtPassword.Text = sPassword
                    txtPassword.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Appended when the default option is checked, and compared against during load to decide
    ''' which option to select.
    ''' </summary>
    Private DefaultPassword As String = "<DEFAULT_DB_PASSWORD>"
    ''' <summary>
    ''' Concatenates prefix, path, the fixed user/password segment and the chosen password, so the
    ''' result ends with "Database Password=&lt;pw&gt;", the layout the load handler expects. An
    ''' empty path stores an empty string, which the load handler skips. The form closes only after
    ''' a successful save.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        txtFile.Text = txtFile.Text.Trim()
        Dim sNewCon As String
        If txtFile.Text = "" Then
            sNewCon = ""
        Else

            sNewCon = dbConDefaultDataSource & txtFile.Text
            sNewCon = sNewCon & dbConDefaultPassword
            If optDefaultPassword.Checked Then
                sNewCon = sNewCon & DefaultPassword
            Else
                sNewCon = sNewCon & txtPassword.Text
            End If
        End If
        ' Fails (returns False) if the config file is missing or has no dbConnection entry.
        Dim retUpdate As Boolean = UpdateKeyVal("dbConnection", sNewCon)
        If retUpdate Then
            Dim sCultureInfo As String = SubMain.g_CultureInfoStr
            Select Case sCultureInfo
                Case "zh-CHS"
                    MsgBox("修改成功!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("修改成功!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MSGTITLE)
                Case Else
                    MsgBox("Successfully!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MSGTITLE)
            End Select
            Me.Close()
        Else
            Dim sCultureInfo As String = SubMain.g_CultureInfoStr
            Select Case sCultureInfo
                Case "zh-CHS"
                    MsgBox("修改不成功!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("修改不成功!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case Else
                    MsgBox("Failed!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the connection string exactly as the OK handler does, without saving it, and reports
    ''' success only if the database opens and the scalar query runs and converts to Integer.
    ''' </summary>
    Private Sub btnTestConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestConnect.Click
        txtFile.Text = txtFile.Text.Trim()
        Dim sNewCon As String
        If txtFile.Text = "" Then
            sNewCon = ""
        Else

            sNewCon = dbConDefaultDataSource & txtFile.Text
            sNewCon = sNewCon & dbConDefaultPassword
            If optDefaultPassword.Checked Then
                sNewCon = sNewCon & DefaultPassword
            Else
                sNewCon = sNewCon & txtPassword.Text
            End If
        End If

        Dim oleCom As OleDbCommand
        ' An empty path leaves the string empty, so Open fails and the Catch reports failure.
        Dim oleCon As New OleDbConnection(sNewCon)
        Dim iTestRet As Integer
        Dim iTestFor As Integer = 8
        Try
            If oleCon.State = ConnectionState.Closed Then oleCon.Open()
            Dim strSQL As String = "SELECT f_Value FROM t_a_SystemParam WHERE f_No=9 "
            oleCom = New OleDbCommand(strSQL, oleCon)

            ' The value is not used afterwards; the call only proves the table can be queried. An
            ' empty result becomes 0 through CInt, while a DBNull value throws and is reported as
            ' failure.
            iTestRet = CInt(oleCom.ExecuteScalar())

            Dim sCultureInfo As String = SubMain.g_CultureInfoStr
            Select Case sCultureInfo
                Case "zh-CHS"
                    MsgBox("连接成功!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("連接成功!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MSGTITLE)
                Case Else
                    MsgBox("Successfully!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MSGTITLE)
            End Select
            Exit Sub
        Catch ex As Exception
            Dim sCultureInfo As String = SubMain.g_CultureInfoStr
            Select Case sCultureInfo
                Case "zh-CHS"
                    MsgBox("连接失败!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("連接失敗!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case Else
                    MsgBox("Failed!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
            End Select
        Finally
            ' Runs after both the success Exit Sub and the failure branch, so the connection is
            ' closed on every path that opened it.
            If oleCon.State <> ConnectionState.Closed Then oleCon.Close()
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, clears the path and selects the default password. Because txtFile was
    ''' just emptied, sNewCon is always "", so the dbConnection key is written as an empty string.
    ''' </summary>
    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Dim sCultureInfo As String = SubMain.g_CultureInfoStr
        Select Case sCultureInfo
            Case "zh-CHS"
                Dim iRet As Integer = MsgBox("确定恢复为软件最初默认设置?", MsgBoxStyle.OkCancel, MSGTITLE)
                ' Cancel or closing the box aborts.
                If iRet <> MsgBoxResult.Ok Then Exit Sub
            Case "zh-CHT"
                ' As in the Simplified Chinese case, only OK lets the restore go on.
                Dim iRet As Integer = MsgBox("確定恢復為軟件最初默認設置?", MsgBoxStyle.OkCancel, MSGTITLE)
                If iRet <> MsgBoxResult.Ok Then Exit Sub
            Case Else
                Dim iRet As Integer = MsgBox("Are you sure to restore to default ?", MsgBoxStyle.OkCancel, MSGTITLE)
                If iRet <> MsgBoxResult.Ok Then Exit Sub
        End Select
        txtFile.Text = ""
        optDefaultPassword.Checked = True

        Dim sNewCon As String
        If txtFile.Text = "" Then
            sNewCon = ""
        Else

            sNewCon = dbConDefaultDataSource & txtFile.Text
            sNewCon = sNewCon & dbConDefaultPassword
            If optDefaultPassword.Checked Then
                sNewCon = sNewCon & DefaultPassword
            Else
                sNewCon = sNewCon & txtPassword.Text
            End If
        End If
        ' Reports failure if the config file or its dbConnection entry is missing.
        Dim retUpdate As Boolean = UpdateKeyVal("dbConnection", sNewCon)
        If retUpdate Then
            Dim sCultureInfo2 As String = SubMain.g_CultureInfoStr
            Select Case sCultureInfo2
                Case "zh-CHS"
                    MsgBox("恢复操作成功!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("恢復操作成功!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MSGTITLE)
                Case Else
                    MsgBox("Successfully!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MSGTITLE)
            End Select
        Else
            Dim sCultureInfo2 As String = SubMain.g_CultureInfoStr
            Select Case sCultureInfo2
                Case "zh-CHS"
                    MsgBox("恢复操作失败!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("恢復操作失敗!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case Else
                    MsgBox("Failed!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Both option handlers read optNewPassword, so the text box follows the new-password option no
    ''' matter which button raised the event.
    ''' </summary>
    Private Sub optNewPassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNewPassword.CheckedChanged
        txtPassword.Enabled = optNewPassword.Checked
    End Sub

    Private Sub optDefaultPassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDefaultPassword.CheckedChanged
        txtPassword.Enabled = optNewPassword.Checked
    End Sub

    ''' <summary>
    ''' Same as the database browse, but for .bak files. An empty box starts in a "backup" folder
    ''' under the current directory.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Try
                If txtBakFile.Text <> "" Then
                    OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(txtBakFile.Text)
                Else
                    OpenFileDialog1.InitialDirectory = System.Environment.CurrentDirectory & "\backup"
                End If
            Catch ex As Exception

            End Try

            Dim sCultureInfo As String = SubMain.g_CultureInfoStr
            Select Case sCultureInfo
                Case "zh-CHS"
                    OpenFileDialog1.Filter = "备份数据库文件 (*.bak)|*.bak|所有文件 (*.*)|*.*"
                Case "zh-CHT"
                    OpenFileDialog1.Filter = "備份數據庫文件 (*.bak)|*.bak|所有文件 (*.*)|*.*"
                Case Else
                    OpenFileDialog1.Filter = "DBBak (*.bak)|*.bak|All (*.*)|*.*"
            End Select

            OpenFileDialog1.FilterIndex = 1
            OpenFileDialog1.RestoreDirectory = True
            If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
                txtBakFile.Text = OpenFileDialog1.FileName
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Restores .\iCCard.mdb from the chosen backup. It first tries to save the current file to
    ''' .\backup under a timestamped name, then overwrites the working file. Relative paths resolve
    ''' against the process's current directory.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        txtBakFile.Text = txtBakFile.Text.Trim()
        If txtBakFile.Text <> "" Then
            Dim filePath As String

            Dim sCultureInfo As String = SubMain.g_CultureInfoStr
            Select Case sCultureInfo
                Case "zh-CHS"
                    Dim iRet As Integer = MsgBox("您确定要用" & vbCrLf & txtBakFile.Text & vbCrLf & "恢复数据库吗?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question)
                    ' Only an explicit Cancel aborts; closing the box by other means counts as
                    ' going ahead.
                    If iRet = MsgBoxResult.Cancel Then Exit Sub
                Case "zh-CHT"
                    Dim iRet As Integer = MsgBox("您確定要用" & vbCrLf & txtBakFile.Text & vbCrLf & "恢復數據庫嗎?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question)
                    If iRet = MsgBoxResult.Cancel Then Exit Sub
                Case Else
                    Dim iRet As Integer = MsgBox("Are you sure to retore database by " & vbCrLf & txtBakFile.Text & vbCrLf & "?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question)
                    If iRet = MsgBoxResult.Cancel Then Exit Sub
            End Select

            Dim oldCursor As System.Windows.Forms.Cursor
            oldCursor = System.Windows.Forms.Cursor.Current
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Try
                Dim sCurFilePath As String = ".\iCCard.mdb"
                ' A failed safety copy, for example when .\backup does not exist, is swallowed,
                ' and the restore still proceeds.
                Try
                    Dim curFile As New System.IO.FileInfo(sCurFilePath)
                    ' The yyyyMMdd-HHmmss stamp has one-second resolution, and CopyTo overwrites,
                    ' so two restores within the same second share one safety copy.
                    filePath = "iCCard" & Format(Now, "yyyyMMdd-HHmmss") & ".bak"
                    curFile.CopyTo(".\backup\" & filePath, True)
                Catch ex As Exception
                End Try

                filePath = txtBakFile.Text

                Dim sourceFile As New System.IO.FileInfo(filePath)
                ' Overwrites the working database. A missing source or a locked target throws into
                ' the outer Catch, which shows the exception text.
                sourceFile.CopyTo(".\iCCard.mdb", True)
                If sourceFile.Exists Then
                    Dim sCultureInfo2 As String = SubMain.g_CultureInfoStr
                    Select Case sCultureInfo2
                        Case "zh-CHS"
                            MsgBox("恢复操作成功!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MSGTITLE)
                        Case "zh-CHT"
                            MsgBox("恢復操作成功!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MSGTITLE)
                        Case Else
                            MsgBox("Successfully!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MSGTITLE)
                    End Select
                Else
                    Dim sCultureInfo2 As String = SubMain.g_CultureInfoStr
                    Select Case sCultureInfo2
                        Case "zh-CHS"
                            MsgBox("恢复操作失败!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                        Case "zh-CHT"
                            MsgBox("恢復操作失敗!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                        Case Else
                            MsgBox("Failed!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MSGTITLE)
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString())
            Finally
                ' Runs on every path, so the wait cursor never stays on after an error.
                System.Windows.Forms.Cursor.Current = oldCursor
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Only fills the backup path box with a fixed file name under the current directory's backup
    ''' folder; the restore itself still needs Button2.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            txtBakFile.Text = System.Environment.CurrentDirectory & "\backup\iCCard_000.bak"
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub
End Class
