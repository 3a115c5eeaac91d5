' Stand-in for System.Data.OleDb.OleDbDataReader (OLE DB provider with the Jet engine, not
' implemented by Mono): reads the rows of a SQLite reader from Mono.Data.Sqlite; columns are
' found by name without regard to case, or by ordinal.
Imports System.Data
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader

        Private ReadOnly cmd As SqliteCommand
        Private ReadOnly rd As SqliteDataReader
        Private ReadOnly closeConn As OleDbConnection

        Friend Sub New(ByVal command As SqliteCommand, ByVal behavior As CommandBehavior, ByVal connToClose As OleDbConnection)
            cmd = command
            rd = command.ExecuteReader(behavior)
            closeConn = connToClose
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return rd.GetValue(rd.GetOrdinal(name))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return rd.GetValue(ordinal)
            End Get
        End Property

        Public ReadOnly Property FieldCount() As Integer
            Get
                Return rd.FieldCount
            End Get
        End Property

        Public ReadOnly Property HasRows() As Boolean
            Get
                Return rd.HasRows
            End Get
        End Property

        Public ReadOnly Property IsClosed() As Boolean
            Get
                Return rd.IsClosed
            End Get
        End Property

        Public Function Read() As Boolean
            Try
                Return rd.Read()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Public Function GetValue(ByVal ordinal As Integer) As Object
            Return rd.GetValue(ordinal)
        End Function

        Public Function GetInt32(ByVal ordinal As Integer) As Integer
            ' CInt converts other numeric types and numeric text, rounding fractions, whereas the
            ' real GetInt32 throws InvalidCastException unless the column is Int32.
            Return CInt(rd.GetValue(ordinal))
        End Function

        Public Function GetString(ByVal ordinal As Integer) As String
            ' CStr also converts non-text values, which the real GetString refuses.
            Return CStr(rd.GetValue(ordinal))
        End Function

        Public Sub Close()
            rd.Close()
            cmd.Dispose()
            If closeConn IsNot Nothing Then closeConn.Close()
        End Sub
    End Class

End Namespace
