' Stand-in for Microsoft SQL Server used by calvaTix on machines where SQL Server cannot run.
' Session.vb: one client connection: login, SQL batches, RPC (sp_executesql, stored procedures),
' transaction manager requests and attention, each handed on to its own PostgreSQL connection.
Imports System.Net.Sockets
Imports System.Text
Imports System.Globalization
Imports Npgsql
Imports NpgsqlTypes

''' <summary>
''' Serves one client connection that speaks SQL Server's TDS protocol, running each request on a
''' PostgreSQL connection opened at login. A background reader thread queues incoming messages and
''' cancels the running PostgreSQL command when an attention arrives. Run takes the messages from
''' the queue in order and dispatches them by packet type. Batches and sp_executesql are split and
''' rewritten statement by statement, and procedure calls are looked up in pg_proc and run as a
''' SELECT from the function. PostgreSQL results, row counts and errors are then turned back into
''' TDS tokens. Transaction depth and the last identity and row count are kept per session and
''' shared with the rewriter.
''' </summary>
Public Class RpcParam
    Public Name As String          ' as sent, with '@'
    Public Type As TdsType
    Public Value As Object
    Public IsOutput As Boolean
    Public Ordinal As Integer
    Public ReadOnly Property Key As String
        Get
            Return Name.TrimStart("@"c).ToLowerInvariant()
        End Get
    End Property
End Class

Public Class ResultSet
    Public Columns As New List(Of OutColumn)
    Public Rows As New List(Of Object())
End Class

Public Class StatementError
    Inherits Exception
    Public Number As Integer
    Public Sub New(number As Integer, msg As String)
        MyBase.New(msg)
        Me.Number = number
    End Sub
End Class

Public Class Session
    Private ReadOnly _client As TcpClient
    Private _io As PacketIO
    Private _pg As NpgsqlConnection
    Private ReadOnly _rw As New TSqlRewriter()
    Private _tranDepth As Integer = 0
    Private _tranId As Long = 0
    Private _database As String = "calvaTix"
    Private _spCounter As Integer = 0
    Private Shared _nextTran As Long = 0

    Private Const TOK_DONE As Byte = &HFD
    Private Const TOK_DONEPROC As Byte = &HFE
    Private Const TOK_DONEINPROC As Byte = &HFF
    Private Const CMD_SELECT = &HC1, CMD_INSERT = &HC3, CMD_DELETE = &HC4, CMD_UPDATE = &HC5, CMD_OTHER = &HE0

    Public Sub New(c As TcpClient)
        _client = c
    End Sub

    Public Sub Run()
        Try
            _client.NoDelay = True
            _io = New PacketIO(_client.GetStream())
            Dim reader As New Threading.Thread(AddressOf ReadLoop) With {.IsBackground = True}
            reader.Start()
            For Each m In _queue.GetConsumingEnumerable()
                _io.CurrentSid = m.Sid
                ' Status bits 0x08 and 0x10 ask for a connection reset, after which SQL Server
                ' drops temporary tables and resets SET options and other session state; here
                ' ResetConnection only rolls back an open transaction and clears the identity
                ' value.
                If (m.Status And &H18) <> 0 Then ResetConnection()
                Select Case m.Type
                    Case PKT_PRELOGIN : Prelogin()
                    Case PKT_LOGIN7 : Login(m.Data)
                    Case PKT_SQLBATCH : Batch(m.Data)
                    Case PKT_RPC : Rpc(m.Data)
                    Case PKT_TRANSACTION : TransactionManager(m.Data)
                    Case PKT_ATTENTION
                        _attention = False
                        Dim w As New TdsWriter()
                        w.Done(DONE_ATTN, 0, 0)
                        _io.WriteMessage(PKT_REPLY, w.ToArray())
                    Case Else
                        Dim w As New TdsWriter()
                        w.Message(True, 50000, 1, 16, "The stand-in does not handle TDS packet type " & m.Type)
                        w.Done(DONE_ERROR, 0, 0)
                        _io.WriteMessage(PKT_REPLY, w.ToArray())
                End Select
            Next
        Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("session ended: " & ex.ToString())
        Finally
            Try
                _pg?.Dispose()
            Catch
            End Try
            _client.Close()
        End Try
    End Sub

    ' ---------------- attention (cancel) ----------------
    Private ReadOnly _queue As New System.Collections.Concurrent.BlockingCollection(Of TdsMessage)
    Private _current As NpgsqlCommand
    Private _attention As Boolean
    Private ReadOnly _lock As New Object()

    ' Reads the client's messages while the main loop works, so that an ATTENTION cancels the running statement.
    Private Sub ReadLoop()
        Try
            Do
                Dim m = _io.ReadMessage()
                If m Is Nothing Then Exit Do
                If m.Type = PKT_PRELOGIN AndAlso Not _io.Mars Then _marsAsked = PreloginMars(m.Data)
                ' with MARS, the frames after the login's answer are SMP frames
                If m.Type = PKT_LOGIN7 AndAlso _marsAsked Then _io.Mars = True
                If m.Type = PKT_ATTENTION Then
                    _attention = True
                    SyncLock _lock
                        Try
                            _current?.Cancel()
                        Catch
                        End Try
                    End SyncLock
                End If
                _queue.Add(m)
            Loop
        Catch
        Finally
            _queue.CompleteAdding()
        End Try
    End Sub

    Private _marsAsked As Boolean

    Private Shared Function PreloginMars(d As Byte()) As Boolean
        Dim p = 0
        While p + 5 <= d.Length AndAlso d(p) <> &HFF
            Dim opt = d(p)
            Dim off = (CInt(d(p + 1)) << 8) Or d(p + 2)
            Dim len = (CInt(d(p + 3)) << 8) Or d(p + 4)
            If opt = 4 AndAlso len >= 1 AndAlso off < d.Length Then Return d(off) = 1
            p += 5
        End While
        Return False
    End Function

    Private Sub Track(c As NpgsqlCommand)
        SyncLock _lock
            _current = c
        End SyncLock
        If c IsNot Nothing AndAlso _attention Then Throw New StatementError(3617, "The statement was cancelled.")
    End Sub

    Private Sub ResetConnection()
        If _tranDepth > 0 Then
            Try
                PgExec("ROLLBACK")
            Catch
            End Try
            _tranDepth = 0
        End If
        _rw.Identity = DBNull.Value
    End Sub

    ' ---------------- login ----------------
    Private Sub Prelogin()
        Dim w As New TdsWriter()
        ' option table: VERSION, ENCRYPTION, INSTOPT, THREADID, MARS, terminator
        Dim opts = {(0, 6), (1, 1), (2, 1), (3, 0), (4, 1)}
        Dim off = opts.Length * 5 + 1
        For Each o In opts
            w.U8(o.Item1) : w.U8(off >> 8) : w.U8(off And &HFF) : w.U8(0) : w.U8(o.Item2)
            off += o.Item2
        Next
        w.U8(&HFF)
        ' The reply names a fixed server version and says encryption is not supported, whatever
        ' the client sends; SQL Server reports its own build and can negotiate TLS.
        w.Raw({12, 0, 7, &HD0, 0, 0})   ' version 12.0.2000
        w.U8(2)                          ' ENCRYPT_NOT_SUP
        w.U8(0)                          ' instance ok
        w.U8(If(_marsAsked, 1, 0))       ' MARS as the client asked
        _io.WriteMessage(PKT_REPLY, w.ToArray())
    End Sub

    ''' <summary>
    ''' The user name and password in Login7 are never read, so any login succeeds once the
    ''' PostgreSQL connection opens; SQL Server checks the credentials and answers with error 18456
    ''' when they fail.
    ''' </summary>
    Private Sub Login(d As Byte())
        Dim r As New TdsReader(d)
        Dim ver = BitConverter.ToUInt32(d, 4)
        Dim packetSize = BitConverter.ToInt32(d, 8)
        Dim dbOff = BitConverter.ToUInt16(d, 68)
        Dim dbLen = BitConverter.ToUInt16(d, 70)
        ' The requested database name is only echoed back in the environment change, and the
        ' PostgreSQL connection always opens Settings.PgDatabase; SQL Server switches to the
        ' requested database or refuses the login.
        If dbLen > 0 Then _database = Encoding.Unicode.GetString(d, dbOff, dbLen * 2)
        If packetSize < 512 OrElse packetSize > 32767 Then packetSize = 4096
        Dim w As New TdsWriter()
        Try
            _pg = New NpgsqlConnection(Settings.PgConnectionString(Settings.PgDatabase))
            _pg.Open()
        Catch ex As Exception
            w.Message(True, 18456, 1, 14, "Login failed: " & ex.Message)
            w.Done(DONE_ERROR, 0, 0)
            _io.WriteMessage(PKT_REPLY, w.ToArray())
            Return
        End Try
        If ver > &H74000004UI OrElse ver < &H72000000UI Then ver = &H74000004UI
        w.EnvChange(1, _database, "master")
        w.Message(False, 5701, 2, 0, "Changed database context to '" & _database & "'.")
        w.EnvChangeBytes(7, Collation, New Byte() {})
        w.EnvChange(2, "us_english", "")
        w.LoginAck(ver)
        w.EnvChange(4, packetSize.ToString(CultureInfo.InvariantCulture), "4096")
        w.Done(DONE_FINAL, 0, 0)
        _io.WriteMessage(PKT_REPLY, w.ToArray())
        _io.PacketSize = packetSize
    End Sub

    Private Shared Function SkipAllHeaders(d As Byte()) As Integer
        If d.Length < 4 Then Return 0
        Dim total = BitConverter.ToInt32(d, 0)
        If total >= 4 AndAlso total <= d.Length AndAlso total < 1024 Then Return total
        Return 0
    End Function

    ' ---------------- requests ----------------
    Private Sub Batch(d As Byte())
        Dim p = SkipAllHeaders(d)
        Dim text = Encoding.Unicode.GetString(d, p, d.Length - p)
        Dim w As New TdsWriter()
        RunStatements(w, text, Nothing, False)
        _io.WriteMessage(PKT_REPLY, w.ToArray())
    End Sub

    Private Sub Rpc(d As Byte())
        Dim r As New TdsReader(d, SkipAllHeaders(d))
        Dim w As New TdsWriter()
        Try
            Dim nameLen = r.U16()
            Dim procName As String
            If nameLen = &HFFFF Then
                Dim id = r.U16()
                ' Only the ids for sp_executesql and sp_prepexec get names here. Any other id
                ' becomes "proc#n" and fails lookup with error 2812, while SQL Server handles each
                ' of its built-in procedure ids.
                procName = If(id = 10, "sp_executesql", If(id = 13, "sp_prepexec", "proc#" & id))
            Else
                procName = r.UniChars(nameLen)
            End If
            r.U16() ' option flags
            Dim ps As New List(Of RpcParam)
            While Not r.AtEnd
                Dim b = r.Buf(r.Pos)
                ' SQL Server runs every RPC in a batched request and answers each in turn; here
                ' the later calls get no answer at all.
                If b = &H80 OrElse b = &HFF OrElse b = &HFE Then Exit While ' batched RPCs: first one only
                Dim prm As New RpcParam With {.Name = r.BVarChar()}
                Dim status = r.U8()
                prm.IsOutput = (status And 1) <> 0
                prm.Type = TdsType.ReadInfo(r)
                prm.Value = prm.Type.ReadValue(r)
                prm.Ordinal = ps.Count
                ps.Add(prm)
            End While
            Dim bare = procName.ToLowerInvariant()
            If bare.Contains("."c) Then bare = bare.Substring(bare.LastIndexOf("."c) + 1)
            bare = bare.Trim("["c, "]"c)
            If bare = "sp_executesql" Then
                Dim stmt = If(ps.Count > 0, TdsType.ToText(ps(0).Value), "")
                Dim args = ps.Skip(2).ToList()
                RunStatements(w, stmt, args, True)
                ' output parameters of sp_executesql come back as sent
                w.ReturnStatus(0)
                For Each a In args.Where(Function(x) x.IsOutput)
                    w.ReturnValue(a.Ordinal, a.Name, a.Type.ForOutput(), a.Value)
                Next
                w.Done(If(_lastFailed, DONE_ERROR, DONE_FINAL), 0, 0, TOK_DONEPROC)
            Else
                ExecProcRpc(w, procName, ps)
            End If
        Catch ex As Exception
            w = New TdsWriter()
            WriteError(w, ex)
            w.Done(DONE_ERROR, 0, 0, TOK_DONEPROC)
        End Try
        _io.WriteMessage(PKT_REPLY, w.ToArray())
    End Sub

    Private Sub TransactionManager(d As Byte())
        Dim r As New TdsReader(d, SkipAllHeaders(d))
        Dim w As New TdsWriter()
        Try
            Dim req = r.U16()
            Select Case req
                Case 5 ' begin
                    BeginTran(w)
                Case 7 ' commit
                    Dim name = If(r.AtEnd, "", r.BVarChar())
                    Dim flags = If(r.AtEnd, 0, r.U8())
                    CommitTran(w)
                    If (flags And 1) <> 0 Then BeginTran(w)
                Case 8 ' rollback
                    Dim name = If(r.AtEnd, "", r.BVarChar())
                    Dim flags = If(r.AtEnd, 0, r.U8())
                    If name <> "" AndAlso _tranDepth > 0 Then
                        PgExec("ROLLBACK TO SAVEPOINT " & SafeName(name))
                    Else
                        RollbackTran(w)
                        If (flags And 1) <> 0 Then BeginTran(w)
                    End If
                Case 9 ' save
                    Dim name = r.BVarChar()
                    PgExec("SAVEPOINT " & SafeName(name))
                ' Other request types, such as promote or the distributed-transaction requests,
                ' are acknowledged with a DONE and no work, while SQL Server carries them out. The
                ' isolation level sent with a begin request is not read either.
                Case Else
            End Select
            w.Done(DONE_FINAL, 0, 0)
        Catch ex As Exception
            WriteError(w, ex)
            w.Done(DONE_ERROR, 0, 0)
        End Try
        _io.WriteMessage(PKT_REPLY, w.ToArray())
    End Sub

    Private Shared Function SafeName(n As String) As String
        Return """" & n.ToLowerInvariant().Replace("""", "") & """"
    End Function

    Private Function Descriptor() As Byte()
        Return BitConverter.GetBytes(_tranId)
    End Function

    Private Sub BeginTran(w As TdsWriter)
        If _tranDepth = 0 Then
            PgExec("BEGIN")
            _tranId = Threading.Interlocked.Increment(_nextTran)
            w.EnvChangeBytes(8, Descriptor(), New Byte() {})
        End If
        _tranDepth += 1
        _rw.TranCount = _tranDepth
    End Sub

    Private Sub CommitTran(w As TdsWriter)
        If _tranDepth = 0 Then Throw New StatementError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        _tranDepth -= 1
        _rw.TranCount = _tranDepth
        If _tranDepth = 0 Then
            PgExec("COMMIT")
            w.EnvChangeBytes(9, New Byte() {}, Descriptor())
        End If
    End Sub

    Private Sub RollbackTran(w As TdsWriter)
        If _tranDepth = 0 Then Throw New StatementError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        _tranDepth = 0
        _rw.TranCount = 0
        PgExec("ROLLBACK")
        w.EnvChangeBytes(10, New Byte() {}, Descriptor())
    End Sub

    Private Sub PgExec(sql As String)
        Using c As New NpgsqlCommand(sql, _pg)
            c.ExecuteNonQuery()
        End Using
    End Sub

    ' ---------------- statements ----------------
    Private _lastFailed As Boolean
    Private _lastSql As String

    ''' <summary>Runs a batch's statements; tokens go to w. In an RPC the DONE tokens are DONEINPROC.</summary>
    Private Sub RunStatements(w As TdsWriter, text As String, args As List(Of RpcParam), inRpc As Boolean)
        _lastFailed = False
        Dim doneTok = If(inRpc, TOK_DONEINPROC, TOK_DONE)
        Dim stmts As List(Of List(Of Tok))
        Try
            stmts = TSqlRewriter.Split(TSqlRewriter.Tokenize(text))
        Catch ex As Exception
            WriteError(w, ex)
            w.Done(DONE_ERROR, 0, 0, doneTok)
            _lastFailed = True
            Return
        End Try
        _rw.TextParams.Clear()
        If args IsNot Nothing Then
            For Each a In args
                If a.Type.IsText OrElse TypeOf a.Value Is String Then _rw.TextParams.Add(a.Key)
            Next
        End If
        Dim wroteDone = False
        Dim lastIgnored = False
        For si = 0 To stmts.Count - 1
            Dim more = If(inRpc OrElse si < stmts.Count - 1, DONE_MORE, DONE_FINAL)
            Dim st As PgStatement = Nothing
            Try
                ' rewritten only now: @@IDENTITY and @@ROWCOUNT take the previous statements' values
                st = _rw.RewriteStatement(stmts(si))
                _lastSql = st.Original & vbLf & "  -> " & If(st.Sql, st.Kind.ToString() & " " & st.ProcName)
                If Settings.Verbose Then Console.Error.WriteLine("sql: " & If(st.Sql, st.Kind.ToString() & " " & st.ProcName))
                If st.Kind = StmtKind.Ignore AndAlso si = stmts.Count - 1 Then lastIgnored = True
                Select Case st.Kind
                    Case StmtKind.Ignore
                        Continue For
                    Case StmtKind.BeginTran
                        BeginTran(w) : w.Done(more, CMD_OTHER, 0, doneTok)
                    Case StmtKind.CommitTran
                        CommitTran(w) : w.Done(more, CMD_OTHER, 0, doneTok)
                    Case StmtKind.RollbackTran
                        If st.SavepointName IsNot Nothing AndAlso _tranDepth > 0 Then
                            PgExec("ROLLBACK TO SAVEPOINT " & SafeName(st.SavepointName))
                        Else
                            RollbackTran(w)
                        End If
                        w.Done(more, CMD_OTHER, 0, doneTok)
                    Case StmtKind.SaveTran
                        PgExec("SAVEPOINT " & SafeName(st.SavepointName)) : w.Done(more, CMD_OTHER, 0, doneTok)
                    Case StmtKind.Exec
                        ExecFromBatch(w, st, args, more, doneTok)
                    Case Else
                        RunQuery(w, st, args, more, doneTok)
                End Select
                wroteDone = True
            Catch ex As Exception
                WriteError(w, ex)
                w.Done(If(inRpc, DONE_ERROR Or DONE_MORE, DONE_ERROR), 0, 0, doneTok)
                _lastFailed = True
                ' The whole batch stops at the first failing statement. For many errors, such as a
                ' key or constraint violation, SQL Server ends only the failing statement and runs
                ' the rest of the batch.
                Return
            End Try
        Next
        If Not inRpc AndAlso (Not wroteDone OrElse stmts.Count = 0 OrElse lastIgnored) Then
            w.Done(DONE_FINAL, 0, 0)
        End If
    End Sub

    Private Function InSavepoint(Of T)(f As Func(Of T)) As T
        If _tranDepth = 0 Then Return f()
        _spCounter += 1
        Dim sp = "__s" & _spCounter
        PgExec("SAVEPOINT " & sp)
        Try
            Dim res = f()
            PgExec("RELEASE SAVEPOINT " & sp)
            Return res
        Catch
            Try
                PgExec("ROLLBACK TO SAVEPOINT " & sp)
            Catch
            End Try
            Throw
        End Try
    End Function

    Private Sub RunQuery(w As TdsWriter, st As PgStatement, args As List(Of RpcParam), more As Integer, doneTok As Byte)
        Dim sets As New List(Of ResultSet)
        Dim affected As Long = -1
        Dim ovr As New Dictionary(Of String, String)
        Dim run As Func(Of Boolean) = Function()
                        sets.Clear()
                        Using c As New NpgsqlCommand(st.Sql, _pg)
                            c.CommandTimeout = 0
                            For Each prm In ParamsFor(st, args, ovr)
                                c.Parameters.Add(prm)
                            Next
                            Track(c)
                            Try
                                Using rd = c.ExecuteReader()
                                    Do
                                        If rd.FieldCount > 0 Then sets.Add(ReadSet(rd, st.Names, st.PlainIdents))
                                    Loop While rd.NextResult()
                                    affected = rd.RecordsAffected
                                End Using
                            Finally
                                Track(Nothing)
                            End Try
                        End Using
                        If st.IsInsert AndAlso affected > 0 Then
                            Using c As New NpgsqlCommand("SELECT tsql_lastval()", _pg)
                                _rw.Identity = c.ExecuteScalar()
                            End Using
                        End If
                        Return True
                    End Function
        Try
            InSavepoint(run)
        Catch ex As PostgresException When (ex.SqlState = "22P02" OrElse ex.SqlState = "22007") AndAlso (ex.MessageText.EndsWith(": """"") OrElse ex.MessageText.Contains("type numeric:"))
            ' SQL Server takes '' as 0 for a number (1900-01-01 for a date), and text such as '35,000.00' into money:
            ' once more with those values,
            ' first for the parameters, else for the '' literals of the text made parameters
            Dim retried = False
            If EmptyToZero(st, args, ovr) Then
                InSavepoint(run) : retried = True
            ElseIf ex.MessageText.EndsWith(": """"") AndAlso st.Tokens IsNot Nothing AndAlso st.Tokens.Any(Function(x) x.Kind = TokKind.Str AndAlso x.Text = "") Then
                _rw.EmptyLiteralsAsParams = True
                Dim st2 As PgStatement
                Try
                    st2 = _rw.RewriteStatement(st.Tokens)
                Finally
                    _rw.EmptyLiteralsAsParams = False
                End Try
                Dim args2 = New List(Of RpcParam)(If(args, New List(Of RpcParam)))
                For Each n In st2.ParamNames.Where(Function(x) x.StartsWith("__e"))
                    args2.Add(New RpcParam With {.Name = "@" & n, .Type = TdsType.Simple(TdsType.NVARCHAR, 8000), .Value = ""})
                Next
                If EmptyToZero(st2, args2, ovr) Then
                    st = st2 : args = args2
                    InSavepoint(run) : retried = True
                End If
            End If
            If Not retried Then Throw
        End Try
        If sets.Count > 0 Then
            For Each rs In sets
                WriteSet(w, rs)
                _rw.RowCount = rs.Rows.Count
                w.Done(more Or DONE_COUNT, CMD_SELECT, rs.Rows.Count, doneTok)
            Next
        Else
            Dim cmd = CMD_OTHER
            Dim first = st.Sql.TrimStart().Split(" "c)(0).ToUpperInvariant()
            If first = "INSERT" Then cmd = CMD_INSERT
            If first = "UPDATE" Then cmd = CMD_UPDATE
            If first = "DELETE" Then cmd = CMD_DELETE
            If affected >= 0 AndAlso cmd <> CMD_OTHER Then
                _rw.RowCount = affected
                w.Done(more Or DONE_COUNT, cmd, affected, doneTok)
            Else
                w.Done(more, cmd, 0, doneTok)
            End If
        End If
    End Sub

    Private Function ParamsFor(st As PgStatement, args As List(Of RpcParam), ovr As Dictionary(Of String, String)) As List(Of NpgsqlParameter)
        Dim res As New List(Of NpgsqlParameter)
        For Each n In st.ParamNames
            Dim a = ArgFor(args, n)
            If ovr IsNot Nothing AndAlso ovr.ContainsKey(n) Then
                res.Add(New NpgsqlParameter With {.NpgsqlDbType = NpgsqlDbType.Unknown, .Value = ovr(n)})
            Else
                res.Add(ToNpgsql(a, False))
            End If
        Next
        Return res
    End Function

    ' The parameter the statement names @n (SQL Server's error 137 when none was sent).
    Private Shared Function ArgFor(args As List(Of RpcParam), n As String) As RpcParam
        Dim a = If(args, New List(Of RpcParam)).FirstOrDefault(Function(x) x.Key = n)
        If a Is Nothing Then Throw New StatementError(137, "Must declare the scalar variable ""@" & n & """.")
        Return a
    End Function

    ' Empty strings sent for parameters that PostgreSQL takes as numbers or dates, and text with thousands separators
    ' for money (tsql_money): the values SQL Server converts them to.
    Private Function EmptyToZero(st As PgStatement, args As List(Of RpcParam), ovr As Dictionary(Of String, String)) As Boolean
        If ovr.Count > 0 Then Return False
        Dim prms = ParamsFor(st, args, Nothing)
        If Not prms.Any(Function(x) x.NpgsqlDbType = NpgsqlDbType.Unknown AndAlso TypeOf x.Value Is String AndAlso (CStr(x.Value).Trim() = "" OrElse CStr(x.Value).Contains(","))) Then Return False
        Dim decl = prms.Select(Function(x) PgTypeName(x.NpgsqlDbType)).ToList()
        Dim types As String() = Nothing
        Try
            PgExec("PREPARE __probe" & If(decl.Count > 0, "(" & String.Join(",", decl) & ")", "") & " AS " & st.Sql)
            Using c As New NpgsqlCommand("SELECT parameter_types::text[] FROM pg_prepared_statements WHERE name = '__probe'", _pg)
                types = CType(c.ExecuteScalar(), String())
            End Using
            PgExec("DEALLOCATE __probe")
        Catch
            Return False
        End Try
        For k = 0 To prms.Count - 1
            Dim p = prms(k)
            Dim m As Decimal
            If types(k) = "tsql_money" AndAlso p.NpgsqlDbType = NpgsqlDbType.Unknown AndAlso TypeOf p.Value Is String AndAlso
               (CStr(p.Value).Trim() = "" OrElse Decimal.TryParse(CStr(p.Value), NumberStyles.Number, CultureInfo.InvariantCulture, m)) Then
                ovr(st.ParamNames(k)) = m.ToString(CultureInfo.InvariantCulture) : Continue For
            End If
            If p.NpgsqlDbType <> NpgsqlDbType.Unknown OrElse Not TypeOf p.Value Is String OrElse CStr(p.Value).Trim() <> "" Then Continue For
            Select Case types(k)
                Case "integer", "smallint", "bigint", "double precision", "real", "boolean" : ovr(st.ParamNames(k)) = "0"
                Case "timestamp without time zone", "date" : ovr(st.ParamNames(k)) = "1900-01-01"
            End Select
        Next
        Return ovr.Count > 0
    End Function

    Private Shared Function PgTypeName(t As NpgsqlDbType) As String
        Select Case t
            Case NpgsqlDbType.Integer : Return "integer"
            Case NpgsqlDbType.Bigint : Return "bigint"
            Case NpgsqlDbType.Smallint : Return "smallint"
            Case NpgsqlDbType.Boolean : Return "boolean"
            Case NpgsqlDbType.Numeric : Return "numeric"
            Case NpgsqlDbType.Double : Return "double precision"
            Case NpgsqlDbType.Uuid : Return "uuid"
            Case NpgsqlDbType.Time : Return "time"
            Case NpgsqlDbType.TimestampTz : Return "timestamptz"
            Case NpgsqlDbType.Timestamp : Return "timestamp"
            Case NpgsqlDbType.Date : Return "date"
            Case NpgsqlDbType.Bytea : Return "bytea"
            Case NpgsqlDbType.Jsonb : Return "jsonb"
        End Select
        Return "unknown"
    End Function

    Private Shared Function ToNpgsql(a As RpcParam, untyped As Boolean) As NpgsqlParameter
        Dim p As New NpgsqlParameter()
        Dim v = a.Value
        Dim t = a.Type
        If TypeOf v Is List(Of Object()) Then
            ' table-valued parameter: jsonb array of row arrays
            Dim sb As New StringBuilder("[")
            Dim first = True
            For Each row In DirectCast(v, List(Of Object()))
                If Not first Then sb.Append(","c)
                first = False
                sb.Append("["c)
                For i = 0 To row.Length - 1
                    If i > 0 Then sb.Append(","c)
                    sb.Append(JsonValue(row(i)))
                Next
                sb.Append("]"c)
            Next
            sb.Append("]"c)
            p.NpgsqlDbType = NpgsqlDbType.Jsonb
            p.Value = sb.ToString()
            Return p
        End If
        If t.IsBinary OrElse TypeOf v Is Byte() Then
            p.NpgsqlDbType = NpgsqlDbType.Bytea
            p.Value = If(v Is Nothing, DBNull.Value, v)
            Return p
        End If
        If TypeOf v Is DBNull OrElse v Is Nothing Then
            p.NpgsqlDbType = NpgsqlDbType.Unknown
            If Not untyped Then
                Select Case t.Code
                    Case TdsType.INTN, TdsType.INT4 : p.NpgsqlDbType = If(t.MaxLen = 8, NpgsqlDbType.Bigint, If(t.MaxLen = 2, NpgsqlDbType.Smallint, NpgsqlDbType.Integer))
                    Case TdsType.INT8 : p.NpgsqlDbType = NpgsqlDbType.Bigint
                    Case TdsType.BITN, TdsType.BIT : p.NpgsqlDbType = NpgsqlDbType.Boolean
                    Case TdsType.DECIMALN, TdsType.NUMERICN, TdsType.MONEYN : p.NpgsqlDbType = NpgsqlDbType.Numeric
                    Case TdsType.FLTN : p.NpgsqlDbType = NpgsqlDbType.Double
                    Case TdsType.DATETIMN, TdsType.DATETIME2N : p.NpgsqlDbType = NpgsqlDbType.Timestamp
                    Case TdsType.DATEN : p.NpgsqlDbType = NpgsqlDbType.Date
                    Case TdsType.GUIDTYPE : p.NpgsqlDbType = NpgsqlDbType.Uuid
                End Select
            End If
            p.Value = DBNull.Value
            Return p
        End If
        If untyped OrElse t.IsText OrElse TypeOf v Is String Then
            p.NpgsqlDbType = NpgsqlDbType.Unknown
            If TypeOf v Is DateTime Then
                p.Value = DirectCast(v, DateTime).ToString("yyyy-MM-dd HH:mm:ss.ffffff", CultureInfo.InvariantCulture)
            Else
                p.Value = TdsType.ToText(v)
            End If
            Return p
        End If
        Select Case True
            Case TypeOf v Is Boolean : p.NpgsqlDbType = NpgsqlDbType.Boolean
            Case TypeOf v Is Short : p.NpgsqlDbType = NpgsqlDbType.Smallint
            Case TypeOf v Is Integer : p.NpgsqlDbType = NpgsqlDbType.Integer
            Case TypeOf v Is Long : p.NpgsqlDbType = NpgsqlDbType.Bigint
            Case TypeOf v Is Decimal : p.NpgsqlDbType = NpgsqlDbType.Numeric
            Case TypeOf v Is Double : p.NpgsqlDbType = NpgsqlDbType.Double
            Case TypeOf v Is Guid : p.NpgsqlDbType = NpgsqlDbType.Uuid
            Case TypeOf v Is TimeSpan : p.NpgsqlDbType = NpgsqlDbType.Time
            Case TypeOf v Is DateTimeOffset : p.NpgsqlDbType = NpgsqlDbType.TimestampTz : v = DirectCast(v, DateTimeOffset).UtcDateTime
            Case TypeOf v Is DateTime
                p.NpgsqlDbType = If(t.Code = TdsType.DATEN, NpgsqlDbType.Date, NpgsqlDbType.Timestamp)
                v = DateTime.SpecifyKind(DirectCast(v, DateTime), DateTimeKind.Unspecified)
            Case Else
                p.NpgsqlDbType = NpgsqlDbType.Unknown : v = TdsType.ToText(v)
        End Select
        p.Value = v
        Return p
    End Function

    Private Shared Function JsonValue(v As Object) As String
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return "null"
        If TypeOf v Is Boolean Then Return If(DirectCast(v, Boolean), "true", "false")
        If TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Short OrElse TypeOf v Is Decimal OrElse TypeOf v Is Double Then
            Return Convert.ToString(v, CultureInfo.InvariantCulture)
        End If
        Dim s As String
        If TypeOf v Is DateTime Then
            s = DirectCast(v, DateTime).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
        Else
            s = TdsType.ToText(v)
        End If
        Dim sb As New StringBuilder("""")
        For Each ch In s
            Select Case ch
                Case """"c : sb.Append("\""")
                Case "\"c : sb.Append("\\")
                Case ControlChars.Lf : sb.Append("\n")
                Case ControlChars.Cr : sb.Append("\r")
                Case ControlChars.Tab : sb.Append("\t")
                Case Else
                    If AscW(ch) < 32 Then sb.Append("\u").Append(AscW(ch).ToString("x4")) Else sb.Append(ch)
            End Select
        Next
        Return sb.Append(""""c).ToString()
    End Function

    ' ---------------- results ----------------
    Private Shared ReadOnly AutoNames As New HashSet(Of String) From {"?column?", "count", "sum", "max", "min", "avg", "coalesce", "case", "concat",
        "substring", "substr", "round", "tsql_round", "upper", "lower", "ltrim", "rtrim", "btrim", "replace", "now", "tsql_getdate", "tsql_len", "tsql_year", "tsql_month",
        "tsql_day", "tsql_dateadd", "tsql_datediff", "tsql_datepart", "tsql_datename", "tsql_fmt", "tsql_todate", "numeric", "int4", "varchar", "text",
        "citext", "timestamp", "date", "float8", "bool", "left", "right", "length", "abs", "floor", "ceil", "nullif", "tsql_charindex", "tsql_iif",
        "tsql_str", "tsql_isnumeric", "tsql_isdate", "repeat", "chr", "gen_random_uuid", "current_database", "pg_backend_pid", "bpchar", "int8", "int2",
        "tsql_space", "octet_length", "tsql_stuff", "tsql_eomonth", "tsql_user", "tsql_getutcdate"}

    Private Function ReadSet(rd As NpgsqlDataReader, names As Dictionary(Of String, String), plain As HashSet(Of String)) As ResultSet
        Dim rs As New ResultSet()
        Dim n = rd.FieldCount
        Dim pgTypes(n - 1) As String
        Dim schemaScale(n - 1) As Integer
        Dim schema As System.Collections.ObjectModel.ReadOnlyCollection(Of Npgsql.Schema.NpgsqlDbColumn) = Nothing
        Try
            schema = rd.GetColumnSchema()
        Catch
        End Try
        For i = 0 To n - 1
            pgTypes(i) = rd.GetDataTypeName(i)
            schemaScale(i) = -1
            If schema IsNot Nothing AndAlso schema(i).NumericScale.HasValue AndAlso schema(i).NumericPrecision.HasValue AndAlso schema(i).NumericPrecision.Value > 0 Then schemaScale(i) = schema(i).NumericScale.Value
        Next
        While rd.Read()
            Dim vals(n - 1) As Object
            For i = 0 To n - 1
                If rd.IsDBNull(i) Then vals(i) = DBNull.Value : Continue For
                Try
                    vals(i) = rd.GetValue(i)
                Catch
                    vals(i) = rd.GetFieldValue(Of String)(i)
                End Try
                If TypeOf vals(i) Is DateOnly Then vals(i) = DirectCast(vals(i), DateOnly).ToDateTime(TimeOnly.MinValue)
            Next
            rs.Rows.Add(vals)
        End While
        For i = 0 To n - 1
            Dim nm = rd.GetName(i)
            Dim col As New OutColumn With {.Name = MapName(nm, names, plain)}
            col.Type = TypeFor(pgTypes(i), rs.Rows, i, schemaScale(i))
            rs.Columns.Add(col)
        Next
        Return rs
    End Function

    Private Shared Function MapName(nm As String, names As Dictionary(Of String, String), plain As HashSet(Of String)) As String
        ' Columns that carry one of these PostgreSQL default names lose their name, as SQL Server
        ' sends an empty name for an unaliased expression. A default name that is not in the list
        ' is sent as a column name.
        If AutoNames.Contains(nm) AndAlso (plain Is Nothing OrElse Not plain.Contains(nm)) Then Return ""
        Dim cased As String = Nothing
        If names IsNot Nothing AndAlso names.TryGetValue(nm, cased) Then Return cased
        If Settings.DbNames.TryGetValue(nm, cased) Then Return cased
        Return nm
    End Function

    Private Shared Function TypeFor(pgType As String, rows As List(Of Object()), i As Integer, scale As Integer) As TdsType
        Dim t = pgType.ToLowerInvariant()
        If t.StartsWith("character varying") OrElse t.StartsWith("character(") Then t = "text"
        If t.StartsWith("numeric") Then t = "numeric"
        If t.StartsWith("timestamp") Then t = "timestamp"
        If t.StartsWith("time") AndAlso Not t.StartsWith("timestamp") Then t = "time"
        Select Case t
            Case "integer" : Return TdsType.Simple(TdsType.INTN, 4)
            Case "smallint" : Return TdsType.Simple(TdsType.INTN, 2)
            Case "bigint"
                ' COUNT(*) and SUM(int) are bigint in PostgreSQL but int in SQL Server: int when every value fits
                For Each r In rows
                    If TypeOf r(i) Is Long AndAlso (DirectCast(r(i), Long) > Integer.MaxValue OrElse DirectCast(r(i), Long) < Integer.MinValue) Then Return TdsType.Simple(TdsType.INTN, 8)
                Next
                Return TdsType.Simple(TdsType.INTN, 4)
            Case "boolean" : Return TdsType.Simple(TdsType.BITN, 1)
            Case "real" : Return TdsType.Simple(TdsType.FLTN, 4)
            Case "double precision" : Return TdsType.Simple(TdsType.FLTN, 8)
            Case "money" : Return TdsType.Simple(TdsType.MONEYN, 8)
            Case "uuid" : Return TdsType.Simple(TdsType.GUIDTYPE, 16)
            ' Both timestamp and timestamp with time zone go out as datetime, where SQL Server
            ' describes datetime2 and datetimeoffset columns as those types.
            Case "timestamp" : Return TdsType.Simple(TdsType.DATETIMN, 8)
            Case "date" : Return TdsType.Simple(TdsType.DATEN)
            Case "time" : Return TdsType.Simple(TdsType.TIMEN, 0, 0, 7)
            Case "numeric"
                If scale < 0 Then
                    scale = 0
                    For Each r In rows
                        If TypeOf r(i) Is Decimal Then scale = Math.Max(scale, CInt((Decimal.GetBits(DirectCast(r(i), Decimal))(3) >> 16) And &HFF))
                    Next
                    scale = Math.Min(scale, 12)
                End If
                ' Every numeric column is reported with precision 38, while SQL Server reports the
                ' declared precision and scale. The scale comes from the column schema, or else
                ' from the largest scale among the rows, capped at 12.
                Return TdsType.Simple(TdsType.DECIMALN, 17, 38, scale)
            Case "bytea"
                Dim maxB = 0
                For Each r In rows
                    If TypeOf r(i) Is Byte() Then maxB = Math.Max(maxB, DirectCast(r(i), Byte()).Length)
                Next
                Return TdsType.Simple(TdsType.BIGVARBIN, If(maxB > 8000, &HFFFF, 8000))
        End Select
        Dim maxC = 0
        For Each r In rows
            If Not TypeOf r(i) Is DBNull Then
                Dim s = TdsType.ToText(r(i))
                r(i) = s
                maxC = Math.Max(maxC, s.Length)
            End If
        Next
        ' Every remaining type, varchar and char included, is sent as nvarchar, switching to the
        ' max length once a value passes 4000 characters. SQL Server sends the column's declared
        ' type and length instead.
        Return TdsType.Simple(TdsType.NVARCHAR, If(maxC > 4000, &HFFFF, 8000))
    End Function

    Private Shared Sub WriteSet(w As TdsWriter, rs As ResultSet)
        w.ColMetadata(rs.Columns)
        For Each r In rs.Rows
            w.Row(rs.Columns, r)
        Next
    End Sub

    ' ---------------- errors ----------------
    Private Sub WriteError(w As TdsWriter, ex As Exception)
        ' Errors without a mapping get number 50000, and each error written here goes out with
        ' state 1 and severity 16, while SQL Server gives each error its own number, state and
        ' severity.
        Dim number = 50000
        Dim msg = ex.Message
        If TypeOf ex Is PostgresException Then
            Dim pe = DirectCast(ex, PostgresException)
            msg = pe.MessageText
            If Not String.IsNullOrEmpty(pe.Detail) AndAlso pe.SqlState <> "P0001" Then msg &= " " & pe.Detail
            Select Case pe.SqlState
                Case "23505" : number = 2627
                Case "23503" : number = 547
                Case "23502" : number = 515
                Case "22001" : number = 8152
                Case "42P01" : number = 208
                Case "42703" : number = 207
                Case "42883" : number = 195
                Case "42601" : number = 102
                Case "22P02", "22007", "22008" : number = 245
                Case "22012" : number = 8134
                Case "40P01" : number = 1205
                Case "57014" : number = 3617
            End Select
        ElseIf TypeOf ex Is StatementError Then
            number = DirectCast(ex, StatementError).Number
        ElseIf TypeOf ex Is NpgsqlException AndAlso ex.InnerException IsNot Nothing Then
            msg = ex.InnerException.Message
        End If
        If Settings.Verbose Then Console.Error.WriteLine("error " & number & ": " & msg)
        Settings.LogError(number & ": " & msg & vbLf & "  " & If(_lastSql, ""))
        _lastSql = Nothing
        w.Message(True, number, 1, 16, msg)
    End Sub

    ' ---------------- stored procedures ----------------
    Private Class ProcInfo
        Public Schema As String
        Public Name As String
        Public ArgNames As String()
        Public ArgModes As String()
        Public NumDefaults As Integer

        ' the parameters a call passes values to (IN, INOUT, VARIADIC), in order
        Public Function InArgs() As List(Of String)
            Dim ins As New List(Of String)
            For i = 0 To ArgNames.Length - 1
                Dim m = If(ArgModes Is Nothing, "i", ArgModes(i))
                If m = "i" OrElse m = "b" OrElse m = "v" Then ins.Add(ArgNames(i))
            Next
            Return ins
        End Function

        ' IN parameters without a default that the call leaves out (SQL Server's error 201)
        Public Function Missing(sent As IEnumerable(Of String)) As List(Of String)
            Dim ins = InArgs()
            Dim required = ins.Take(Math.Max(0, ins.Count - NumDefaults))
            Return required.Where(Function(a) Not sent.Contains(a, StringComparer.OrdinalIgnoreCase)).ToList()
        End Function
    End Class

    Private Function FindProc(fullName As String) As ProcInfo
        Dim parts = fullName.Split("."c).Select(Function(x) x.Trim("["c, "]"c, """"c).ToLowerInvariant()).ToList()
        If parts.Count > 1 AndAlso parts(parts.Count - 2) = "dbo" Then parts(parts.Count - 2) = ""
        Dim name = parts(parts.Count - 1)
        Dim schema = If(parts.Count > 1, parts(parts.Count - 2), "")
        Dim sql = "SELECT n.nspname::text, p.proname::text, p.proargnames, p.proargmodes::text[], p.pronargdefaults::int FROM pg_proc p JOIN pg_namespace n ON n.oid = p.pronamespace " &
                  "WHERE lower(p.proname) = $1 AND ($2 = '' OR n.nspname = $2) AND p.prokind IN ('f','p') " &
                  "ORDER BY array_position(current_schemas(false), n.nspname::name) NULLS LAST, p.pronargs DESC LIMIT 1"
        Using c As New NpgsqlCommand(sql, _pg)
            c.Parameters.Add(New NpgsqlParameter With {.NpgsqlDbType = NpgsqlDbType.Text, .Value = name})
            c.Parameters.Add(New NpgsqlParameter With {.NpgsqlDbType = NpgsqlDbType.Text, .Value = schema})
            Using rd = c.ExecuteReader()
                If Not rd.Read() Then Return Nothing
                Dim pi As New ProcInfo With {.Schema = rd.GetString(0), .Name = rd.GetString(1)}
                pi.ArgNames = If(rd.IsDBNull(2), New String() {}, rd.GetFieldValue(Of String())(2))
                pi.ArgModes = If(rd.IsDBNull(3), Nothing, rd.GetFieldValue(Of String())(3))
                pi.NumDefaults = rd.GetInt32(4)
                Return pi
            End Using
        End Using
    End Function

    Private Shared Function Q(n As String) As String
        Return """" & n.Replace("""", """""") & """"
    End Function

    Private Sub ExecProcRpc(w As TdsWriter, procName As String, ps As List(Of RpcParam))
        _lastSql = "RPC " & procName & " " & String.Join(", ", ps.Select(Function(x) x.Name & If(x.IsOutput, " OUTPUT", "")))
        Dim outs As New Dictionary(Of String, Object)
        Try
            Dim argSql As New List(Of String)
            Dim values As New List(Of NpgsqlParameter)
            Dim pi = FindProc(procName)
            If pi Is Nothing Then Throw New StatementError(2812, "Could not find stored procedure '" & procName & "'.")
            Dim inArgs = pi.InArgs()
            For Each p In ps
                ' A parameter that the procedure does not take is skipped without notice, where
                ' SQL Server raises error 8145 because the name is not a parameter of the
                ' procedure.
                If Not inArgs.Contains(p.Key, StringComparer.OrdinalIgnoreCase) Then Continue For
                values.Add(ToNpgsql(p, True))
                argSql.Add(Q(p.Key.ToLowerInvariant()) & " => $" & values.Count)
            Next
            Dim missing = pi.Missing(ps.Select(Function(x) x.Key))
            If missing.Count > 0 Then Throw New StatementError(201, "Procedure or function '" & procName & "' expects parameter '@" & missing(0) & "', which was not supplied.")
            Dim sets = CallProc(pi, argSql, values, ps.Where(Function(x) x.IsOutput).Select(Function(x) x.Key), outs)
            For Each rs In sets
                WriteSet(w, rs)
                w.Done(DONE_MORE Or DONE_COUNT, CMD_SELECT, rs.Rows.Count, TOK_DONEINPROC)
            Next
        Catch ex As Exception
            WriteError(w, ex)
            w.Done(DONE_ERROR Or DONE_MORE, 0, 0, TOK_DONEINPROC)
            _lastFailed = True
            w.ReturnStatus(-6)
            w.Done(DONE_ERROR, 0, 0, TOK_DONEPROC)
            Return
        End Try
        ' Success always returns status 0 and failure returns -6, while SQL Server returns the
        ' value of the procedure's own RETURN statement.
        w.ReturnStatus(0)
        For Each p In ps.Where(Function(x) x.IsOutput)
            Dim v = p.Value
            If outs.ContainsKey(p.Key) Then v = outs(p.Key)
            w.ReturnValue(p.Ordinal, p.Name, p.Type.ForOutput(), v)
        Next
        w.Done(DONE_FINAL, 0, 0, TOK_DONEPROC)
    End Sub

    Private Sub ExecFromBatch(w As TdsWriter, st As PgStatement, args As List(Of RpcParam), more As Integer, doneTok As Byte)
        Dim pi = FindProc(st.ProcName)
        If pi Is Nothing Then Throw New StatementError(2812, "Could not find stored procedure '" & st.ProcName & "'.")
        Dim names As New List(Of String)
        Dim argSql As New List(Of String)
        Dim inArgs = pi.InArgs()
        Dim pos = 0
        For Each a In st.ExecArgs
            Dim expr = _rw.RewriteExpr(a.Value, names)
            If a.Key = "" Then
                If pos < inArgs.Count Then argSql.Add(Q(inArgs(pos).ToLowerInvariant()) & " => " & expr) Else argSql.Add(expr)
                pos += 1
            Else
                ' As with RPC calls, a named argument the procedure does not take is dropped
                ' instead of raising SQL Server's error 8145.
                If Not inArgs.Contains(a.Key, StringComparer.OrdinalIgnoreCase) Then Continue For
                argSql.Add(Q(a.Key) & " => " & expr)
            End If
        Next
        Dim values As New List(Of NpgsqlParameter)
        For Each n In names
            values.Add(ToNpgsql(ArgFor(args, n), True))
        Next
        ' No output values come back from an EXEC in a batch, while SQL Server assigns them to the
        ' variables passed with OUTPUT.
        Dim sets = CallProc(pi, argSql, values, New String() {}, New Dictionary(Of String, Object))
        For Each rs In sets
            WriteSet(w, rs)
            w.Done(DONE_MORE Or DONE_COUNT, CMD_SELECT, rs.Rows.Count, doneTok)
        Next
        w.Done(more, CMD_OTHER, 0, doneTok)
    End Sub

    ''' <summary>SELECT * FROM schema.name(args): refcursor columns and rows become result sets, columns named as an
    ''' output parameter become its value, the other columns one result set.</summary>
    Private Function CallProc(pi As ProcInfo, argSql As List(Of String), values As List(Of NpgsqlParameter), outNames As IEnumerable(Of String), outs As Dictionary(Of String, Object)) As List(Of ResultSet)
        Dim sql = "SELECT * FROM " & Q(pi.Schema) & "." & Q(pi.Name) & "(" & String.Join(", ", argSql) & ")"
        Dim outSet = New HashSet(Of String)(outNames, StringComparer.OrdinalIgnoreCase)
        Dim result As New List(Of ResultSet)
        Dim own = (_tranDepth = 0)
        ' Each call runs in its own transaction, or in a savepoint inside an open one, and any
        ' failure rolls back everything the procedure did. In SQL Server, without XACT_ABORT,
        ' statements that ran before an error inside a procedure keep their effect.
        If own Then PgExec("BEGIN") Else _spCounter += 1 : PgExec("SAVEPOINT __p" & _spCounter)
        Dim spName = "__p" & _spCounter
        ' result columns as the function's own RETURNS TABLE list (else its text) writes them
        Dim procNames As Dictionary(Of String, String) = Nothing
        Settings.ObjNames.TryGetValue(pi.Name, procNames)
        Try
            Dim main As ResultSet
            Dim types As New List(Of String)
            Using c As New NpgsqlCommand(sql, _pg)
                c.CommandTimeout = 0
                c.Parameters.AddRange(values.ToArray())
                Track(c)
                Try
                    Using rd = c.ExecuteReader()
                        For i = 0 To rd.FieldCount - 1 : types.Add(rd.GetDataTypeName(i)) : Next
                        main = ReadSet(rd, procNames, Nothing)
                    End Using
                Finally
                    Track(Nothing)
                End Try
            End Using
            Dim regular As New ResultSet()
            Dim keep As New List(Of Integer)
            Dim cursors As New List(Of String)
            For i = 0 To main.Columns.Count - 1
                Dim colName = main.Columns(i).Name
                If types(i) = "refcursor" Then
                    For Each r In main.Rows
                        If Not TypeOf r(i) Is DBNull Then cursors.Add(r(i).ToString())
                    Next
                ElseIf types(i) = "void" Then
                ElseIf outSet.Contains(colName) Then
                    If main.Rows.Count > 0 Then outs(colName.ToLowerInvariant()) = main.Rows(0)(i)
                Else
                    keep.Add(i)
                End If
            Next
            If keep.Count > 0 Then
                For Each i In keep : regular.Columns.Add(main.Columns(i)) : Next
                For Each r In main.Rows
                    regular.Rows.Add(keep.Select(Function(i) r(i)).ToArray())
                Next
                result.Add(regular)
            End If
            For Each cur In cursors
                Using c As New NpgsqlCommand("FETCH ALL FROM " & Q(cur), _pg)
                    Using rd = c.ExecuteReader()
                        result.Add(ReadSet(rd, procNames, Nothing))
                    End Using
                End Using
            Next
            If own Then PgExec("COMMIT") Else PgExec("RELEASE SAVEPOINT " & spName)
        Catch
            Try
                If own Then PgExec("ROLLBACK") Else PgExec("ROLLBACK TO SAVEPOINT " & spName)
            Catch
            End Try
            Throw
        End Try
        Return result
    End Function
End Class
