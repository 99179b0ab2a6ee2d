' Stands in for System.Data.SqlClient.SqlCommandBuilder (SQL Server's client): Npgsql's command builder
' writes the update command for the adapter's select.
Namespace Global.System.Data.SqlClient
    Public Class SqlCommandBuilder
        Implements IDisposable

        Private mInner As Global.Npgsql.NpgsqlCommandBuilder

        Public WriteOnly Property DataAdapter() As SqlDataAdapter
            Set(ByVal value As SqlDataAdapter)
                mInner = New Global.Npgsql.NpgsqlCommandBuilder(value.Inner)
            End Set
        End Property

        Public Function GetUpdateCommand() As SqlCommand
            Return New SqlCommand(mInner.GetUpdateCommand())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If mInner IsNot Nothing Then mInner.Dispose()
            mInner = Nothing
        End Sub
    End Class
End Namespace
