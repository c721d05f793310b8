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
    Public ReadOnly Schemas As String() = {"alm", "prov", "regrep", "ccp", "srv", "vtas", "logs", "sat"}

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
        Settings.Port = CInt(Env("PORT", "1433"))
        Settings.DbName = Env("DBNAME", "calvaTix")
        Settings.PgHost = Env("PGHOST", Settings.PgHost)
        Settings.PgPort = CInt(Env("PGPORT", "5432"))
        Settings.PgUser = Env("PGUSER", Settings.PgUser)
        Settings.PgPassword = Env("PGPASSWORD", Settings.PgPassword)
        Settings.Verbose = Env("VERBOSE", "") <> ""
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

        Dim listener As New TcpListener(IPAddress.Loopback, Settings.Port)
        Try
            listener.Start()
        Catch ex As SocketException
            Console.Error.WriteLine("cannot listen on 127.0.0.1:" & Settings.Port & ": " & ex.Message)
            Return 1
        End Try
        Console.WriteLine("listening on 127.0.0.1:" & Settings.Port & " (database " & Settings.PgDatabase & ")")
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
            Using cmd As New NpgsqlCommand("DROP DATABASE IF EXISTS """ & db & """ WITH (FORCE)", c)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New NpgsqlCommand("CREATE DATABASE """ & db & """ TEMPLATE template0 ENCODING 'UTF8' LC_COLLATE 'C.UTF-8' LC_CTYPE 'C.UTF-8'", c)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Using c As New NpgsqlConnection(Settings.PgConnectionString(db))
            c.Open()
            Dim init = "CREATE EXTENSION IF NOT EXISTS citext;" & String.Join("", Settings.Schemas.Select(Function(s) "CREATE SCHEMA IF NOT EXISTS " & s & ";"))
            Using cmd As New NpgsqlCommand(init, c)
                cmd.ExecuteNonQuery()
            End Using
            ApplyFile(c, compatPath)
            If Directory.Exists(Settings.DbDir) Then
                Dim files = Directory.GetFiles(Settings.DbDir, "*.sql").OrderBy(Function(f) Path.GetFileName(f), StringComparer.Ordinal).ToList()
                For Each f In files
                    ApplyFile(c, f)
                    CollectNames(File.ReadAllText(f))
                Next
                Console.WriteLine("applied " & files.Count & " file(s) of " & Settings.DbDir)
            Else
                Console.WriteLine("no db folder at " & Settings.DbDir & ": empty database")
            End If
            c.ReloadTypes() ' citext and the db files' types, for every later connection
        End Using
    End Sub

    Private Sub ApplyFile(c As NpgsqlConnection, f As String)
        Dim text = File.ReadAllText(f)
        Try
            Using cmd As New NpgsqlCommand(text, c)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As PostgresException
            Dim stmt = If(ex.BatchCommand IsNot Nothing, ex.BatchCommand.CommandText, "")
            Dim where = ""
            If ex.Position > 0 AndAlso stmt <> "" Then
                Dim startAt = text.IndexOf(stmt.Trim(), StringComparison.Ordinal)
                If startAt >= 0 Then
                    Dim lineNo = text.Substring(0, Math.Min(text.Length, startAt + ex.Position)).Count(Function(ch) ch = vbLf(0)) + 1
                    where = " (line " & lineNo & ")"
                End If
            End If
            Throw New DbFileError("error in " & f & where & ": " & ex.MessageText & If(ex.Detail IsNot Nothing, " " & ex.Detail, "") & vbLf &
                                  "statement: " & stmt.Trim())
        End Try
    End Sub

    ' identifiers as the db files write them, for result column names
    Private Sub CollectNames(text As String)
        Try
            For Each t In TSqlRewriter.Tokenize(text)
                If t.Kind = TokKind.Ident AndAlso Not t.Quoted AndAlso t.Text.Any(Function(ch) Char.IsUpper(ch)) Then
                    Dim low = t.Text.ToLowerInvariant()
                    If Not Settings.DbNames.ContainsKey(low) Then Settings.DbNames(low) = t.Text
                End If
            Next
        Catch
        End Try
    End Sub
End Module
