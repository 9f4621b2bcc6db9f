' Stand-in for System.Data.OleDb's OleDbParameter, its collection and OleDbType, which Mono does
' not implement: a parameter's OleDbType converts its value before it is bound in SQLite.
Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' The numbers are those of OLE DB's DBTYPE; 0, a type never set, binds the value as it is.
    ''' </summary>
    Public Enum OleDbType
        [Integer] = 3
        [Double] = 5
        VarChar = 200
    End Enum

    Public Class OleDbParameter

        Public Property ParameterName As String = ""
        Public Property OleDbType As OleDbType
        Public Property Value As Object

        Friend Function converted() As Object
            Select Case OleDbType
                Case OleDbType.Double
                    Return CDbl(Value)
                Case OleDbType.Integer
                    Return CInt(Value)
                Case OleDbType.VarChar
                    Return CStr(Value)
            End Select
            Return Value
        End Function

    End Class

    Public Class OleDbParameterCollection
        Inherits Global.System.Collections.ObjectModel.Collection(Of OleDbParameter)

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            MyBase.Add(value)
            Return value
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter() With {.ParameterName = parameterName, .Value = value})
        End Function

    End Class

End Namespace
