' Stand-in for System.Data.SqlClient where no SQL Server can be reached: compiled as source into the
' projects that use it. A connection to "initial catalog=<name>" on this machine opens the database
' file of the SQL Server stand-in (stubs/Outside/SQLDMO.vb), <working folder>/MSSQL/DATA/<name>.mdf,
' through Mono.Data.Sqlite. Only the members that the program calls are here.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.SqlClient

    Public Class SqlConnection
        Friend ReadOnly Inner As SqliteConnection
        Private ReadOnly mFile As String

        Public Sub New(ByVal connectionString As String)
            Dim cs As New DbConnectionStringBuilder
            cs.ConnectionString = connectionString
            Dim server As String = If(cs.ContainsKey("data source"), CStr(cs("data source")), "")
            ' Server and catalog are checked while the object is built, and the error is thrown
            ' here. SqlConnection reaches the server only on Open, and without an initial catalog
            ' it uses the login's default database.
            If Array.IndexOf(New String() {"", "(local)", ".", "localhost", "127.0.0.1", Environment.MachineName.ToLower()}, server.Trim().ToLower()) < 0 Then
                Throw New ArgumentException("SQL Server '" & server & "' does not exist or access denied.")
            End If
            If Not cs.ContainsKey("initial catalog") Then Throw New ArgumentException("No initial catalog in the connection string.")
            mFile = Path.Combine(Environment.CurrentDirectory, "MSSQL", "DATA", CStr(cs("initial catalog")) & ".mdf")
            Inner = New SqliteConnection("Data Source=" & mFile & ";FailIfMissing=True")
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            If Not File.Exists(mFile) Then Throw New Exception("Cannot open database requested in login '" & Path.GetFileNameWithoutExtension(mFile) & "'.")
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose()
            Inner.Dispose()
        End Sub
    End Class

    Public Class SqlCommand
        Private ReadOnly mCmd As SqliteCommand

        Public Sub New(ByVal cmdText As String, ByVal connection As SqlConnection)
            mCmd = New SqliteCommand(cmdText, connection.Inner)
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return mCmd.ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As SqlDataReader
            Return New SqlDataReader(mCmd.ExecuteReader())
        End Function
    End Class

    Public Class SqlDataReader
        Private ReadOnly mReader As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            mReader = reader
        End Sub

        Public Function Read() As Boolean
            Return mReader.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return mReader(name)
            End Get
        End Property

        Public Sub Close()
            mReader.Close()
        End Sub
    End Class

End Namespace
