' Stand-in for System.Data.OleDb.OleDbDataReader, which Mono does not implement: it reads the rows
' of a SQLite query.
Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader

        Private ReadOnly reader As Global.Mono.Data.Sqlite.SqliteDataReader

        Friend Sub New(ByVal reader As Global.Mono.Data.Sqlite.SqliteDataReader)
            Me.reader = reader
        End Sub

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        Public Function GetString(ByVal ordinal As Integer) As String
            Return reader.GetString(ordinal)
        End Function

        Public Sub Close()
            reader.Close()
        End Sub

    End Class

End Namespace
