' Stand-in for SQL-DMO (SQL Server 2000 management objects) and the SQL Server it manages.
' The "server" is this machine; a database on it is a SQLite file <working folder>/MSSQL/DATA/<name>.mdf,
' handled through Mono.Data.Sqlite. Only the members that the program calls are here.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace SQLDMO

    ''' <summary>
    ''' Any name passed to FileGroups returns this same group, not only "PRIMARY". SQL-DMO raises an
    ''' error for a file group the database does not have.
    ''' </summary>
    Public Enum SQLDMO_GROWTH_TYPE
        SQLDMOGrowth_MB = 0
    End Enum

    Public Enum SQLDMO_EXEC_TYPE
        SQLDMOExec_Default = 0
    End Enum

    ''' <summary>1-based list, as SQL-DMO collections are.</summary>
    Public Class DmoList(Of T)
        Implements IEnumerable
        Private ReadOnly mItems As New List(Of T)
        Public Sub Add(ByVal item As T)
            mItems.Add(item)
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As T
            Get
                Return mItems(index - 1)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return mItems.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mItems.GetEnumerator()
        End Function
    End Class

    Public Class NameList
        Inherits DmoList(Of String)
    End Class

    Public Class Application
        ''' <summary>The only server reachable here is this machine.</summary>
        Public Function ListAvailableSQLServers() As NameList
            Dim names As New NameList
            names.Add(Environment.MachineName)
            Return names
        End Function
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class DBFile
        Public Property Name As String
        Public Property PhysicalName As String
        Public Property PrimaryFile As Boolean
        Public Property Size As Integer
        Public Property FileGrowthType As SQLDMO_GROWTH_TYPE
        Public Property FileGrowth As Integer
    End Class

    Public Class DBFileClass
        Inherits DBFile
    End Class

    Public Class LogFile
        Public Property Name As String
        Public Property PhysicalName As String
        Public Property Size As Integer
    End Class

    Public Class LogFileClass
        Inherits LogFile
    End Class

    Public Class FileGroup
        Public ReadOnly Property DBFiles As DmoList(Of DBFile) = New DmoList(Of DBFile)
    End Class

    Public Class FileGroups
        Private ReadOnly mPrimary As New FileGroup
        ''' <summary>A database here has the PRIMARY file group only.</summary>
        Default Public ReadOnly Property Item(ByVal name As String) As FileGroup
            Get
                Return mPrimary
            End Get
        End Property
    End Class

    Public Class TransactionLog
        Public ReadOnly Property LogFiles As DmoList(Of LogFile) = New DmoList(Of LogFile)
    End Class

    Public Class Database
        Public Property Name As String
        Public ReadOnly Property FileGroups As FileGroups = New FileGroups
        Public ReadOnly Property TransactionLog As TransactionLog = New TransactionLog
        Public ReadOnly Property SystemObject As Boolean
            Get
                Return Array.IndexOf(New String() {"master", "model", "msdb", "tempdb"}, Name.ToLower()) >= 0
            End Get
        End Property
        Public ReadOnly Property PrimaryFilePath As String
            Get
                Return Path.GetDirectoryName(FileGroups("PRIMARY").DBFiles(1).PhysicalName)
            End Get
        End Property
    End Class

    Public Class DatabaseClass
        Inherits Database
    End Class

    ''' <summary>The databases of a server: the .mdf files in its DATA folder.</summary>
    Public Class DatabaseList
        Implements IEnumerable
        Private ReadOnly mServer As SQLServer
        Friend Sub New(ByVal server As SQLServer)
            mServer = server
        End Sub
        Default Public ReadOnly Property Item(ByVal name As String) As Database
            Get
                mServer.MustExist(name)
                Dim db As New Database
                db.Name = name
                Dim f As New DBFile
                f.Name = name
                f.PhysicalName = mServer.DataFile(name)
                f.PrimaryFile = True
                db.FileGroups("PRIMARY").DBFiles.Add(f)
                Dim l As New LogFile
                l.Name = name & "Log"
                l.PhysicalName = Path.ChangeExtension(f.PhysicalName, Nothing) & "Log.ldf"
                db.TransactionLog.LogFiles.Add(l)
                Return db
            End Get
        End Property
        ''' <summary>Creates the database as an empty SQLite file; the requested file names and sizes are not used.</summary>
        Public Sub Add(ByVal db As Database)
            mServer.CreateDatabase(db.Name)
        End Sub
        Public Sub Remove(ByVal name As String)
            mServer.MustExist(name)
            File.Delete(mServer.DataFile(name))
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim dbs As New List(Of Database)
            For Each f As String In Directory.GetFiles(mServer.Registry.SQLDataRoot & "/DATA", "*.mdf")
                dbs.Add(Item(Path.GetFileNameWithoutExtension(f)))
            Next
            Return dbs.GetEnumerator()
        End Function
    End Class

    Public Class Registry
        Public ReadOnly Property SQLDataRoot As String
            Get
                Return Path.Combine(Environment.CurrentDirectory, "MSSQL")
            End Get
        End Property
    End Class

    Public Class SQLServer
        Private mName As String
        Private mLogin As String
        ''' <summary>The database that SQL without a USE runs in: the last one used or created.</summary>
        Private mCurrent As String = "master"
        ''' <summary>
        ''' LoginTimeout and AutoReConnect are only stored and nothing here reads them. SQL-DMO
        ''' applies them when it connects and after a lost connection.
        ''' </summary>
        Public Property LoginTimeout As Integer
        Public Property LoginSecure As Boolean
        Public Property AutoReConnect As Boolean
        Public ReadOnly Property Registry As Registry = New Registry

        ''' <summary>
        ''' The password is never checked, so any password is accepted. SQL Server authentication
        ''' refuses a wrong one.
        ''' </summary>
        Public Sub Connect(ByVal server As String, Optional ByVal login As String = "", Optional ByVal password As String = "")
            Dim local() As String = {"", "(local)", ".", "localhost", "127.0.0.1", Environment.MachineName.ToLower()}
            If Array.IndexOf(local, server.Trim().ToLower()) < 0 Then Throw New Exception("SQL Server '" & server & "' does not exist or access denied.")
            If Not LoginSecure AndAlso login = "" Then Throw New Exception("Login failed: no login name.")
            mLogin = If(LoginSecure, Environment.UserName, login)
            mName = Environment.MachineName
            Directory.CreateDirectory(Registry.SQLDataRoot & "/DATA")
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Connected()
            End Get
        End Property

        Public ReadOnly Property HostName As String
            Get
                Return Environment.MachineName
            End Get
        End Property

        Public ReadOnly Property Login As String
            Get
                Connected()
                Return mLogin
            End Get
        End Property

        Public ReadOnly Property Databases As DatabaseList
            Get
                Connected()
                Return New DatabaseList(Me)
            End Get
        End Property

        Public Sub DisConnect()
            mName = Nothing
        End Sub

        Public Sub Close()
            mName = Nothing
        End Sub

        Friend Function Connected() As String
            If mName Is Nothing Then Throw New Exception("Not connected to SQL Server.")
            Return mName
        End Function

        Friend Function DataFile(ByVal name As String) As String
            Return Registry.SQLDataRoot & "/DATA/" & name & ".mdf"
        End Function

        Friend Sub MustExist(ByVal name As String)
            If Not File.Exists(DataFile(name)) Then Throw New Exception("Database '" & name & "' does not exist.")
        End Sub

        Friend Sub CreateDatabase(ByVal name As String)
            Connected()
            If File.Exists(DataFile(name)) Then Throw New Exception("Database '" & name & "' already exists.")
            SqliteConnection.CreateFile(DataFile(name))
            mCurrent = name
        End Sub

        ''' <summary>
        ''' Runs a script split into batches at GO lines. USE, CREATE DATABASE and [IF EXISTS (...)] DROP DATABASE
        ''' act on the database files; any other batch runs in the current database.
        ''' </summary>
        Public Sub ExecuteImmediate(ByVal sql As String, Optional ByVal execType As SQLDMO_EXEC_TYPE = SQLDMO_EXEC_TYPE.SQLDMOExec_Default)
            Connected()
            For Each batch As String In Regex.Split(sql, "^\s*GO\s*$", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim m As Match = Regex.Match(batch, "^\s*(?:--[^\n]*\n\s*)*(IF\s+EXISTS\s*\(.*?\)\s*)?(USE|DROP\s+DATABASE|CREATE\s+DATABASE)\s+\[?([^\]\s;]+)\]?\s*;?(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                If m.Success Then
                    Dim dbName As String = m.Groups(3).Value
                    Select Case m.Groups(2).Value.Substring(0, 1).ToUpper()
                        Case "U"
                            MustExist(dbName)
                            mCurrent = dbName
                            RunSql(m.Groups(4).Value)
                        Case "D"
                            ' The IF EXISTS condition text is never evaluated. Only whether this
                            ' database's file exists decides, whatever the condition says.
                            If m.Groups(1).Success AndAlso Not File.Exists(DataFile(dbName)) Then Continue For
                            Databases.Remove(dbName)
                            If mCurrent = dbName Then mCurrent = "master"
                        ' For CREATE and DROP DATABASE the text after the database name is thrown
                        ' away. ON and LOG ON file options, or further statements in that batch,
                        ' do nothing here, whereas SQL Server would run them.
                        Case "C"
                            CreateDatabase(dbName)
                    End Select
                Else
                    RunSql(batch)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Batches run as SQLite SQL in the current database's file. T-SQL that SQLite does not
        ''' understand fails here, though SQL Server would run it.
        ''' </summary>
        Private Sub RunSql(ByVal sql As String)
            If Regex.Replace(sql, "--[^\n]*", "").Trim() = "" Then Exit Sub
            Using cn As New SqliteConnection("Data Source=" & DataFile(mCurrent))
                cn.Open()
                Using cmd As New SqliteCommand(sql, cn)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub
    End Class

    Public Class SQLServerClass
        Inherits SQLServer
    End Class

    ''' <summary>Backs a database up by copying its file to the path in Files ("[path]").</summary>
    Public Class Backup
        Public Property Database As String
        Public Property Files As String
        Public Sub SQLBackup(ByVal server As SQLServer)
            ' An existing backup file is overwritten. A SQL-DMO backup without Initialize set
            ' appends a new backup set to the device.
            File.Copy(server.Databases.Item(Database).FileGroups("PRIMARY").DBFiles(1).PhysicalName, FilePath(Files), True)
        End Sub
    End Class

    ''' <summary>Restores a database by copying the file in Files ("[path]") over its file; a file
    ''' that is not a backup of a database (a database file) is refused, the database kept.</summary>
    Public Class Restore
        Public Property Database As String
        Public Property Files As String
        Public Sub SQLRestore(ByVal server As SQLServer)
            server.Connected()
            Dim head(15) As Byte
            Using f As FileStream = File.OpenRead(FilePath(Files))
                f.Read(head, 0, head.Length)
            End Using
            If Text.Encoding.ASCII.GetString(head) <> "SQLite format 3" & ChrW(0) Then
                Throw New Exception("The media family on device '" & FilePath(Files) & "' is incorrectly formed. SQL Server cannot process this media family. RESTORE DATABASE is terminating abnormally.")
            End If
            File.Copy(FilePath(Files), server.DataFile(Database), True)
        End Sub
    End Class

    Friend Module DmoFiles
        ''' <summary>"[C:\dir\x.bak]" names an operating-system file; backslashes become this system's separator.</summary>
        Friend Function FilePath(ByVal files As String) As String
            Return files.Trim().TrimStart("["c).TrimEnd("]"c).Replace("\"c, Path.DirectorySeparatorChar)
        End Function
    End Module

End Namespace
