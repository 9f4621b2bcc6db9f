' Stand-in for System.Data.OleDb.OleDbConnection, which Mono does not implement: it opens the
' SQLite file named after Data Source= in the connection string, through Mono.Data.Sqlite.
Namespace Global.System.Data.OleDb

    Public Class OleDbConnection

        Friend ReadOnly sqlite As Global.Mono.Data.Sqlite.SqliteConnection

        ''' <summary>
        ''' The commands and readers run on this connection. SQLite keeps the file open while one of
        ''' their statements lives, so Close ends them, newest first, as OLE DB's Close ends its readers.
        ''' </summary>
        Friend ReadOnly used As New Global.System.Collections.Generic.List(Of IDisposable)

        ''' <summary>
        ''' Access SQL calls InStr(start, text, find); SQLite's own instr takes two arguments.
        ''' </summary>
        Shared Sub New()
            Global.Mono.Data.Sqlite.SqliteFunction.RegisterFunction(GetType(InStrFunction))
        End Sub

        ''' <summary>
        ''' Mono.Data.Sqlite reads Data Source from the same string and passes over Provider.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            sqlite = New Global.Mono.Data.Sqlite.SqliteConnection(connectionString)
        End Sub

        Public Sub Open()
            sqlite.Open()
        End Sub

        Public Sub Close()
            For i As Integer = used.Count - 1 To 0 Step -1
                used(i).Dispose()
            Next
            used.Clear()
            sqlite.Close()
        End Sub

    End Class

    ''' <summary>
    ''' InStr as Access has it: the 1-based place of find in text from start on, 0 when not found.
    ''' </summary>
    <Global.Mono.Data.Sqlite.SqliteFunction(Name:="InStr", Arguments:=3, FuncType:=Global.Mono.Data.Sqlite.FunctionType.Scalar)> _
    Friend Class InStrFunction
        Inherits Global.Mono.Data.Sqlite.SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return InStr(CInt(args(0)), CStr(args(1)), CStr(args(2)), CompareMethod.Binary)
        End Function
    End Class

End Namespace
