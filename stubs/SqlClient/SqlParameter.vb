' Stands in for System.Data.SqlClient.SqlParameter and SqlParameterCollection (SQL Server's client):
' they hold name and value until the command runs and hands them on to Npgsql.
Namespace Global.System.Data.SqlClient
    Public Class SqlParameter
        Public ParameterName As String
        Public SqlDbType As SqlDbType
        Public Value As Object

        Public Sub New(ByVal LName As String, ByVal LType As SqlDbType)
            ParameterName = LName
            SqlDbType = LType
        End Sub
    End Class

    Public Class SqlParameterCollection
        Inherits Collections.ObjectModel.Collection(Of SqlParameter)

        Public Shadows Function Add(ByVal LParameter As SqlParameter) As SqlParameter
            MyBase.Add(LParameter)
            Return LParameter
        End Function

        Public Function AddWithValue(ByVal LName As String, ByVal LValue As Object) As SqlParameter
            Return Add(New SqlParameter(LName, SqlDbType.Variant) With {.Value = LValue})
        End Function
    End Class
End Namespace
