' Runs caller-built SQL text against one of two shared connections, db or dbMaster, and returns
' readers, scalar numbers or dates, affected-row counts, or filled DataSets. Each method first
' reopens its connection through Connect or ConnectMaster when it is closed, then builds a
' SqlCommand that may be bound to a transaction the caller passes in. The Master region mirrors
' the first set method for method. An open reader keeps its connection busy, so callers close each
' one before running the next command on that connection, unless the connection allows multiple
' active result sets.
Imports System.Data.SqlClient
Public Class DataAccess
    '----------------METHOD TO RETURN A SET OF RECORDS FROM DATABASE---------------------------------------------------------------
    Public Function GetRecords(ByVal LstrSQL As String) As SqlDataReader
        ' Only a closed connection is reopened; a Broken or Connecting one is used as it is.
        If db.State = ConnectionState.Closed Then Connect()

        Dim LCMD As New SqlCommand(LstrSQL, db)
        ' The reader is handed back open, and the caller must close it; the connection itself
        ' stays open after that.
        Return LCMD.ExecuteReader
    End Function

    ''' <summary>
    ''' Use this overload while a transaction is pending on db, because SqlClient rejects a command
    ''' that lacks the transaction on such a connection. LTran must belong to db.
    ''' </summary>
    Public Function GetRecords(ByVal LstrSQL As String, ByRef LTran As SqlTransaction) As SqlDataReader
        If db.State = ConnectionState.Closed Then Connect()

        Dim LCMD As New SqlCommand(LstrSQL, db, LTran)
        Return LCMD.ExecuteReader
    End Function

    Public Function GetRecordsScalar(ByVal LstrSQL As String) As Long
        If db.State = ConnectionState.Closed Then Connect()

        Dim LCMD As New SqlCommand(LstrSQL, db)
        ' IIf evaluates every argument, so the SQL runs twice: once for the test and once for the
        ' value. DBNull gives 0, as a SUM over no rows does; no rows gives Nothing, which also
        ' converts to 0; a COUNT of 5 returns 5. A result that is not numeric fails the conversion
        ' to Long.
        Return IIf(IsDBNull(LCMD.ExecuteScalar), 0, LCMD.ExecuteScalar)
    End Function
    Public Function GetRecordsScalarDate(ByVal LstrSQL As String) As Date
        If db.State = ConnectionState.Closed Then Connect()

        Dim LCMD As New SqlCommand(LstrSQL, db)
        ' The first column of the first row must convert to Date; DBNull gives the empty date.
        Return IIf(IsDBNull(LCMD.ExecuteScalar), Nothing, LCMD.ExecuteScalar)
    End Function

    Public Function GetRecordsScalar(ByVal LstrSQL As String, ByRef LTran As SqlTransaction) As Long
        If db.State = ConnectionState.Closed Then Connect()

        Dim LCMD As New SqlCommand(LstrSQL, db, LTran)
        Return IIf(IsDBNull(LCMD.ExecuteScalar), 0, LCMD.ExecuteScalar)
    End Function

    Public Function InsertUpdateDeleteRecord(ByVal LstrSQL As String, Optional ByRef LRowsAffected As Long = 0) As Boolean
        If db.State = ConnectionState.Closed Then Connect()

        Dim LCMD As New SqlCommand(LstrSQL, db)
        ' ExecuteNonQuery returns the number of rows changed, or -1 for statements that report
        ' none, such as DDL or statements run with NOCOUNT on. An UPDATE that hits 3 rows returns
        ' True, while one that hits none or reports -1 returns False even though it succeeded.
        LRowsAffected = LCMD.ExecuteNonQuery
        Return LRowsAffected > 0
    End Function

    Public Function InsertUpdateDeleteRecord(ByVal LstrSQL As String, ByRef LTran As SqlTransaction, Optional ByRef LRowsAffected As Long = 0) As Boolean
        If db.State = ConnectionState.Closed Then Connect()

        Dim LCMD As New SqlCommand(LstrSQL, db, LTran)
        LRowsAffected = LCMD.ExecuteNonQuery
        Return LRowsAffected > 0
    End Function
    '------------------------------------------------------------------------------------------------------------------------------

    '----------------METHOD TO RETURN A SET OF RECORDS IN A GRID FROM DATABASE---------------------------------------------------------------
    Public Function GetRecordsGrid(ByVal LstrSQL As String) As DataSet
        Dim LDAC As New SqlDataAdapter
        Dim LDST As New DataSet

        If db.State = ConnectionState.Closed Then Connect()

        LDAC.SelectCommand = New SqlCommand(LstrSQL, db)
        ' Fill leaves the connection open because it was already open before the call. Each result
        ' set becomes a table named Table, Table1 and so on.
        LDAC.Fill(LDST)

        Return LDST
    End Function
    '---------------------------------------------------------------------------------------------

    '----------------METHOD TO PROCESS A SET OF RECORDS USING DATASET, DATAADAPTER---------------------------------------------------------------
    Public Function GetRecordsLocal(ByVal LstrSQL As String, ByRef LDAC As SqlDataAdapter) As DataSet
        Dim LDST As New DataSet
        If db.State = ConnectionState.Closed Then Connect()

        ' Setting SelectCommand on the caller's adapter leaves that adapter holding this query for
        ' the caller to reuse. LDAC must not be Nothing.
        LDAC.SelectCommand = New SqlCommand(LstrSQL, db)
        LDAC.Fill(LDST)

        Return LDST
    End Function

    Public Function GetRecordsLocal(ByVal LstrSQL As String, ByRef LDAC As SqlDataAdapter, ByRef LTran As SqlTransaction) As DataSet
        Dim LDST As New DataSet
        If db.State = ConnectionState.Closed Then Connect()

        LDAC.SelectCommand = New SqlCommand(LstrSQL, db, LTran)
        LDAC.Fill(LDST)

        Return LDST
    End Function
    '-----------------------------------------------------------------------------------------------------------------------

#Region "MasterDB"
    Public Function GetRecordsMaster(ByVal LstrSQL As String) As SqlDataReader
        ' Uses the same pattern as the methods above, but against dbMaster. Any transaction passed
        ' to the overloads below must belong to dbMaster.
        If dbMaster.State = ConnectionState.Closed Then ConnectMaster()

        Dim LCMD As New SqlCommand(LstrSQL, dbMaster)
        Return LCMD.ExecuteReader
    End Function

    Public Function GetRecordsMaster(ByVal LstrSQL As String, ByRef LTran As SqlTransaction) As SqlDataReader
        If dbMaster.State = ConnectionState.Closed Then ConnectMaster()

        Dim LCMD As New SqlCommand(LstrSQL, dbMaster, LTran)
        Return LCMD.ExecuteReader
    End Function
    Public Function GetRecordsScalarMaster(ByVal LstrSQL As String) As Long
        If dbMaster.State = ConnectionState.Closed Then ConnectMaster()

        Dim LCMD As New SqlCommand(LstrSQL, dbMaster)
        ' Like GetRecordsScalar, this runs the SQL twice and maps DBNull and an empty result to 0.
        Return IIf(IsDBNull(LCMD.ExecuteScalar), 0, LCMD.ExecuteScalar)
    End Function

    Public Function GetRecordsScalarMaster(ByVal LstrSQL As String, ByRef LTran As SqlTransaction) As Long
        If dbMaster.State = ConnectionState.Closed Then ConnectMaster()

        Dim LCMD As New SqlCommand(LstrSQL, dbMaster, LTran)
        Return IIf(IsDBNull(LCMD.ExecuteScalar), 0, LCMD.ExecuteScalar)
    End Function

    Public Function InsertUpdateDeleteRecordMaster(ByVal LstrSQL As String, Optional ByRef LRowsAffected As Long = 0) As Boolean
        If dbMaster.State = ConnectionState.Closed Then ConnectMaster()

        Dim LCMD As New SqlCommand(LstrSQL, dbMaster)
        LRowsAffected = LCMD.ExecuteNonQuery
        Return LRowsAffected > 0
    End Function

    Public Function InsertUpdateDeleteRecordMaster(ByVal LstrSQL As String, ByRef LTran As SqlTransaction, Optional ByRef LRowsAffected As Long = 0) As Boolean
        If dbMaster.State = ConnectionState.Closed Then ConnectMaster()

        Dim LCMD As New SqlCommand(LstrSQL, dbMaster, LTran)
        LRowsAffected = LCMD.ExecuteNonQuery
        Return LRowsAffected > 0
    End Function

    Public Function GetRecordsGridMaster(ByVal LstrSQL As String) As DataSet
        Dim LDAC As New SqlDataAdapter
        Dim LDST As New DataSet

        If dbMaster.State = ConnectionState.Closed Then ConnectMaster()


        LDAC.SelectCommand = New SqlCommand(LstrSQL, dbMaster)
        ' Each result set is filled into its own table, and dbMaster stays open afterwards.
        LDAC.Fill(LDST)

        Return LDST
    End Function

    Public Function GetRecordsLocalMaster(ByVal LstrSQL As String, ByRef LDAC As SqlDataAdapter) As DataSet
        Dim LDST As New DataSet
        If dbMaster.State = ConnectionState.Closed Then ConnectMaster()

        LDAC.SelectCommand = New SqlCommand(LstrSQL, dbMaster)
        LDAC.Fill(LDST)

        Return LDST
    End Function

    Public Function GetRecordsLocalMaster(ByVal LstrSQL As String, ByRef LDAC As SqlDataAdapter, ByRef LTran As SqlTransaction) As DataSet
        Dim LDST As New DataSet
        If dbMaster.State = ConnectionState.Closed Then ConnectMaster()

        LDAC.SelectCommand = New SqlCommand(LstrSQL, dbMaster, LTran)
        LDAC.Fill(LDST)

        Return LDST
    End Function
#End Region
End Class
