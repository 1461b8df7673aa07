' Stand-in for Microsoft SQL Server (see README.md): one client connection. Answers the TDS
' requests and runs each T-SQL statement on its own PostgreSQL connection, where a SQL Server
' database is a schema of its own (search_path "db", public).
Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports Npgsql

''' <summary>
''' Serves one client connection over TDS: Run reads each message, and batches and RPC calls are
''' tokenized, parsed and run statement by statement, each rewritten into PostgreSQL SQL on the
''' session's own connection. Reply tokens go out through a single pending DONE, so the last one can
''' be marked final. Unlike SQL Server, a database is a PostgreSQL schema, and stored procedures are
''' kept as T-SQL text and interpreted at each call. The types of a result set's columns are chosen
''' from the returned values rather than from declared types. Statement errors are sent with
''' severity 16 and an error number that is mapped only for a few PostgreSQL states.
''' </summary>
Public Class Session
    Private Class Scope
        Public Vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Public Types As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public RowCount As Long
    End Class
    Private Class ReturnSignal
        Inherits Exception
        Public Value As Object
    End Class
    Private Class LoopSignal
        Inherits Exception
        Public IsBreak As Boolean
    End Class

    Private Shared ReadOnly Names As New Concurrent.ConcurrentDictionary(Of String, String)
    Private Shared tranSeq As Long
    Private Shared ReadOnly SystemDbs As String() = {"master", "tempdb", "model", "msdb"}

    Private ReadOnly client As TcpClient
    Private rd As TdsReader
    Private wr As TdsWriter
    Private pg As NpgsqlConnection
    Private db As String = "master"
    Private loginDb As String = "master"
    Private inTran As Boolean
    Private tranId As Long
    Private fmtOnly As Boolean
    Private doneTok As Integer = &HFD
    Private pending As Long() = Nothing
    Private localNames As Dictionary(Of String, String)
    Private lastSql As String = ""

    Public Sub New(c As TcpClient)
        client = c
    End Sub

    ''' <summary>Makes the PostgreSQL database and the helper functions (Init.sql) once at start.</summary>
    Public Shared Sub Prepare()
        Dim name = Settings("PgDatabase")
        Using c As New NpgsqlConnection(PgConnString().Replace("Database=" & name, "Database=postgres"))
            c.Open()
            Using cmd As New NpgsqlCommand("SELECT count(*) FROM pg_database WHERE datname = @d", c)
                cmd.Parameters.AddWithValue("d", name)
                If CLng(cmd.ExecuteScalar()) = 0 Then
                    Using cr As New NpgsqlCommand("CREATE DATABASE """ & name.Replace("""", """""") & """", c)
                        cr.ExecuteNonQuery()
                    End Using
                End If
            End Using
        End Using
        Using c As New NpgsqlConnection(PgConnString())
            c.Open()
            Using cmd As New NpgsqlCommand(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Init.sql")), c)
                cmd.ExecuteNonQuery()
            End Using
            ' citext may be new: every connection is to know it.
            c.ReloadTypes()
            Using cmd As New NpgsqlCommand("SELECT l, n FROM public.tsql_names", c), r = cmd.ExecuteReader()
                While r.Read()
                    Names(r.GetString(0)) = r.GetString(1)
                End While
            End Using
        End Using
    End Sub

    Public Sub Run()
        Try
            Using ns = client.GetStream()
                rd = New TdsReader(ns)
                wr = New TdsWriter(ns)
                Do
                    Dim type As Byte
                    Dim msg = rd.ReadMessage(type)
                    ' Both reset bits roll back an open transaction and restore only FMTONLY and
                    ' the database. SQL Server keeps the transaction for the
                    ' reset-skipping-transaction bit and also resets the other session options.
                    If (rd.LastStatus And &H18) <> 0 Then ResetConnection()
                    Select Case type
                        Case PktPrelogin : Prelogin()
                        Case PktLogin7 : If Not Login(msg) Then Exit Do
                        Case PktBatch : Batch(msg)
                        Case PktRpc : Rpc(msg)
                        Case PktTm : Tm(msg)
                        Case PktAttention
                            wr.Done(&HFD, DoneAttn, 0, 0) : wr.Flush()
                    End Select
                Loop
            End Using
        Catch ex As EndOfStreamException
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine(ex)
        Finally
            If pg IsNot Nothing Then pg.Dispose()
            client.Close()
        End Try
    End Sub

    ' ================= TDS requests =================
    Private Sub Prelogin()
        ' VERSION, ENCRYPTION (2 = not supported: the client goes on without TLS), INSTOPT, THREADID, MARS.
        Dim opts = {New Byte() {0, 0, 26, 0, 6}, New Byte() {1, 0, 32, 0, 1}, New Byte() {2, 0, 33, 0, 1}, New Byte() {3, 0, 34, 0, 4}, New Byte() {4, 0, 38, 0, 1}}
        For Each o In opts
            wr.Bytes(o)
        Next
        wr.U8(&HFF)
        wr.Bytes({15, 0, 7, &HD0, 0, 0})
        wr.U8(2) : wr.U8(0) : wr.I32(0) : wr.U8(0)
        wr.Flush()
    End Sub

    Private Function Login(msg As Byte()) As Boolean
        Dim field = Function(at As Integer) Encoding.Unicode.GetString(msg, BitConverter.ToUInt16(msg, at), BitConverter.ToUInt16(msg, at + 2) * 2)
        Dim user = field(40)
        Dim pwRaw = New TdsBuf(msg, BitConverter.ToUInt16(msg, 44)).Take(BitConverter.ToUInt16(msg, 46) * 2)
        For k = 0 To pwRaw.Length - 1
            Dim x = pwRaw(k) Xor &HA5
            pwRaw(k) = CByte(((x And &HF) << 4) Or (x >> 4))
        Next
        Dim password = Encoding.Unicode.GetString(pwRaw)
        Dim database = field(68)
        If Not String.Equals(user, Settings("Login"), StringComparison.OrdinalIgnoreCase) OrElse password <> Settings("Password") Then
            wr.Message(True, 18456, 14, "Login failed for user '" & user & "'.")
            wr.Done(&HFD, DoneError, 0, 0) : wr.Flush()
            Return False
        End If
        pg = New NpgsqlConnection(PgConnString())
        pg.Open()
        Try
            UseDb(If(database = "", "master", database), False)
        Catch ex As TSqlError
            wr.Message(True, 4060, 11, "Cannot open database """ & database & """ requested by the login. The login failed.")
            wr.Done(&HFD, DoneError, 0, 0) : wr.Flush()
            Return False
        End Try
        loginDb = db
        wr.EnvChange(1, db, "master")
        wr.EnvChangeBytes(7, Collation, New Byte() {})
        wr.EnvChange(2, "us_english", "")
        wr.LoginAck(&H74000004)
        wr.EnvChange(4, BitConverter.ToInt32(msg, 8).ToString(), "4096")
        wr.Done(&HFD, 0, 0, 0)
        wr.Flush()
        Return True
    End Function

    Private Sub ResetConnection()
        fmtOnly = False
        If inTran Then
            Try
                Pg_("ROLLBACK")
            Catch
            End Try
            inTran = False
        End If
        If db <> loginDb Then UseDb(loginDb, False)
    End Sub

    Private Sub Batch(msg As Byte())
        Dim b As New TdsBuf(msg)
        b.SkipAllHeaders()
        Dim sql = Encoding.Unicode.GetString(msg, b.P, msg.Length - b.P)
        doneTok = &HFD
        RunBatch(sql, New Scope)
        FinishReply()
    End Sub

    Private Sub Rpc(msg As Byte())
        Dim b As New TdsBuf(msg)
        b.SkipAllHeaders()
        Dim nameLen = b.U16()
        Dim procName As String = Nothing, procId = 0
        If nameLen = &HFFFF Then procId = b.U16() Else procName = b.UStr(nameLen)
        b.U16()
        Dim args As New List(Of KeyValuePair(Of String, Object))
        Try
            While b.P < msg.Length AndAlso msg(b.P) < &H80
                Dim name = b.UStr(b.U8())
                b.U8()
                args.Add(New KeyValuePair(Of String, Object)(name, b.ReadValue()))
            End While
        Catch ex As Exception
            SendError(ex) : FinishReply() : Return
        End Try
        doneTok = &HFF
        Dim status = 0
        ' Only procedure id 10 is handled by id. Other ids, such as those of sp_prepare,
        ' sp_execute and sp_prepexec, become a name like "sp_11" and fail in CallProc with error
        ' 2812, while SQL Server runs them. The parameter-definition argument of sp_executesql is
        ' skipped, so the declared types are not applied.
        If procId = 10 OrElse (procName IsNot Nothing AndAlso procName.ToLowerInvariant().EndsWith("sp_executesql")) Then
            Dim sc As New Scope
            For Each a In args.Skip(2)
                sc.Vars(a.Key) = a.Value
            Next
            RunBatch(CStr(args(0).Value), sc)
        Else
            Try
                status = CallProc(If(procName, "sp_" & procId), args)
            Catch ex As Exception
                SendError(ex)
            End Try
        End If
        ' No RETURNVALUE tokens are sent, so OUTPUT parameters never reach the client, unlike SQL
        ' Server.
        FlushPending(True)
        wr.ReturnStatus(status)
        wr.Done(&HFE, 0, 0, 0)
        wr.Flush()
        doneTok = &HFD
    End Sub

    Private Sub Tm(msg As Byte())
        Dim b As New TdsBuf(msg)
        b.SkipAllHeaders()
        Dim req = b.U16()
        Try
            Select Case req
                Case 5 : BeginTran()
                Case 7, 8
                    ' The transaction or savepoint name is read and dropped. A rollback request
                    ' that names a savepoint therefore undoes the whole transaction, where SQL
                    ' Server rolls back only to that savepoint.
                    b.UStr(b.U8())
                    Dim again = b.P < msg.Length AndAlso (b.U8() And 1) = 1
                    EndTran(req = 7)
                    If again Then BeginTran()
                Case 9
                    Pg_("SAVEPOINT " & SchemaOf(b.UStr(b.U8())))
            End Select
        Catch ex As Exception
            SendError(ex)
        End Try
        FinishReply()
    End Sub

    Private Sub BeginTran()
        ' A nested BEGIN is ignored, so @@TRANCOUNT stays 1 and the first COMMIT ends the whole
        ' transaction. SQL Server counts the nesting and commits only when the count falls to
        ' zero.
        If inTran Then Return
        Pg_("BEGIN")
        inTran = True
        tranId = Threading.Interlocked.Increment(tranSeq)
        wr.EnvChangeBytes(8, BitConverter.GetBytes(tranId), New Byte() {})
    End Sub

    Private Sub EndTran(commit As Boolean)
        If Not inTran Then
            ' A COMMIT with no open transaction passes silently here, whereas SQL Server raises
            ' error 3902.
            If commit Then Return
            Throw New TSqlError("The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.", 3903)
        End If
        inTran = False
        Pg_(If(commit, "COMMIT", "ROLLBACK"))
        wr.EnvChangeBytes(If(commit, 9, 10), New Byte() {}, BitConverter.GetBytes(tranId))
    End Sub

    ' ---- reply tokens ----
    Private Sub FlushPending(more As Boolean)
        If pending Is Nothing Then Return
        wr.Done(CInt(pending(0)), CInt(pending(1)) Or If(more, DoneMore, 0), CInt(pending(2)), pending(3))
        pending = Nothing
    End Sub
    Private Sub EmitDone(status As Integer, curCmd As Integer, count As Long)
        FlushPending(True)
        pending = {doneTok, status, curCmd, count}
    End Sub
    Private Sub FinishReply()
        If pending IsNot Nothing Then pending(0) = &HFD
        If pending Is Nothing Then pending = {&HFD, 0, 0, 0}
        FlushPending(False)
        wr.Flush()
    End Sub
    Private Sub SendError(ex As Exception)
        FlushPending(True)
        Dim num = 50000
        Dim text = ex.Message
        If TypeOf ex Is PostgresException Then
            Dim p = CType(ex, PostgresException)
            text = p.MessageText
            If Settings.ContainsKey("LogErrors") Then Console.Error.WriteLine(text & " -- " & lastSql)
            If p.SqlState = "23505" Then num = 2627 : text = "Violation of PRIMARY KEY or UNIQUE constraint. " & text
            If p.SqlState = "23503" Then num = 547
            If p.SqlState = "42P01" Then num = 208
        ElseIf TypeOf ex Is TSqlError Then
            num = CType(ex, TSqlError).Number
        ElseIf Not TypeOf ex Is NpgsqlException Then
            Console.Error.WriteLine(ex)
        End If
        ' Severity is fixed at 16. SQL Server uses the error's own severity; for example,
        ' RAISERROR with severity 10 or lower is only an informational message there.
        wr.Message(True, num, 16, text)
        pending = {doneTok, DoneError, 0, 0}
    End Sub

    ' ================= running T-SQL =================
    Private Sub RunBatch(sql As String, sc As Scope)
        Dim stmts As List(Of Stmt)
        Try
            stmts = ParseBatch(Tokenize(sql))
        Catch ex As Exception
            SendError(ex) : Return
        End Try
        Try
            For Each s In stmts
                Exec(s, sc, False)
            Next
        Catch ex As ReturnSignal
        Catch ex As LoopSignal
        End Try
    End Sub

    Private Sub Exec(s As Stmt, sc As Scope, inTry As Boolean)
        Select Case s.Kind
            Case "block"
                For Each x In s.Items
                    Exec(x, sc, inTry)
                Next
            Case "if"
                If EvalBool(s.Cond, sc) Then
                    If s.Body IsNot Nothing Then Exec(s.Body, sc, inTry)
                ElseIf s.ElseBody IsNot Nothing Then
                    Exec(s.ElseBody, sc, inTry)
                End If
            Case "while"
                While EvalBool(s.Cond, sc)
                    Try
                        Exec(s.Body, sc, inTry)
                    Catch ex As LoopSignal
                        If ex.IsBreak Then Exit While
                    End Try
                End While
            Case "try"
                Try
                    Exec(s.Body, sc, True)
                Catch ex As Exception When Not TypeOf ex Is ReturnSignal AndAlso Not TypeOf ex Is LoopSignal
                    If s.ElseBody IsNot Nothing Then Exec(s.ElseBody, sc, inTry)
                End Try
            Case Else
                Try
                    RunSimple(s, sc)
                Catch ex As Exception When Not inTry AndAlso Not TypeOf ex Is ReturnSignal AndAlso Not TypeOf ex Is LoopSignal
                    SendError(ex)
                End Try
        End Select
    End Sub

    ''' <summary>Replaces @variables by literals of their values (whole numbers as numbers, others quoted).</summary>
    Private Function Subst(t As List(Of Tok), sc As Scope) As List(Of Tok)
        Dim r As New List(Of Tok)
        For Each x In t
            If x.Kind <> TK.Var Then r.Add(x) : Continue For
            Dim n = x.Text.ToLowerInvariant()
            ' @@ROWCOUNT changes only after SELECT and DML here; SET @x leaves it as it was, while
            ' SQL Server sets it to 1. @@TRANCOUNT is only ever 0 or 1.
            If n = "@@rowcount" Then r.Add(New Tok(TK.Num, sc.RowCount.ToString())) : Continue For
            If n = "@@trancount" Then r.Add(New Tok(TK.Num, If(inTran, "1", "0"))) : Continue For
            If n.StartsWith("@@") Then r.Add(x) : Continue For
            Dim v As Object = Nothing
            If Not sc.Vars.TryGetValue(x.Text, v) Then Throw New TSqlError("Must declare the scalar variable """ & x.Text & """.", 137)
            r.Add(Literal(v))
        Next
        Return r
    End Function

    Private Shared Function Literal(v As Object) As Tok
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return New Tok(TK.Raw, "NULL")
        Select Case True
            Case TypeOf v Is String, TypeOf v Is Char : Return New Tok(TK.Str, v.ToString())
            Case TypeOf v Is Boolean : Return New Tok(TK.Num, If(CBool(v), "1", "0"))
            Case TypeOf v Is Byte, TypeOf v Is Short, TypeOf v Is Integer, TypeOf v Is Long, TypeOf v Is SByte, TypeOf v Is UShort, TypeOf v Is UInteger, TypeOf v Is ULong
                Return New Tok(TK.Num, CLng(v).ToString(CultureInfo.InvariantCulture))
            Case TypeOf v Is Decimal, TypeOf v Is Double, TypeOf v Is Single
                Dim d = CDbl(v)
                If Math.Abs(d) < 1.0E+15 AndAlso d = Math.Floor(d) Then Return New Tok(TK.Num, CLng(d).ToString(CultureInfo.InvariantCulture))
                If TypeOf v Is Decimal Then Return New Tok(TK.Num, CDec(v).ToString(CultureInfo.InvariantCulture))
                Return New Tok(TK.Num, d.ToString("R", CultureInfo.InvariantCulture))
            Case TypeOf v Is DateTime : Return New Tok(TK.Raw, "'" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture) & "'::timestamp")
            Case TypeOf v Is Byte() : Return New Tok(TK.Raw, "'\x" & BitConverter.ToString(CType(v, Byte())).Replace("-", "") & "'::bytea")
            Case Else : Return New Tok(TK.Str, Convert.ToString(v, CultureInfo.InvariantCulture))
        End Select
    End Function

    Private Function Sql(t As List(Of Tok), sc As Scope) As String
        Dim s = Subst(t, sc)
        Return Render(Xl(s, 0, s.Count))
    End Function

    ' ---- PostgreSQL calls ----
    ''' <summary>A PostgreSQL command; the stand-in's own values go as parameters @p0, @p1, ...</summary>
    Private Function Cmd(text As String, ParamArray args As Object()) As NpgsqlCommand
        If Not text.Contains("SAVEPOINT") Then lastSql = text
        Dim c As New NpgsqlCommand(text, pg) With {.CommandTimeout = 0}
        For i = 0 To args.Length - 1
            c.Parameters.AddWithValue("p" & i, args(i))
        Next
        Return c
    End Function
    Private Function Pg_(text As String, ParamArray args As Object()) As Integer
        Using c = Cmd(text, args)
            Return c.ExecuteNonQuery()
        End Using
    End Function
    Private Function Scalar(text As String, ParamArray args As Object()) As Object
        Using c = Cmd(text, args)
            Dim v = c.ExecuteScalar()
            Return If(v, DBNull.Value)
        End Using
    End Function
    ''' <summary>Runs f; inside a client transaction a failing statement is undone alone, as SQL Server does.</summary>
    Private Function Guarded(Of T)(f As Func(Of T)) As T
        If Not inTran Then Return f()
        Pg_("SAVEPOINT tsql_stmt")
        Try
            Dim r = f()
            Pg_("RELEASE SAVEPOINT tsql_stmt")
            Return r
        Catch
            Pg_("ROLLBACK TO SAVEPOINT tsql_stmt")
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Runs f on the statement text; where PostgreSQL refuses '' as a whole number, a bit or a
    ''' date, the literal becomes 0 (1900-01-01 for a date) and the statement runs again, as
    ''' SQL Server converts '' so.
    ''' </summary>
    Private Function WithEmptyAsZero(Of T)(text As String, f As Func(Of String, T)) As T
        For tries = 0 To 50
            Try
                Return Guarded(Function() f(text))
            Catch ex As PostgresException When ex.SqlState = "22P02" OrElse ex.SqlState = "22007"
                Dim m = Regex.Match(ex.MessageText, "type (integer|bigint|smallint|boolean|timestamp without time zone|date): """"$")
                Dim at = ex.Position - 1
                If Not m.Success OrElse at < 0 OrElse at + 2 > text.Length OrElse text.Substring(at, 2) <> "''" Then Throw
                text = text.Substring(0, at) & If(m.Groups(1).Value.StartsWith("timestamp") OrElse m.Groups(1).Value = "date", "'1900-01-01'", "'0'") & text.Substring(at + 2)
            End Try
        Next
        Return Guarded(Function() f(text))
    End Function

    Private Function Eval(expr As List(Of Tok), sc As Scope, Optional type As String = Nothing) As Object
        Dim e = Sql(expr, sc)
        Return Guarded(Function() Scalar("SELECT " & If(type Is Nothing, "(" & e & ")", "CAST((" & e & ") AS " & type & ")")))
    End Function
    Private Function EvalBool(cond As List(Of Tok), sc As Scope) As Boolean
        Return CInt(Eval(New List(Of Tok) From {New Tok(TK.Raw, "CASE WHEN")}.Concat(cond).Concat({New Tok(TK.Raw, "THEN 1 ELSE 0 END")}).ToList(), sc)) = 1
    End Function

    ' ---- statements ----
    Private Sub RunSimple(s As Stmt, sc As Scope)
        Dim t = s.Toks
        localNames = Nothing
        Select Case s.Kind
            Case "declare" : Declare_(t, sc)
            Case "set" : Set_(t, sc)
            Case "select", "with" : Select_(t, sc)
            Case "insert", "update", "delete", "merge", "truncate" : Dml(t, sc)
            Case "create", "alter", "drop", "create procedure", "alter procedure", "create function", "alter function", "create view", "alter view", "create trigger", "alter trigger"
                Ddl(s, sc)
            Case "use" : UseDb(t(1).Text, True) : EmitDone(0, 0, 0)
            Case "exec", "execute" : Exec_(t, sc)
            Case "backup" : Backup(Subst(t, sc))
            Case "restore" : Restore(Subst(t, sc))
            ' PRINT sends nothing, while SQL Server returns its text as an informational message.
            ' GRANT, DENY, REVOKE, DBCC and CHECKPOINT likewise have no effect here.
            Case "print", "grant", "deny", "revoke", "dbcc", "checkpoint"
            Case "raiserror", "throw"
                Dim msgToks = Subst(t, sc).Where(Function(x) x.Kind = TK.Str).ToList()
                ' The message is the first string literal with no %s or %d substitution, and the
                ' statement always fails, whatever severity RAISERROR names.
                Throw New TSqlError(If(msgToks.Count > 0, msgToks(0).Text, "error"))
            Case "return"
                Dim r As New ReturnSignal
                If t.Count > 1 Then r.Value = Eval(t.Skip(1).ToList(), sc)
                Throw r
            Case "break", "continue" : Throw New LoopSignal With {.IsBreak = s.Kind = "break"}
            Case "begin" : BeginTran()
            Case "commit" : EndTran(True)
            Case "rollback" : EndTran(False)
            Case Else : Dml(t, sc)
        End Select
    End Sub

    Private Sub Declare_(t As List(Of Tok), sc As Scope)
        For Each item In SplitArgs(t, 1, t.Count)
            If item.Count = 0 OrElse item(0).Kind <> TK.Var Then Continue For
            Dim k = 1
            If k < item.Count AndAlso item(k).L = "as" Then k += 1
            If k < item.Count AndAlso item(k).L = "table" Then Throw New TSqlError("Table variables are not supported by this stand-in.")
            Dim nextAt As Integer
            Dim ty = MapType(item, k, nextAt)
            sc.Types(item(0).Text) = ty
            sc.Vars(item(0).Text) = DBNull.Value
            If nextAt < item.Count AndAlso item(nextAt).L = "=" Then sc.Vars(item(0).Text) = Eval(item.Skip(nextAt + 1).ToList(), sc, ty)
        Next
    End Sub

    Private Sub Set_(t As List(Of Tok), sc As Scope)
        If t.Count > 2 AndAlso t(1).Kind = TK.Var Then
            Dim name = t(1).Text
            Dim expr = t.Skip(3).ToList()
            If {"+=", "-=", "*=", "/="}.Contains(t(2).Text) Then
                expr = New List(Of Tok) From {t(1), New Tok(TK.Op, t(2).Text.Substring(0, 1)), New Tok(TK.Op, "(")}
                expr.AddRange(t.Skip(3)) : expr.Add(New Tok(TK.Op, ")"))
            End If
            Dim ty As String = Nothing
            sc.Types.TryGetValue(name, ty)
            Dim v = Eval(expr, sc, ty)
            sc.Vars(name) = v
            Return
        End If
        Dim opt = If(t.Count > 1, t(1).L, "")
        If opt = "fmtonly" Then fmtOnly = t(2).L = "on"
        If opt = "identity_insert" AndAlso t.Last().L = "off" Then
            ' Explicit ids were written: move the table's identity sequence past them.
            Dim table = Render(Xl(t, 2, t.Count - 1))
            FixIdentity(table)
        End If
    End Sub

    Private Sub FixIdentity(table As String)
        Using c = Cmd("SELECT a.attname FROM pg_attribute a WHERE a.attrelid = @p0::text::regclass AND a.attidentity <> ''", table), r = c.ExecuteReader()
            If Not r.Read() Then Return
            Dim col = r.GetString(0)
            r.Close()
            Pg_("SELECT setval(pg_get_serial_sequence(@p0, @p1), coalesce((SELECT max(""" & col.Replace("""", """""") & """) FROM " & table & "), 0) + 1, false)", table, col)
        End Using
    End Sub



    Private Sub Select_(t As List(Of Tok), sc As Scope)
        If t.Count > 2 AndAlso t(1).Kind = TK.Var AndAlso t(2).L = "=" Then
            ' SELECT @a = x, @b = y FROM ... : the last row's values go into the variables.
            Dim fromAt = t.Count, d = 0
            For k = 1 To t.Count - 1
                If t(k).L = "(" Then d += 1
                If t(k).L = ")" Then d -= 1
                If d = 0 AndAlso t(k).L = "from" Then fromAt = k : Exit For
            Next
            Dim items = SplitArgs(t, 1, fromAt)
            Dim q As New List(Of Tok) From {t(0)}
            For Each it In items
                If q.Count > 1 Then q.Add(New Tok(TK.Op, ","))
                q.AddRange(it.Skip(2))
            Next
            q.AddRange(t.Skip(fromAt))
            Dim text = Sql(q, sc)
            Dim last As Object() = Nothing
            Guarded(Function()
                        Using c = Cmd(text), r = c.ExecuteReader()
                            While r.Read()
                                last = New Object(r.FieldCount - 1) {}
                                r.GetValues(last)
                            End While
                        End Using
                        Return 0
                    End Function)
            If last IsNot Nothing Then
                For k = 0 To items.Count - 1
                    sc.Vars(items(k)(0).Text) = last(k)
                Next
            End If
            Return
        End If
        Dim text2 = Sql(t, sc)
        If fmtOnly Then text2 = "SELECT * FROM (" & text2 & ") fmt LIMIT 0"
        LearnLocal(t)
        WithEmptyAsZero(text2, Function(q)
                    Using c = Cmd(q), r = c.ExecuteReader()
                        If r.FieldCount = 0 Then
                            sc.RowCount = r.RecordsAffected
                            EmitDone(DoneCount, &HC1, Math.Max(0, r.RecordsAffected))
                        Else
                            sc.RowCount = SendRows(r)
                        End If
                    End Using
                    Return 0
                End Function)
    End Sub

    Private Sub LearnLocal(t As List(Of Tok))
        localNames = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        ' The select list's spellings (before its FROM); the table's own stand for SELECT *.
        Dim d = 0
        For k = 0 To t.Count - 1
            If t(k).L = "(" Then d += 1
            If t(k).L = ")" Then d -= 1
            If d = 0 AndAlso t(k).L = "from" Then Exit For
            If t(k).Kind <> TK.Word Then Continue For
            If Not localNames.ContainsKey(t(k).Text) OrElse (k > 0 AndAlso t(k - 1).L = "as") Then localNames(t(k).Text) = t(k).Text
        Next
    End Sub

    ''' <summary>Sends one result set (COLMETADATA, ROWs, DONE) and returns its row count.</summary>
    Private Function SendRows(r As NpgsqlDataReader) As Integer
        Dim cols As New List(Of TdsColumn)
        For i = 0 To r.FieldCount - 1
            Dim c As New TdsColumn With {.Name = r.GetName(i)}
            If c.Name = "?column?" Then c.Name = ""
            Dim n As String = Nothing
            If localNames IsNot Nothing AndAlso localNames.TryGetValue(c.Name, n) Then
                c.Name = n
            ElseIf Names.TryGetValue(c.Name.ToLowerInvariant(), n) Then
                c.Name = n
            End If
            Dim ft = r.GetFieldType(i)
            Select Case ft
                Case GetType(Short), GetType(Integer), GetType(Long), GetType(Boolean), GetType(Double), GetType(Single), GetType(Decimal), GetType(DateTime), GetType(Guid), GetType(Byte())
                    c.Kind = ft
                Case GetType(Byte) : c.Kind = GetType(Short)
                Case GetType(UInteger) : c.Kind = GetType(Long)
                Case Else : c.Kind = GetType(String)
            End Select
            cols.Add(c)
        Next
        Dim rows As New List(Of Object())
        While r.Read()
            Dim v(cols.Count - 1) As Object
            For i = 0 To cols.Count - 1
                If r.IsDBNull(i) Then v(i) = DBNull.Value : Continue For
                Dim c = cols(i)
                Select Case c.Kind
                    Case GetType(Decimal)
                        Try
                            v(i) = r.GetDecimal(i)
                        Catch ex As OverflowException
                            v(i) = CDec(r.GetDouble(i))
                        End Try
                        ' The scale comes from the returned values, capped at 20, not from the
                        ' column's declared scale as in SQL Server. For example, values 1.5 and
                        ' 2.25 give scale 2.
                        c.Scale = Math.Min(20, Math.Max(c.Scale, (Decimal.GetBits(CDec(v(i)))(3) >> 16) And &HFF))
                    Case GetType(String)
                        Dim o = r.GetValue(i)
                        v(i) = If(TypeOf o Is String, o, Convert.ToString(o, CultureInfo.InvariantCulture))
                        If CStr(v(i)).Length > 4000 Then c.Long = True
                    Case GetType(Byte())
                        v(i) = r.GetValue(i)
                        If CType(v(i), Byte()).Length > 8000 Then c.Long = True
                    Case GetType(Long)
                        v(i) = Convert.ToInt64(r.GetValue(i))
                    Case GetType(Short)
                        v(i) = Convert.ToInt16(r.GetValue(i))
                    Case Else
                        v(i) = r.GetValue(i)
                End Select
            Next
            rows.Add(v)
        End While
        ' COUNT and SUM of int give bigint in PostgreSQL and int in SQL Server.
        For i = 0 To cols.Count - 1
            Dim k = i
            ' This narrowing applies to any bigint column whose values all fit in int, including a
            ' column declared bigint, which SQL Server would still report as bigint.
            If cols(k).Kind Is GetType(Long) AndAlso rows.All(Function(v) TypeOf v(k) Is DBNull OrElse Math.Abs(CLng(v(k))) <= Integer.MaxValue) Then
                cols(k).Kind = GetType(Integer)
                For Each v In rows
                    If Not TypeOf v(k) Is DBNull Then v(k) = CInt(v(k))
                Next
            End If
        Next
        FlushPending(True)
        wr.ColMetadata(cols)
        For Each v In rows
            wr.Row(cols, v)
        Next
        EmitDone(DoneCount, &HC1, rows.Count)
        Return rows.Count
    End Function

    Private Sub Dml(t As List(Of Tok), sc As Scope)
        Dim s = Subst(t, sc)
        Dim k = s(0).L
        If k = "insert" AndAlso s.Count > 1 AndAlso s(1).L <> "into" Then s.Insert(1, New Tok(TK.Raw, "INTO"))
        If k = "delete" AndAlso s.Count > 1 AndAlso s(1).L <> "from" Then s.Insert(1, New Tok(TK.Raw, "FROM"))
        If k = "update" Then
            ' SET t.Col = ... : PostgreSQL takes the column without its table.
            Dim d = 0, inSet = False
            For i = 1 To s.Count - 4
                If s(i).L = "(" Then d += 1
                If s(i).L = ")" Then d -= 1
                If d <> 0 Then Continue For
                If s(i).L = "set" Then inSet = True
                If s(i).L = "from" OrElse s(i).L = "where" Then inSet = False
                If inSet AndAlso (s(i).L = "set" OrElse s(i).L = ",") AndAlso s(i + 1).Kind = TK.Word AndAlso s(i + 2).L = "." AndAlso s(i + 3).Kind = TK.Word Then
                    s.RemoveRange(i + 1, 2)
                End If
            Next
        End If
        If fmtOnly Then Return
        Dim text = Render(Xl(s, 0, s.Count))
        Dim n = WithEmptyAsZero(text, Function(q) Pg_(q))
        sc.RowCount = n
        EmitDone(DoneCount, If(k = "insert", &HC3, If(k = "delete", &HC4, &HC5)), Math.Max(0, n))
    End Sub

    ' ---- databases ----
    Private Function DbRow(name As String) As String
        Dim v = Scalar("SELECT name::text FROM public.tsql_databases WHERE name = @p0::citext", name)
        Return If(TypeOf v Is DBNull, Nothing, CStr(v))
    End Function

    Private Sub UseDb(name As String, notify As Boolean)
        Dim real As String
        If SystemDbs.Contains(name.ToLowerInvariant()) Then
            real = name.ToLowerInvariant()
            Pg_("SET search_path TO public")
        Else
            real = DbRow(name)
            If real Is Nothing Then Throw New TSqlError("Database '" & name & "' does not exist. Make sure that the name is entered correctly.", 911)
            Pg_("SET search_path TO " & SchemaOf(real) & ", public")
        End If
        Dim old = db
        db = real
        If notify Then FlushPending(True) : wr.EnvChange(1, db, old)
    End Sub

    Private Sub CreateDatabase(name As String)
        If DbRow(name) IsNot Nothing OrElse SystemDbs.Contains(name.ToLowerInvariant()) Then Throw New TSqlError("Database '" & name & "' already exists. Choose a different database name.", 1801)
        Guarded(Function()
                    Pg_("CREATE SCHEMA " & SchemaOf(name) & "; CREATE TABLE " & SchemaOf(name) & ".tsql_procs (name citext PRIMARY KEY, src text); " &
                        "INSERT INTO public.tsql_databases (name) VALUES (@p0::citext)", name)
                    Return 0
                End Function)
    End Sub

    Private Sub DropDatabase(name As String)
        Dim real = DbRow(name)
        If real Is Nothing Then Throw New TSqlError("Cannot drop the database '" & name & "', because it does not exist or you do not have permission.", 3701)
        Guarded(Function() Pg_("DROP SCHEMA IF EXISTS " & SchemaOf(real) & " CASCADE; DELETE FROM public.tsql_databases WHERE name = @p0::citext", real))
    End Sub

    ''' <summary>BACKUP DATABASE x TO DISK = 'file': pg_dump of the database's schema to that file.</summary>
    Private Sub Backup(t As List(Of Tok))
        Dim name = t(2).Text
        Dim file = FileAfter(t, "disk")
        Dim real = DbRow(name)
        If real Is Nothing Then Throw New TSqlError("Could not locate entry in sysdatabases for database '" & name & "'.", 911)

        Dim dir = Path.GetDirectoryName(Path.GetFullPath(file))
        If dir <> "" Then Directory.CreateDirectory(dir)
        Tool("pg_dump", "-n " & Arg(SchemaOf(real)) & " -Fc -f " & Arg(file))
        FlushPending(True)
        wr.Message(False, 3014, 0, "BACKUP DATABASE successfully processed.")
        EmitDone(0, 0, 0)
    End Sub

    ''' <summary>RESTORE DATABASE x FROM DISK = 'file': the schema in the file replaces x's.</summary>
    Private Sub Restore(t As List(Of Tok))
        Dim name = t(2).Text
        Dim file = FileAfter(t, "disk")
        If Not IO.File.Exists(file) Then Throw New TSqlError("Cannot open backup device '" & file & "'. Operating system error 2(The system cannot find the file specified.).", 3201)
        Dim m = Regex.Match(Tool("pg_restore", "-l " & Arg(file)), "SCHEMA - (\S+)")
        If Not m.Success Then Throw New TSqlError("The media family on device '" & file & "' is incorrectly formed.", 3241)
        Dim src = m.Groups(1).Value.Trim(""""c)
        Dim target = name.ToLowerInvariant()
        Pg_("DROP SCHEMA IF EXISTS " & SchemaOf(target) & " CASCADE")
        Dim moved = False
        If src <> target AndAlso CLng(Scalar("SELECT count(*) FROM pg_namespace WHERE nspname = @p0", src)) > 0 Then
            Pg_("ALTER SCHEMA " & SchemaOf(src) & " RENAME TO tsql_restore_hold")
            moved = True
        End If
        Try
            Tool("pg_restore", "--no-owner -d " & Arg(Settings("PgDatabase")) & " " & Arg(file))
            If src <> target Then Pg_("ALTER SCHEMA " & SchemaOf(src) & " RENAME TO " & SchemaOf(target))
        Finally
            If moved Then Pg_("ALTER SCHEMA tsql_restore_hold RENAME TO " & SchemaOf(src))
        End Try
        If DbRow(name) Is Nothing Then Pg_("INSERT INTO public.tsql_databases (name) VALUES (@p0::citext)", name)
        EmitDone(0, 0, 0)
    End Sub

    Private Shared Function FileAfter(t As List(Of Tok), word As String) As String
        For k = 0 To t.Count - 3
            If t(k).L = word AndAlso t(k + 1).L = "=" Then Return t(k + 2).Text.Replace("\", "/")
        Next
        Throw New TSqlError("Incorrect syntax: DISK = 'file' expected.", 102)
    End Function

    Private Shared Function Arg(s As String) As String
        Return "'" & s.Replace("'", "'\''") & "'"
    End Function

    ''' <summary>Runs a PostgreSQL client tool against the stand-in's database; returns its output.</summary>
    Private Shared Function Tool(name As String, args As String) As String
        Dim psi As New ProcessStartInfo("/bin/sh", "-c " & Arg(Path.Combine(Settings("PgBin"), name) & " -h " & Settings("PgHost") & " -p " & Settings("PgPort") &
            " -U " & Settings("PgUser") & If(name = "pg_dump", " -d " & Arg(Settings("PgDatabase")), "") & " " & args)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p = Process.Start(psi)
            Dim errTask = p.StandardError.ReadToEndAsync()
            Dim out = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New TSqlError(name & " failed: " & errTask.Result.Trim(), 3013)
            Return out
        End Using
    End Function

    ' ---- DDL ----
    Private Sub Learn(t As List(Of Tok))
        Dim add As New List(Of Object)
        For Each x In t
            If x.Kind = TK.Word AndAlso x.Text <> x.Text.ToLowerInvariant() AndAlso Names.TryAdd(x.Text.ToLowerInvariant(), x.Text) Then
                add.Add(x.Text.ToLowerInvariant()) : add.Add(x.Text)
            End If
        Next
        If add.Count > 0 Then Pg_("INSERT INTO public.tsql_names (l, n) VALUES " & String.Join(",", Enumerable.Range(0, add.Count \ 2).Select(Function(k) "(@p" & (2 * k) & ", @p" & (2 * k + 1) & ")")) & " ON CONFLICT DO NOTHING", add.ToArray())
    End Sub

    Private Sub Ddl(s As Stmt, sc As Scope)
        Dim t = If(s.Kind.Contains(" "), s.Toks, Subst(s.Toks, sc))
        Dim second = If(t.Count > 1, t(1).L, "")
        Dim k = s.Kind
        If k = "create" AndAlso second = "database" Then CreateDatabase(t(2).Text) : EmitDone(0, 0, 0) : Return
        If k = "drop" AndAlso second = "database" Then
            For Each n In SplitArgs(t, 2, t.Count)
                If n.Count > 0 AndAlso n(0).L <> "if" Then DropDatabase(n(0).Text)
            Next
            EmitDone(0, 0, 0) : Return
        End If
        ' ALTER DATABASE is accepted and has no effect.
        If k = "alter" AndAlso second = "database" Then EmitDone(0, 0, 0) : Return
        If s.Kind.EndsWith("procedure") Then
            Dim nameAt = Array.FindIndex(t.ToArray(), Function(x) x.L = "procedure" OrElse x.L = "proc") + 1
            Dim pname = ProcName(t, nameAt)
            ' An existing procedure is replaced and the text is stored without being checked. SQL
            ' Server's CREATE PROCEDURE fails with error 2714 when the name is taken and rejects
            ' syntax errors at create time.
            Guarded(Function() Pg_("INSERT INTO tsql_procs (name, src) VALUES (@p0::citext, @p1) ON CONFLICT (name) DO UPDATE SET src = excluded.src", pname, Serialize(s.Toks)))
            EmitDone(0, 0, 0) : Return
        End If
        If k = "drop" AndAlso (second = "procedure" OrElse second = "proc") Then
            For Each n In SplitArgs(t, If(t.Count > 3 AndAlso t(2).L = "if", 4, 2), t.Count)
                Dim pname = ProcName(n, 0)
                If Pg_("DELETE FROM tsql_procs WHERE name = @p0::citext", pname) = 0 AndAlso Not t.Any(Function(x) x.L = "exists") Then
                    Throw New TSqlError("Cannot drop the procedure '" & pname & "', because it does not exist or you do not have permission.", 3701)
                End If
            Next
            EmitDone(0, 0, 0) : Return
        End If
        Learn(t)
        Dim text As String
        Select Case True
            Case s.Kind.EndsWith("function") : text = FunctionSql(t)
            Case s.Kind.EndsWith("view") : text = ViewSql(t)
            Case s.Kind.EndsWith("trigger") : Throw New TSqlError("Triggers are not supported by this stand-in.")
            Case k = "create" AndAlso second = "table" : text = CreateTableSql(t)
            Case k = "alter" AndAlso second = "table" : text = AlterTableSql(t)
            Case k = "drop" AndAlso second = "index"
                ' DROP INDEX ix ON t / DROP INDEX t.ix: index names are the schema's in PostgreSQL.
                Dim onAt = t.FindIndex(Function(x) x.L = "on")
                ' IF EXISTS makes a missing index pass silently; SQL Server raises error 3701.
                text = "DROP INDEX IF EXISTS " & Render({t(If(onAt > 0, onAt - 1, t.Count - 1))})
            Case k = "drop" AndAlso (second = "table" OrElse second = "view" OrElse second = "function")
                ' CASCADE also drops dependent views and the foreign keys that point at the table.
                ' SQL Server refuses to drop a table that a foreign key references.
                text = Render(Xl(t, 0, t.Count)) & " CASCADE"
            Case Else : text = Render(Xl(CleanDdl(t), 0, CleanDdl(t).Count))
        End Select
        If s.Kind = "alter view" OrElse s.Kind = "alter function" Then
            ' Replaced in place where PostgreSQL allows it, else dropped and made again.
            Try
                Guarded(Function() Pg_(text))
            Catch ex As PostgresException
                Dim obj = If(s.Kind = "alter view", "VIEW", "FUNCTION")
                Dim nm = Regex.Match(text, "(?i)CREATE OR REPLACE " & obj & " (\S+?)(\(| )").Groups(1).Value
                ' CASCADE here drops the objects that depend on the view or function, whereas SQL
                ' Server's ALTER keeps them.
                Guarded(Function() Pg_("DROP " & obj & " IF EXISTS " & nm & " CASCADE; " & text))
            End Try
        Else
            Guarded(Function() Pg_(text))
        End If
        EmitDone(0, 0, 0)
    End Sub

    Private Shared Function ProcName(t As List(Of Tok), at As Integer) As String
        Dim name = t(at).Text
        Dim k = at
        While k + 2 < t.Count AndAlso t(k + 1).L = "."
            k += 2 : name = t(k).Text
        End While
        Return name
    End Function

    ''' <summary>Tokens back to T-SQL text that Tokenize reads the same (procedures are kept so).</summary>
    Private Shared Function Serialize(t As List(Of Tok)) As String
        Dim sb As New StringBuilder
        For Each x In t
            Select Case x.Kind
                Case TK.Str : sb.Append("N'").Append(x.Text.Replace("'", "''")).Append("'")
                Case TK.Word : sb.Append(If(x.Quoted, "[" & x.Text.Replace("]", "]]") & "]", x.Text))
                Case TK.Raw : sb.Append(If(x.Text.StartsWith("'\x"), "0x" & x.Text.Substring(3, x.Text.Length - 11), x.Text))
                Case Else : sb.Append(x.Text)
            End Select
            sb.Append(" "c)
        Next
        Return sb.ToString()
    End Function

    ''' <summary>Drops what PostgreSQL has no use for: CLUSTERED, ON [PRIMARY], WITH (index options), COLLATE x, ...</summary>
    Private Shared Function CleanDdl(t As List(Of Tok)) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0
        Dim keyDepth = -1, d = 0
        While i < t.Count
            Dim x = t(i), l = x.L
            Dim nx = If(i + 1 < t.Count, t(i + 1).L, "")
            If l = "clustered" OrElse l = "nonclustered" OrElse l = "rowguidcol" Then i += 1 : Continue While
            If l = "on" AndAlso i + 1 < t.Count AndAlso t(i + 1).Text.ToLowerInvariant() = "primary" AndAlso (i + 2 >= t.Count OrElse t(i + 2).L <> "key") Then i += 2 : Continue While
            If l = "textimage_on" OrElse l = "collate" Then i += 2 : Continue While
            If l = "not" AndAlso nx = "for" Then i += 3 : Continue While
            If l = "with" AndAlso (nx = "check" OrElse nx = "nocheck") Then i += 2 : Continue While
            If l = "with" AndAlso nx = "(" AndAlso i + 3 < t.Count AndAlso t(i + 3).L = "=" Then i = Match(t, i + 1) + 1 : Continue While
            If l = "(" Then d += 1
            If l = ")" Then
                d -= 1
                If d < keyDepth Then keyDepth = -1
            End If
            If (l = "key" AndAlso r.Count > 0 AndAlso r.Last().L = "primary") OrElse l = "unique" Then keyDepth = d + 1
            If (l = "asc" OrElse l = "desc") AndAlso keyDepth >= 0 AndAlso d >= keyDepth Then i += 1 : Continue While
            r.Add(x)
            i += 1
        End While
        Return r
    End Function

    ''' <summary>DEFAULT ((0)) and the like: a whole number goes quoted, so a bit column takes it.</summary>
    Private Shared Function DefaultValue(e As List(Of Tok)) As List(Of Tok)
        Dim x = e
        While x.Count >= 2 AndAlso x(0).L = "(" AndAlso Match(x, 0) = x.Count - 1
            x = x.Skip(1).Take(x.Count - 2).ToList()
        End While
        If x.Count = 1 AndAlso x(0).Kind = TK.Num AndAlso x(0).Text.All(Function(c) Char.IsDigit(c)) Then Return New List(Of Tok) From {New Tok(TK.Str, x(0).Text)}
        If x.Count = 2 AndAlso x(0).L = "-" AndAlso x(1).Kind = TK.Num Then Return New List(Of Tok) From {New Tok(TK.Str, "-" & x(1).Text)}
        Return Xl(e, 0, e.Count)
    End Function

    ''' <summary>One column definition: name, mapped type, IDENTITY, DEFAULT, NULL / NOT NULL, constraints.</summary>
    Private Shared Function ColumnSql(c As List(Of Tok)) As String
        Dim nextAt As Integer
        Dim ty = MapType(c, 1, nextAt)
        Dim o As New List(Of String) From {Render({c(0)}), ty}
        Dim rest = CleanDdl(c.Skip(nextAt).ToList())
        Dim i = 0
        While i < rest.Count
            Dim l = rest(i).L
            If l = "identity" Then
                o.Add("GENERATED BY DEFAULT AS IDENTITY")
                i += 1
                ' The seed and increment in IDENTITY(seed, increment) are skipped, so numbering
                ' starts at PostgreSQL's default. BY DEFAULT also accepts explicit ids without
                ' IDENTITY_INSERT ON, where SQL Server raises error 544.
                If i < rest.Count AndAlso rest(i).L = "(" Then i = Match(rest, i) + 1
                Continue While
            End If
            If l = "default" Then
                Dim e = i + 1
                Dim d = 0
                While e < rest.Count
                    If rest(e).L = "(" Then d += 1
                    If rest(e).L = ")" Then d -= 1
                    If d = 0 AndAlso e > i + 1 AndAlso rest(e).Kind = TK.Word AndAlso {"not", "null", "constraint", "primary", "unique", "references", "check", "identity"}.Contains(rest(e).L) Then Exit While
                    e += 1
                End While
                o.Add("DEFAULT " & Render(DefaultValue(rest.Skip(i + 1).Take(e - i - 1).ToList())))
                i = e
                Continue While
            End If
            Dim e2 = i + 1
            If l = "constraint" Then e2 = i + 2
            If l = "references" OrElse l = "check" Then
                e2 = i + 1
                While e2 < rest.Count AndAlso Not {"not", "null", "constraint", "default", "primary", "unique"}.Contains(rest(e2).L)
                    If rest(e2).L = "(" Then e2 = Match(rest, e2)
                    e2 += 1
                End While
            End If
            o.Add(Render(Xl(rest, i, e2)))
            i = e2
        End While
        Return String.Join(" ", o)
    End Function

    Private Shared ReadOnly ConstraintWords As String() = {"constraint", "primary", "unique", "foreign", "check", "index"}

    Private Function CreateTableSql(t As List(Of Tok)) As String
        Dim open = t.FindIndex(Function(x) x.L = "(")
        Dim close = Match(t, open)
        Dim defs As New List(Of String)
        For Each a In SplitArgs(t, open + 1, close)
            If a.Count = 0 Then Continue For
            If ConstraintWords.Contains(a(0).L) Then
                Dim c = CleanDdl(a)
                defs.Add(Render(Xl(c, 0, c.Count)))
            ElseIf a.Count > 1 AndAlso a(1).L = "as" Then
                ' Computed columns (name AS expr) are left out of the table altogether, unlike SQL
                ' Server.
                Continue For
            Else
                defs.Add(ColumnSql(a))
            End If
        Next
        Return "CREATE TABLE " & Render(Xl(t, 2, open)) & " (" & String.Join(", ", defs) & ")"
    End Function

    Private Function AlterTableSql(t0 As List(Of Tok)) As String
        Dim t = CleanDdl(t0)
        Dim i = 2
        While i < t.Count AndAlso Not {"add", "alter", "drop", "check", "nocheck", "enable", "disable"}.Contains(t(i).L)
            i += 1
        End While
        Dim table = Render(Xl(t, 2, i))
        If i >= t.Count Then Return "SELECT 1"
        Dim verb = t(i).L
        Dim head = "ALTER TABLE " & table & " "
        Select Case verb
            ' Enabling or disabling constraints and triggers is accepted without effect.
            Case "check", "nocheck", "enable", "disable" : Return "SELECT 1"
            Case "add"
                Dim parts = SplitArgs(t, i + 1, t.Count)
                Dim o As New List(Of String)
                For Each p In parts
                    If p.Count = 0 Then Continue For
                    Dim forAt = p.FindIndex(Function(x) x.L = "for")
                    If p(0).L = "constraint" AndAlso p.Count > 2 AndAlso p(2).L = "default" AndAlso forAt > 0 Then
                        o.Add("ALTER COLUMN " & Render({p(forAt + 1)}) & " SET DEFAULT " & Render(DefaultValue(p.Skip(3).Take(forAt - 3).ToList())))
                    ElseIf p(0).L = "default" AndAlso forAt > 0 Then
                        o.Add("ALTER COLUMN " & Render({p(forAt + 1)}) & " SET DEFAULT " & Render(DefaultValue(p.Skip(1).Take(forAt - 1).ToList())))
                    ElseIf ConstraintWords.Contains(p(0).L) Then
                        o.Add("ADD " & Render(Xl(p, 0, p.Count)))
                    Else
                        o.Add("ADD COLUMN " & ColumnSql(p))
                    End If
                Next
                Return head & String.Join(", ", o)
            Case "alter"
                ' ALTER COLUMN c type [NULL | NOT NULL]
                Dim c = t(i + 2)
                Dim nextAt As Integer
                Dim ty = MapType(t, i + 3, nextAt)
                Dim cn = Render({c})
                Dim r = head & "ALTER COLUMN " & cn & " TYPE " & ty & " USING " & cn & "::" & ty
                If nextAt < t.Count AndAlso t(nextAt).L = "not" Then r &= ", ALTER COLUMN " & cn & " SET NOT NULL"
                If nextAt < t.Count AndAlso t(nextAt).L = "null" Then r &= ", ALTER COLUMN " & cn & " DROP NOT NULL"
                Return r
            Case Else
                Dim rest = Render(Xl(t, i + 1, t.Count))
                ' IF EXISTS makes dropping a missing constraint or column succeed, where SQL
                ' Server fails.
                If t(i + 1).L = "constraint" Then rest = "CONSTRAINT IF EXISTS " & Render(Xl(t, i + 2, t.Count))
                If t(i + 1).L = "column" Then rest = "COLUMN IF EXISTS " & Render(Xl(t, i + 2, t.Count))
                Return head & "DROP " & rest
        End Select
    End Function

    Private Function ViewSql(t As List(Of Tok)) As String
        Dim asAt = t.FindIndex(Function(x) x.L = "as")
        Dim nameEnd = t.FindIndex(Function(x) x.L = "view") + 1
        Dim body = t.Skip(asAt + 1).ToList()
        Dim head = Render(Xl(t, nameEnd, asAt).Where(Function(x) x.L <> "with" AndAlso x.L <> "schemabinding").ToList())
        Return "CREATE OR REPLACE VIEW " & head & " AS " & Render(Xl(body, 0, body.Count))
    End Function

    ''' <summary>
    ''' CREATE FUNCTION name (@p type, ...) RETURNS type AS BEGIN ... END, made a PL/pgSQL
    ''' function: @x becomes v_x; DECLARE, SET, SELECT @x = ..., IF/ELSE, WHILE, RETURN.
    ''' </summary>
    Private Function FunctionSql(t0 As List(Of Tok)) As String
        Dim t = t0.Select(Function(x) If(x.Kind = TK.Var AndAlso Not x.Text.StartsWith("@@"), New Tok(TK.Word, "v_" & x.Text.Substring(1)), x)).ToList()
        Dim fnAt = t.FindIndex(Function(x) x.L = "function")
        Dim open = t.FindIndex(fnAt, Function(x) x.L = "(")
        Dim close = Match(t, open)
        Dim pars As New List(Of String)
        For Each p In SplitArgs(t, open + 1, close)
            If p.Count = 0 Then Continue For
            Dim k = If(p(1).L = "as", 2, 1)
            Dim nextAt As Integer
            Dim ty = MapType(p, k, nextAt)
            Dim def = If(nextAt < p.Count AndAlso p(nextAt).L = "=", " DEFAULT " & Render(Xl(p, nextAt + 1, p.Count)), "")
            pars.Add(Render({p(0)}) & " " & ty & def)
        Next
        Dim retAt = close + 1
        If t(retAt).L <> "returns" Then Throw New TSqlError("RETURNS expected.", 102)
        If t(retAt + 1).L = "table" OrElse t(retAt + 1).Text.StartsWith("v_") Then Throw New TSqlError("Table-valued functions are not supported by this stand-in.")
        Dim after As Integer
        Dim rt = MapType(t, retAt + 1, after)
        Dim asAt = t.FindIndex(after, Function(x) x.L = "as")
        Dim body = ParseBatch(t.Skip(asAt + 1).ToList())
        Dim decls As New StringBuilder, code As New StringBuilder
        For Each s In body
            PlStmt(s, decls, code)
        Next
        Return "CREATE OR REPLACE FUNCTION " & Render(Xl(t, fnAt + 1, open)) & "(" & String.Join(", ", pars) & ") RETURNS " & rt &
            " LANGUAGE plpgsql AS $tsqlfn$ DECLARE " & decls.ToString() & " BEGIN " & code.ToString() & " END $tsqlfn$"
    End Function

    Private Sub PlStmt(s As Stmt, decls As StringBuilder, code As StringBuilder)
        Dim x = Function(l As List(Of Tok)) Render(Xl(l, 0, l.Count))
        Select Case s.Kind
            Case "block"
                For Each i In s.Items
                    PlStmt(i, decls, code)
                Next
            Case "try"
                PlStmt(s.Body, decls, code)
            Case "if", "while"
                code.Append(If(s.Kind = "if", "IF ", "WHILE ")).Append(x(s.Cond)).Append(If(s.Kind = "if", " THEN ", " LOOP "))
                If s.Body IsNot Nothing Then PlStmt(s.Body, decls, code)
                If s.ElseBody IsNot Nothing Then code.Append(" ELSE ") : PlStmt(s.ElseBody, decls, code)
                code.Append(If(s.Kind = "if", " END IF; ", " END LOOP; "))
            Case "declare"
                For Each item In SplitArgs(s.Toks, 1, s.Toks.Count)
                    Dim k = If(item(1).L = "as", 2, 1)
                    Dim nextAt As Integer
                    decls.Append(item(0).Text).Append(" "c).Append(MapType(item, k, nextAt)).Append("; ")
                    If nextAt < item.Count AndAlso item(nextAt).L = "=" Then code.Append(item(0).Text).Append(" := (").Append(x(item.Skip(nextAt + 1).ToList())).Append("); ")
                Next
            Case "set"
                If s.Toks(1).Text.StartsWith("v_") Then
                    Dim op = s.Toks(2).Text
                    Dim e = x(s.Toks.Skip(3).ToList())
                    If op.Length = 2 Then e = s.Toks(1).Text & " " & op(0) & " (" & e & ")"
                    code.Append(s.Toks(1).Text).Append(" := (").Append(e).Append("); ")
                End If
            Case "select"
                Dim t = s.Toks
                If t.Count > 2 AndAlso t(1).Text.StartsWith("v_") AndAlso t(2).L = "=" Then
                    Dim fromAt = t.Count, d = 0
                    For k = 1 To t.Count - 1
                        If t(k).L = "(" Then d += 1
                        If t(k).L = ")" Then d -= 1
                        If d = 0 AndAlso t(k).L = "from" Then fromAt = k : Exit For
                    Next
                    Dim items = SplitArgs(t, 1, fromAt)
                    code.Append("SELECT ").Append(String.Join(", ", items.Select(Function(i) x(i.Skip(2).ToList()))))
                    code.Append(" INTO ").Append(String.Join(", ", items.Select(Function(i) i(0).Text)))
                    code.Append(" "c).Append(x(t.Skip(fromAt).ToList())).Append("; ")
                Else
                    code.Append("PERFORM ").Append(x(t.Skip(1).ToList())).Append("; ")
                End If
            Case "return"
                code.Append("RETURN ").Append(x(s.Toks.Skip(1).ToList())).Append("; ")
            Case Else
                code.Append(x(s.Toks)).Append("; ")
        End Select
    End Sub

    ' ---- procedures ----
    Private Sub Exec_(t As List(Of Tok), sc As Scope)
        Dim i = 1
        If t.Count > 1 AndAlso t(1).L = "(" Then
            ' EXEC ('dynamic sql')
            Dim text = Eval(t.Skip(1).ToList(), sc)
            RunBatch(CStr(text), New Scope)
            Return
        End If
        Dim retVar As String = Nothing
        If t(i).Kind = TK.Var AndAlso i + 1 < t.Count AndAlso t(i + 1).L = "=" Then retVar = t(i).Text : i += 2
        Dim name = ProcName(t, i)
        While i + 2 < t.Count AndAlso t(i + 1).L = "."
            i += 2
        End While
        Dim args As New List(Of KeyValuePair(Of String, Object))
        For Each a In SplitArgs(t, i + 1, t.Count)
            If a.Count = 0 Then Continue For
            ' OUTPUT markers are dropped and only values are passed in, so the caller's variables
            ' never receive the procedure's output values.
            Dim a2 = a.Where(Function(x) x.L <> "output" AndAlso x.L <> "out").ToList()
            If a2.Count > 2 AndAlso a2(0).Kind = TK.Var AndAlso a2(1).L = "=" Then
                args.Add(New KeyValuePair(Of String, Object)(a2(0).Text, Eval(a2.Skip(2).ToList(), sc)))
            Else
                args.Add(New KeyValuePair(Of String, Object)("", Eval(a2, sc)))
            End If
        Next
        Dim ln = name.ToLowerInvariant()
        If ln = "sp_executesql" Then
            Dim inner As New Scope
            For Each a In args.Skip(2)
                inner.Vars(a.Key) = a.Value
            Next
            RunBatch(CStr(args(0).Value), inner)
            Return
        End If
        If ln = "sp_rename" Then
            Dim parts = CStr(args(0).Value).Split("."c).Select(Function(p) p.Trim("["c, "]"c)).Where(Function(p) p.ToLowerInvariant() <> "dbo").ToList()
            Dim newName = SchemaOf(CStr(args(1).Value))
            If args.Count > 2 AndAlso CStr(args(2).Value).ToLowerInvariant() = "column" Then
                Pg_("ALTER TABLE " & SchemaOf(parts(0)) & " RENAME COLUMN " & SchemaOf(parts(1)) & " TO " & newName)
            Else
                Pg_("ALTER TABLE " & SchemaOf(parts(0)) & " RENAME TO " & newName)
            End If
            EmitDone(0, 0, 0)
            Return
        End If
        ' A system procedure that has not been stored here succeeds silently, unlike SQL Server,
        ' which runs it.
        If ln.StartsWith("sp_") AndAlso Not ProcExists(name) Then EmitDone(0, 0, 0) : Return
        Dim status = CallProc(name, args)
        If retVar IsNot Nothing Then sc.Vars(retVar) = status
    End Sub

    Private Function ProcExists(name As String) As Boolean
        Return CLng(Scalar("SELECT count(*) FROM tsql_procs WHERE name = @p0::citext", name)) > 0
    End Function

    ''' <summary>Runs a stored procedure kept by CREATE PROCEDURE, its parameters bound by name or place.</summary>
    Private Function CallProc(name As String, args As List(Of KeyValuePair(Of String, Object))) As Integer
        ' The schema part is dropped, so dbo.p and x.p name the same procedure.
        Dim bare = name.Split("."c).Last().Trim("["c, "]"c)
        Dim src As Object = DBNull.Value
        Try
            src = Scalar("SELECT src FROM tsql_procs WHERE name = @p0::citext", bare)
        Catch ex As PostgresException
        End Try
        If TypeOf src Is DBNull Then Throw New TSqlError("Could not find stored procedure '" & bare & "'.", 2812)
        Dim t = Tokenize(CStr(src))
        Dim at = t.FindIndex(Function(x) x.L = "procedure" OrElse x.L = "proc") + 1
        While at + 2 < t.Count AndAlso t(at + 1).L = "."
            at += 2
        End While
        Dim asAt = at + 1, d = 0
        While asAt < t.Count
            If t(asAt).L = "(" Then d += 1
            If t(asAt).L = ")" Then d -= 1
            If d = 0 AndAlso t(asAt).L = "as" AndAlso (asAt + 1 >= t.Count OrElse t(asAt + 1).Kind <> TK.Word OrElse Not (t(asAt - 1).Kind = TK.Var)) Then Exit While
            asAt += 1
        End While
        Dim sc As New Scope
        Dim pFrom = at + 1, pTo = asAt
        If pFrom < pTo AndAlso t(pFrom).L = "(" Then pFrom += 1 : pTo = Match(t, at + 1)
        Dim pos = 0
        For Each p In SplitArgs(t, pFrom, pTo)
            If p.Count = 0 OrElse p(0).Kind <> TK.Var Then Continue For
            Dim k = If(p.Count > 1 AndAlso p(1).L = "as", 2, 1)
            Dim nextAt As Integer
            sc.Types(p(0).Text) = MapType(p, k, nextAt)
            Dim v As Object = DBNull.Value
            If nextAt < p.Count AndAlso p(nextAt).L = "=" Then
                Dim dv = p(nextAt + 1)
                v = If(dv.Kind = TK.Str, dv.Text, If(dv.Kind = TK.Num, CObj(Decimal.Parse(dv.Text, CultureInfo.InvariantCulture)), DBNull.Value))
            End If
            Dim found = args.FindIndex(Function(a) String.Equals(a.Key, p(0).Text, StringComparison.OrdinalIgnoreCase))
            If found >= 0 Then
                v = args(found).Value
            ElseIf pos < args.Count AndAlso args(pos).Key = "" Then
                v = args(pos).Value
            End If
            pos += 1
            sc.Vars(p(0).Text) = v
        Next
        Dim body = t.Skip(asAt + 1).ToList()
        Try
            For Each s In ParseBatch(body)
                Exec(s, sc, False)
            Next
        Catch ex As ReturnSignal
            If ex.Value IsNot Nothing AndAlso Not TypeOf ex.Value Is DBNull Then Return CInt(ex.Value)
        End Try
        Return 0
    End Function
End Class
