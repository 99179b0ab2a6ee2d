' Stands in for System.Data.SqlClient.SqlCommand (SQL Server's client): the statement is translated
' from SQL Server's dialect (SqlDialect) and run by Npgsql; BACKUP DATABASE runs pg_dump.

Namespace Global.System.Data.SqlClient
    Public Class SqlCommand
        Implements IDisposable

        Private ReadOnly mText As String
        Private ReadOnly mConnection As SqlConnection
        Private ReadOnly mTransaction As SqlTransaction
        Private ReadOnly mNative As Global.Npgsql.NpgsqlCommand
        Public ReadOnly Parameters As New SqlParameterCollection

        Public Sub New(ByVal LText As String, ByVal LConnection As SqlConnection, Optional ByVal LTransaction As SqlTransaction = Nothing)
            mText = LText
            mConnection = LConnection
            mTransaction = LTransaction
        End Sub

        ' A command that Npgsql built itself (SqlCommandBuilder) is run as it is.
        Friend Sub New(ByVal LNative As Global.Npgsql.NpgsqlCommand)
            mNative = LNative
        End Sub

        Friend Function ToNpgsql() As Global.Npgsql.NpgsqlCommand
            If mNative IsNot Nothing Then Return mNative
            Dim LCmd As New Global.Npgsql.NpgsqlCommand(SqlDialect.Translate(mText), mConnection.Inner)
            If mTransaction IsNot Nothing Then LCmd.Transaction = mTransaction.Inner
            For Each LParameter As SqlParameter In Parameters
                ' A parameter whose Value is Nothing goes as DBNull here, whereas SQL Server's
                ' client sends it as not supplied, so the server refuses the statement.
                LCmd.Parameters.AddWithValue(LParameter.ParameterName, If(LParameter.Value, DBNull.Value))
            Next
            Return LCmd
        End Function

        Public Function ExecuteReader() As SqlDataReader
            Return New SqlDataReader(ToNpgsql().ExecuteReader())
        End Function

        Public Function ExecuteScalar() As Object
            Return ToNpgsql().ExecuteScalar()
        End Function

        Public Function ExecuteNonQuery() As Integer
            Dim LBackup As Match = Regex.Match(mText, "^\s*backup\s+database\s+\[?(\w+)\]?\s+to\s+disk\s*=\s*'((?:[^']|'')*)'", RegexOptions.IgnoreCase)
            If LBackup.Success Then
                SqlDialect.BackupDatabase(mConnection, LBackup.Groups(1).Value, LBackup.Groups(2).Value.Replace("''", "'"))
                Return -1
            End If
            Return ToNpgsql().ExecuteNonQuery()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
