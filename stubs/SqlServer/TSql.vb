' Stand-in for Microsoft SQL Server used by calvaTix on machines where SQL Server cannot run.
' TSql.vb: splits a T-SQL batch into statements and rewrites each into PostgreSQL's dialect.
Imports System.Text
Imports System.Globalization

Public Enum TokKind
    Ident       ' name or keyword (Quoted = written as [x] or "x")
    Str         ' string literal, Text holds the value
    Num
    Var         ' @name
    SysVar      ' @@name
    Op
    LParen
    RParen
    Comma
    Semi
    Dot
End Enum

Public Class Tok
    Public Kind As TokKind
    Public Text As String
    Public Quoted As Boolean
    Public Space As Boolean = True
    Public Raw As Boolean           ' Text is emitted as is

    Public Sub New(k As TokKind, t As String, Optional sp As Boolean = True)
        Kind = k : Text = t : Space = sp
    End Sub

    Public Function IsWord(ParamArray words As String()) As Boolean
        If Kind <> TokKind.Ident OrElse Quoted Then Return False
        For Each w In words
            If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function

    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class

Public Enum StmtKind
    Query       ' anything handed on to PostgreSQL
    Ignore      ' SET NOCOUNT ON and the like
    BeginTran
    CommitTran
    RollbackTran
    SaveTran
    Exec
End Enum

Public Class PgStatement
    Public Kind As StmtKind
    Public Sql As String
    Public ParamNames As New List(Of String)   ' lower-case names without '@', in $1.. order
    Public Names As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) ' lower -> as written
    Public PlainIdents As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)  ' written not as a call
    Public IsInsert As Boolean
    Public SavepointName As String
    ' EXEC
    Public ProcName As String
    Public ExecArgs As New List(Of KeyValuePair(Of String, List(Of Tok))) ' name ('' = positional) -> expression
    Public Original As String
    Public Tokens As List(Of Tok)
End Class

Public Class TSqlRewriter
    ' What the connection knows that the rewriting needs.
    Public Identity As Object = DBNull.Value
    Public RowCount As Long = 0
    Public TranCount As Integer = 0
    Public EmptyLiteralsAsParams As Boolean
    Public TextParams As New HashSet(Of String)   ' sent untyped: "$n IS NULL" needs a type

    Private Shared ReadOnly PgReserved As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "all", "analyse", "analyze", "and", "any", "array", "as", "asc", "asymmetric", "both", "case", "cast", "check",
        "collate", "column", "constraint", "create", "current_catalog", "current_date", "current_role", "current_time",
        "current_timestamp", "current_user", "default", "deferrable", "desc", "distinct", "do", "else", "end", "except",
        "false", "fetch", "for", "foreign", "from", "grant", "group", "having", "in", "initially", "intersect", "into",
        "lateral", "leading", "limit", "localtime", "localtimestamp", "not", "null", "offset", "on", "only", "or", "order",
        "placing", "primary", "references", "returning", "select", "session_user", "some", "symmetric", "table", "then",
        "to", "trailing", "true", "union", "unique", "user", "using", "variadic", "when", "where", "window", "with",
        "authorization", "binary", "collation", "concurrently", "cross", "current_schema", "freeze", "full", "ilike",
        "inner", "is", "isnull", "join", "left", "like", "natural", "notnull", "outer", "overlaps", "right", "similar",
        "tablesample", "verbose"}

    ' ---------------- tokenizer ----------------
    Public Shared Function Tokenize(sql As String) As List(Of Tok)
        Dim toks As New List(Of Tok)
        Dim i = 0
        Dim n = sql.Length
        Dim sp = True
        While i < n
            Dim c = sql(i)
            If Char.IsWhiteSpace(c) Then sp = True : i += 1 : Continue While
            If c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf(0) : i += 1 : End While
                sp = True : Continue While
            End If
            If c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, n, e + 2) : sp = True : Continue While
            End If
            Dim t As Tok = Nothing
            If c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c AndAlso Not PrevIsWordChar(sql, i)) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder()
                i += 1
                While i < n
                    If sql(i) = "'"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "'"c Then sb.Append("'"c) : i += 2 : Continue While
                        i += 1 : Exit While
                    End If
                    sb.Append(sql(i)) : i += 1
                End While
                t = New Tok(TokKind.Str, sb.ToString())
            ElseIf c = "["c OrElse c = """"c Then
                ' A bracketed or double-quoted name ends at its first closing bracket or quote,
                ' unlike SQL Server, where "]]" inside brackets and a doubled quote inside quotes
                ' stand for one literal character.
                Dim e = sql.IndexOf(If(c = "["c, "]"c, """"c), i + 1)
                If e < 0 Then e = n
                t = New Tok(TokKind.Ident, sql.Substring(i + 1, e - i - 1)) With {.Quoted = True}
                i = e + 1
            ElseIf c = "@"c Then
                Dim j = i + 1
                Dim sys = False
                If j < n AndAlso sql(j) = "@"c Then sys = True : j += 1
                Dim s = j
                While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c OrElse sql(j) = "#"c OrElse sql(j) = "$"c OrElse sql(j) = "@"c) : j += 1 : End While
                t = New Tok(If(sys, TokKind.SysVar, TokKind.Var), sql.Substring(s, j - s))
                i = j
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                Dim j = i
                While j < n AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c) : j += 1 : End While
                If j < n AndAlso (sql(j) = "e"c OrElse sql(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(sql(j + 1)) OrElse sql(j + 1) = "-"c OrElse sql(j + 1) = "+"c) Then
                    j += 2
                    While j < n AndAlso Char.IsDigit(sql(j)) : j += 1 : End While
                End If
                t = New Tok(TokKind.Num, sql.Substring(i, j - i))
                i = j
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim j = i
                While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c OrElse sql(j) = "#"c OrElse sql(j) = "$"c) : j += 1 : End While
                t = New Tok(TokKind.Ident, sql.Substring(i, j - i))
                i = j
            ElseIf c = "("c Then
                t = New Tok(TokKind.LParen, "(") : i += 1
            ElseIf c = ")"c Then
                t = New Tok(TokKind.RParen, ")") : i += 1
            ElseIf c = ","c Then
                t = New Tok(TokKind.Comma, ",") : i += 1
            ElseIf c = ";"c Then
                t = New Tok(TokKind.Semi, ";") : i += 1
            ElseIf c = "."c Then
                t = New Tok(TokKind.Dot, ".") : i += 1
            Else
                Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
                If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" OrElse two = "||" OrElse two = "::" OrElse two = "!<" OrElse two = "!>" OrElse two = "+=" OrElse two = "-=" Then
                    t = New Tok(TokKind.Op, two) : i += 2
                Else
                    t = New Tok(TokKind.Op, c.ToString()) : i += 1
                End If
            End If
            t.Space = sp
            sp = False
            toks.Add(t)
        End While
        Return toks
    End Function

    Private Shared Function PrevIsWordChar(s As String, i As Integer) As Boolean
        If i = 0 Then Return False
        Dim p = s(i - 1)
        Return Char.IsLetterOrDigit(p) OrElse p = "_"c
    End Function

    ' ---------------- splitting ----------------
    Private Shared ReadOnly StartWords As String() = {"SELECT", "INSERT", "UPDATE", "DELETE", "EXEC", "EXECUTE", "SET", "DECLARE",
        "BEGIN", "COMMIT", "ROLLBACK", "SAVE", "IF", "WHILE", "PRINT", "RETURN", "TRUNCATE", "CREATE", "ALTER", "DROP", "MERGE", "WITH", "GRANT"}

    Public Shared Function Split(toks As List(Of Tok)) As List(Of List(Of Tok))
        Dim res As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim depth = 0
        Dim kind = ""
        Dim sawValues = False
        Dim sawBody = False
        For idx = 0 To toks.Count - 1
            Dim t = toks(idx)
            If t.Kind = TokKind.Semi AndAlso depth = 0 Then
                If cur.Count > 0 Then res.Add(cur)
                cur = New List(Of Tok) : kind = "" : sawValues = False : sawBody = False
                Continue For
            End If
            If depth = 0 AndAlso cur.Count > 0 AndAlso t.IsWord(StartWords) AndAlso Not (t.IsWord("WITH") AndAlso kind <> "") Then
                Dim prev = cur(cur.Count - 1)
                Dim w = t.Text.ToUpperInvariant()
                Dim doSplit = True
                If kind = "CREATE" OrElse kind = "ALTER" OrElse kind = "DECLARE" OrElse kind = "GRANT" Then doSplit = False
                ' CREATE TABLE (..) and ALTER TABLE .. end where the next data statement begins
                If (kind = "CREATE" OrElse kind = "ALTER") AndAlso cur.Count > 1 AndAlso cur(1).IsWord("TABLE") AndAlso
                   (w = "SELECT" OrElse w = "INSERT" OrElse w = "UPDATE" OrElse w = "DELETE" OrElse w = "EXEC" OrElse w = "EXECUTE" OrElse w = "CREATE" OrElse w = "BEGIN" OrElse w = "COMMIT" OrElse w = "ROLLBACK") AndAlso
                   Not prev.IsWord("ON") AndAlso (kind = "ALTER" OrElse prev.Kind = TokKind.RParen) Then doSplit = True
                If prev.IsWord("UNION", "ALL", "EXCEPT", "INTERSECT", "FOR", "AFTER", "BEFORE", "OF", "INSTEAD") OrElse prev.Kind = TokKind.LParen Then doSplit = False
                If prev.IsWord("ON") AndAlso (w = "UPDATE" OrElse w = "DELETE") AndAlso kind <> "SET" Then doSplit = False
                If kind = "WITH" AndAlso Not sawBody AndAlso (w = "SELECT" OrElse w = "INSERT" OrElse w = "UPDATE" OrElse w = "DELETE") Then doSplit = False : sawBody = True
                If w = "SELECT" AndAlso kind = "INSERT" AndAlso Not sawValues AndAlso Not sawBody Then doSplit = False : sawBody = True
                If w = "SET" AndAlso kind = "UPDATE" Then doSplit = False
                If w = "SET" AndAlso prev.IsWord("ON", "UPDATE", "DELETE") AndAlso kind <> "SET" Then doSplit = False
                If (kind = "BEGIN" OrElse kind = "COMMIT" OrElse kind = "ROLLBACK" OrElse kind = "SAVE") AndAlso (w = "TRAN" OrElse w = "TRANSACTION") Then doSplit = False
                If w = "WITH" Then doSplit = (kind <> "")
                If doSplit Then
                    res.Add(cur)
                    cur = New List(Of Tok) : kind = "" : sawValues = False : sawBody = False
                End If
            End If
            If cur.Count = 0 AndAlso t.Kind = TokKind.Ident Then kind = t.Text.ToUpperInvariant()
            If kind = "EXECUTE" Then kind = "EXEC"
            If depth = 0 AndAlso t.IsWord("VALUES") Then sawValues = True
            If t.Kind = TokKind.LParen Then depth += 1
            If t.Kind = TokKind.RParen Then depth = Math.Max(0, depth - 1)
            cur.Add(t)
        Next
        If cur.Count > 0 Then res.Add(cur)
        Return res
    End Function

    ' ---------------- rewriting ----------------
    Public Function Rewrite(batch As String) As List(Of PgStatement)
        Dim res As New List(Of PgStatement)
        For Each st In Split(Tokenize(batch))
            res.Add(RewriteStatement(st))
        Next
        Return res
    End Function

    Public Function RewriteStatement(toks As List(Of Tok)) As PgStatement
        Dim ps As New PgStatement With {.Original = Emit(toks), .Tokens = toks}
        CollectNames(toks, ps)
        Dim first = toks(0)
        ' transaction and session statements
        If first.IsWord("SET") AndAlso toks.Count > 1 AndAlso toks(1).Kind = TokKind.Ident Then
            ' These SET options are all discarded, so unlike SQL Server, SET ROWCOUNT does not cap
            ' the rows affected, NOEXEC and FMTONLY still run the statements, XACT_ABORT does not
            ' abort the transaction on error, and IMPLICIT_TRANSACTIONS opens no transactions.
            If toks(1).IsWord("NOCOUNT", "ANSI_NULLS", "ANSI_WARNINGS", "ANSI_PADDING", "QUOTED_IDENTIFIER", "DATEFORMAT", "LANGUAGE", "XACT_ABORT",
                              "TRANSACTION", "ARITHABORT", "TEXTSIZE", "LOCK_TIMEOUT", "CONCAT_NULL_YIELDS_NULL", "IMPLICIT_TRANSACTIONS",
                              "DEADLOCK_PRIORITY", "NUMERIC_ROUNDABORT", "ANSI_NULL_DFLT_ON", "CURSOR_CLOSE_ON_COMMIT", "DATEFIRST", "ROWCOUNT", "FMTONLY", "NOEXEC", "STATISTICS") Then
                ps.Kind = StmtKind.Ignore : Return ps
            End If
        End If
        ' PRINT is dropped without evaluating its expression, so no message reaches the client as
        ' it would from SQL Server.
        If first.IsWord("PRINT") Then ps.Kind = StmtKind.Ignore : Return ps
        ' A bare BEGIN is taken as a transaction start, while in SQL Server BEGIN without TRAN or
        ' TRANSACTION opens a BEGIN...END statement block.
        If first.IsWord("BEGIN") AndAlso (toks.Count = 1 OrElse toks(1).IsWord("TRAN", "TRANSACTION")) Then ps.Kind = StmtKind.BeginTran : Return ps
        If first.IsWord("COMMIT") Then ps.Kind = StmtKind.CommitTran : Return ps
        If first.IsWord("ROLLBACK") Then
            If toks.Count >= 3 AndAlso toks(1).IsWord("TRAN", "TRANSACTION") Then
                ps.Kind = StmtKind.RollbackTran : ps.SavepointName = toks(2).Text.ToLowerInvariant() : Return ps
            End If
            ps.Kind = StmtKind.RollbackTran : Return ps
        End If
        If first.IsWord("SAVE") AndAlso toks.Count >= 3 Then ps.Kind = StmtKind.SaveTran : ps.SavepointName = toks(2).Text.ToLowerInvariant() : Return ps
        If first.IsWord("EXEC", "EXECUTE") Then
            ParseExec(toks, ps)
            Return ps
        End If

        Dim t = Clone(toks)
        If EmptyLiteralsAsParams Then
            Dim k = 0
            For i = 0 To t.Count - 1
                If t(i).Kind = TokKind.Str AndAlso t(i).Text = "" AndAlso Not (i > 0 AndAlso t(i - 1).IsWord("AS")) Then k += 1 : t(i) = New Tok(TokKind.Var, "__e" & k, t(i).Space)
            Next
        End If
        ps.IsInsert = first.IsWord("INSERT")
        RewriteNames(t)
        RewriteDdl(t)
        RemoveHints(t)
        RewriteFunctions(t)
        RewriteTop(t)
        RewriteDml(t)
        RewriteMisc(t)
        BindParams(t, ps, TextParams)
        ps.Kind = StmtKind.Query
        ps.Sql = Emit(t)
        Return ps
    End Function

    Private Shared Sub CollectNames(toks As List(Of Tok), ps As PgStatement)
        For i = 0 To toks.Count - 1
            Dim t = toks(i)
            If t.Kind <> TokKind.Ident Then Continue For
            Dim isCall = (i + 1 < toks.Count AndAlso toks(i + 1).Kind = TokKind.LParen)
            If Not isCall Then ps.PlainIdents.Add(t.Text)
            Dim isAlias = (i > 0 AndAlso toks(i - 1).IsWord("AS"))
            If isAlias OrElse Not ps.Names.ContainsKey(t.Text) Then ps.Names(t.Text.ToLowerInvariant()) = t.Text
        Next
        ' aliases given as strings: AS 'Name'
        For i = 1 To toks.Count - 1
            If toks(i).Kind = TokKind.Str AndAlso toks(i - 1).IsWord("AS") Then ps.PlainIdents.Add(toks(i).Text)
        Next
        ' what the statement does not write (SELECT *): as the tables, views and functions it names define it
        Dim m As Dictionary(Of String, String) = Nothing
        For Each t In toks
            If t.Kind <> TokKind.Ident OrElse Not Settings.ObjNames.TryGetValue(t.Text, m) Then Continue For
            For Each kv In m
                If Not ps.Names.ContainsKey(kv.Key) Then ps.Names(kv.Key) = kv.Value
            Next
        Next
    End Sub

    Public Shared Function NamesOf(toks As List(Of Tok)) As Dictionary(Of String, String)
        Dim ps As New PgStatement()
        CollectNames(toks, ps)
        Return ps.Names
    End Function

    Public Shared Function Emit(toks As List(Of Tok)) As String
        Dim sb As New StringBuilder()
        For Each t In toks
            If sb.Length > 0 AndAlso t.Space Then sb.Append(" "c)
            Select Case t.Kind
                Case TokKind.Str
                    If t.Raw Then sb.Append(t.Text) Else sb.Append("'").Append(t.Text.Replace("'", "''")).Append("'")
                Case TokKind.Ident
                    If t.Quoted Then
                        sb.Append(""""c).Append(t.Text.Replace("""", """""")).Append(""""c)
                    Else
                        sb.Append(t.Text)
                    End If
                Case TokKind.Var
                    sb.Append("@"c).Append(t.Text)
                Case TokKind.SysVar
                    sb.Append("@@").Append(t.Text)
                Case Else
                    sb.Append(t.Text)
            End Select
        Next
        Return sb.ToString()
    End Function

    ' [Name] and "Name": plain where PostgreSQL allows, else quoted in lower case. dbo. goes.
    Private Shared Sub RewriteNames(t As List(Of Tok))
        For i = 0 To t.Count - 1
            Dim k = t(i)
            If k.Kind = TokKind.Ident AndAlso k.Quoted Then
                Dim name = k.Text
                Dim simple = name.Length > 0 AndAlso (Char.IsLetter(name(0)) OrElse name(0) = "_"c)
                For Each ch In name
                    If Not (Char.IsLetterOrDigit(ch) OrElse ch = "_"c) Then simple = False
                Next
                If simple AndAlso Not PgReserved.Contains(name) Then
                    k.Quoted = False
                Else
                    k.Text = name.ToLowerInvariant()
                End If
            End If
        Next
        Dim j = 0
        While j < t.Count - 1
            If t(j).Kind = TokKind.Ident AndAlso String.Equals(t(j).Text, "dbo", StringComparison.OrdinalIgnoreCase) AndAlso t(j + 1).Kind = TokKind.Dot Then
                Dim sp = t(j).Space
                ' db..table or db.dbo.table: drop the database name too
                If j >= 2 AndAlso t(j - 1).Kind = TokKind.Dot AndAlso t(j - 2).Kind = TokKind.Ident Then
                    sp = t(j - 2).Space
                    t.RemoveRange(j - 2, 2) : j -= 2
                End If
                t.RemoveRange(j, 2)
                If j < t.Count Then t(j).Space = sp
                Continue While
            End If
            j += 1
        End While
    End Sub

    ' WITH (NOLOCK), (NOLOCK), WITH (ROWLOCK, UPDLOCK) ...
    Private Shared ReadOnly Hints As String() = {"NOLOCK", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "READPAST", "TABLOCK", "TABLOCKX", "PAGLOCK", "READUNCOMMITTED", "READCOMMITTED", "REPEATABLEREAD", "SERIALIZABLE", "XLOCK", "NOWAIT", "INDEX"}
    Private Shared Sub RemoveHints(t As List(Of Tok))
        Dim i = 0
        While i < t.Count
            ' Locking and isolation hints such as NOLOCK, UPDLOCK or HOLDLOCK are removed with
            ' their WITH, so none of the locking or dirty-read behaviour SQL Server gives them
            ' takes effect.
            If t(i).Kind = TokKind.LParen AndAlso i + 1 < t.Count AndAlso t(i + 1).IsWord(Hints) Then
                Dim e = MatchParen(t, i)
                Dim s = i
                If s > 0 AndAlso t(s - 1).IsWord("WITH") Then s -= 1
                t.RemoveRange(s, e - s + 1)
                i = s
                Continue While
            End If
            i += 1
        End While
    End Sub

    Public Shared Function MatchParen(t As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For j = i To t.Count - 1
            If t(j).Kind = TokKind.LParen Then d += 1
            If t(j).Kind = TokKind.RParen Then
                d -= 1
                If d = 0 Then Return j
            End If
        Next
        Return t.Count - 1
    End Function

    ''' <summary>Splits the arguments between parentheses at i (returns token ranges).</summary>
    Private Shared Function Args(t As List(Of Tok), i As Integer, ByRef closeAt As Integer) As List(Of List(Of Tok))
        closeAt = MatchParen(t, i)
        Dim res As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim d = 0
        For j = i + 1 To closeAt - 1
            Dim k = t(j)
            If k.Kind = TokKind.LParen Then d += 1
            If k.Kind = TokKind.RParen Then d -= 1
            If k.Kind = TokKind.Comma AndAlso d = 0 Then res.Add(cur) : cur = New List(Of Tok) : Continue For
            cur.Add(k)
        Next
        If cur.Count > 0 OrElse res.Count > 0 Then res.Add(cur)
        Return res
    End Function

    Private Shared Function Word(s As String, Optional sp As Boolean = True) As Tok
        Return New Tok(TokKind.Ident, s, sp)
    End Function
    Private Shared Function Sym(k As TokKind, s As String, Optional sp As Boolean = False) As Tok
        Return New Tok(k, s, sp)
    End Function

    ' T-SQL type name (tokens) -> PostgreSQL type text
    Public Shared Function MapType(tt As List(Of Tok), forCast As Boolean) As String
        If tt.Count = 0 Then Return "text"
        Dim name = tt(0).Text.ToLowerInvariant()
        Dim argsText = ""
        Dim hasMax = False
        If tt.Count > 1 AndAlso tt(1).Kind = TokKind.LParen Then
            Dim inner = tt.Skip(2).Take(tt.Count - 3).ToList()
            hasMax = inner.Any(Function(x) x.IsWord("MAX"))
            argsText = "(" & String.Join("", inner.Select(Function(x) x.Text)) & ")"
        End If
        Select Case name
            ' Outside a cast every character type becomes citext with no length, so unlike SQL
            ' Server, a column declared varchar(10) accepts longer values without a truncation
            ' error, and char(n) values are not padded with blanks.
            Case "varchar", "nvarchar", "char", "nchar", "text", "ntext", "sysname", "character"
                If forCast Then
                    If hasMax OrElse argsText = "" Then Return "citext"
                    Return "varchar" & argsText
                End If
                Return "citext"
            Case "datetime", "smalldatetime", "datetime2" : Return "timestamp"
            Case "datetimeoffset" : Return "timestamptz"
            Case "date" : Return "date"
            Case "time" : Return "time"
            Case "int", "integer" : Return "integer"
            Case "bigint" : Return "bigint"
            ' tinyint maps to smallint, so the column also accepts negatives and values above 255,
            ' which SQL Server's tinyint rejects.
            Case "smallint", "tinyint" : Return "smallint"
            Case "bit" : Return "boolean"
            ' In a column definition a bare decimal stays numeric with no precision and keeps any
            ' scale, whereas SQL Server gives it (18,0) and rounds away fractions; only casts get
            ' the (18,0) default here.
            Case "decimal", "numeric", "dec" : Return "numeric" & If(argsText = "" AndAlso forCast, "(18,0)", argsText)
            Case "money", "smallmoney" : Return "numeric(19,4)"
            ' float(n) always maps to double precision, while SQL Server stores float(1) to
            ' float(24) as a 4-byte real.
            Case "float" : Return "double precision"
            Case "real" : Return "real"
            Case "uniqueidentifier" : Return "uuid"
            Case "varbinary", "binary", "image", "rowversion" : Return "bytea"
            Case "timestamp" : Return "timestamp" ' SQL Server's rowversion, but written here it means a date and time
            Case "xml" : Return "xml"
        End Select
        Return String.Join("", tt.Select(Function(x) If(x.Space, " ", "") & x.Text)).Trim()
    End Function

    Private Shared Function IsTextType(tt As List(Of Tok)) As Boolean
        Return tt.Count > 0 AndAlso tt(0).IsWord("varchar", "nvarchar", "char", "nchar", "text", "ntext", "sysname")
    End Function
    Private Shared Function IsDateType(tt As List(Of Tok)) As Boolean
        Return tt.Count > 0 AndAlso tt(0).IsWord("datetime", "smalldatetime", "datetime2", "date")
    End Function

    Private Shared ReadOnly DateParts As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"year", "year"}, {"yy", "year"}, {"yyyy", "year"}, {"quarter", "quarter"}, {"qq", "quarter"}, {"q", "quarter"},
        {"month", "month"}, {"mm", "month"}, {"m", "month"}, {"dayofyear", "dayofyear"}, {"dy", "dayofyear"}, {"y", "dayofyear"},
        {"day", "day"}, {"dd", "day"}, {"d", "day"}, {"week", "week"}, {"wk", "week"}, {"ww", "week"}, {"weekday", "weekday"}, {"dw", "weekday"},
        {"hour", "hour"}, {"hh", "hour"}, {"minute", "minute"}, {"mi", "minute"}, {"n", "minute"}, {"second", "second"}, {"ss", "second"}, {"s", "second"},
        {"millisecond", "millisecond"}, {"ms", "millisecond"}}

    Private Shared ReadOnly Renames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"isnull", "coalesce"}, {"len", "tsql_len"}, {"charindex", "tsql_charindex"}, {"newid", "gen_random_uuid"},
        {"space", "tsql_space"}, {"replicate", "repeat"}, {"datalength", "octet_length"}, {"isnumeric", "tsql_isnumeric"},
        {"isdate", "tsql_isdate"}, {"str", "tsql_str"}, {"year", "tsql_year"}, {"month", "tsql_month"}, {"day", "tsql_day"},
        {"dateadd", "tsql_dateadd"}, {"datediff", "tsql_datediff"}, {"datepart", "tsql_datepart"}, {"datename", "tsql_datename"},
        {"iif", "tsql_iif"}, {"getdate", "tsql_getdate"}, {"sysdatetime", "tsql_getdate"}, {"getutcdate", "tsql_getutcdate"},
        {"ceiling", "ceil"}, {"square", "tsql_square"}, {"patindex", "tsql_patindex"}, {"eomonth", "tsql_eomonth"},
        {"ascii", "ascii"}, {"reverse", "reverse"}, {"stuff", "tsql_stuff"}, {"db_name", "current_database"}, {"suser_sname", "tsql_user"},
        {"user_name", "tsql_user"}, {"host_name", "tsql_host"}, {"ident_current", "tsql_ident_current"}, {"round", "tsql_round"}}

    Private Sub RewriteFunctions(t As List(Of Tok))
        Dim isDdl = t.Count > 0 AndAlso t(0).IsWord("CREATE", "ALTER")
        Dim i = 0
        While i < t.Count
            Dim k = t(i)
            Dim isCall = k.Kind = TokKind.Ident AndAlso Not k.Quoted AndAlso i + 1 < t.Count AndAlso t(i + 1).Kind = TokKind.LParen
            Dim prevDot = i > 0 AndAlso t(i - 1).Kind = TokKind.Dot
            If isCall AndAlso Not prevDot Then
                Dim nm = k.Text.ToLowerInvariant()
                ' TRY_CONVERT and TRY_CAST become plain CONVERT and CAST, so a value that cannot
                ' be converted raises an error in PostgreSQL instead of giving NULL as SQL Server
                ' does.
                If nm = "try_convert" Then k.Text = "convert" : nm = "convert"
                If nm = "try_cast" Then k.Text = "cast" : nm = "cast"
                If nm = "convert" Then
                    Dim closeAt As Integer
                    Dim a = Args(t, i + 1, closeAt)
                    If a.Count >= 2 Then
                        Dim tt = a(0)
                        Dim expr = a(1)
                        Dim repl As New List(Of Tok)
                        If a.Count >= 3 AndAlso IsTextType(tt) Then
                            repl.Add(Word("tsql_fmt", k.Space)) : repl.Add(Sym(TokKind.LParen, "("))
                            repl.AddRange(expr) : repl.Add(Sym(TokKind.Comma, ",")) : repl.AddRange(a(2)) : repl.Add(Sym(TokKind.RParen, ")"))
                            Dim lenTxt = TypeLen(tt)
                            If lenTxt IsNot Nothing Then
                                repl.Insert(0, Word("substr", k.Space)) : repl.Insert(1, Sym(TokKind.LParen, "("))
                                repl(2).Space = False
                                repl.Add(Sym(TokKind.Comma, ",")) : repl.Add(New Tok(TokKind.Num, "1")) : repl.Add(Sym(TokKind.Comma, ",")) : repl.Add(New Tok(TokKind.Num, lenTxt)) : repl.Add(Sym(TokKind.RParen, ")"))
                            End If
                        ElseIf a.Count >= 3 AndAlso IsDateType(tt) Then
                            repl.Add(Word("tsql_todate", k.Space)) : repl.Add(Sym(TokKind.LParen, "("))
                            repl.AddRange(expr) : repl.Add(Sym(TokKind.Comma, ",")) : repl.AddRange(a(2)) : repl.Add(Sym(TokKind.RParen, ")"))
                            If tt(0).IsWord("date") Then repl.Add(Sym(TokKind.Op, "::")) : repl.Add(Word("date", False))
                        Else
                            repl.Add(Word("CAST", k.Space)) : repl.Add(Sym(TokKind.LParen, "("))
                            repl.AddRange(expr) : repl.Add(Word("AS")) : repl.Add(New Tok(TokKind.Ident, MapType(tt, True)) With {.Raw = True})
                            repl.Add(Sym(TokKind.RParen, ")"))
                        End If
                        t.RemoveRange(i, closeAt - i + 1)
                        t.InsertRange(i, repl)
                        Continue While ' rescan the replacement (the expression may hold calls)
                    End If
                ElseIf nm = "cast" Then
                    Dim closeAt = MatchParen(t, i + 1)
                    ' find AS at depth 1
                    Dim d = 0
                    For j = i + 1 To closeAt
                        If t(j).Kind = TokKind.LParen Then d += 1
                        If t(j).Kind = TokKind.RParen Then d -= 1
                        If d = 1 AndAlso t(j).IsWord("AS") AndAlso j + 1 < closeAt AndAlso Not t(j + 1).Raw Then
                            Dim tt = t.GetRange(j + 1, closeAt - j - 1)
                            Dim mapped = MapType(tt, True)
                            t.RemoveRange(j + 1, closeAt - j - 1)
                            t.Insert(j + 1, New Tok(TokKind.Ident, mapped) With {.Raw = True})
                            Exit For
                        End If
                    Next
                ElseIf nm = "dateadd" OrElse nm = "datediff" OrElse nm = "datepart" OrElse nm = "datename" Then
                    Dim p = t(i + 2)
                    If p.Kind = TokKind.Ident AndAlso DateParts.ContainsKey(p.Text) Then
                        t(i + 2) = New Tok(TokKind.Str, DateParts(p.Text), p.Space)
                    End If
                    k.Text = Renames(nm)
                ElseIf (nm = "char" OrElse nm = "nchar") AndAlso Not isDdl AndAlso Not (i > 0 AndAlso t(i - 1).IsWord("AS")) Then
                    k.Text = "chr"
                ElseIf Renames.ContainsKey(nm) Then
                    k.Text = Renames(nm)
                End If
            End If
            ' @@IDENTITY and friends
            If k.Kind = TokKind.SysVar Then
                Dim v = k.Text.ToLowerInvariant()
                Dim repl As String = Nothing
                Select Case v
                    ' @@IDENTITY and SCOPE_IDENTITY() below both read the same Identity value, so
                    ' they never differ, unlike SQL Server, where a trigger's insert changes
                    ' @@IDENTITY but not SCOPE_IDENTITY().
                    Case "identity" : repl = IdentityText()
                    ' The count is written into the text when the statement is rewritten, while
                    ' SQL Server reads @@ROWCOUNT when the statement runs; Rewrite rewrites a
                    ' whole batch before any of it runs, so later statements in that batch see the
                    ' count from before the batch.
                    Case "rowcount" : repl = RowCount.ToString(CultureInfo.InvariantCulture)
                    ' @@ERROR is always 0, while SQL Server gives the error number of the previous
                    ' statement.
                    Case "error" : repl = "0"
                    Case "trancount" : repl = TranCount.ToString(CultureInfo.InvariantCulture)
                    ' @@VERSION and @@SERVERNAME are fixed strings here, not values reported by a
                    ' server.
                    Case "version" : repl = "'Microsoft SQL Server 2014 (calvaTix stand-in on PostgreSQL)'"
                    Case "spid" : repl = "pg_backend_pid()"
                    Case "servername" : repl = "'calvaTix-standin'"
                End Select
                If repl IsNot Nothing Then t(i) = New Tok(TokKind.Ident, repl, k.Space) With {.Raw = True}
            End If
            If k.IsWord("SCOPE_IDENTITY") AndAlso i + 2 < t.Count AndAlso t(i + 1).Kind = TokKind.LParen AndAlso t(i + 2).Kind = TokKind.RParen Then
                t.RemoveRange(i, 3)
                t.Insert(i, New Tok(TokKind.Ident, IdentityText(), k.Space) With {.Raw = True})
            End If
            i += 1
        End While
    End Sub

    Private Function IdentityText() As String
        If Identity Is Nothing OrElse TypeOf Identity Is DBNull Then Return "CAST(NULL AS numeric(38,0))"
        Return "CAST(" & Convert.ToString(Identity, CultureInfo.InvariantCulture) & " AS numeric(38,0))"
    End Function

    Private Shared Function TypeLen(tt As List(Of Tok)) As String
        If tt.Count >= 4 AndAlso tt(1).Kind = TokKind.LParen AndAlso tt(2).Kind = TokKind.Num Then Return tt(2).Text
        Return Nothing
    End Function

    ' SELECT [DISTINCT] TOP n / TOP (n) [PERCENT] -> ... LIMIT n at the end of that SELECT
    Private Shared Sub RewriteTop(t As List(Of Tok))
        Dim i = 0
        While i < t.Count
            If t(i).IsWord("TOP") AndAlso i > 0 AndAlso (t(i - 1).IsWord("SELECT", "DISTINCT", "ALL")) Then
                Dim limit As New List(Of Tok)
                Dim e As Integer
                If t(i + 1).Kind = TokKind.LParen Then
                    e = MatchParen(t, i + 1)
                    limit.AddRange(t.GetRange(i + 1, e - i))
                Else
                    e = i + 1
                    limit.Add(t(i + 1))
                End If
                Dim percent = False
                ' With PERCENT the TOP clause is removed and no LIMIT is added, so every row comes
                ' back rather than SQL Server's given percentage of the rows.
                If e + 1 < t.Count AndAlso t(e + 1).IsWord("PERCENT") Then e += 1 : percent = True
                ' WITH TIES is dropped, so LIMIT cuts at exactly n rows, while SQL Server also
                ' returns rows that tie with the last one in the ORDER BY.
                If e + 2 < t.Count AndAlso t(e + 1).IsWord("WITH") AndAlso t(e + 2).IsWord("TIES") Then e += 2
                t.RemoveRange(i, e - i + 1)
                If t.Count > i Then t(i).Space = True
                If Not percent Then
                    ' end of this SELECT: a closing parenthesis at its depth, UNION, or the end
                    Dim d = 0
                    Dim j = i
                    While j < t.Count
                        If t(j).Kind = TokKind.LParen Then d += 1
                        If t(j).Kind = TokKind.RParen Then
                            If d = 0 Then Exit While
                            d -= 1
                        End If
                        If d = 0 AndAlso t(j).IsWord("UNION", "EXCEPT", "INTERSECT", "FOR") Then Exit While
                        j += 1
                    End While
                    Dim ins As New List(Of Tok) From {Word("LIMIT")}
                    limit(0).Space = True
                    ins.AddRange(limit)
                    t.InsertRange(j, ins)
                End If
                Continue While
            End If
            i += 1
        End While
    End Sub

    ' UPDATE a SET a.x = .. FROM t a JOIN ..., DELETE a FROM ..., INSERT without INTO, DELETE without FROM
    Private Shared Sub RewriteDml(t As List(Of Tok))
        If t.Count < 2 Then Return
        If t(0).IsWord("INSERT") AndAlso Not t(1).IsWord("INTO") Then t.Insert(1, Word("INTO"))
        If t(0).IsWord("DELETE") Then
            Dim fromAt = IndexAtDepth0(t, 1, "FROM")
            If Not t(1).IsWord("FROM") Then
                If fromAt > 0 Then
                    ' DELETE alias FROM table alias JOIN ... WHERE ...
                    Dim target = t.GetRange(1, fromAt - 1)
                    RewriteJoinedDml(t, False, target, fromAt)
                Else
                    t.Insert(1, Word("FROM"))
                End If
            Else
                Dim second = IndexAtDepth0(t, 2, "FROM")
                If second > 0 Then RewriteJoinedDml(t, False, t.GetRange(2, second - 2), second)
            End If
            Return
        End If
        If t(0).IsWord("UPDATE") Then
            Dim setAt = IndexAtDepth0(t, 1, "SET")
            If setAt < 0 Then Return
            Dim fromAt = IndexAtDepth0(t, setAt, "FROM")
            Dim whereAt = IndexAtDepth0(t, setAt, "WHERE")
            Dim setEnd = If(fromAt > 0, fromAt, If(whereAt > 0, whereAt, t.Count))
            ' SET a.col = ... -> SET col = ...
            Dim d = 0
            Dim j = setAt + 1
            Dim startOfItem = True
            While j < setEnd
                If t(j).Kind = TokKind.LParen Then d += 1
                If t(j).Kind = TokKind.RParen Then d -= 1
                If startOfItem AndAlso d = 0 AndAlso j + 2 < setEnd AndAlso t(j).Kind = TokKind.Ident AndAlso t(j + 1).Kind = TokKind.Dot AndAlso t(j + 2).Kind = TokKind.Ident Then
                    Dim sp = t(j).Space
                    t.RemoveRange(j, 2) : setEnd -= 2
                    If fromAt > 0 Then fromAt -= 2
                    t(j).Space = sp
                End If
                startOfItem = (d = 0 AndAlso t(j).Kind = TokKind.Comma)
                j += 1
            End While
            If fromAt > 0 Then RewriteJoinedDml(t, True, t.GetRange(1, setAt - 1), fromAt)
        End If
    End Sub

    Private Shared Function IndexAtDepth0(t As List(Of Tok), start As Integer, w As String) As Integer
        Dim d = 0
        For j = start To t.Count - 1
            If t(j).Kind = TokKind.LParen Then d += 1
            If t(j).Kind = TokKind.RParen Then d -= 1
            If d = 0 AndAlso t(j).IsWord(w) Then Return j
        Next
        Return -1
    End Function

    Private Class FromItem
        Public JoinType As String = ","      ' ",", "INNER", "CROSS", "LEFT", ...
        Public Table As New List(Of Tok)     ' table (with its alias)
        Public Cond As New List(Of Tok)      ' ON condition
        Public Name As String
        Public AliasName As String
    End Class

    Private Shared Function ParseFrom(t As List(Of Tok), s As Integer, e As Integer) As List(Of FromItem)
        Dim items As New List(Of FromItem)
        Dim cur As New FromItem()
        Dim inCond = False
        Dim d = 0
        Dim j = s
        While j < e
            Dim k = t(j)
            If k.Kind = TokKind.LParen Then d += 1
            If k.Kind = TokKind.RParen Then d -= 1
            If d = 0 Then
                Dim jt As String = Nothing
                Dim skip = 0
                If k.Kind = TokKind.Comma Then
                    jt = "," : skip = 1
                ElseIf k.IsWord("JOIN") Then
                    jt = "INNER" : skip = 1
                ElseIf k.IsWord("INNER", "LEFT", "RIGHT", "FULL", "CROSS") Then
                    jt = k.Text.ToUpperInvariant()
                    skip = 1
                    While j + skip < e AndAlso t(j + skip).IsWord("OUTER", "JOIN") : skip += 1 : End While
                End If
                If jt IsNot Nothing Then
                    items.Add(cur) : cur = New FromItem With {.JoinType = jt} : inCond = False
                    j += skip : Continue While
                End If
                If k.IsWord("ON") AndAlso Not inCond Then inCond = True : j += 1 : Continue While
            End If
            If inCond Then cur.Cond.Add(k) Else cur.Table.Add(k)
            j += 1
        End While
        items.Add(cur)
        For Each it In items
            Dim tb = it.Table
            If tb.Count = 0 Then Continue For
            Dim n = 0
            While n + 2 < tb.Count AndAlso tb(n + 1).Kind = TokKind.Dot : n += 2 : End While
            it.Name = tb(n).Text
            Dim a = n + 1
            If a < tb.Count AndAlso tb(a).IsWord("AS") Then a += 1
            If a < tb.Count AndAlso tb(a).Kind = TokKind.Ident Then it.AliasName = tb(a).Text
        Next
        Return items
    End Function

    Private Shared Function Clone(l As IEnumerable(Of Tok)) As List(Of Tok)
        Return l.Select(Function(x) New Tok(x.Kind, x.Text, x.Space) With {.Quoted = x.Quoted, .Raw = x.Raw}).ToList()
    End Function

    ''' <summary>UPDATE target SET .. FROM (from) [WHERE w] and DELETE target FROM (from) [WHERE w] in PostgreSQL's form.</summary>
    Private Shared Sub RewriteJoinedDml(t As List(Of Tok), isUpdate As Boolean, target As List(Of Tok), fromAt As Integer)
        Dim targetName = target(target.Count - 1).Text
        Dim whereAt = IndexAtDepth0(t, fromAt, "WHERE")
        Dim fromEnd = If(whereAt > 0, whereAt, t.Count)
        Dim items = ParseFrom(t, fromAt + 1, fromEnd)
        Dim ti = -1
        For n = 0 To items.Count - 1
            Dim it = items(n)
            If String.Equals(it.AliasName, targetName, StringComparison.OrdinalIgnoreCase) OrElse
               (it.AliasName Is Nothing AndAlso String.Equals(it.Name, targetName, StringComparison.OrdinalIgnoreCase)) Then ti = n : Exit For
        Next
        Dim whereRest As List(Of Tok) = If(whereAt > 0, t.GetRange(whereAt + 1, t.Count - whereAt - 1), Nothing)
        Dim head As List(Of Tok) = If(isUpdate, t.GetRange(0, fromAt), Nothing) ' UPDATE target SET ...
        Dim res As New List(Of Tok)
        Dim conds As New List(Of List(Of Tok))
        If ti < 0 Then
            ' the target is a table not named in FROM: PostgreSQL's own form
            If isUpdate Then Return
            res.Add(Word("DELETE", False)) : res.Add(Word("FROM")) : res.AddRange(target)
            res.Add(Word("USING")) : res.AddRange(t.GetRange(fromAt + 1, fromEnd - fromAt - 1))
            If whereRest IsNot Nothing Then res.Add(Word("WHERE")) : res.AddRange(whereRest)
            t.Clear() : t.AddRange(res) : Return
        End If
        Dim allInner = ti = 0 AndAlso items.Skip(1).All(Function(x) x.JoinType = "," OrElse x.JoinType = "INNER" OrElse x.JoinType = "CROSS")
        Dim targetTable As List(Of Tok)
        Dim others As New List(Of Tok)
        If allInner Then
            targetTable = Clone(items(0).Table)
            If items(0).Cond.Count > 0 Then conds.Add(items(0).Cond)
            For n = 1 To items.Count - 1
                If others.Count > 0 Then others.Add(Sym(TokKind.Comma, ","))
                others.AddRange(Clone(items(n).Table))
                If items(n).Cond.Count > 0 Then conds.Add(items(n).Cond)
            Next
        Else
            ' general form: the target again under another name, matched on ctid
            Dim tb = items(ti).Table
            Dim nameEnd = 0
            While nameEnd + 2 < tb.Count AndAlso tb(nameEnd + 1).Kind = TokKind.Dot : nameEnd += 2 : End While
            targetTable = Clone(tb.Take(nameEnd + 1))
            targetTable.Add(Word("AS")) : targetTable.Add(Word("__t"))
            others.AddRange(t.GetRange(fromAt + 1, fromEnd - fromAt - 1))
            conds.Add(New List(Of Tok) From {Word("__t"), Sym(TokKind.Dot, "."), Word("ctid", False), Sym(TokKind.Op, "=", True), Word(If(items(ti).AliasName, items(ti).Name)), Sym(TokKind.Dot, "."), Word("ctid", False)})
        End If
        If targetTable.Count > 0 Then targetTable(0).Space = True
        If isUpdate Then
            res.Add(Word("UPDATE", False)) : res.AddRange(targetTable)
            res.AddRange(head.Skip(1 + target.Count))
            If others.Count > 0 Then res.Add(Word("FROM")) : res.AddRange(others)
        Else
            res.Add(Word("DELETE", False)) : res.Add(Word("FROM")) : res.AddRange(targetTable)
            If others.Count > 0 Then res.Add(Word("USING")) : res.AddRange(others)
        End If
        If whereRest IsNot Nothing Then conds.Add(whereRest)
        For n = 0 To conds.Count - 1
            res.Add(Word(If(n = 0, "WHERE", "AND")))
            res.Add(Sym(TokKind.LParen, "(", True)) : res.AddRange(conds(n)) : res.Add(Sym(TokKind.RParen, ")"))
        Next
        t.Clear() : t.AddRange(res)
    End Sub

    ' CREATE TABLE / ALTER TABLE .. ADD with T-SQL types; #temp tables
    Private Shared Sub RewriteDdl(t As List(Of Tok))
        For i = 0 To t.Count - 1
            If t(i).Kind = TokKind.Ident AndAlso Not t(i).Quoted AndAlso t(i).Text.StartsWith("#") Then t(i).Text = "tmp_" & t(i).Text.TrimStart("#"c)
        Next
        If t.Count < 3 Then Return
        Dim isCreate = t(0).IsWord("CREATE") AndAlso t(1).IsWord("TABLE")
        Dim isAlter = t(0).IsWord("ALTER") AndAlso t(1).IsWord("TABLE")
        If Not isCreate AndAlso Not isAlter Then Return
        ' Both #local and ##global names lose all their # signs and become session-local TEMP
        ' tables, so a ##table is not visible to other sessions as it is in SQL Server.
        If isCreate AndAlso t(2).Text.StartsWith("tmp_") Then t.Insert(1, Word("TEMP"))
        Dim i2 = 0
        Dim d = 0
        While i2 < t.Count
            Dim k = t(i2)
            Dim startsCol = False
            If isCreate Then
                startsCol = i2 > 0 AndAlso ((t(i2 - 1).Kind = TokKind.LParen AndAlso d = 1) OrElse (t(i2 - 1).Kind = TokKind.Comma AndAlso d = 1))
            Else
                startsCol = i2 > 0 AndAlso d = 0 AndAlso (t(i2 - 1).IsWord("ADD") OrElse (t(i2 - 1).Kind = TokKind.Comma)) OrElse (i2 > 1 AndAlso t(i2 - 2).IsWord("ALTER") AndAlso t(i2 - 1).IsWord("COLUMN"))
            End If
            If startsCol AndAlso k.Kind = TokKind.Ident AndAlso Not k.IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK", "COLUMN", "INDEX") AndAlso i2 + 1 < t.Count AndAlso t(i2 + 1).Kind = TokKind.Ident Then
                ' column name, then its type
                Dim ts = i2 + 1
                Dim te = ts
                If te + 1 < t.Count AndAlso t(te + 1).Kind = TokKind.LParen Then te = MatchParen(t, te + 1)
                Dim mapped = MapType(t.GetRange(ts, te - ts + 1), False)
                t.RemoveRange(ts, te - ts + 1)
                t.Insert(ts, New Tok(TokKind.Ident, mapped, True) With {.Raw = True})
            End If
            ' IDENTITY(1,1) -> GENERATED BY DEFAULT AS IDENTITY
            If k.IsWord("IDENTITY") Then
                Dim e = i2
                If i2 + 1 < t.Count AndAlso t(i2 + 1).Kind = TokKind.LParen Then e = MatchParen(t, i2 + 1)
                t.RemoveRange(i2, e - i2 + 1)
                ' The seed and increment inside IDENTITY(seed, increment) are discarded, so
                ' numbering uses PostgreSQL's defaults rather than the seed and step SQL Server
                ' would use. BY DEFAULT also accepts explicit values without SQL Server's
                ' IDENTITY_INSERT setting.
                t.Insert(i2, New Tok(TokKind.Ident, "GENERATED BY DEFAULT AS IDENTITY", True) With {.Raw = True})
            End If
            If t(i2).Kind = TokKind.LParen Then d += 1
            If t(i2).Kind = TokKind.RParen Then d -= 1
            ' ALTER TABLE t ADD a int, b int -> ADD a int, ADD b int
            If isAlter AndAlso d = 0 AndAlso t(i2).Kind = TokKind.Comma AndAlso i2 + 1 < t.Count AndAlso Not t(i2 + 1).IsWord("ADD", "DROP", "ALTER") AndAlso t.Take(i2).Any(Function(x) x.IsWord("ADD")) Then
                t.Insert(i2 + 1, Word("ADD"))
            End If
            i2 += 1
        End While
    End Sub

    Private Shared Sub RewriteMisc(t As List(Of Tok))
        For i = 1 To t.Count - 1
            ' AS 'Alias' -> AS "Alias"
            If t(i).Kind = TokKind.Str AndAlso t(i - 1).IsWord("AS") Then
                t(i) = New Tok(TokKind.Ident, t(i).Text, t(i).Space) With {.Quoted = True}
            End If
            ' !< and !>
            If t(i).Kind = TokKind.Op AndAlso t(i).Text = "!<" Then t(i).Text = ">="
            If t(i).Kind = TokKind.Op AndAlso t(i).Text = "!>" Then t(i).Text = "<="
        Next
    End Sub

    ' @name -> $n
    Private Shared Sub BindParams(t As List(Of Tok), ps As PgStatement, Optional textParams As HashSet(Of String) = Nothing)
        For i = 0 To t.Count - 1
            If t(i).Kind = TokKind.Var Then
                Dim nm = t(i).Text.ToLowerInvariant()
                Dim idx = ps.ParamNames.IndexOf(nm)
                If idx < 0 Then ps.ParamNames.Add(nm) : idx = ps.ParamNames.Count - 1
                Dim txt = "$" & (idx + 1).ToString(CultureInfo.InvariantCulture)
                ' an untyped parameter only tested for NULL has no type PostgreSQL can infer
                If textParams IsNot Nothing AndAlso textParams.Contains(nm) AndAlso i + 2 < t.Count AndAlso t(i + 1).IsWord("IS") AndAlso (t(i + 2).IsWord("NULL") OrElse t(i + 2).IsWord("NOT")) Then txt &= "::citext"
                t(i) = New Tok(TokKind.Ident, txt, t(i).Space) With {.Raw = True}
            End If
        Next
    End Sub

    ' EXEC [@ret =] name [@p =] value [OUTPUT], ...
    Private Sub ParseExec(toks As List(Of Tok), ps As PgStatement)
        ps.Kind = StmtKind.Exec
        Dim i = 1
        If i + 1 < toks.Count AndAlso toks(i).Kind = TokKind.Var AndAlso toks(i + 1).Text = "=" Then i += 2
        Dim nameSb As New StringBuilder()
        While i < toks.Count AndAlso (toks(i).Kind = TokKind.Ident OrElse toks(i).Kind = TokKind.Dot)
            nameSb.Append(toks(i).Text) : i += 1
        End While
        ps.ProcName = nameSb.ToString()
        Dim cur As New List(Of Tok)
        Dim d = 0
        Dim items As New List(Of List(Of Tok))
        For j = i To toks.Count - 1
            Dim k = toks(j)
            If k.Kind = TokKind.LParen Then d += 1
            If k.Kind = TokKind.RParen Then d -= 1
            If k.Kind = TokKind.Comma AndAlso d = 0 Then items.Add(cur) : cur = New List(Of Tok) : Continue For
            cur.Add(k)
        Next
        If cur.Count > 0 Then items.Add(cur)
        For Each it In items
            If it.Count > 0 AndAlso it(it.Count - 1).IsWord("OUTPUT", "OUT") Then it.RemoveAt(it.Count - 1)
            If it.Count >= 3 AndAlso it(0).Kind = TokKind.Var AndAlso it(1).Text = "=" Then
                ps.ExecArgs.Add(New KeyValuePair(Of String, List(Of Tok))(it(0).Text.ToLowerInvariant(), it.Skip(2).ToList()))
            Else
                ps.ExecArgs.Add(New KeyValuePair(Of String, List(Of Tok))("", it))
            End If
        Next
    End Sub

    ''' <summary>Rewrites an EXEC argument expression; @names become $n appended to paramNames.</summary>
    Public Function RewriteExpr(toks As List(Of Tok), paramNames As List(Of String)) As String
        Dim t = Clone(toks)
        RewriteNames(t)
        RewriteFunctions(t)
        Dim ps As New PgStatement()
        ps.ParamNames.AddRange(paramNames)
        BindParams(t, ps)
        paramNames.Clear() : paramNames.AddRange(ps.ParamNames)
        Return Emit(t)
    End Function
End Class
