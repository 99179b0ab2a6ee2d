' Stands in for System.Data.SqlClient.SqlTransaction (SQL Server's client): hands on to Npgsql.
Namespace Global.System.Data.SqlClient
    Public Class SqlTransaction
        Friend ReadOnly Inner As Global.Npgsql.NpgsqlTransaction

        Friend Sub New(ByVal LInner As Global.Npgsql.NpgsqlTransaction)
            Inner = LInner
        End Sub

        Public Sub Commit()
            Inner.Commit()
        End Sub

        Public Sub Rollback()
            Inner.Rollback()
        End Sub
    End Class
End Namespace
