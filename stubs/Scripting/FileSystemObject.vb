' Stands in for the scripting runtime's Scripting.FileSystemObject, which GenDsn creates with
' CreateObject: only the calls GenDsn makes, on real files. A path with a drive letter maps to a
' folder under the working folder (C:\x\y is C/x/y), and missing folders are made as needed.
<System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")> _
Public Class FileSystemObject
    Public Function FileExists(ByVal FileSpec As String) As Boolean
        Return IO.File.Exists(HostPath(FileSpec))
    End Function

    Public Sub DeleteFile(ByVal FileSpec As String, Optional ByVal Force As Boolean = False)
        IO.File.Delete(HostPath(FileSpec))
    End Sub

    ' The writer's WriteLine and Close are the text stream calls GenDsn makes.
    Public Function CreateTextFile(ByVal FileName As String, Optional ByVal Overwrite As Boolean = True) As IO.StreamWriter
        Dim lPath As String = HostPath(FileName)
        If Not Overwrite AndAlso IO.File.Exists(lPath) Then Throw New IO.IOException("File already exists: " & FileName)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(lPath))
        Return New IO.StreamWriter(lPath, False)
    End Function

    Private Function HostPath(ByVal lPath As String) As String
        If lPath Like "[A-Za-z]:\*" Then lPath = lPath.Substring(0, 1) & lPath.Substring(2)
        Return IO.Path.GetFullPath(lPath.Replace("\", "/"))
    End Function
End Class
