' Part of the SQL Server stand-in (with stubs/sqlserver/tsql.sql): the T-SQL that the code sends
' and that can't be a PostgreSQL function, operator or domain, rewritten here before the OleDb
' stand-in hands a command to PostgreSQL: "?" markers, [bracketed] names, a number run into a word
' ("=1Order By"), table hints such as
' WITH(TABLOCKX,HOLDLOCK) (an exclusive table lock inside a transaction), DateAdd(Month,...),
' CONVERT(DATETIME,CONVERT(VARCHAR(10),x,111)) and Cast(... As datetime). BACKUP DATABASE ... TO
' DISK and RESTORE FILELISTONLY / DATABASE ... FROM DISK are carried out with pg_dump and
' pg_restore on this machine.
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class SqlServerText

        Private Const Opts As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

        ''' <summary>The PostgreSQL text of a T-SQL command: markers becomes @p1, @p2 ...; the tables
        ''' that a hint locks exclusively are added to locks.</summary>
        Friend Shared Function Translate(ByVal sql As String, ByRef markers As Integer, ByVal locks As List(Of String)) As String
            Dim sb As New Text.StringBuilder()
            Dim i As Integer = 0
            markers = 0
            sql = If(sql, "")
            While i < sql.Length
                Dim ch As Char = sql(i)
                If ch = "'"c OrElse ch = """"c Then
                    Dim j As Integer = EndOfQuoted(sql, i)
                    sb.Append(sql, i, j - i)
                    i = j
                ElseIf ch = "-"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "-"c Then
                    Dim j As Integer = sql.IndexOf(vbLf, i)
                    If j < 0 Then j = sql.Length
                    sb.Append(sql, i, j - i)
                    i = j
                ElseIf ch = "?"c Then
                    markers += 1
                    sb.Append("@p").Append(markers)
                    i += 1
                ElseIf ch = "["c AndAlso sql.IndexOf("]"c, i) > 0 Then
                    Dim j As Integer = sql.IndexOf("]"c, i)
                    Dim name As String = sql.Substring(i + 1, j - i - 1)
                    If Regex.IsMatch(name, "^[A-Za-z_][A-Za-z0-9_]*$") Then sb.Append(name) Else sb.Append("""").Append(name.Replace("""", """""")).Append("""")
                    i = j + 1
                ElseIf Char.IsDigit(ch) AndAlso (i = 0 OrElse Not IsWordChar(sql(i - 1))) Then
                    ' A number ends where SQL Server ends it: "Part_Seq_No=1Order By" is "1 Order By".
                    Dim n As Match = Number.Match(sql, i)
                    sb.Append(n.Value)
                    i += n.Length
                    If i < sql.Length AndAlso IsWordChar(sql(i)) Then sb.Append(" "c)
                Else
                    sb.Append(ch)
                    i += 1
                End If
            End While
            Dim s As String = sb.ToString()

            ' Table hints: "P_BankChalan WITH(TABLOCKX,HOLDLOCK)".
            s = Replace(s, "\b([A-Za-z_][A-Za-z0-9_.]*)\s+WITH\s*\(\s*((?:TABLOCKX|TABLOCK|HOLDLOCK|NOLOCK|ROWLOCK|UPDLOCK|XLOCK|PAGLOCK|READPAST|READUNCOMMITTED|SERIALIZABLE)(?:\s*,\s*(?:TABLOCKX|TABLOCK|HOLDLOCK|NOLOCK|ROWLOCK|UPDLOCK|XLOCK|PAGLOCK|READPAST|READUNCOMMITTED|SERIALIZABLE))*)\s*\)",
                Function(m)
                    If Regex.IsMatch(m.Groups(2).Value, "TABLOCKX|XLOCK", RegexOptions.IgnoreCase) AndAlso Not locks.Contains(m.Groups(1).Value) Then locks.Add(m.Groups(1).Value)
                    Return m.Groups(1).Value
                End Function)
            ' Style 111 is yyyy/mm/dd: the conversion keeps the day and drops the time.
            s = Replace(s, "\bCONVERT\s*\(\s*DATETIME\s*,\s*CONVERT\s*\(\s*VARCHAR\s*\(\s*10\s*\)\s*,\s*([^,()]+?(?:\([^()]*\))?)\s*,\s*111\s*\)\s*\)",
                Function(m) "CAST(CAST(" & m.Groups(1).Value & " AS date) AS timestamp)")
            ' The date part is a keyword in T-SQL; dateadd(text, integer, timestamp) is in tsql.sql.
            s = Replace(s, "\bDATEADD\s*\(\s*([A-Za-z]+)\s*,", Function(m) "DateAdd('" & m.Groups(1).Value & "',")
            Return CastAsDatetime(s)
        End Function

        ''' <summary>A number as SQL Server reads it: 0x1F (binary), 12, 1.5, 1e5, 1E+5.</summary>
        Private Shared ReadOnly Number As New Regex("\G(?:0x[0-9A-F]*|[0-9]+(?:\.[0-9]*)?(?:E[+-]?[0-9]+)?)", RegexOptions.IgnoreCase)

        Private Shared Function IsWordChar(ByVal c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c OrElse c = "$"c
        End Function

        ''' <summary>Cast(x As datetime) becomes tsql_datetime(x) (tsql.sql), which reads dates the
        ''' way SQL Server does, e.g. "      2026-         3-1" made by Str().</summary>
        Private Shared Function CastAsDatetime(ByVal s As String) As String
            Dim limit As Integer = s.Length
            Do
                Dim masked As String = Mask(s)
                Dim found As Match = Nothing
                For Each m As Match In Regex.Matches(masked.Substring(0, limit), "\bCAST\s*\(", RegexOptions.IgnoreCase)
                    found = m
                Next
                If found Is Nothing Then Return s
                limit = found.Index
                Dim open As Integer = found.Index + found.Length - 1
                Dim depth As Integer = 0, asAt As Integer = -1, close As Integer = -1
                For k As Integer = open To masked.Length - 1
                    If masked(k) = "("c Then depth += 1
                    If masked(k) = ")"c Then depth -= 1
                    If depth = 0 Then close = k : Exit For
                    If depth = 1 AndAlso k + 3 < masked.Length AndAlso Char.IsWhiteSpace(masked(k)) AndAlso Char.IsWhiteSpace(masked(k + 3)) AndAlso
                        String.Compare(masked, k + 1, "as", 0, 2, StringComparison.OrdinalIgnoreCase) = 0 Then asAt = k
                Next
                If close < 0 OrElse asAt < 0 Then Continue Do
                If masked.Substring(asAt + 3, close - asAt - 3).Trim().ToLowerInvariant() <> "datetime" Then Continue Do
                s = s.Substring(0, found.Index) & "tsql_datetime(" & s.Substring(open + 1, asAt - open - 1) & ")" & s.Substring(close + 1)
            Loop
        End Function

        ''' <summary>Applies a rewrite to the text outside quoted strings.</summary>
        Private Shared Function Replace(ByVal s As String, ByVal pattern As String, ByVal rewrite As Func(Of Match, String)) As String
            Dim masked As String = Mask(s)
            Dim ms As MatchCollection = Regex.Matches(masked, pattern, Opts)
            For k As Integer = ms.Count - 1 To 0 Step -1
                Dim m As Match = Regex.Match(s.Substring(ms(k).Index, ms(k).Length), pattern, Opts)
                s = s.Substring(0, ms(k).Index) & rewrite(m) & s.Substring(ms(k).Index + ms(k).Length)
            Next
            Return s
        End Function

        ''' <summary>The text with the insides of quoted strings blanked, of the same length.</summary>
        Private Shared Function Mask(ByVal s As String) As String
            Dim c() As Char = s.ToCharArray()
            Dim i As Integer = 0
            While i < s.Length
                If s(i) = "'"c Then
                    Dim j As Integer = EndOfQuoted(s, i)
                    For k As Integer = i + 1 To j - 2
                        c(k) = "_"c
                    Next
                    i = j
                Else
                    i += 1
                End If
            End While
            Return New String(c)
        End Function

        Private Shared Function EndOfQuoted(ByVal s As String, ByVal start As Integer) As Integer
            Dim q As Char = s(start)
            Dim i As Integer = start + 1
            While i < s.Length
                If s(i) = q Then
                    If i + 1 < s.Length AndAlso s(i + 1) = q Then
                        i += 2
                        Continue While
                    End If
                    Return i + 1
                End If
                i += 1
            End While
            Return s.Length
        End Function

        Private Const DbName As String = "(\[(?:[^\]]|\]\])+\]|""[^""]+""|[A-Za-z_][A-Za-z0-9_$]*)"
        Private Const DiskFile As String = "DISK\s*=\s*N?'((?:[^']|'')*)'"

        ''' <summary>Carries out BACKUP DATABASE / RESTORE on this machine; False for other SQL.</summary>
        Friend Shared Function RunBackupOrRestore(ByVal sql As String, ByVal conn As OleDbConnection) As Boolean
            Dim text As String = If(sql, "").Trim().TrimEnd(";"c)
            Dim m As Match = Regex.Match(text, "^BACKUP\s+DATABASE\s+" & DbName & "\s+TO\s+" & DiskFile & "(\s+WITH\s+.*)?$", Opts)
            If m.Success Then
                Dim db As String = ExistingDatabase(conn, Unquote(m.Groups(1).Value))
                If db Is Nothing Then Throw New InvalidOperationException("Could not locate entry in sysdatabases for database '" & Unquote(m.Groups(1).Value) & "'. BACKUP DATABASE is terminating abnormally.")
                RunTool(conn, "pg_dump", {"--format=custom", "--no-owner", "--no-privileges", "--file=" & LocalPath(m.Groups(2).Value), "--dbname=" & db})
                Return True
            End If
            m = Regex.Match(text, "^RESTORE\s+FILELISTONLY\s+FROM\s+" & DiskFile & "(\s+WITH\s+.*)?$", Opts)
            If m.Success Then
                RunTool(conn, "pg_restore", {"--list", LocalPath(m.Groups(1).Value)})
                Return True
            End If
            m = Regex.Match(text, "^RESTORE\s+DATABASE\s+" & DbName & "\s+FROM\s+" & DiskFile & "(\s+WITH\s+.*)?$", Opts)
            If m.Success Then
                ' The files named by WITH MOVE are where SQL Server keeps the data; PostgreSQL
                ' keeps it in its own folder.
                Dim name As String = Unquote(m.Groups(1).Value)
                Dim db As String = ExistingDatabase(conn, name)
                If db Is Nothing Then
                    db = name
                    Using c As New Global.Npgsql.NpgsqlConnection(conn.PgSettings.ConnectionString)
                        c.Open()
                        Using cmd As New Global.Npgsql.NpgsqlCommand("CREATE DATABASE """ & db.Replace("""", """""") & """", c)
                            cmd.ExecuteNonQuery()
                        End Using
                    End Using
                End If
                RunTool(conn, "pg_restore", {"--clean", "--if-exists", "--no-owner", "--no-privileges", "--single-transaction", "--exit-on-error", "--dbname=" & db, LocalPath(m.Groups(2).Value)})
                ' pg_restore makes the types (citext ...) anew, under new ids. Npgsql keeps the old
                ' ones for the connection string the program uses for that database: reloaded here,
                ' and its pooled connections take them up when they open again.
                Dim cs As New Global.System.Data.Common.DbConnectionStringBuilder() With {.ConnectionString = conn.ConnectionString}
                cs("Initial Catalog") = db
                Using c As New Global.Npgsql.NpgsqlConnection(OleDbConnection.PgConnectionString(cs.ConnectionString))
                    c.Open()
                    c.ReloadTypes()
                End Using
                Return True
            End If
            Return False
        End Function

        Private Shared Function Unquote(ByVal name As String) As String
            If name.StartsWith("[") Then Return name.Substring(1, name.Length - 2).Replace("]]", "]")
            If name.StartsWith("""") Then Return name.Substring(1, name.Length - 2)
            Return name
        End Function

        ''' <summary>The database of that name, found without regard to case as SQL Server does.</summary>
        Private Shared Function ExistingDatabase(ByVal conn As OleDbConnection, ByVal name As String) As String
            Using cmd As New Global.Npgsql.NpgsqlCommand("SELECT datname FROM pg_database WHERE lower(datname) = lower(@n) ORDER BY datname = @n DESC LIMIT 1", conn.Pg)
                cmd.Parameters.AddWithValue("n", name)
                Return TryCast(cmd.ExecuteScalar(), String)
            End Using
        End Function

        ''' <summary>A path of this machine for a Windows-style one (C:\Backup\x.bak -> /Backup/x.bak).</summary>
        Private Shared Function LocalPath(ByVal file As String) As String
            file = file.Replace("''", "'")
            If Global.System.IO.Path.DirectorySeparatorChar = "/"c Then
                file = file.Replace("\", "/")
                If Regex.IsMatch(file, "^[A-Za-z]:/") Then file = file.Substring(2)
            End If
            Return file
        End Function

        Private Shared Sub RunTool(ByVal conn As OleDbConnection, ByVal tool As String, ByVal args() As String)
            Dim s = conn.PgSettings
            Dim all As New List(Of String) From {"--host=" & s.Host, "--port=" & s.Port, "--username=" & s.Username, "--no-password"}
            all.AddRange(args)
            Dim psi As New Global.System.Diagnostics.ProcessStartInfo(tool) With {
                .UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True}
            psi.Arguments = String.Join(" ", all.ConvertAll(Function(a) """" & a.Replace("\", "\\").Replace("""", "\""") & """"))
            psi.EnvironmentVariables("PGPASSWORD") = If(s.Password, "")
            Using p = Global.System.Diagnostics.Process.Start(psi)
                Dim output = p.StandardOutput.ReadToEndAsync()
                Dim errors As String = p.StandardError.ReadToEnd()
                p.WaitForExit()
                output.Wait()
                If p.ExitCode <> 0 Then Throw New InvalidOperationException(errors.Trim())
            End Using
        End Sub
    End Class
End Namespace
