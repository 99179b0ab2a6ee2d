' Stands in for System.Data.SqlClient.SqlDataAdapter (SQL Server's client): hands on to Npgsql's adapter.
Namespace Global.System.Data.SqlClient
    Public Class SqlDataAdapter
        Implements IDisposable

        Friend ReadOnly Inner As New Global.Npgsql.NpgsqlDataAdapter
        Public SelectCommand As SqlCommand
        Public UpdateCommand As SqlCommand

        Public Function Fill(ByVal LDataSet As DataSet) As Integer
            ' Without a SelectCommand this throws NullReferenceException; SqlDataAdapter throws
            ' InvalidOperationException.
            Inner.SelectCommand = SelectCommand.ToNpgsql()
            Return Inner.Fill(LDataSet)
        End Function

        Public Function Update(ByVal LDataSet As DataSet) As Integer
            If UpdateCommand IsNot Nothing Then Inner.UpdateCommand = UpdateCommand.ToNpgsql()
            Return Inner.Update(LDataSet)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class
End Namespace
