' Stand-in for Microsoft SQL Server used by calvaTix on machines where SQL Server cannot run.
' Program.vb: settings, the fresh database (citext, compat.sql, db/*.sql in name order) and the listener.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Npgsql

Public Module Settings
    Public Port As Integer = 1433
    Public DbName As String = "calvaTix"
    Public DbDir As String = ""
    Public PgHost As String = "127.0.0.1"
    Public PgPort As Integer = 5432
    Public PgUser As String = "calvatix"
    Public PgPassword As String = "calvatix"
    Public Verbose As Boolean = False
    Public DbNames As New Dictionary(Of String, String)(StringComparer.Ordinal)
    ' per table, view and function (unqualified name): its column names as its own definition in db/ writes them
    Public ObjNames As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Schemas As String() = {"alm", "prov", "regrep", "ccp", "srv", "vtas", "logs", "sat", "cli"}

    Public ErrorLog As String
    Private ReadOnly _logLock As New Object()

    ' Every failing statement (T-SQL, its rewriting, the error) goes to ERROR_LOG, so gaps in the rewriting show.
    Public Sub LogError(text As String)
        If String.IsNullOrEmpty(ErrorLog) Then Return
        Try
            SyncLock _logLock
                IO.File.AppendAllText(ErrorLog, DateTime.Now.ToString("HH:mm:ss") & " " & text & vbLf)
            End SyncLock
        Catch
        End Try
    End Sub

    Public ReadOnly Property PgDatabase As String
        Get
            Return DbName.ToLowerInvariant()
        End Get
    End Property

    Public Function PgConnectionString(db As String) As String
        Dim b As New NpgsqlConnectionStringBuilder With {
            .Host = PgHost, .Port = PgPort, .Username = PgUser, .Password = PgPassword, .Database = db,
            .SearchPath = "public," & String.Join(",", Schemas), .IncludeErrorDetail = True, .Pooling = False,
            .CommandTimeout = 0, .Timeout = 30}
        Return b.ConnectionString
    End Function
End Module

Public Module Program
    Private Function Env(name As String, def As String) As String
        Dim v = Environment.GetEnvironmentVariable(name)
        Return If(String.IsNullOrEmpty(v), def, v)
    End Function

    Public Function Main(args As String()) As Integer
        If args.Length > 0 AndAlso args(0) = "--rewrite" Then
            ' prints the PostgreSQL form of the T-SQL batch read from standard input
            Dim rw As New TSqlRewriter()
            For Each st In rw.Rewrite(Console.In.ReadToEnd())
                Console.WriteLine(If(st.Sql, st.Kind.ToString() & " " & st.ProcName) & ";")
            Next
            Return 0
        End If
        Settings.Port = CInt(Env("PORT", "1433"))
        Settings.DbName = Env("DBNAME", "calvaTix")
        Settings.PgHost = Env("PGHOST", Settings.PgHost)
        Settings.PgPort = CInt(Env("PGPORT", "5432"))
        Settings.PgUser = Env("PGUSER", Settings.PgUser)
        Settings.PgPassword = Env("PGPASSWORD", Settings.PgPassword)
        Settings.Verbose = Env("VERBOSE", "") <> ""
        Settings.ErrorLog = Env("ERROR_LOG", Path.Combine(Path.GetTempPath(), "sqlserver-standin-" & Env("DBNAME", "calvaTix").ToLowerInvariant() & ".log"))
        Dim here = AppContext.BaseDirectory
        Settings.DbDir = Env("DB_DIR", Path.GetFullPath(Path.Combine(here, "..", "..", "..", "..", "db")))
        For Each a In args
            Dim kv = a.TrimStart("-"c).Split("="c, 2)
            If kv.Length <> 2 Then Continue For
            Select Case kv(0).ToLowerInvariant()
                Case "port" : Settings.Port = CInt(kv(1))
                Case "dbname", "db" : Settings.DbName = kv(1)
                Case "db_dir", "dbdir" : Settings.DbDir = kv(1)
            End Select
        Next
        Dim compat = Env("COMPAT_SQL", Path.Combine(here, "compat.sql"))

        Try
            CreateDatabase(compat)
        Catch ex As DbFileError
            Console.Error.WriteLine(ex.Message)
            Return 1
        Catch ex As Exception
            Console.Error.WriteLine("could not prepare the database: " & ex.Message)
            Return 1
        End Try

        ' Only the loopback address is bound here, so no other machine can connect, unlike SQL
        ' Server, which can listen on every network interface.
        Dim listener As New TcpListener(IPAddress.Loopback, Settings.Port)
        Try
            listener.Start()
        Catch ex As SocketException
            Console.Error.WriteLine("cannot listen on 127.0.0.1:" & Settings.Port & ": " & ex.Message)
            Return 1
        End Try
        Console.WriteLine("listening on 127.0.0.1:" & Settings.Port & " (database " & Settings.PgDatabase & ", failing statements in " & Settings.ErrorLog & ")")
        Console.Out.Flush()
        Do
            Dim c = listener.AcceptTcpClient()
            Dim s As New Session(c)
            Dim t As New Thread(AddressOf s.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Function

    Private Class DbFileError
        Inherits Exception
        Public Sub New(msg As String)
            MyBase.New(msg)
        End Sub
    End Class

    Private Sub CreateDatabase(compatPath As String)
        Dim db = Settings.PgDatabase
        Using c As New NpgsqlConnection(Settings.PgConnectionString("postgres"))
            c.Open()
            ' Every start drops the database and rebuilds it from compat.sql and the db files, so
            ' nothing written through it outlives the process, whereas SQL Server keeps its
            ' databases between restarts.
            Using cmd As New NpgsqlCommand("DROP DATABASE IF EXISTS """ & db & """ WITH (FORCE)", c)
                cmd.ExecuteNonQuery()
            End Using
            ' The C collation compares text code point by code point, so case matters, unlike SQL
            ' Server's usual case-insensitive default collation.
            Using cmd As New NpgsqlCommand("CREATE DATABASE """ & db & """ TEMPLATE template0 ENCODING 'UTF8' LC_COLLATE 'C.UTF-8' LC_CTYPE 'C.UTF-8'", c)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Using c As New NpgsqlConnection(Settings.PgConnectionString(db))
            c.Open()
            ' a function may name tables that a later file creates
            Dim init = "SET check_function_bodies = off; CREATE EXTENSION IF NOT EXISTS citext;" & String.Join("", Settings.Schemas.Select(Function(s) "CREATE SCHEMA IF NOT EXISTS " & s & ";"))
            Using cmd As New NpgsqlCommand(init, c)
                cmd.ExecuteNonQuery()
            End Using
            ApplyFile(c, compatPath)
            If Directory.Exists(Settings.DbDir) Then
                Dim files = Directory.GetFiles(Settings.DbDir, "*.sql").OrderBy(Function(f) Path.GetFileName(f), StringComparer.Ordinal).ToList()
                For Each f In files
                    CollectNames(ApplyFile(c, f))
                Next
                Console.WriteLine("applied " & files.Count & " file(s) of " & Settings.DbDir)
            Else
                Console.WriteLine("no db folder at " & Settings.DbDir & ": empty database")
            End If
            c.ReloadTypes() ' citext and the db files' types, for every later connection
        End Using
    End Sub

    ' Returns the file's statements (start offset, text).
    Private Function ApplyFile(c As NpgsqlConnection, f As String) As List(Of Tuple(Of Integer, String))
        Dim text = File.ReadAllText(f)
        Dim stmts = SplitPgScript(text)
        For Each st In stmts
            Try
                Using cmd As New NpgsqlCommand(st.Item2, c)
                    cmd.CommandTimeout = 0
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As PostgresException
                Dim lineNo = text.Substring(0, st.Item1).Count(Function(ch) ch = vbLf(0)) + 1
                If ex.Position > 0 Then lineNo += st.Item2.Substring(0, Math.Min(st.Item2.Length, ex.Position - 1)).Count(Function(ch) ch = vbLf(0))
                Throw New DbFileError("error in " & f & " (line " & lineNo & "): " & ex.MessageText & If(ex.Detail IsNot Nothing, " " & ex.Detail, "") & vbLf &
                                      "statement: " & st.Item2.Trim())
            End Try
        Next
        Return stmts
    End Function

    ' Splits a PostgreSQL script at top-level semicolons (quotes, dollar quotes and comments respected).
    ' Returns (start offset, statement text).
    Private Function SplitPgScript(s As String) As List(Of Tuple(Of Integer, String))
        Dim res As New List(Of Tuple(Of Integer, String))
        Dim start = 0
        Dim i = 0
        Dim n = s.Length
        While i < n
            Dim ch = s(i)
            If ch = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                Dim e = s.IndexOf(vbLf(0), i)
                i = If(e < 0, n, e + 1) : Continue While
            End If
            If ch = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                Dim e = s.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, n, e + 2) : Continue While
            End If
            If ch = "'"c OrElse ch = """"c Then
                Dim e = i + 1
                While e < n
                    If s(e) = ch Then
                        If e + 1 < n AndAlso s(e + 1) = ch Then e += 2 : Continue While
                        Exit While
                    End If
                    e += 1
                End While
                i = e + 1 : Continue While
            End If
            If ch = "$"c Then
                Dim m = System.Text.RegularExpressions.Regex.Match(s.Substring(i, Math.Min(64, n - i)), "^\$[A-Za-z_]*\$")
                If m.Success AndAlso Not (i > 0 AndAlso (Char.IsLetterOrDigit(s(i - 1)) OrElse s(i - 1) = "_"c)) Then
                    Dim tag = m.Value
                    Dim e = s.IndexOf(tag, i + tag.Length, StringComparison.Ordinal)
                    i = If(e < 0, n, e + tag.Length) : Continue While
                End If
            End If
            If ch = ";"c Then
                Dim st = s.Substring(start, i - start)
                If st.Trim().Length > 0 AndAlso Not OnlyComments(st) Then res.Add(Tuple.Create(start, st))
                start = i + 1
            End If
            i += 1
        End While
        Dim last = s.Substring(start)
        If last.Trim().Length > 0 AndAlso Not OnlyComments(last) Then res.Add(Tuple.Create(start, last))
        Return res
    End Function

    Private Function OnlyComments(st As String) As Boolean
        For Each line In st.Split(vbLf(0))
            Dim t = line.Trim()
            If t.Length > 0 AndAlso Not t.StartsWith("--") Then Return False
        Next
        Return True
    End Function

    ' identifiers as the db files write them, for result column names: per table, view and function (a function's
    ' RETURNS TABLE list before the rest of its text), and the first spelling anywhere for what none of them names
    Private Sub CollectNames(stmts As List(Of Tuple(Of Integer, String)))
        For Each st In stmts
            Dim toks As List(Of Tok)
            Try
                toks = TSqlRewriter.Tokenize(st.Item2)
            Catch
                Continue For
            End Try
            For Each t In toks
                If t.Kind = TokKind.Ident AndAlso Not t.Quoted AndAlso t.Text.Any(Function(ch) Char.IsUpper(ch)) Then
                    Dim low = t.Text.ToLowerInvariant()
                    If Not Settings.DbNames.ContainsKey(low) Then Settings.DbNames(low) = t.Text
                End If
            Next
            ' CREATE [OR REPLACE] TABLE|VIEW|FUNCTION [IF NOT EXISTS] [schema.]name, ALTER TABLE [IF EXISTS] [ONLY] name
            If toks.Count < 3 OrElse Not toks(0).IsWord("CREATE", "ALTER") Then Continue For
            Dim k = 1
            While k < toks.Count AndAlso toks(k).IsWord("OR", "REPLACE", "MATERIALIZED") : k += 1 : End While
            If k >= toks.Count OrElse Not toks(k).IsWord("TABLE", "VIEW", "FUNCTION", "PROCEDURE") Then Continue For
            k += 1
            While k < toks.Count AndAlso toks(k).IsWord("IF", "NOT", "EXISTS", "ONLY") : k += 1 : End While
            While k + 2 < toks.Count AndAlso toks(k + 1).Kind = TokKind.Dot : k += 2 : End While
            If k >= toks.Count OrElse toks(k).Kind <> TokKind.Ident Then Continue For
            Dim map As Dictionary(Of String, String) = Nothing
            If Not Settings.ObjNames.TryGetValue(toks(k).Text, map) Then
                map = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Settings.ObjNames(toks(k).Text) = map
            End If
            For Each kv In TSqlRewriter.NamesOf(toks)
                If Not map.ContainsKey(kv.Key) Then map(kv.Key) = kv.Value
            Next
            Dim r = toks.FindIndex(Function(x) x.IsWord("RETURNS"))
            If r < 0 OrElse r + 2 >= toks.Count OrElse Not toks(r + 1).IsWord("TABLE") OrElse toks(r + 2).Kind <> TokKind.LParen Then Continue For
            Dim depth = 0
            For j = r + 2 To toks.Count - 1
                If toks(j).Kind = TokKind.LParen Then depth += 1
                If toks(j).Kind = TokKind.RParen Then depth -= 1
                If depth = 0 Then Exit For
                If depth = 1 AndAlso toks(j).Kind = TokKind.Ident AndAlso (toks(j - 1).Kind = TokKind.LParen OrElse toks(j - 1).Kind = TokKind.Comma) Then map(toks(j).Text) = toks(j).Text
            Next
        Next
    End Sub
End Module
