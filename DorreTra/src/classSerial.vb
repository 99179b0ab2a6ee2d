Module classSerial
    ''' <summary>
    ''' Returns the same fixed string for any input; neither argument is read.
    ''' </summary>
    Function EncryptDecrypt(ByVal lPass As String, ByVal Ltype As String) As String
        Return "DEFAULT"
    End Function

    Public Sub DorreTraFTPSettings()

    End Sub

    Public Sub PickSerial(ByVal mCtr As Integer, ByVal aa As Integer, ByVal LCompname As String, ByVal lCompname1 As String, ByVal mWextnd As String)

    End Sub

    Public Sub PickWarStatus(ByVal aa As Integer, ByVal LCompname As String, ByVal lCompname1 As String)

    End Sub

    ''' <summary>
    ''' Hands the counter and warranty marks that the maintenance passwords set in control on to the
    ''' serial and warranty checks; it refuses no login.
    ''' </summary>
    Public Sub CheckVersion()
        Dim mReader As SqlClient.SqlDataReader = gClsDA.GetRecords("Select ctr,wextnd,compname1 from control")
        While mReader.Read
            PickSerial(Val(mReader("ctr").ToString), 0, gCompName, mReader("compname1").ToString, mReader("wextnd").ToString)
            PickWarStatus(0, gCompName, mReader("compname1").ToString)
        End While
        mReader.Close()
    End Sub
End Module
