''' <summary>
''' The tests' view of the database stand-in: resets it to the seed and reads values with psql, apart
''' from the program's own data access.
''' </summary>
Public Module Db
    Public ReadOnly Root As String = FindRoot()

    Private Function FindRoot() As String
        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.Directory.Exists(IO.Path.Combine(Folder, "stubs"))
            Folder = IO.Path.GetDirectoryName(Folder.TrimEnd("/"c))
        Loop
        Return Folder
    End Function

    ''' <summary>Runs a program to its end and returns what it printed.</summary>
    Public Function Shell(ByVal Program As String, ByVal Arguments As String, Optional ByVal Folder As String = Nothing) As String
        Dim Info As New ProcessStartInfo(Program, Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = If(Folder, Root)}
        Using Run As Process = Process.Start(Info)
            Dim Output As String = Run.StandardOutput.ReadToEnd()
            If Not Run.WaitForExit(120000) Then Run.Kill()
            Return Output.Trim()
        End Using
    End Function

    Public Sub Reset()
        DeclarationAndConnect.db.Close()
        DeclarationAndConnect.dbMaster.Close()
        Shell("bash", "stubs/sqlserver/start.sh --reset")
        gDBaseName = "parking"
        ' As after the seeded MASTER's login, for the tests that do not log in themselves.
        gUser = "MASTER"
        gMasterRights = "Y"
    End Sub

    ''' <summary>A drawn picture of one colour, as an SQL bytea literal for a stored camera frame.</summary>
    Public Function Picture(ByVal Colour As Color) As String
        Using Frame As New Bitmap(32, 24), Stream As New IO.MemoryStream
            Graphics.FromImage(Frame).Clear(Colour)
            Frame.Save(Stream, Imaging.ImageFormat.Png)
            Return "decode('" & BitConverter.ToString(Stream.ToArray).Replace("-", "") & "','hex')"
        End Using
    End Function

    ''' <summary>Runs SQL with psql against the server and database that ServerName.txt names.</summary>
    Public Function Value(ByVal Sql As String) As String
        Dim Server() As String = IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ServerName.txt"))
        Dim HostPort() As String = Server(0).Split(","c)
        Return Shell("psql", "-h " & HostPort(0) & " -p " & HostPort(1) & " -d " & Server(1) & " -tAc """ & Sql & """")
    End Function
End Module
