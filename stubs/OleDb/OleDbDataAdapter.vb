' Stand-in for System.Data.OleDb.OleDbDataAdapter, which Mono does not implement: it fills a
' DataSet table from its SELECT command, run on SQLite.
Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter

        Public Property SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText) With {.Connection = selectConnection}
        End Sub

        ''' <summary>
        ''' Opens the connection when it is closed, and closes it again, as OLE DB's adapter does.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Fill = New Global.Mono.Data.Sqlite.SqliteDataAdapter(SelectCommand.sqliteCommand()).Fill(dataSet, srcTable)
            SelectCommand.Connection.Close()
        End Function

    End Class

End Namespace
