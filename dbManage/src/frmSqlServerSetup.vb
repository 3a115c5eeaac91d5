' A Windows Forms dialog that points the application at a SQL Server database. It can test a
' login, report an existing database's files and version row, create a new database from a script
' file, or take any connection the user builds in the OLE DB data-link dialog. Each server path
' connects through SQL-DMO with Windows or SQL authentication, chosen by the radio buttons, and
' builds its connection string only after the login succeeds. All of these paths read
' wgDatabaseName, which the name text box keeps current. The results are saved as the
' "dbConnection" entry of an XML config file in the current directory, through the shared
' UpdateKeyVal.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.IO
Imports System.Xml
Public Class frmSqlServerSetup
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private bRegister As Boolean = False
    ''' <summary>
    ''' Default name, used while the name box is empty. It is the initial catalog in every
    ''' connection string built here, the name of the database that createDatabase drops and
    ''' creates, and the replacement for the token in the setup script.
    ''' </summary>
    Private wgDatabaseName As String = "iCCard"
    ''' <summary>
    ''' Caption passed to most message boxes in this form.
    ''' </summary>
    Public MSGTITLE As String = "IC_Card"
    ''' <summary>
    ''' Written only by createDatabase. It is the OLE DB form of the connection (with a Provider
    ''' prefix) that gets saved to the config file, unlike the local sqlDmoCnt strings, which
    ''' SqlClient can open.
    ''' </summary>
    Private strDbConnection As String
    ''' <summary>
    ''' A bare file name. UpdateKeyVal resolves it against CurDir() on every call, so the file used
    ''' depends on the process's current directory at that moment.
    ''' </summary>
    Private Shared customConfigureFileName As String = "iCCardCust.config"
    ''' <summary>
    ''' Works in two phases. First, SQL-DMO checks that the database, its first primary data file
    ''' and its first log file can all be looked up, and fills the two path boxes. Only then does it
    ''' open a SqlClient connection with the same credentials and read t_a_SystemParam to build the
    ''' status message. Any failed lookup disconnects and jumps to CheckDbExist, which reports a
    ''' missing database and leaves.
    ''' </summary>
    Private Sub showDbVersion()
        Dim connection As SqlClient.SqlConnection
        Dim sqlDmoCnt As String
        Dim sErr As String = ""
        Dim doesDBExist As Boolean = False
        Dim doesDBFileExist As Boolean = False
        Try
            Dim sqlSvr As SQLDMO.SQLServer
            Dim db As SQLDMO.Database = New SQLDMO.Database
            Dim dbFile As New SQLDMO.DBFile
            Dim logFile As New SQLDMO.LogFile

            sqlSvr = New SQLDMO.SQLServer
            sqlSvr.LoginTimeout = -1

            If optWindowsAuthentication.Checked Then
                'connect to sql server using trusted  authentication
                sqlSvr.LoginSecure = True
                sqlSvr.AutoReConnect = False
                sqlSvr.Connect(txtServer.Text)
                ' The string is built after Connect, so Name and HostName come from the live
                ' server object rather than from the text box.
                sqlDmoCnt = "data source=" & sqlSvr.Name
                sqlDmoCnt = sqlDmoCnt & ";initial catalog=" & wgDatabaseName
                ' LoginSecure is a Boolean concatenated into the string, so it appears as "True"
                ' in this branch and "False" in the SQL-login branch.
                sqlDmoCnt = sqlDmoCnt & ";integrated security=SSPI;persist security info=" & sqlSvr.LoginSecure
                sqlDmoCnt = sqlDmoCnt & "; workstation id=" & sqlSvr.HostName
                sqlDmoCnt = sqlDmoCnt & ";packet size=4096"
            Else
                'connect to sql server using mixed  authentication
                sqlSvr.LoginSecure = False
                sqlSvr.AutoReConnect = False
                sqlSvr.Connect(txtServer.Text, txtUsername.Text, txtPasswd.Text)
                sqlDmoCnt = "data source=" & sqlSvr.Name
                sqlDmoCnt = sqlDmoCnt & ";initial catalog=" & wgDatabaseName
                sqlDmoCnt = sqlDmoCnt & ";integrated security=;persist security info=" & sqlSvr.LoginSecure
                sqlDmoCnt = sqlDmoCnt & ";uid=" & frmSqlServersLogin.QuoteConnValue(txtUsername.Text)
                sqlDmoCnt = sqlDmoCnt & ";pwd=" & frmSqlServersLogin.QuoteConnValue(txtPasswd.Text)
                sqlDmoCnt = sqlDmoCnt & "; workstation id=" & sqlSvr.HostName
                sqlDmoCnt = sqlDmoCnt & "; packet size=4096"
            End If
            Try
                ' Databases.Item throws for an unknown name. The catch turns that into the "does
                ' not exist" path instead of the generic error box.
                db = sqlSvr.Databases.Item(wgDatabaseName)
            Catch ex As Exception
                sqlSvr.DisConnect()
                GoTo CheckDbExist
            End Try
            Try
                ' SQL-DMO collections are 1-based, so Item(1) is the first file of the PRIMARY
                ' filegroup.
                txtDBFile.Text = db.FileGroups.Item("PRIMARY").DBFiles.Item(1).PhysicalName.Trim
            Catch ex As Exception
                sqlSvr.DisConnect()
                GoTo CheckDbExist
            End Try
            Try
                txtDBLogFile.Text = db.TransactionLog.LogFiles.Item(1).PhysicalName.Trim
            Catch ex As Exception
                sqlSvr.DisConnect()
                GoTo CheckDbExist
            End Try
            ' Set only after all three lookups succeed. The second phase depends on this, because
            ' sqlDmoCnt has been built by then.
            doesDBExist = True
            sqlSvr.DisConnect()
        Catch ex As Exception
            Select Case g_CultureInfoStr
                Case "zh-CHS"
                    MsgBox("电脑上要求安装SQL Server2000.请试用'建立连接'或先安装SQL Server2000." & vbCrLf & ex.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("此電腦上要求安裝SQL Server2000.請試用'建立連接'或先安裝SQL Server2000." & vbCrLf & ex.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case Else
                    MsgBox("DB Not Existed. Try 'New Connection' or Install SQL Server2000. " & vbCrLf & ex.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
            End Select
        End Try
' Reached three ways: by falling through after success, after the outer catch, or by the GoTo from
' a failed lookup.
CheckDbExist:
        If Not doesDBExist Then
            Select Case g_CultureInfoStr
                Case "zh-CHS"
                    MsgBox("数据库不存在", MsgBoxStyle.Exclamation)
                Case "zh-CHT"
                    MsgBox("數據庫不存在", MsgBoxStyle.Exclamation)
                Case Else
                    MsgBox("DB Not Existed", MsgBoxStyle.Exclamation)
            End Select
            Exit Sub
        End If
        Try
            Dim sqlCnt As String

            sqlCnt = "SELECT * FROM t_a_SystemParam "

            connection = New SqlClient.SqlConnection(sqlDmoCnt)
            connection.Open()

            Dim cmd As New SqlClient.SqlCommand(sqlCnt, connection)
            Dim dr As SqlClient.SqlDataReader
            dr = cmd.ExecuteReader

            Dim bExisted As Boolean = False
            Dim sDBExisted As String
            Dim sVersion As String

            Select Case g_CultureInfoStr
                Case "zh-CHS"
                    sDBExisted = "数据库存在"
                    sVersion = "版本"
                Case "zh-CHT"
                    sDBExisted = "數據庫存在"
                    sVersion = "版本"
                Case Else
                    sDBExisted = "DB Existed"
                    sVersion = "Version"
            End Select
            ' The first row adds the "exists" text, and the row with f_No 9 adds its value as the
            ' version. For example, rows for f_No 1 and 9 with value 3 give ": DB
            ' Existed:Version3". With no rows, sErr stays empty and the final box is blank.
            Do While dr.Read()
                If Not bExisted Then
                    sErr = sErr & ": " & sDBExisted
                    bExisted = True
                End If
                ' Option Strict Off lets the Object returned by Item be compared with a number
                ' through late binding.
                If dr.Item("f_No") = 9 Then
                    sErr = sErr & ":" & sVersion & dr.Item("f_Value")
                    If dr.Item("f_Value") < 3 Then
                    End If
                End If

            Loop
            dr = Nothing
            cmd = Nothing
            connection.Close()
            connection.Dispose()

            ' When the query throws, for instance because the table is absent, the empty catch
            ' shows nothing, and the only feedback is what phase one already displayed.
            MsgBox(sErr)
            Exit Sub
        Catch ex As Exception
        Finally
            If Not connection Is Nothing Then
                connection.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Success means Connect returned without throwing. The server is then disconnected and nothing
    ''' is stored.
    ''' </summary>
    Private Sub cmdConnectTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConnectTest.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim sqlSvr As SQLDMO.SQLServer
        Try
            sqlSvr = New SQLDMO.SQLServer
            sqlSvr.LoginTimeout = -1

            Dim sqlDmoCnt As String
            If optWindowsAuthentication.Checked Then
                'connect to sql server using trusted  authentication
                sqlSvr.LoginSecure = True
                sqlSvr.AutoReConnect = False
                sqlSvr.Connect(txtServer.Text)
                sqlDmoCnt = "data source=" & sqlSvr.Name
                sqlDmoCnt = sqlDmoCnt & ";initial catalog=" & wgDatabaseName
                sqlDmoCnt = sqlDmoCnt & ";integrated security=SSPI;persist security info=" & sqlSvr.LoginSecure
                sqlDmoCnt = sqlDmoCnt & "; workstation id=" & sqlSvr.HostName
                sqlDmoCnt = sqlDmoCnt & ";packet size=4096"
            Else
                'connect to sql server using mixed  authentication
                sqlSvr.LoginSecure = False
                sqlSvr.AutoReConnect = False
                sqlSvr.Connect(txtServer.Text, txtUsername.Text, txtPasswd.Text)
                sqlDmoCnt = "data source=" & sqlSvr.Name
                sqlDmoCnt = sqlDmoCnt & ";initial catalog=" & wgDatabaseName
                sqlDmoCnt = sqlDmoCnt & ";integrated security=;persist security info=" & sqlSvr.LoginSecure
                sqlDmoCnt = sqlDmoCnt & ";uid=" & txtUsername.Text
                sqlDmoCnt = sqlDmoCnt & ";pwd=" & txtPasswd.Text
                sqlDmoCnt = sqlDmoCnt & "; workstation id=" & sqlSvr.HostName
                sqlDmoCnt = sqlDmoCnt & "; packet size=4096"
            End If
            sqlSvr.DisConnect()
            Select Case g_CultureInfoStr
                Case "zh-CHS"
                    MsgBox("连接成功.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("連接成功.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, MSGTITLE)
                Case Else
                    MsgBox("Connect Successfully.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, MSGTITLE)
            End Select


        Catch ex As Exception

            Select Case g_CultureInfoStr
                Case "zh-CHS"
                    MsgBox("电脑上要求安装SQL Server2000.请试用'建立连接'或先安装SQL Server2000." & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("此電腦上要求安裝SQL Server2000.請試用'建立連接'或先安裝SQL Server2000." & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case Else
                    MsgBox("Connect Failed. Try 'New Connection' or Install SQL Server2000. " & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
            End Select
            ' On failure the DMO object is closed and the shared goSQLServer is set to Nothing, as
            ' well as the local reference.
            If Not sqlSvr Is Nothing Then
                sqlSvr.Close()
                sqlSvr = Nothing
            End If
            goSQLServer = Nothing
            Exit Sub
        Finally
            ' Runs on both paths, so the wait cursor set at the top is always reset here.
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub optSqlAuthentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSqlAuthentication.CheckedChanged
        '*****************************************************
        ' PURPOSE: This function will enable or disable SQL Authentication options
        '******************************************************
        txtPasswd.Enabled = optSqlAuthentication.Checked
        ' Only this button's event is handled. In a radio group, CheckedChanged also fires when
        ' the button is unchecked, so choosing Windows authentication disables both fields through
        ' this same handler.
        txtUsername.Enabled = optSqlAuthentication.Checked
    End Sub


    Private Sub btnCheckDBVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckDBVersion.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        showDbVersion()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        '*****************************************************
        ' PURPOSE: This function will close this form
        '******************************************************
        Me.Close()
    End Sub

    Private Sub btnCreateDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateDB.Click
        '*****************************************************
        ' PURPOSE: this function will call the create the database function
        '******************************************************
        Dim cursorType As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
        '********** set up new cursor **********
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Select Case g_CultureInfoStr
            Case "zh-CHS"
                If MsgBox("创建新的数据库会删除原来旧的数据库. 是否继续创建新的数据库?", MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then Exit Sub
            Case "zh-CHT"
                If MsgBox("創建新的數據庫會刪除原來舊的數據庫. 是否繼續創建新的數據庫?", MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then Exit Sub
            Case Else
                If MsgBox("The current database will be deleted. Do you continue create new database?", MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.No Then Exit Sub
        End Select


        Try
            ' createDatabase checks this value only for being empty. The database it creates is
            ' named by wgDatabaseName, which holds the trimmed box text or the default.
            Dim databaseName As String = txtDBName.Text

            ' An empty name makes createDatabase return False before it connects, which shows this
            ' failure box.
            If Not createDatabase(databaseName) Then
                Select Case g_CultureInfoStr
                    Case "zh-CHS"
                        MsgBox("创建数据库失败.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                    Case "zh-CHT"
                        MsgBox("創建數據庫失敗.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                    Case Else
                        MsgBox("Failed to Create database.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                End Select
            End If

        Catch ex As Exception
            Select Case g_CultureInfoStr
                Case "zh-CHS"
                    MsgBox("创建数据库失败." & vbCrLf & ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("創建數據庫失敗." & vbCrLf & ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case Else
                    MsgBox("Failed to Create database." & vbCrLf & ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
            End Select
        Finally
            '********** set up new cursor **********
            System.Windows.Forms.Cursor.Current = cursorType
        End Try
    End Sub
    ''' <summary>
    ''' Loads the config file and walks the children of configuration/appSettings. It sets the value
    ''' of the first "add" element whose key matches, then saves. A missing key is never added. It
    ''' returns False when the file is absent, no element matches, or loading or walking throws,
    ''' because every exception is swallowed.
    ''' </summary>
    Public Shared Function UpdateKeyVal(ByVal key As String, ByVal keyVal As String) As Boolean
        Dim configDoc As XmlDocument = New XmlDocument()
        Dim mySettingFile As String
        Dim bUpdated As Boolean
        mySettingFile = customConfigureFileName
        bUpdated = False
        Try
            '************************ save xml file **********************************************
            mySettingFile = CurDir() + "\" + mySettingFile
            ' Dir returns an empty string for a missing file, so nothing is loaded and the result
            ' stays False.
            If Len(Dir(mySettingFile)) > 0 Then
                configDoc.Load(mySettingFile)
                Dim cfg As XmlNode

                ' For Each over an XmlNode enumerates its child nodes, including comments. The
                ' Name check skips everything except add elements. If either parent element is
                ' missing, this line throws into the empty catch.
                For Each cfg In configDoc.Item("configuration").Item("appSettings")
                    If cfg.Name = "add" Then
                        ' An add element with no key attribute before the match makes GetNamedItem
                        ' return Nothing. The throw ends the search with False.
                        If cfg.Attributes.GetNamedItem("key").Value = key Then
                            cfg.Attributes.GetNamedItem("value").Value = keyVal
                            bUpdated = True
                            configDoc.Save(mySettingFile)
                            Exit For
                        End If
                    End If
                Next
            End If
            ' Exit Try skips the catch but still runs Finally, where the result is assigned.
            Exit Try
        Catch ex As Exception
        Finally
            ' Assigning the result in Finally gives every path, including a swallowed exception,
            ' the current bUpdated.
            UpdateKeyVal = bUpdated
        End Try
    End Function

    ''' <summary>
    ''' Connects with the form's credentials and builds both the SqlClient-style and the saved OLE
    ''' DB connection strings. With bCreate True and the script file present, it drops and recreates
    ''' the database, runs the script against it, saves the connection, and shows the file paths.
    ''' Any exception shows an error box, closes the server object and returns False.
    ''' </summary>
    Private Function createDatabase(ByVal databaseName As String, Optional ByVal bCreate As Boolean = True) As Boolean
        '*****************************************************
        ' PURPOSE: this function will create the database and save its connection string
        '******************************************************
        Dim sqlSvr As SQLDMO.SQLServer
        Dim db As SQLDMO.Database
        Dim dbFile As SQLDMO.DBFile
        Dim logFile As SQLDMO.LogFile
        Dim bRet As Boolean

        ' An empty name leaves before the Try, so the function returns its default False without
        ' connecting.
        Select Case databaseName
            Case ""
                Exit Function
            Case Else
                bRet = False
        End Select

        Try
            db = New SQLDMO.Database
            dbFile = New SQLDMO.DBFile
            logFile = New SQLDMO.LogFile
            sqlSvr = New SQLDMO.SQLServer
            sqlSvr.LoginTimeout = -1
            ' Every later part begins with ";", which yields, for example, "
            ' Provider=SQLOLEDB.1;data source=SRV;initial catalog=iCCard;integrated
            ' security=SSPI;...". The leading space stays in the saved value.
            strDbConnection = " Provider=SQLOLEDB.1"
            Dim sqlDmoCnt As String
            If optWindowsAuthentication.Checked Then
                'connect to sql server using trusted  authentication
                sqlSvr.LoginSecure = True
                sqlSvr.AutoReConnect = False
                sqlSvr.Connect(txtServer.Text)
                sqlDmoCnt = "data source=" & sqlSvr.Name
                sqlDmoCnt = sqlDmoCnt & ";initial catalog=" & wgDatabaseName
                sqlDmoCnt = sqlDmoCnt & ";integrated security=SSPI;persist security info=" & sqlSvr.LoginSecure
                sqlDmoCnt = sqlDmoCnt & "; workstation id=" & sqlSvr.HostName
                sqlDmoCnt = sqlDmoCnt & ";packet size=4096"

                strDbConnection = strDbConnection & ";data source=" & sqlSvr.Name
                strDbConnection = strDbConnection & ";initial catalog=" & wgDatabaseName
                strDbConnection = strDbConnection & ";integrated security=SSPI;persist security info=" & sqlSvr.LoginSecure
                strDbConnection = strDbConnection & "; workstation id=" & sqlSvr.HostName
                strDbConnection = strDbConnection & ";packet size=4096"
            Else
                'connect to sql server using mixed  authentication
                sqlSvr.LoginSecure = False
                sqlSvr.AutoReConnect = False
                sqlSvr.Connect(txtServer.Text, txtUsername.Text, txtPasswd.Text)
                sqlDmoCnt = "data source=" & sqlSvr.Name
                sqlDmoCnt = sqlDmoCnt & ";initial catalog=" & wgDatabaseName
                sqlDmoCnt = sqlDmoCnt & ";integrated security=;persist security info=" & sqlSvr.LoginSecure
                sqlDmoCnt = sqlDmoCnt & ";uid=" & txtUsername.Text
                sqlDmoCnt = sqlDmoCnt & ";pwd=" & txtPasswd.Text
                sqlDmoCnt = sqlDmoCnt & "; workstation id=" & sqlSvr.HostName
                sqlDmoCnt = sqlDmoCnt & "; packet size=4096"

                strDbConnection = strDbConnection & ";data source=" & sqlSvr.Name
                strDbConnection = strDbConnection & ";initial catalog=" & wgDatabaseName
                strDbConnection = strDbConnection & ";integrated security=;persist security info=" & sqlSvr.LoginSecure
                strDbConnection = strDbConnection & ";uid=" & frmSqlServersLogin.QuoteConnValue(txtUsername.Text)
                strDbConnection = strDbConnection & ";pwd=" & frmSqlServersLogin.QuoteConnValue(txtPasswd.Text)
                strDbConnection = strDbConnection & "; workstation id=" & sqlSvr.HostName
                strDbConnection = strDbConnection & "; packet size=4096"
            End If
            ' With bCreate False, nothing touches the database; only the dbConnection setting is
            ' rewritten. The result of UpdateKeyVal is the result of this path, so it returns False
            ' when the key was not found.
            If Not bCreate Then
                sqlSvr.DisConnect()
                bRet = UpdateKeyVal("dbConnection", strDbConnection)
                Return bRet
            End If
            Dim sqlCmd As String
            ' The script is looked up in the current directory. When it is missing, no DROP or
            ' CREATE is run.
            Dim defaultSqlFile As String = CurDir() + "\" + "iCCard_Default.sql"
            If Len(Dir(defaultSqlFile)) > 0 Then
                ' Single quotes are doubled for the N'...' literals, and closing brackets for the
                ' [...] identifier. The name a'b] becomes N'a''b]' in literals and [a'b]]] as the
                ' identifier.
                Dim sqlDbName As String = wgDatabaseName.Replace("'", "''")
                Dim sqlDbIdent As String = wgDatabaseName.Replace("]", "]]")

                'Try to drop old database with same name
                sqlCmd = "IF EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & sqlDbName & "')"
                sqlCmd = sqlCmd & vbCrLf & " DROP DATABASE [" & sqlDbIdent & "]"
                sqlCmd = sqlCmd & vbCrLf & " GO"
                ' Both files go under the server's SQLDataRoot. They start at 6 MB for data and 4
                ' MB for the log, since SIZE defaults to megabytes, and each grows by 10%. Text
                ' boxes later show the same paths.
                sqlCmd = sqlCmd & vbCrLf & " CREATE DATABASE [" & sqlDbIdent & "]  ON (NAME = N'" & sqlDbName & "_Data', FILENAME = N'" & sqlSvr.Registry.SQLDataRoot & "\DATA\" & sqlDbName & "_Data.MDF', SIZE = 6, FILEGROWTH = 10%) LOG ON (NAME = N'" & sqlDbName & "_Log', FILENAME = N'" & sqlSvr.Registry.SQLDataRoot & "\data\" & sqlDbName & "_Log.LDF' , SIZE = 4, FILEGROWTH = 10%)"
                sqlCmd = sqlCmd & vbCrLf & " GO"
                sqlSvr.ExecuteImmediate(sqlCmd)

                sqlCmd = BrinoNix.wgTools.ReadTextFile(defaultSqlFile)
                ' String.Replace is case-sensitive and replaces every occurrence of the token in
                ' the script text, so any identifier or text containing it is renamed as well.
                sqlCmd = sqlCmd.Replace("iCCard", wgDatabaseName)
                sqlSvr.ExecuteImmediate(sqlCmd)
                ' Raising IOException with the file name sends a failed config write to the catch.
                ' The function then returns False even though the database already exists.
                If Not UpdateKeyVal("dbConnection", strDbConnection) Then
                    Throw New IOException(customConfigureFileName)
                End If
                ' These paths are rebuilt the same way as in the CREATE statement, not read back
                ' from the server.
                txtDBFile.Text = sqlSvr.Registry.SQLDataRoot & "\DATA\" & wgDatabaseName & "_Data.MDF"
                txtDBLogFile.Text = sqlSvr.Registry.SQLDataRoot & "\data\" & wgDatabaseName & "_Log.LDF"
                sqlSvr.DisConnect()
                MsgBox("OK")
            Else
                Select Case g_CultureInfoStr
                    Case "zh-CHS"
                        MsgBox("创建数据库失败. iCCard_Default.sql文件不存在.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                    Case "zh-CHT"
                        MsgBox("創建數據庫失敗. iCCard_Default.sql文件不存在.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                    Case Else
                        MsgBox("Failed to Create database.  iCCard_Default.sql not exist. ", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                End Select
                sqlSvr.DisConnect()

            End If
            bRet = True
        Catch ex As Exception
            Select Case g_CultureInfoStr
                Case "zh-CHS"
                    MsgBox("电脑上要求安装SQL Server2000.请试用'建立连接'或先安装SQL Server2000." & vbCrLf & ex.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("此電腦上要求安裝SQL Server2000.請試用'建立連接'或先安裝SQL Server2000." & vbCrLf & ex.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case Else
                    MsgBox("Failed to Create database. Try 'New Connection' or Install SQL Server2000. " & vbCrLf & ex.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
            End Select
            ' Close is used here and DisConnect on the normal paths.
            If Not sqlSvr Is Nothing Then
                sqlSvr.Close()
            End If
        Finally
            db = Nothing
            dbFile = Nothing
            logFile = Nothing
            ' Set in Finally so that the catch path also returns bRet, which is still False there.
            createDatabase = bRet
        End Try

    End Function

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        ' This only rewrites the saved connection string from the current form fields. It reports
        ' failure when the key was not in the file.
        If createDatabase(wgDatabaseName, False) Then
            MsgBox("OK", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, MSGTITLE)
        Else
            Select Case g_CultureInfoStr
                Case "zh-CHS"
                    MsgBox("失败.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("失敗.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case Else
                    MsgBox("Failed ", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
            End Select
        End If
    End Sub

    Private Sub frmSqlServerSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Lets the user build any OLE DB connection in the data-link dialog and stores its connection
    ''' string unchanged as dbConnection. The form closes only after a successful save.
    ''' </summary>
    Private Sub btnNewConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewConnection.Click
        Try
            Dim cnn As ADODB.Connection = New ADODB.Connection
            Dim dl As MSDASC.DataLinks = New MSDASC.DataLinks

            'show a dialog for the connection. User can select or enter all the necessary 
            'information to connect.
            cnn = dl.PromptNew()

            ' When the dialog returns no connection, nothing is saved and the form stays open.
            If Not cnn Is Nothing Then
                If Not UpdateKeyVal("dbConnection", cnn.ConnectionString) Then
                    ' A key missing from the config file becomes an exception, so the user sees
                    ' the failure box followed by the exception text.
                    Throw New IOException(customConfigureFileName)
                End If
                MsgBox("OK", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, MSGTITLE)
                Me.Close()
                Exit Sub
            End If
            cnn = Nothing
            dl = Nothing

        Catch ex As Exception

            Select Case g_CultureInfoStr
                Case "zh-CHS"
                    MsgBox("失败.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("失敗.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case Else
                    MsgBox("Failed ", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
            End Select

            ' A second box with the full exception follows the short localized failure message.
            MsgBox(ex.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
        End Try
    End Sub

    ''' <summary>
    ''' The empty check runs before Trim. Clearing the box restores "iCCard", but a box holding only
    ''' spaces makes wgDatabaseName an empty string.
    ''' </summary>
    Private Sub txtDBName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDBName.TextChanged
        Try
            If txtDBName.Text = "" Then
                wgDatabaseName = "iCCard"
            Else
                wgDatabaseName = txtDBName.Text.Trim
            End If
        Catch ex As Exception

            Select Case g_CultureInfoStr
                Case "zh-CHS"
                    MsgBox("失败.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case "zh-CHT"
                    MsgBox("失敗.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
                Case Else
                    MsgBox("Failed ", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
            End Select

            MsgBox(ex.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, MSGTITLE)
        End Try
    End Sub

End Class
