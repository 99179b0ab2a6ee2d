' Stands in for System.Data.SqlClient.SqlDataReader (SQL Server's client): hands on to Npgsql's reader.
' Column names are looked up without regard to case, since PostgreSQL folds them to lower case.
Namespace Global.System.Data.SqlClient
    Public Class SqlDataReader
        Private ReadOnly mInner As Global.Npgsql.NpgsqlDataReader

        Friend Sub New(ByVal LInner As Global.Npgsql.NpgsqlDataReader)
            mInner = LInner
        End Sub

        Public Function Read() As Boolean
            Return mInner.Read()
        End Function

        Public Sub Close()
            mInner.Close()
        End Sub

        Public ReadOnly Property HasRows() As Boolean
            Get
                Return mInner.HasRows
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal LOrdinal As Integer) As Object
            Get
                Return mInner.GetValue(LOrdinal)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal LName As String) As Object
            Get
                For LOrdinal As Integer = 0 To mInner.FieldCount - 1
                    If String.Equals(mInner.GetName(LOrdinal), LName, StringComparison.OrdinalIgnoreCase) Then Return mInner.GetValue(LOrdinal)
                Next
                Throw New IndexOutOfRangeException(LName)
            End Get
        End Property

        ' As SQL Server's reader does, copies at most what the value holds and returns that count.
        Public Function GetBytes(ByVal LOrdinal As Integer, ByVal LDataIndex As Long, ByVal LBuffer() As Byte, ByVal LBufferIndex As Integer, ByVal LLength As Integer) As Long
            Dim LData() As Byte = CType(mInner.GetValue(LOrdinal), Byte())
            If LBuffer Is Nothing Then Return LData.Length
            Dim LCount As Integer = CInt(Math.Max(0, Math.Min(LLength, LData.Length - LDataIndex)))
            Array.Copy(LData, LDataIndex, LBuffer, LBufferIndex, LCount)
            Return LCount
        End Function
    End Class
End Namespace
