' Stand-in for System.Data.OleDb.OleDbConnection (OLE DB provider with the Jet engine), which Mono
' does not implement. A database connection hands on to SQLite through Mono.Data.Sqlite: the
' "Data Source" of the Jet connection string names the SQLite file (iCCard.mdb keeps its name);
' Provider, User ID, Password and the Jet database password are accepted and ignored, since SQLite
' has none. When the program's own database, iCCard.mdb in the working folder, is missing it is
' created from the schema iCCard_Default.sql, looked for next to the executable, then in the working
' folder; another missing file fails, as in Jet. A connection string whose
' Extended Properties name Excel opens the workbook through NPOI instead (see OleDbExcel.vb).
Imports System.Data
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Private Shared ReadOnly createLock As New Object
        Private ReadOnly connString As String
        Friend Sqlite As SqliteConnection
        Friend Excel As OleDbExcel

        Public Sub New(ByVal connectionString As String)
            connString = connectionString
        End Sub

        Public ReadOnly Property State() As ConnectionState
            Get
                If Excel IsNot Nothing Then Return ConnectionState.Open
                If Sqlite IsNot Nothing AndAlso Sqlite.State = ConnectionState.Open Then Return ConnectionState.Open
                Return ConnectionState.Closed
            End Get
        End Property

        Public Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            Dim b As New DbConnectionStringBuilder
            b.ConnectionString = connString
            If Not b.ContainsKey("Data Source") Then Throw New OleDbException("No Data Source in the connection string.", Nothing)
            Dim fileName As String = CStr(b("Data Source")).Trim()
            If Path.DirectorySeparatorChar <> "\"c Then fileName = fileName.Replace("\"c, Path.DirectorySeparatorChar)
            If b.ContainsKey("Extended Properties") AndAlso CStr(b("Extended Properties")).IndexOf("Excel", StringComparison.OrdinalIgnoreCase) >= 0 Then
                Excel = New OleDbExcel(fileName)
                Return
            End If
            Try
                If File.Exists(fileName) Then
                ElseIf String.Equals(fileName.Replace("." & Path.DirectorySeparatorChar, ""), "iCCard.mdb", StringComparison.OrdinalIgnoreCase) Then
                    CreateFromSchema(fileName)
                Else
                    Throw New OleDbException("Could not find file '" & Path.GetFullPath(fileName) & "'.", Nothing)
                End If
                JetSql.RegisterFunctions()
                Sqlite = New SqliteConnection("Data Source=" & fileName & ";FailIfMissing=True")
                Sqlite.Open()
            Catch ex As SqliteException
                Sqlite = Nothing
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Sub

        ' Writes a new database from the schema into a temporary file, then moves it in place.
        Private Shared Sub CreateFromSchema(ByVal dbFile As String)
            SyncLock createLock
                If File.Exists(dbFile) Then Return
                Dim schema As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "iCCard_Default.sql")
                If Not File.Exists(schema) Then schema = Path.Combine(Directory.GetCurrentDirectory(), "iCCard_Default.sql")
                If Not File.Exists(schema) Then Return
                Dim tmp As String = dbFile & ".new"
                If File.Exists(tmp) Then File.Delete(tmp)
                Using cn As New SqliteConnection("Data Source=" & tmp)
                    cn.Open()
                    Using cmd As New SqliteCommand(File.ReadAllText(schema), cn)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
                File.Move(tmp, dbFile)
            End SyncLock
        End Sub

        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            If Excel Is Nothing Then Throw New NotSupportedException("Schema tables are read from Excel workbooks only.")
            Return Excel.SheetTable()
        End Function

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
            Sqlite = Nothing
            Excel = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            If Sqlite Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            Return New OleDbTransaction(Me, Sqlite.BeginTransaction())
        End Function
    End Class

    ' A transaction of the SQLite connection: commands given it run inside it until Commit or Rollback.
    Public Class OleDbTransaction
        Friend ReadOnly Sqlite As SqliteTransaction
        Private ReadOnly conn As OleDbConnection

        Friend Sub New(ByVal cn As OleDbConnection, ByVal tr As SqliteTransaction)
            conn = cn
            Sqlite = tr
        End Sub

        ' The connection while the transaction is open, Nothing once it is committed or rolled back.
        Public ReadOnly Property Connection() As OleDbConnection
            Get
                Return If(Sqlite.Connection Is Nothing, Nothing, conn)
            End Get
        End Property

        Public Sub Commit()
            Sqlite.Commit()
        End Sub

        Public Sub Rollback()
            Sqlite.Rollback()
        End Sub
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    Public Class OleDbException
        Inherits DbException

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
            ' As in Jet, a key violation or a file that cannot be opened is E_FAIL, another error
            ' of the command is DB_E_ERRORSINCOMMAND.
            HResult = &H80004005
            Dim se = TryCast(inner, SqliteException)
            If se IsNot Nothing AndAlso se.ErrorCode <> SQLiteErrorCode.Constraint AndAlso se.ErrorCode <> SQLiteErrorCode.CantOpen AndAlso
                se.ErrorCode <> SQLiteErrorCode.NotADatabase Then HResult = &H80040E14
        End Sub
    End Class

End Namespace
