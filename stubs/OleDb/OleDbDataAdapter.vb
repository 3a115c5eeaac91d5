' Stand-in for System.Data.OleDb.OleDbDataAdapter (OLE DB provider with the Jet engine, not
' implemented by Mono): Fill runs the select command on SQLite through Mono.Data.Sqlite's adapter,
' or reads an Excel range through OleDbExcel, opening and closing a closed connection as OLE DB does.
Imports System.Data
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter

        Public SelectCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCmd As OleDbCommand)
            SelectCommand = selectCmd
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim conn As OleDbConnection = SelectCommand.Connection
            Dim opened As Boolean = conn.State = ConnectionState.Closed
            If opened Then conn.Open()
            Try
                If conn.Excel IsNot Nothing Then Return conn.Excel.Fill(dataSet, srcTable, SelectCommand.CommandText)
                Using cmd = SelectCommand.Prepare(), da As New SqliteDataAdapter(cmd)
                    Return da.Fill(dataSet, srcTable)
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            Finally
                If opened Then conn.Close()
            End Try
        End Function
    End Class

End Namespace
