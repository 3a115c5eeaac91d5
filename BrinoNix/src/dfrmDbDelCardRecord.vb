' Deletes card-read records from t_d_CardRecord, limited by optional start and end date-time
' bounds that are enabled when a combo box is set to index 1. When bDeleteAVIJPG is set, the same
' button instead removes the photo and video files named after each matching record's
' f_CardRecordID, and the rows stay in the table. For a database that is not SQL Server, the
' delete path first raises gbStopComm, compacts the Access file into a timestamped backup, and
' copies that backup over .\iCCard.mdb. Outcomes are reported by message box and log, and the form
' closes only on success.
Imports System.Data.OleDb
Imports System.Resources

Public Class dfrmDbDelCardRecord

#Region "基本功能函数"

    ''' <summary>
    ''' Localized message strings are looked up here by key, such as "strDelSuccess". It is created
    ''' in the constructor, so it must not be used before then.
    ''' </summary>
    Dim resStr As System.Resources.ResourceManager
    '按照ID，获取调用源码的名称空间中的资源文件
    Public Sub New()
        MyBase.New()

        '该调用是Windows 窗体设计器所必需的。
        InitializeComponent()

        ' This must follow InitializeComponent, which sets Me.Name. The result is
        ' "BrinoNix.dfrmDbDelCardRecordStr".
        resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True	'不区分大小写
    End Sub

    ''' <summary>
    ''' Opens a new connection for each call and runs one non-query. It returns "1" on success, or
    ''' "0" after logging and showing any exception. The Finally block closes the connection on both
    ''' paths.
    ''' </summary>
    Private Function runSql(ByVal strCommand As String) As String
        Dim strSQL As String
        Dim RunResult As String
        Dim dbConnection As New OleDbConnection(g_cnStrAcc)
        Dim dbCommand As OleDbCommand

        strSQL = strCommand
        ' Starting at 0 means that any exception before the command completes leaves "0" as the
        ' result.
        RunResult = 0

        Try
            '将数据保存到数据库中
            If dbConnection.State <> ConnectionState.Open Then
                dbConnection.Open()
            End If

            dbCommand = New OleDbCommand(strSQL, dbConnection)
            '执行insert，update，delete
            strSQL = dbCommand.ExecuteNonQuery()
            RunResult = 1
        Catch myerror As Exception
            '记录错误
            wgDebugWrite(myerror.ToString, EventLogEntryType.Error)
            MsgBox(myerror.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            '关闭连接，
            If dbConnection.State <> ConnectionState.Closed Then
                dbConnection.Close()
            End If
        End Try

        '返回结果
        runSql = RunResult
    End Function

#End Region

    ''' <summary>
    ''' Removes the .jpg, .avi, .bmp and .mp4 files whose base name is the given text, skipping any
    ''' that do not exist. The name is appended directly to gPath4PhotoAvi. For example, "57" checks
    ''' gPath4PhotoAvi &amp; "57.jpg" and so on. An error is logged and swallowed, so any extensions
    ''' after the failing one are not tried.
    ''' </summary>
    Public Sub deleteFile(ByVal filename As String)
        Try
            Dim sql_file As String = "iCCard_000.bak"
            Dim fileinfo_jpg As System.IO.FileInfo = New System.IO.FileInfo(gPath4PhotoAvi & filename & ".jpg")
            If fileinfo_jpg.Exists Then
                fileinfo_jpg.Delete()
            End If
            Dim fileinfo_avi As System.IO.FileInfo = New System.IO.FileInfo(gPath4PhotoAvi & filename & ".avi")
            If fileinfo_avi.Exists Then
                fileinfo_avi.Delete()
            End If

            Dim fileinfo As System.IO.FileInfo = New System.IO.FileInfo(gPath4PhotoAvi & filename & ".bmp")
            If fileinfo.Exists Then
                fileinfo.Delete()
            End If

            fileinfo = New System.IO.FileInfo(gPath4PhotoAvi & filename & ".mp4")
            If fileinfo.Exists Then
                fileinfo.Delete()
            End If
        Catch myerror As Exception
            '记录错误
            wgDebugWrite(myerror.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Set by the caller before the form is used. It switches cmdCompactDatabase to file removal
    ''' only, with no backup and no DELETE.
    ''' </summary>
    Public bDeleteAVIJPG As Boolean = False
    ''' <summary>
    ''' Uses the same filter as the delete path, then walks every matching record and removes its
    ''' media files. No rows are changed.
    ''' </summary>
    Public Sub deleteAVIJPG()
        ' The previous cursor is kept so that Finally can restore it on every path.
        Dim preCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim dbCommand As OleDbCommand

            '条件
            Dim strConWhere As String
            ' The always-true condition lets each optional bound be added with " AND ". With both
            ' combos at index 0, every record matches.
            strConWhere = " WHERE 1>0 "
            '======== All ============================
            If cboStart.SelectedIndex = 1 Then
                strConWhere = strConWhere & " AND ([f_ReadDate]>= " _
                    & wgTools.PrepareStr(Format(dtpStartDate.Value, "yyyy-MM-dd") & " " & Format(dtpStartTime.Value, "H:mm:ss"), True, "") _
                    & ")"
            End If
            ' The end bound is also inclusive (<=) and is built the same way from the end pickers.
            If cboEnd.SelectedIndex = 1 Then
                strConWhere = strConWhere & " AND ([f_ReadDate]<= " _
                    & wgTools.PrepareStr(Format(dtpEndDate.Value, "yyyy-MM-dd") & " " & Format(dtpEndTime.Value, "H:mm:ss"), True, "") _
                    & ")"
            End If


            Dim dbConnection As New OleDbConnection(g_cnStrAcc)
            Dim strSelect As String
            strSelect = "SELECT * from t_d_CardRecord " & strConWhere
            Try
                If dbConnection.State <> ConnectionState.Open Then
                    dbConnection.Open()
                End If
                dbCommand = New OleDbCommand(strSelect, dbConnection)
                Dim dbreader As OleDbDataReader = dbCommand.ExecuteReader()

                ' Each record ID names the files to remove. A failure here is logged and passed on,
                ' so the success message below is not shown.
                Do While dbreader.Read()
                    deleteFile(CStr(dbreader.Item("f_CardRecordID")))
                Loop
            Catch myerror As Exception
                wgDebugWrite(strSelect & vbCrLf & myerror.ToString, EventLogEntryType.Error)
                ' Rethrowing sends the error to the outer Catch, which shows it and skips the
                ' success message and Close.
                Throw
            Finally
                If dbConnection.State <> ConnectionState.Closed Then
                    dbConnection.Close()
                End If
            End Try

            ' The success message is logged together with the WHERE clause that was used, then the
            ' form closes.
            MsgBox(resStr.GetString("strDelSuccess"), MsgBoxStyle.OkOnly, MSGTITLE)
            wgLog(resStr.GetString("strDelSuccess") & ": " & strConWhere, EventLogEntryType.Information, Nothing)

            Me.Close()
        Catch myerror As Exception
            '记录错误
            wgDebugWrite(myerror.ToString, EventLogEntryType.Error)
            MsgBox(myerror.Message, MsgBoxStyle.OkOnly, MSGTITLE)
        Finally
            Cursor.Current = preCursor
        End Try
    End Sub

    Public Sub cmdCompactDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCompactDatabase.Click
        ' In file-removal mode the method returns right away, so no backup, compaction or record
        ' deletion happens.
        If bDeleteAVIJPG Then
            deleteAVIJPG()
            Return
        End If

        Dim preCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim dbEngine As JRO.JetEngine
            Dim fnBak As String


            ' Backup and compaction happen only for the Access database. On SQL Server the method
            ' goes straight to the DELETE.
            If Not wgTools.isSqlServer Then    '如果不是SQLServer，就备份、压缩
                '压缩数据库
                Try
                    ' If the Jet engine object cannot be created, msjro.dll from the startup
                    ' folder is registered silently and the call waits for it. A second failure
                    ' reaches the outer Catch and nothing is deleted.
                    dbEngine = New JRO.JetEngine
                Catch
                    Shell("regsvr32 /s """ & Application.StartupPath & "\msjro.dll" & """", AppWinStyle.MinimizedFocus, True)
                    dbEngine = New JRO.JetEngine
                End Try

                ' Raises the shared gbStopComm flag and pauses half a second before the database
                ' file is compacted. The flag is not cleared in this method.
                gbStopComm = True
                System.Threading.Thread.Sleep(500)

                ' The backup name follows the pattern "iCCard" + yyyyMMdd_HHmmss + ".bak", so
                ' backups taken in different seconds do not overwrite each other.
                fnBak = "iCCard" & Format(Now, "yyyyMMdd_HHmmss") & ".bak"

                '备份到backup目录
                dbEngine.CompactDatabase(g_cnStrAcc, _
                    "Provider=Microsoft.Jet.OLEDB.4.0;" _
                    & "Data Source=.\backup\" & fnBak & ";" _
                    & "User ID=admin;" _
                    & "Password=;JET OLEDB:Database Password=" & dbPassword() & ";" _
                    & "Jet OLEDB:Engine Type=5")

                ' The compacted backup is copied back over .\iCCard.mdb, which makes the live file
                ' the compacted one. Both paths are relative to the current directory.
                Dim o_origFile As New System.IO.FileInfo(".\iCCard.mdb")
                Dim o_bakFile As New System.IO.FileInfo(".\backup\" & fnBak)
                o_bakFile.CopyTo(".\iCCard.mdb", True)

                Dim BackupPath As String
                '将mdb备份到backup目录下
                Try
                    ' An optional extra backup directory is read here. If the value is empty or
                    ' the directory is missing, the copy is skipped. Errors are only logged, so
                    ' the delete still proceeds.
                    BackupPath = getSystemParamNotes(35, "")
                    If BackupPath <> "" Then
                        If Len(Dir(BackupPath, FileAttribute.Directory)) <> 0 Then
                            '如果存在目录
                            o_bakFile.CopyTo(BackupPath & "\" & fnBak, True)
                        End If
                    End If
                Catch myError As Exception
                    wgDebugWrite(myError.ToString, EventLogEntryType.Error)
                End Try

                wgLog(resStr.GetString("strDatabaseBackup") & fnBak, EventLogEntryType.Information, Nothing)
            End If

            '条件
            Dim strConWhere As String
            ' This builds the same filter as deleteAVIJPG, so any change to one should be matched
            ' in the other.
            strConWhere = " WHERE 1>0 "
            '======== All ============================
            If cboStart.SelectedIndex = 1 Then
                strConWhere = strConWhere & " AND ([f_ReadDate]>= " _
                    & wgTools.PrepareStr(Format(dtpStartDate.Value, "yyyy-MM-dd") & " " & Format(dtpStartTime.Value, "H:mm:ss"), True, "") _
                    & ")"
            End If
            If cboEnd.SelectedIndex = 1 Then
                strConWhere = strConWhere & " AND ([f_ReadDate]<= " _
                    & wgTools.PrepareStr(Format(dtpEndDate.Value, "yyyy-MM-dd") & " " & Format(dtpEndTime.Value, "H:mm:ss"), True, "") _
                    & ")"
            End If


            ' Only the string "1" counts as success. Any other result shows strDelFailed and
            ' leaves the form open.
            Dim nRecord As String
            '删除
            nRecord = iCCardGlobal.runSql("DELETE from t_d_CardRecord " & strConWhere)
            '显示删除结果
            If nRecord = "1" Then
                MsgBox(resStr.GetString("strDelSuccess"), MsgBoxStyle.OkOnly, MSGTITLE)
                wgLog(resStr.GetString("strDelSuccess") & ": " & strConWhere, EventLogEntryType.Information, Nothing)
                Me.Close()
            Else
                MsgBox(resStr.GetString("strDelFailed"), MsgBoxStyle.Exclamation, MSGTITLE)
            End If
        Catch myerror As Exception
            '记录错误
            wgDebugWrite(myerror.ToString, EventLogEntryType.Error)
            MsgBox(myerror.Message, MsgBoxStyle.OkOnly, MSGTITLE)
        Finally
            Cursor.Current = preCursor
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both combos start at index 0, meaning no bound, and use DropDownList so no free text can be
    ''' typed. The pickers start disabled and set to today. replaceStr4Control runs after the Try,
    ''' so it runs even if setup fails.
    ''' </summary>
    Private Sub dfrmDbDelCardRecord_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cboEnd.SelectedIndex = 0
            cboEnd.DropDownStyle = ComboBoxStyle.DropDownList
            dtpEndDate.Enabled = False
            dtpEndTime.Enabled = False
            dtpEndDate.Value = Today()

            cboStart.SelectedIndex = 0
            cboStart.DropDownStyle = ComboBoxStyle.DropDownList
            dtpStartDate.Enabled = False
            dtpStartTime.Enabled = False
            dtpStartDate.Value = Today()
        Catch myerror As Exception
            '记录错误
            wgDebugWrite(myerror.ToString, EventLogEntryType.Error)
        End Try

        replaceStr4Control(Me, True)
    End Sub

    ''' <summary>
    ''' Index 1 enables the start pickers. Any other choice disables them and lowers the end date's
    ''' minimum, so the end date is no longer held to an unused start.
    ''' </summary>
    Private Sub cboStart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStart.SelectedIndexChanged
        If cboStart.SelectedIndex = 1 Then
            dtpStartDate.Enabled = True
            dtpStartTime.Enabled = True
        Else
            dtpStartDate.Enabled = False
            dtpStartTime.Enabled = False
            dtpEndDate.MinDate = "2000-1-1"
        End If
    End Sub

    ''' <summary>
    ''' Index 1 enables the end pickers. If there is no start bound, the end date's minimum is
    ''' relaxed as well.
    ''' </summary>
    Private Sub cboEnd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEnd.SelectedIndexChanged
        If cboEnd.SelectedIndex = 1 Then
            dtpEndDate.Enabled = True
            dtpEndTime.Enabled = True
            If cboStart.SelectedIndex <> 1 Then
                dtpEndDate.MinDate = "2000-1-1"
            End If
        Else
            dtpEndDate.Enabled = False
            dtpEndTime.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the end date from being earlier than the start date. A DateTimePicker whose Value is
    ''' below a new MinDate is moved up to that minimum.
    ''' </summary>
    Private Sub dtpStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        dtpEndDate.MinDate = dtpStartDate.Value
    End Sub

End Class
