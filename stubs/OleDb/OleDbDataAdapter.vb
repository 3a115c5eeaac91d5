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
                Dim fresh As Boolean = Not dataSet.Tables.Contains(srcTable)
                Using cmd = SelectCommand.Prepare(), da As New SqliteDataAdapter(cmd)
                    Fill = da.Fill(dataSet, srcTable)
                End Using
                If fresh AndAlso SelectCommand.CommandType <> CommandType.StoredProcedure Then
                    AsText(dataSet.Tables(srcTable), JetSql.TextColumns(SelectCommand.CommandText))
                End If
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            Finally
                If opened Then conn.Close()
            End Try
        End Function

        ' A new table's text expressions, typed by SQLite from the first row or as Object without
        ' rows, become String columns in their place, as Jet types them.
        Private Shared Sub AsText(ByVal t As DataTable, ByVal names As List(Of String))
            For Each name As String In names
                Dim old As DataColumn = t.Columns(name)
                If old Is Nothing OrElse old.DataType Is GetType(String) Then Continue For
                Dim c As DataColumn = t.Columns.Add(Guid.NewGuid().ToString(), GetType(String))
                For Each r As DataRow In t.Rows
                    r(c) = r(old)
                Next
                c.SetOrdinal(old.Ordinal)
                t.Columns.Remove(old)
                c.ColumnName = name
                t.AcceptChanges()
            Next
        End Sub
    End Class

End Namespace
