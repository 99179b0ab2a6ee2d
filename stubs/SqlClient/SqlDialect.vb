' Stands in for SQL Server itself, where PostgreSQL differs: maps the connection string, translates the
' parts of SQL Server's dialect that DorreTra sends and PostgreSQL lacks, and backs a database up.

Namespace Global.System.Data.SqlClient
    Friend Module SqlDialect
        Private Const Opts As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

        ' master's process list: net_address is the client's address without port, so every
        ' connection from one machine shares it.
        Private Const SysProcesses As String = "(select pid as spid, datid as dbid, coalesce(host(client_addr), 'local') as net_address, " &
            "coalesce(host(client_addr), 'local') as hostname, " &
            "case application_name when 'pg_dump' then 'BACKUP DATABASE' else upper(coalesce(state, '')) end as cmd from pg_stat_activity) sysprocesses"

        ' The database's files: its data folder and one log file (.ldf).
        Private Const SysFiles As String = "(select current_database()::text as name, 'base/' || oid as filename from pg_database where datname = current_database() " &
            "union all select current_database() || '_log', 'pg_wal/' || current_database() || '_log.ldf') sysfiles"

        ' data source = host[,port];Integrated Security=True;Initial catalog=db;Connect Timeout=n
        Friend Function MapConnectionString(ByVal LText As String) As String
            Dim LBuilder As New Global.Npgsql.NpgsqlConnectionStringBuilder
            For Each LPart As String In LText.Split(";"c)
                Dim LAt As Integer = LPart.IndexOf("="c)
                If LAt < 0 Then Continue For
                Dim LValue As String = LPart.Substring(LAt + 1).Trim
                ' Only these four keys are read. Others that SqlConnection accepts, such as User
                ' ID and Password, are dropped here, and a database name is folded to lower case.
                Select Case LPart.Substring(0, LAt).Trim.ToLower
                    Case "data source", "server"
                        Dim LHostPort() As String = LValue.Split(","c)
                        LBuilder.Host = LHostPort(0).Trim
                        If LHostPort.Length > 1 Then LBuilder.Port = CInt(LHostPort(1))
                    Case "initial catalog", "database"
                        LBuilder.Database = LValue.ToLower
                    Case "integrated security"
                        If LValue.ToLower = "true" Or LValue.ToLower = "sspi" Then LBuilder.Username = Environment.UserName
                    Case "connect timeout"
                        LBuilder.Timeout = CInt(LValue)
                End Select
            Next
            Return LBuilder.ConnectionString
        End Function

        Friend Function Translate(ByVal LSql As String) As String
            ' String literals are set aside as \1n\1 so that nothing inside them is changed.
            Dim LLiterals As New List(Of String)
            Dim s As String = Regex.Replace(LSql, "'(?:[^']|'')*'", Function(m As Match)
                                                                         LLiterals.Add(m.Value)
                                                                         Return ChrW(1) & (LLiterals.Count - 1) & ChrW(1)
                                                                     End Function)
            s = Regex.Replace(s, "\[([^\]]*)\]", Function(m As Match) """" & m.Groups(1).Value.ToLower & """")
            Dim LTop As Match = Regex.Match(s, "^\s*select\s+(distinct\s+)?top\s+(\d+)\s", Opts)
            ' Only a TOP n at the very start of the statement becomes LIMIT. A TOP in a subquery,
            ' or written as TOP (n), which SQL Server also takes, is left as it is.
            If LTop.Success Then s = "select " & LTop.Groups(1).Value & s.Substring(LTop.Length) & " limit " & LTop.Groups(2).Value
            s = Regex.Replace(s, "\bisnull\s*\(", "coalesce(", Opts)
            s = Regex.Replace(s, "\bgetdate\s*\(\s*\)", "localtimestamp", Opts)
            s = Regex.Replace(s, "@@spid\b", "pg_backend_pid()", Opts)
            s = ConvertStyles(s)
            ' update t set t.col = ...: PostgreSQL takes the SET columns unqualified.
            Dim LUpdate As Match = Regex.Match(s, "^(\s*update\s+(\w+)\s+set\s)(.*?)(\s(?:where|from)\s.*)?$", Opts)
            If LUpdate.Success Then s = LUpdate.Groups(1).Value & Regex.Replace(LUpdate.Groups(3).Value, "\b" & LUpdate.Groups(2).Value & "\.", "", Opts) & LUpdate.Groups(4).Value
            s = Regex.Replace(s, "\bdb_id\s*\(([^)]*)\)", "(select oid from pg_database where datname = lower($1))", Opts)
            s = Regex.Replace(s, "\bsysprocesses\b", SysProcesses, Opts)
            s = Regex.Replace(s, "\bsysfiles\b", SysFiles, Opts)
            s = Regex.Replace(s, "^\s*dbcc\s+shrinkfile\b.*$", "checkpoint", Opts)
            s = Regex.Replace(s, "^\s*exec\s+compactdatabase\b.*$", "vacuum full", Opts)
            Return Regex.Replace(s, ChrW(1) & "(\d+)" & ChrW(1), Function(m As Match) LLiterals(CInt(m.Groups(1).Value)))
        End Function

        ' convert(varchar(n), x, 100) gives "Dec 15 2026 11:59PM", style 101 "12/15/2026".
        Private Function ConvertStyles(ByVal s As String) As String
            Dim LFind As New Regex("\bconvert\s*\(", RegexOptions.IgnoreCase)
            Dim LAt As Match = LFind.Match(s)
            Do While LAt.Success
                Dim LArgs As New List(Of String), LDepth As Integer = 0, i As Integer = LAt.Index + LAt.Length, LStart As Integer = i
                Do
                    Select Case s(i)
                        Case "("c
                            LDepth += 1
                        Case ")"c
                            LDepth -= 1
                        Case ","c
                            If LDepth = 0 Then
                                LArgs.Add(s.Substring(LStart, i - LStart))
                                LStart = i + 1
                            End If
                    End Select
                    i += 1
                Loop Until LDepth < 0
                LArgs.Add(s.Substring(LStart, i - 1 - LStart))
                Dim LFormat As String = Nothing
                ' SQL Server pads style 100's day and hour with a space, while DD and HH12 pad
                ' them with a zero. Any other style is left as a convert call.
                If LArgs.Count = 3 AndAlso LArgs(2).Trim = "100" Then LFormat = "Mon DD YYYY HH12:MIAM"
                If LArgs.Count = 3 AndAlso LArgs(2).Trim = "101" Then LFormat = "MM/DD/YYYY"
                If LFormat IsNot Nothing Then s = s.Substring(0, LAt.Index) & "to_char(" & LArgs(1) & ", '" & LFormat & "')" & s.Substring(i)
                LAt = LFind.Match(s, LAt.Index + 1)
            Loop
            Return s
        End Function

        ' BACKUP DATABASE x TO DISK='path': pg_dump of x into that file.
        Friend Sub BackupDatabase(ByVal LConnection As SqlConnection, ByVal LDatabase As String, ByVal LPath As String)
            Dim LSettings As New Global.Npgsql.NpgsqlConnectionStringBuilder(LConnection.Inner.ConnectionString)
            Dim LInfo As New Diagnostics.ProcessStartInfo("pg_dump", String.Format("-h {0} -p {1} -U {2} -Fc -f ""{3}"" {4}",
                LSettings.Host, LSettings.Port, LSettings.Username, LPath.Replace("\", "/"), LDatabase.ToLower))
            LInfo.UseShellExecute = False
            LInfo.RedirectStandardError = True
            Using LDump As Diagnostics.Process = Diagnostics.Process.Start(LInfo)
                Dim LError As String = LDump.StandardError.ReadToEnd()
                LDump.WaitForExit()
                If LDump.ExitCode <> 0 Then Throw New InvalidOperationException("BACKUP DATABASE failed: " & LError)
            End Using
        End Sub
    End Module
End Namespace
