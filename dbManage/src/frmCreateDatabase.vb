' Lists and manages the user databases on the server held in goSQLServer through SQL-DMO.
' ShowDatabases rebuilds the list view of non-system databases after each successful change, and
' the create handlers check that list for duplicate names. Creating a database builds a Database
' with one primary data file and one log file under the server's data root, then adds it to the
' server. The DefaultDB buttons first drop any listed DefaultDB, create it again and then run a
' SQL script file the user picks. Each action catches its own errors and shows them in a message
' box.
Imports System.Data.SqlClient
Imports SQLDMO

Public Class frmCreateDatabase
  Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

  Public Sub New()
    MyBase.New()

    'Windows 窗体设计器要求的调用。
    InitializeComponent()

    'InitializeComponent() 调用之后添加任何初始化

  End Sub

#End Region

  Private Sub frmCreateDatabase_Load (sender As Object, e As EventArgs) Handles MyBase.Load
    ' Reading goSQLServer.Name here means the shared server object must already be set before the
    ' form is shown.
    Me.text = "Create Database on " & goSQLServer.Name
    ShowDatabases()
  End Sub

  Private Sub ShowDatabases()
    '用于显示数据库
    Dim aData(2) As String
    Dim dbSQLServerDatabase As Database
    Dim itmListViewItem As ListViewItem

    Try
      ' Columns are cleared as well as items, so repeated refreshes do not stack duplicate column
      ' headers.
      lstDatabases.Items.Clear()
      lstDatabases.Columns.Clear()
      lstDatabases.Columns.Add("Database", 100, HorizontalAlignment.Left)
      lstDatabases.Columns.Add("Primary File Path", 350, HorizontalAlignment.Left)

      '列出当前服务器上所有库
      For Each dbSQLServerDatabase In goSQLServer.Databases
        '检查是否为系统库
        If dbSQLServerDatabase.SystemObject = False Then
          aData(0) = dbSQLServerDatabase.Name
          aData(1) = dbSQLServerDatabase.PrimaryFilePath
          '-----------------------------------
          itmListViewItem = New ListViewItem(aData)
          lstDatabases.Items.Add(itmListViewItem)
        End If
      Next
    Catch E As Exception
      ' A failure part way through leaves the list partly filled; the error is only shown, not
      ' raised to the caller.
      MsgBox(Err.Description)
    End Try
  End Sub

  Private Sub cmdCreate_Click()
    '创建库
    Dim itmData As ListViewItem
    Dim sNewDBName As String
    Dim dbNewDatabase As Database
    Dim dfNewDBFile As DBFile
    Dim lfNewLogFile As LogFile

    ' Cancelling the input box returns an empty string, which the next check treats as no name.
    sNewDBName = InputBox("Enter a name for the new database", "Create Database", "valnevia")
    If sNewDBName = "" Then
      '新库名称不能为空值
      Exit Sub
    End If
    '检查当前服务器上是否已经有同名的数据库
    For Each itmData In lstDatabases.Items
      ' A name already in the list ends the handler without any message.
      If itmData.Text = sNewDBName Then Exit Sub
    Next

    '仅默认创建不可在应用程序中使用
    dbNewDatabase = New Database
    dfNewDBFile = New DBFile
    lfNewLogFile = New LogFile

    Try
      dbNewDatabase.Name = sNewDBName
      '创建数据库文件
      dfNewDBFile.Name = sNewDBName
      ' For example, with a data root of C:\MSSQL and the name Sales, the data file is
      ' C:\MSSQL\DATA\Sales.mdf and the log, named SalesLog, is C:\MSSQL\DATA\SalesLog.ldf.
      dfNewDBFile.PhysicalName = goSQLServer.Registry.SQLDataRoot & "\DATA\" & sNewDBName & ".mdf"
      dfNewDBFile.PrimaryFile = True
      '# Minimum file size = 2 MB, growth size = 1 MB
      dfNewDBFile.Size = 2
      dfNewDBFile.FileGrowthType = SQLDMO_GROWTH_TYPE.SQLDMOGrowth_MB
      dfNewDBFile.FileGrowth = 1
      ' The file is marked PrimaryFile and placed in the PRIMARY file group before the database is
      ' added.
      dbNewDatabase.FileGroups("PRIMARY").DBFiles.Add(dfNewDBFile)

      '创建日志文件
      lfNewLogFile.Name = sNewDBName & "Log"
      lfNewLogFile.PhysicalName = goSQLServer.Registry.SQLDataRoot & "\DATA\" & lfNewLogFile.Name & ".ldf"
      '# Minimum file size = 2 MB
      lfNewLogFile.Size = 2
      dbNewDatabase.TransactionLog.LogFiles.Add(lfNewLogFile)

      '创建库
      goSQLServer.Databases.Add(dbNewDatabase)

      ShowDatabases()
    Catch E As Exception
      MsgBox(Err.Description)
    Finally
      ' References are cleared whether or not creation succeeded.
      dbNewDatabase = Nothing
      dfNewDBFile = Nothing
      lfNewLogFile = Nothing
    End Try
  End Sub

  Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
    '删除库
    Dim sDBName As String

    ' Only the first selected item is deleted, even if several are selected.
    If lstDatabases.SelectedItems.Count = 0 Then Exit Sub
    sDBName = lstDatabases.SelectedItems(0).Text
    If MsgBox("Do you really want to remove (Delete) the " & sDBName & " database?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
    Try
      ' Drops the database on the server by name; the list is refreshed only if this succeeds.
      goSQLServer.Databases.Remove(sDBName)
      ShowDatabases()
    Catch ex As Exception
      MsgBox(Err.Description)
    End Try
  End Sub

  ''' <summary>
  ''' Same flow as cmdCreate_Click: prompt for a name, skip empty or listed names, then build and
  ''' add the database.
  ''' </summary>
  Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click
    '创建库
    Dim itmData As ListViewItem
    Dim sNewDBName As String
    Dim dbNewDatabase As Database
    Dim dfNewDBFile As DBFile
    Dim lfNewLogFile As LogFile
    sNewDBName = InputBox("Enter a name for the new database", "Create Database", "valnevia")
    If sNewDBName = "" Then
      '新库名称不能为空值
      Exit Sub
    End If
    '检查当前服务器上是否已经有同名的数据库
    For Each itmData In lstDatabases.Items
      If itmData.Text = sNewDBName Then Exit Sub
    Next
    '仅默认创建不可在应用程序中使用
    dbNewDatabase = New Database
    dfNewDBFile = New DBFile
    lfNewLogFile = New LogFile

    Try
      dbNewDatabase.Name = sNewDBName
      '创建数据库文件
      dfNewDBFile.Name = sNewDBName
      dfNewDBFile.PhysicalName = goSQLServer.Registry.SQLDataRoot & "\DATA\" & sNewDBName & ".mdf"
      dfNewDBFile.PrimaryFile = True
      '# Minimum file size = 2 MB, growth size = 1 MB
      dfNewDBFile.Size = 2
      dfNewDBFile.FileGrowthType = SQLDMO_GROWTH_TYPE.SQLDMOGrowth_MB
      dfNewDBFile.FileGrowth = 1
      dbNewDatabase.FileGroups("PRIMARY").DBFiles.Add(dfNewDBFile)

      '创建日志文件
      lfNewLogFile.Name = sNewDBName & "Log"
      lfNewLogFile.PhysicalName = goSQLServer.Registry.SQLDataRoot & "\DATA\" & lfNewLogFile.Name & ".ldf"
      '# Minimum file size = 2 MB
      lfNewLogFile.Size = 2
      dbNewDatabase.TransactionLog.LogFiles.Add(lfNewLogFile)

      '创建库
      goSQLServer.Databases.Add(dbNewDatabase)

      ShowDatabases()
    Catch ex As Exception
      MsgBox(Err.Description)
    Finally
      dbNewDatabase = Nothing
      dfNewDBFile = Nothing
      lfNewLogFile = Nothing
    End Try
  End Sub

  ''' <summary>
  ''' Unlike the button handlers, this does no duplicate check, so callers must remove an existing
  ''' database of the same name first. Errors are shown rather than raised, so the caller carries on
  ''' even when creation fails.
  ''' </summary>
  Private Sub createDatabase (databaseName As String)
    Dim dbNewDatabase As Database
    Dim dfNewDBFile As DBFile
    Dim lfNewLogFile As LogFile
    Dim sNewDBName As String = databaseName
    If sNewDBName = "" Then
      '新库名称不能为空值
      Exit Sub
    End If
    '仅默认创建不可在应用程序中使用
    dbNewDatabase = New Database()
    dfNewDBFile = New DBFile()
    lfNewLogFile = New LogFile()

    Try
      dbNewDatabase.Name = sNewDBName
      '创建数据库文件
      dfNewDBFile.Name = sNewDBName
      dfNewDBFile.PhysicalName = goSQLServer.Registry.SQLDataRoot & "\DATA\" & sNewDBName & ".mdf"
      dfNewDBFile.PrimaryFile = True
      '# Minimum file size = 2 MB, growth size = 1 MB
      dfNewDBFile.Size = 2
      dfNewDBFile.FileGrowthType = SQLDMO_GROWTH_TYPE.SQLDMOGrowth_MB
      dfNewDBFile.FileGrowth = 1
      dbNewDatabase.FileGroups ("PRIMARY").DBFiles.Add(dfNewDBFile)

      '创建日志文件
      lfNewLogFile.Name = sNewDBName & "Log"
      lfNewLogFile.PhysicalName = goSQLServer.Registry.SQLDataRoot & "\DATA\" & lfNewLogFile.Name & ".ldf"
      '# Minimum file size = 2 MB
      lfNewLogFile.Size = 2
      dbNewDatabase.TransactionLog.LogFiles.Add(lfNewLogFile)

      '创建库
      goSQLServer.Databases.Add(dbNewDatabase)

      ShowDatabases()
    Catch E As Exception
      MsgBox(Err.Description)
    Finally
      dbNewDatabase = Nothing
      dfNewDBFile = Nothing
      lfNewLogFile = Nothing
    End Try
  End Sub

  Private Sub btnTest_Click(sender As Object, e As EventArgs) Handles btnTest.Click
     Try
      '创建库
      'check if database exist
      Dim dbNewDatabase As Database
      Dim dfNewDBFile As DBFile
      Dim lfNewLogFile As LogFile
      Dim sNewDBName As String = "DefaultDB"
      ' The check uses the list view, so it reflects the server as of the last ShowDatabases call.
      For Each itmData As ListViewItem In  lstDatabases.Items
        If itmData.Text = sNewDBName Then
          ' Removing from the server does not change lstDatabases.Items, so the enumeration
          ' continues safely.
          goSQLServer.Databases.Remove(sNewDBName)
        End If
      Next
      '仅默认创建不可在应用程序中使用
      dbNewDatabase = New Database
      dfNewDBFile = New DBFile
      lfNewLogFile = New LogFile

      ' A creation failure is reported here, but execution still continues to the script step
      ' below.
      Try
        dbNewDatabase.Name = sNewDBName
        '创建数据库文件
        dfNewDBFile.Name = sNewDBName
        dfNewDBFile.PhysicalName = goSQLServer.Registry.SQLDataRoot & "\DATA\" & sNewDBName & ".mdf"
        dfNewDBFile.PrimaryFile = True
        '# Minimum file size = 2 MB, growth size = 1 MB
        dfNewDBFile.Size = 2
        dfNewDBFile.FileGrowthType = SQLDMO_GROWTH_TYPE.SQLDMOGrowth_MB
        dfNewDBFile.FileGrowth = 1
        dbNewDatabase.FileGroups("PRIMARY").DBFiles.Add(dfNewDBFile)

        '创建日志文件
        lfNewLogFile.Name = sNewDBName & "Log"
        lfNewLogFile.PhysicalName = goSQLServer.Registry.SQLDataRoot & "\DATA\" & lfNewLogFile.Name & ".ldf"
        '# Minimum file size = 2 MB
        lfNewLogFile.Size = 2
        dbNewDatabase.TransactionLog.LogFiles.Add(lfNewLogFile)

        '创建库
        goSQLServer.Databases.Add(dbNewDatabase)

        ShowDatabases()
      Catch ex As Exception
        MsgBox(Err.Description)
      Finally
        dbNewDatabase = Nothing
        dfNewDBFile = Nothing
        lfNewLogFile = Nothing
      End Try

      Dim sSQL As String
      sSQL = " /****** Object:  Database valnevia    Script Date: 2004-03-25 16:33:09 ******/"
      sSQL += vbCrLf
      sSQL += "IF EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'DefaultDB')"
      sSQL += vbCrLf
      sSQL += " DROP DATABASE [DefaultDB]"
      sSQL += vbCrLf
      sSQL += "GO"

      Dim openFileDialog1 As New OpenFileDialog()
      openFileDialog1.InitialDirectory = "."
      openFileDialog1.Filter = "SQL文件 (*.SQL)|*.SQL|所有文件 (*.*)|*.*"
      openFileDialog1.FilterIndex = 1
      openFileDialog1.RestoreDirectory = True
      ' Cancelling the dialog skips the script, but the freshly created DefaultDB stays on the
      ' server.
      If openFileDialog1.ShowDialog() = DialogResult.OK Then
        Dim sSQLFileName As String
        sSQLFileName = openFileDialog1.FileName
        sSQL = ReadTextFile(sSQLFileName)
        ' The whole file text is sent to the server in a single ExecuteImmediate call.
        goSQLServer.ExecuteImmediate(sSQL)
      End If

      ' Refreshes again so the list shows the state after both creation and the script.
      ShowDatabases()
    Catch ex As Exception
      MsgBox(Err.Description)
    End Try
  End Sub

  ''' <summary>
  ''' Recreates DefaultDB through createDatabase and then runs a user-chosen script against the
  ''' server.
  ''' </summary>
  Private Sub btnCreateDefaultDB_Click(sender As Object, e As EventArgs) Handles btnCreateDefaultDB.Click
    Try
      Dim sNewDBName As String = "DefaultDB"
      For Each itmData As ListViewItem In  lstDatabases.Items
        If itmData.Text = sNewDBName Then
          goSQLServer.Databases.Remove(sNewDBName)
        End If
      Next

      ' createDatabase refreshes the list itself on success; if it fails, its error is shown and
      ' the script step still runs.
      createDatabase(sNewDBName)
      Dim openFileDialog1 As New OpenFileDialog()
      openFileDialog1.InitialDirectory = "."
      openFileDialog1.Filter = "SQL文件 (*.SQL)|*.SQL|所有文件 (*.*)|*.*"
      openFileDialog1.FilterIndex = 1
      openFileDialog1.RestoreDirectory = True
      Dim sSQL As String
      If openFileDialog1.ShowDialog() = DialogResult.OK Then
        Dim sSQLFileName As String
        sSQLFileName = openFileDialog1.FileName
        sSQL = ReadTextFile(sSQLFileName)
        goSQLServer.ExecuteImmediate(sSQL)
      End If
      ' Refreshes after the script so the list matches the server whether or not a file was
      ' chosen.
      ShowDatabases()
    Catch ex As Exception
      MsgBox(Err.Description)
    End Try
  End Sub

  Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
    ' Reloads the list from the server, which also updates what the duplicate and DefaultDB checks
    ' see.
    ShowDatabases()
  End Sub
End Class
