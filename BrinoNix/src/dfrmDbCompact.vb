''' <summary>
''' Backs up or compacts the application database from a dialog, choosing the path by
''' wgTools.isSqlServer when the compact button is clicked. For SQL Server, sqlBackup reads catalog,
''' server, user and password out of the shared connection string g_cnStrAcc, connects through
''' SQL-DMO and writes a timestamped .bak file. Otherwise the Jet engine compacts the Access
''' database into a timestamped file under .\backup, copies it back over the live .mdb and, if
''' system parameter 35 names an existing folder, copies it there too. On success either path closes
''' the form, and runSql runs a single non-query against the same connection string.
''' </summary>
Public Class dfrmDbCompact
    Private Function runSql(ByVal strCommand As String) As String
        Dim oleConn As OleDb.OleDbConnection
        Dim oleCmd As OleDb.OleDbCommand
        Dim strReturn As String
        Dim strSql As String

        oleConn = New OleDb.OleDbConnection(g_cnStrAcc)

        strSql = strCommand

        ' The numeric result is converted to the String return type, so callers see "0" unless
        ' ExecuteNonQuery completes, after which it becomes "1"; an exception leaves "0" and is
        ' logged and shown.
        runSql = 0
        Try
            If oleConn.State <> ConnectionState.Open Then
                oleConn.Open()
            End If
            oleCmd = New OleDb.OleDbCommand(strSql, oleConn)

            ' The affected-row count is only stored here, not returned.
            strReturn = oleCmd.ExecuteNonQuery()

            runSql = 1
        Catch exp As Exception
            wgDebugWrite(exp.ToString, EventLogEntryType.Error)
            MsgBox(exp.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            ' Runs on both success and failure, so the connection opened above is always closed
            ' before returning.
            If oleConn.State <> ConnectionState.Closed Then
                oleConn.Close()
            End If
        End Try
    End Function
    Public Sub sqlBackup()
        Dim objDMOBackup As SQLDMO.Backup
        Dim strFileName As String
        Dim legstr As String
        Dim intStartNo As Integer
        Dim objDMOSQLServer As SQLDMO.SQLServer
        Dim strPwd As String
        Dim strLoginName As String
        Dim Ocursor As Cursor

        Dim strServer As String
        Dim strIntputParam As String
        Cursor.Current = Cursors.WaitCursor

        Try
            objDMOBackup = New SQLDMO.Backup
            objDMOBackup.Database = "iCCard"
            ' Default database name and file name, with a timestamp of eight date digits, an
            ' underscore and six time digits; both are replaced below when the connection string
            ' has a non-blank catalog.
            strFileName = "[iCCard_sql_" & Format(Now, "yyyyMMdd_HHmmss") & ".bak]"
            objDMOBackup.Files = strFileName
            If FileIsExisted(strFileName) = True Then
                Kill(strFileName)
            End If

            Ocursor = Cursor.Current

            Cursor.Current = Cursors.WaitCursor

            objDMOSQLServer = New SQLDMO.SQLServer
            strServer = "(local)"
            strLoginName = ""
            strPwd = ""
            strIntputParam = ""
            ' Rewrites the exact key spellings used in the connection string to the lower-case
            ' forms searched for below; other casings of these keys are not rewritten and so are
            ' not found.
            legstr = g_cnStrAcc
            legstr = legstr.Replace("Password", "pwd")
            legstr = legstr.Replace("User ID", "uid")
            legstr = legstr.Replace("Data Source", "data source")
            legstr = legstr.Replace("Persist Security Info=True", "persist security info=True")
            legstr = legstr.Replace("Initial Catalog", "initial catalog")
            With objDMOSQLServer
                intStartNo = legstr.IndexOf("initial catalog=")
                If intStartNo >= 0 Then
                    ' Offset just past the key. For "initial catalog=Db1;..." the key starts at 0
                    ' and the value at 16.
                    intStartNo = legstr.IndexOf("initial catalog=") + Len("initial catalog=")
                    Try
                        If legstr.IndexOf(";", intStartNo) >= 0 Then
                            ' Mid is 1-based, hence the +1, and the length runs up to the next
                            ' semicolon. In the example the semicolon is at 19, so Mid(legstr, 17,
                            ' 3) gives "Db1".
                            strIntputParam = Mid(legstr, intStartNo + 1, legstr.IndexOf(";", intStartNo) - intStartNo)
                        Else
                            ' With no following semicolon the value runs to the end of the string
                            ' and is trimmed.
                            strIntputParam = Mid(legstr, intStartNo + 1, legstr.Length - intStartNo).Trim
                        End If
                        If strIntputParam.Trim <> "" Then
                            objDMOBackup.Database = strIntputParam
                            strFileName = "[" & strIntputParam & "_sql_" & Format(Now, "yyyyMMdd_HHmmss") & ".bak]"
                            objDMOBackup.Files = strFileName
                        End If
                    Catch ex As Exception

                    End Try

                End If

                ' The server stays "(local)" unless a non-blank data source value is found.
                intStartNo = legstr.IndexOf("data source=")
                If intStartNo >= 0 Then
                    intStartNo = legstr.IndexOf("data source=") + Len("data source=")
                    Try
                        If legstr.IndexOf(";", intStartNo) >= 0 Then
                            strIntputParam = Mid(legstr, intStartNo + 1, legstr.IndexOf(";", intStartNo) - intStartNo)
                        Else
                            strIntputParam = Mid(legstr, intStartNo + 1, legstr.Length - intStartNo).Trim
                        End If
                    Catch ex As Exception
                        strIntputParam = ""
                    End Try

                    If strIntputParam.Trim <> "" Then
                        strServer = strIntputParam
                    End If

                End If
                ' The user and password are extracted the same way; if absent they stay empty
                ' strings.
                intStartNo = legstr.IndexOf("uid=")
                If intStartNo >= 0 Then
                    intStartNo = legstr.IndexOf("uid=") + Len("uid=")
                    Try
                        If legstr.IndexOf(";", intStartNo) >= 0 Then
                            strIntputParam = Mid(legstr, intStartNo + 1, legstr.IndexOf(";", intStartNo) - intStartNo)
                        Else
                            strIntputParam = Mid(legstr, intStartNo + 1, legstr.Length - intStartNo).Trim
                        End If
                    Catch ex As Exception
                        strIntputParam = ""
                    End Try

                    If strIntputParam.Trim <> "" Then
                        strLoginName = strIntputParam
                    End If

                End If
                intStartNo = legstr.IndexOf("pwd=")
                If intStartNo >= 0 Then
                    intStartNo = legstr.IndexOf("pwd=") + Len("pwd=")
                    Try
                        If legstr.IndexOf(";", intStartNo) >= 0 Then
                            strIntputParam = Mid(legstr, intStartNo + 1, legstr.IndexOf(";", intStartNo) - intStartNo)
                        Else
                            strIntputParam = Mid(legstr, intStartNo + 1, legstr.Length - intStartNo).Trim
                        End If
                    Catch ex As Exception
                        strIntputParam = ""
                    End Try

                    If strIntputParam.Trim <> "" Then

                        strPwd = strIntputParam
                    End If

                End If

                ' Only the exact text "persist security info=True" with no user name selects a
                ' secure login.
                If legstr.IndexOf("persist security info=True") >= 0 AndAlso strLoginName = "" Then
                    ' Windows-integrated login to the named server, without automatic
                    ' reconnection.
                    .LoginSecure = True
                    .AutoReConnect = False
                    .Connect(strServer)
                Else
                    ' SQL Server login using the extracted user name and password, which may be
                    ' empty.
                    .LoginSecure = False
                    .AutoReConnect = False
                    .Connect(strServer, strLoginName, strPwd)
                End If
            End With
            ' The backup runs on the server just connected, writing to the database and file name
            ' set above.
            objDMOBackup.SQLBackup(objDMOSQLServer)
            Cursor.Current = Ocursor

            objDMOBackup = Nothing
            ' Shows the written file name on a new line after the confirmation.
            MsgBox("OK!" & Chr(13) & Chr(10) & strFileName, , MSGTITLE)
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            ' Any failure in the steps above lands here; the message language is chosen by
            ' g_CultureInfoStr, with English for any other value.
            Select Case g_CultureInfoStr
                Case "zh-CHS"
                    MsgBox("电脑上要求安装SQL Server2000.请先安装SQL Server2000." & Chr(13) & Chr(10) & ex.ToString, MsgBoxStyle.Critical, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("此電腦上要求安裝SQL Server2000.請先安裝SQL Server2000." & Chr(13) & Chr(10) & ex.ToString, MsgBoxStyle.Critical, MSGTITLE)
                Case Else
                    MsgBox("Backup Failed. Please Install SQL Server2000. " & Chr(13) & Chr(10) & ex.ToString, MsgBoxStyle.Critical, MSGTITLE)
            End Select

        Finally
            ' Runs on success and failure, leaving the default cursor rather than the one saved
            ' earlier.
            Cursor.Current = Cursors.Default

            If Not objDMOBackup Is Nothing Then
                objDMOBackup = Nothing
            End If
            If Not objDMOSQLServer Is Nothing Then
                Try
                    ' A disconnect error is ignored so the reference is still released.
                    objDMOSQLServer.DisConnect()
                Catch exDisc As Exception
                End Try
                objDMOSQLServer = Nothing
            End If
        End Try
    End Sub
    Public Sub cmdCompactDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCompactDatabase.Click
        Dim backupFile As String
        Dim jetEngine As JRO.JetEngine
        Dim bkFile As System.IO.FileInfo


        Dim Ocursor As Cursor

        ' SQL Server setups take the backup path and skip the Jet compaction entirely.
        If wgTools.isSqlServer = True Then
            sqlBackup()
            Exit Sub
        End If

        Ocursor = Cursor.Current

        Cursor.Current = Cursors.WaitCursor
        Try
            Try
                ' Creating the engine fails if the JRO COM library is not registered; the handler
                ' registers msjro.dll from the startup folder silently and retries once.
                jetEngine = New JRO.JetEngine
            Catch ex As Exception
                ' Shell waits for the registration to finish, and a second failure here falls
                ' through to the outer handler.
                Shell("regsvr32 /s """ & System.Windows.Forms.Application.StartupPath & "\" & "msjro.dll" & """", AppWinStyle.MinimizedFocus, True)
                jetEngine = New JRO.JetEngine
            End Try

            ' Raises the shared gbStopComm flag and waits half a second before the database file
            ' is compacted.
            GlobalVar.gbStopComm = True
            Threading.Thread.Sleep(500)
            backupFile = "iCCard" & Format(Now, "yyyyMMdd_HHmmss") & ".bak"
            Dim findstring As String

            ' Compacts the current database into a new Jet 4 format file (Engine Type=5) under
            ' .\backup, protected with the password from dbPassword(); the relative path depends
            ' on the current directory.
            jetEngine.CompactDatabase(g_cnStrAcc, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=.\backup\" & backupFile & ";User ID=admin;Password=;JET OLEDB:Database Password=" & dbPassword() & ";Jet OLEDB:Engine Type=5")
            bkFile = New System.IO.FileInfo(".\backup\" & backupFile)
            ' Takes the text from after "Data Source=" through the end of ".mdb". For "Data
            ' Source=db.mdb" the key is at 0, the start is character 13 and ".mdb" is at 14, so
            ' the length is 14+4+1-13 = 6, giving "db.mdb".
            findstring = Mid(g_cnStrAcc, g_cnStrAcc.IndexOf("Data Source=") + Len("Data Source=") + 1, g_cnStrAcc.IndexOf(".mdb") + Len(".mdb") + 1 - (g_cnStrAcc.IndexOf("Data Source=") + Len("Data Source=") + 1))
            ' A bare default file name is prefixed with ".\" so it resolves against the current
            ' directory.
            If findstring = "iCCard.mdb" Then
                findstring = ".\iCCard.mdb"
            End If
            ' Overwrites the live database with the compacted copy.
            bkFile.CopyTo(findstring, True)
            Dim bakpath As String
            bkFile = New System.IO.FileInfo(".\backup\" & backupFile)
            Try
                ' System parameter 35 holds an optional extra backup folder. The copy is made only
                ' when the value is non-empty and Dir finds it as a directory, and errors here are
                ' logged without stopping the operation.
                bakpath = getSystemParamNotes(35, "")
                If bakpath <> "" Then
                    If Len(Dir(bakpath, FileAttribute.Directory)) Then
                        bkFile.CopyTo(bakpath & "\" & backupFile, True)
                    End If

                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try

            MsgBox("OK!", MsgBoxStyle.OkOnly, MSGTITLE)

            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, MSGTITLE)
        Finally
            ' Restores the cursor saved before the wait cursor was shown, whether or not
            ' compaction succeeded.
            Cursor.Current = Ocursor
        End Try

    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub dfrmDbCompact_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' get language text 
        replaceStr4Control(Me, True)
    End Sub

End Class
