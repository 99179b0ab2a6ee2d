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
End Module
