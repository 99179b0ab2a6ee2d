' Stands in for System.Data.SqlClient.SqlConnection (SQL Server's client): the SQL Server connection
' string is mapped to PostgreSQL's and each call is handed on to Npgsql.
Namespace Global.System.Data.SqlClient
    Public Class SqlConnection
        Friend ReadOnly Inner As New Global.Npgsql.NpgsqlConnection
        Private mConnectionString As String

        Public Property ConnectionString() As String
            Get
                Return mConnectionString
            End Get
            Set(ByVal value As String)
                mConnectionString = value
                Inner.ConnectionString = SqlDialect.MapConnectionString(value)
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Function BeginTransaction() As SqlTransaction
            Return New SqlTransaction(Inner.BeginTransaction())
        End Function
    End Class
End Namespace
