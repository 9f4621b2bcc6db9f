' Stand-in for System.Data.OleDb.OleDbCommand, which Mono does not implement: it runs the
' command's Access SQL on the SQLite connection, "?" placeholders bound by position, and
' "EXECUTE name" as the saved query of that name, its parameters bound by name.
Namespace Global.System.Data.OleDb

    Public Class OleDbCommand

        Public Property Connection As OleDbConnection
        Public Property CommandText As String = ""
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String)
            Me.CommandText = commandText
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return sqliteCommand().ExecuteNonQuery()
        End Function

        Public Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Dim reader As Global.Mono.Data.Sqlite.SqliteDataReader = sqliteCommand().ExecuteReader(behavior)
            Connection.used.Add(reader)
            Return New OleDbDataReader(reader)
        End Function

        ''' <summary>
        ''' The saved queries are kept in the database's SavedQueries table (Name, SQL) and name
        ''' their parameters @VNbr, @inVerseID and so on, as the callers name them.
        ''' </summary>
        Friend Function sqliteCommand() As Global.Mono.Data.Sqlite.SqliteCommand
            Dim cmd As New Global.Mono.Data.Sqlite.SqliteCommand(CommandText, Connection.sqlite)
            Connection.used.Add(cmd)
            Dim byName As Boolean = CommandText.StartsWith("EXECUTE ", StringComparison.OrdinalIgnoreCase)
            If byName Then
                Dim lookup As New Global.Mono.Data.Sqlite.SqliteCommand("SELECT SQL FROM SavedQueries WHERE Name = ?", Connection.sqlite)
                Connection.used.Add(lookup)
                lookup.Parameters.Add(New Global.Mono.Data.Sqlite.SqliteParameter() With {.Value = CommandText.Substring(8).Trim()})
                cmd.CommandText = CStr(lookup.ExecuteScalar())
            End If
            For Each p As OleDbParameter In Parameters
                Dim sp As New Global.Mono.Data.Sqlite.SqliteParameter() With {.Value = p.converted()}
                If byName Then
                    sp.ParameterName = "@" & p.ParameterName
                End If
                cmd.Parameters.Add(sp)
            Next
            Return cmd
        End Function

    End Class

End Namespace
