' Stand-in for System.Data.OleDb.OleDbCommand, OleDbParameterCollection, OleDbParameter and
' OleDbType (OLE DB provider with the Jet engine, not implemented by Mono). The Jet SQL text is
' translated by JetSql and run on SQLite through Mono.Data.Sqlite; "?" parameters bind by position,
' their names being cosmetic as in OLE DB. CommandType.StoredProcedure runs the stored queries that
' JetSql holds.
Imports System.Collections.Generic
Imports System.Data
Imports Microsoft.VisualBasic
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        BigInt = 20
        [Char] = 129
    End Enum

    Public Class OleDbParameter
        Public OleDbType As OleDbType
        Public Value As Object

        Friend Function SqliteValue() As Object
            Dim v As Object = Value
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            If OleDbType = OleDbType.Char Then Return CStr(v)
            If OleDbType = OleDbType.BigInt Then Return CLng(v)
            If TypeOf v Is Date Then Return JetSql.DateText(CDate(v))
            Return v
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly list As New List(Of OleDbParameter)

        Default Public ReadOnly Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return list(index)
            End Get
        End Property

        Friend ReadOnly Property Count() As Integer
            Get
                Return list.Count
            End Get
        End Property

        ''' <summary>
        ''' The name and size are dropped, whereas the real collection keeps them as ParameterName
        ''' and Size on the new parameter; binding stays by position either way.
        ''' </summary>
        Public Function Add(ByVal name As String, ByVal type As OleDbType, Optional ByVal size As Integer = 0) As OleDbParameter
            Dim p As New OleDbParameter With {.OleDbType = type}
            list.Add(p)
            Return p
        End Function

        ''' <summary>
        ''' The name is dropped here, unlike the real AddWithValue, which keeps it as ParameterName.
        ''' </summary>
        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.Value = value}
            list.Add(p)
            Return p
        End Function

        Public Sub Clear()
            list.Clear()
        End Sub
    End Class

    Public Class OleDbCommand

        Public CommandText As String
        Public Connection As OleDbConnection
        Public Transaction As OleDbTransaction
        Public CommandType As CommandType = CommandType.Text
        Public CommandTimeout As Integer = 30
        Public ReadOnly Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal conn As OleDbConnection)
            CommandText = cmdText
            Connection = conn
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal conn As OleDbConnection, ByVal tr As OleDbTransaction)
            Me.New(cmdText, conn)
            Transaction = tr
        End Sub

        ' Builds the SQLite command for the open connection, with the translated text and the
        ' parameters bound in order.
        Friend Function Prepare() As SqliteCommand
            If Connection Is Nothing OrElse Connection.Sqlite Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            Dim cmd As SqliteCommand = Connection.Sqlite.CreateCommand()
            cmd.CommandTimeout = CommandTimeout
            ' Nothing refuses a command left without Transaction on a connection that has a
            ' pending transaction, whereas OleDbCommand throws InvalidOperationException in that
            ' case.
            If Transaction IsNot Nothing Then cmd.Transaction = Transaction.Sqlite
            Dim i As Integer
            If CommandType = CommandType.StoredProcedure Then
                cmd.CommandText = JetSql.StoredQuery(CommandText)
                For i = 0 To Parameters.Count - 1
                    cmd.Parameters.Add(New SqliteParameter("@p" & i, Parameters(i).SqliteValue()))
                Next
            Else
                cmd.CommandText = JetSql.Translate(CommandText)
                For i = 0 To Parameters.Count - 1
                    cmd.Parameters.Add(New SqliteParameter With {.Value = Parameters(i).SqliteValue()})
                Next
            End If
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Try
                Using cmd = Prepare()
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Public Function ExecuteScalar() As Object
            Try
                Using cmd = Prepare()
                    Return cmd.ExecuteScalar()
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Public Function ExecuteReader(Optional ByVal behavior As CommandBehavior = CommandBehavior.Default) As OleDbDataReader
            Try
                Return New OleDbDataReader(Prepare(), behavior And Not CommandBehavior.CloseConnection, If((behavior And CommandBehavior.CloseConnection) <> 0, Connection, Nothing))
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function
    End Class

End Namespace
