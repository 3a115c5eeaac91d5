' Creates or upgrades a SQL Server database named "valnevia" through the shared SQLDMO server
' object goSQLServer. On load, the form scans the server's databases to set bDbExisted and enable
' Upgrade. Create drops an existing copy, builds the database with createDatabase, then runs
' valnevia-Default.sql and valnevia-DefaultData.sql from the current directory. Upgrade runs
' valnevia-Upgrade.sql and valnevia-UpgradeData.sql. Both handlers depend on bDbExisted, so Load
' must have run before either button is used.
Partial Public Class frmDBValnevia

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

#Region "varible"
    Dim dbVersion As String = "1"
    ''' <summary>
    ''' Set by Load when the database is found, cleared after a successful drop in Create, and set
    ''' again once createDatabase succeeds; Create reads it to decide whether to drop first, Upgrade
    ''' to decide whether to run its scripts.
    ''' </summary>
    Dim bDbExisted As Boolean = False
#End Region

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmDBValnevia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim goDB As SQLDMO.Database  '数据库对象

        Me.Text = Me.Text & " -- " & goSQLServer.Name
        ' Create is enabled by default, while Upgrade is enabled only once the scan below finds
        ' the database.
        Me.btnDBCreate.Enabled = True
        Me.btnDBUpgrade.Enabled = False
        Me.lblDBVersionName.Visible = False

        Me.lblDBVersion.Text = ""
        Try
            ' Only non-system databases named "valnevia" count, and they decide whether Upgrade is
            ' enabled and whether Create drops first.
            For Each goDB In goSQLServer.Databases
                If Not goDB.SystemObject Then
                    If goDB.Name = "valnevia" Then
                        Me.btnDBUpgrade.Enabled = True
                        bDbExisted = True
                        Exit For
                    End If
                End If
            Next
        Catch e1 As Exception
            ' If enumeration fails, the message is shown and the button states stay as far as the
            ' scan got.
            MsgBox(Err.Description)
        End Try
    End Sub
    '创建数据库
    Private Function createDatabase(ByVal databaseName As String) As Boolean
        Dim goDB As SQLDMO.Database   '数据库对象
        Dim dataFile As SQLDMO.DBFile    '数据库文件对象
        Dim goLogFile As SQLDMO.LogFile  '日志文件对象
        Dim success As Boolean = False
        ' An empty name matches Case "", which does nothing, so the function returns its default
        ' False without touching the server.
        Select Case databaseName
            Case ""
            Case Else
                goDB = New SQLDMO.DatabaseClass
                dataFile = New SQLDMO.DBFileClass
                goLogFile = New SQLDMO.LogFileClass
                Try
                    '设定数据库对象
                    goDB.Name = databaseName
                    '设定数据库文件对象
                    dataFile.Name = databaseName
                    ' The files go under the server's own data root, e.g. "valnevia" gives
                    ' <SQLDataRoot>\DATA\valnevia.mdf and valneviaLog.ldf.
                    dataFile.PhysicalName = goSQLServer.Registry.SQLDataRoot & "\DATA\" & _
                        databaseName & ".mdf"
                    dataFile.PrimaryFile = True
                    dataFile.Size = 2   '文件大小设定为2MB
                    dataFile.FileGrowthType = SQLDMO.SQLDMO_GROWTH_TYPE.SQLDMOGrowth_MB   '递增单位为MB
                    dataFile.FileGrowth = 1 '每次增加1MB
                    ' The data file is attached to the PRIMARY filegroup of the unsaved database
                    ' object, so Databases.Add below creates the database with these file
                    ' settings.
                    goDB.FileGroups.Item("PRIMARY").DBFiles.Add(dataFile)
                    '设定日志文件对象
                    goLogFile.Name = databaseName & "Log"
                    goLogFile.PhysicalName = goSQLServer.Registry.SQLDataRoot & "\DATA\" & _
                        goLogFile.Name & ".ldf"
                    ' Only the size is set for the log file; no growth settings are applied here,
                    ' unlike the data file.
                    goLogFile.Size = 2 '设定文件大小为2MB
                    goDB.TransactionLog.LogFiles.Add(goLogFile)
                    '创建数据库
                    goSQLServer.Databases.Add(goDB)
                    ' Reached only after Databases.Add returns, so any exception leaves success
                    ' False.
                    success = True
                Catch e1 As Exception
                    MsgBox(Err.Description)
                Finally
                    goDB = Nothing
                    dataFile = Nothing
                    goLogFile = Nothing
                    ' Assigning the result in Finally makes both the success path and the
                    ' caught-error path return success.
                    createDatabase = success
                End Try
        End Select
    End Function

    Private Sub btnDBCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBCreate.Click
        Dim sText As String
        ' The cursor is restored in Finally, which also runs on the Exit Sub paths inside the Try.
        Dim saveCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim database As String = "valnevia"
            If bDbExisted Then
                '删除数据库重新创建
                Try
                    ' If the drop fails, the handler exits with bDbExisted still True, so the
                    ' database is treated as present.
                    goSQLServer.Databases.Remove(database)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
                ' Cleared so that, if createDatabase then fails, Create will not try to drop a
                ' database that is gone.
                bDbExisted = False
            End If

            If createDatabase(database) Then
                bDbExisted = True
                Me.btnDBUpgrade.Enabled = True
                ' Scripts are looked up in CurDir(), the process's current directory;
                ' Len(Dir(...)) > 0 tests whether the file exists, because Dir returns an empty
                ' string when nothing matches.
                Dim fileName As String = CurDir() & "\valnevia-Default.sql"
                If (Len(Dir(fileName)) > 0) Then
                    sText = BrinoNix.wgTools.ReadTextFile(fileName)
                    ' The whole file text is sent to the server in one ExecuteImmediate call.
                    goSQLServer.ExecuteImmediate(sText)
                    fileName = CurDir() & "\valnevia-DefaultData.sql"
                    If (Len(Dir(fileName)) > 0) Then
                        sText = BrinoNix.wgTools.ReadTextFile(fileName)
                        goSQLServer.ExecuteImmediate(sText)
                    Else
                        ' By this point the schema script has already run, so the database exists
                        ' with its schema but without the default data.
                        MsgBox("failed to Create database: valnevia-DefaultData.sql not exist. ", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    ' sender.text is late-bound to get the clicked button's caption as the message
                    ' box title.
                    MsgBox("OK", , sender.text)
                Else
                    MsgBox("failed to Create database: valnevia-Default.sql not exist. ", MsgBoxStyle.Critical)
                End If
            Else
                MsgBox("failed to Create database.", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            MsgBox("failed to Create database." & ex.Message)
        Finally
            Cursor.Current = saveCursor
        End Try
    End Sub

    Private Sub btnDBUpgrade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDBUpgrade.Click
        ' The user is asked to back up first; answering No exits before the cursor is changed.
        If MsgBox("升级前请作好数据库备份。是否继续升级？", MsgBoxStyle.YesNo) = _
                MsgBoxResult.No Then
            Exit Sub
        End If
        Dim saveCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim database As String = "valnevia"
            ' Relies on the flag set by Load or Create rather than querying the server again.
            If bDbExisted Then
                Dim sText As String
                Dim fileName As String = CurDir() & "\valnevia-Upgrade.sql"
                If (Len(Dir(fileName)) > 0) Then

                    sText = BrinoNix.wgTools.ReadTextFile(fileName)
                    goSQLServer.ExecuteImmediate(sText)
                    fileName = CurDir() & "\valnevia-UpgradeData.sql"
                    If (Len(Dir(fileName)) > 0) Then
                        sText = BrinoNix.wgTools.ReadTextFile(fileName)
                        goSQLServer.ExecuteImmediate(sText)
                    Else
                        ' The upgrade schema script has already run at this point, so the database
                        ' is left with the schema change but without the data script.
                        MsgBox("failed to Create database: valnevia-UpgradeData.sql not exist. ", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    MsgBox("OK", , sender.text)
                Else
                    MsgBox("failed to Create database: valnevia-Upgrade.sql not exist. ", MsgBoxStyle.Critical)
                End If
            Else
                MsgBox("failed to Upgrade database: valnevia do not exist.", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            MsgBox("failed to Upgrade database: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Cursor.Current = saveCursor
        End Try
    End Sub
End Class
