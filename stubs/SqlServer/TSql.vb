' Stand-in for Microsoft SQL Server (see README.md): the T-SQL side. Splits a batch into
' tokens and statements, and rewrites the T-SQL forms the program uses into PostgreSQL.
Imports System.Globalization
Imports System.Text

''' <summary>
''' Tokenize turns a T-SQL batch into Tok values, dropping whitespace and comments, and ParseBatch
''' groups those tokens into Stmt trees: plain token runs, IF/WHILE with Cond and Body, BEGIN...END
''' blocks, TRY/CATCH pairs, and CREATE or ALTER of a procedure, function, trigger or view, which
''' takes the rest of the batch. Xl rewrites a token range into PostgreSQL forms, using MapType and
''' DateStyle for types and date styles. Render then joins the tokens into text, lower-casing and
''' double-quoting bracketed names and PostgreSQL-reserved words. Render reports any variable token
''' that reaches it as a TSqlError.
''' </summary>
Public Enum TK
    Word
    Var
    Str
    Num
    Op
    Raw
End Enum

Public Class Tok
    Public Kind As TK
    Public Text As String
    Public Quoted As Boolean
    Public Sub New(kind As TK, text As String, Optional quoted As Boolean = False)
        Me.Kind = kind : Me.Text = text : Me.Quoted = quoted
    End Sub
    ''' <summary>Lower-case text of an unquoted word (a keyword or a plain name); "" otherwise.</summary>
    Public ReadOnly Property L As String
        Get
            Return If(Kind = TK.Word AndAlso Not Quoted, Text.ToLowerInvariant(), If(Kind = TK.Op, Text, ""))
        End Get
    End Property
    Public Function IsWord() As Boolean
        Return Kind = TK.Word
    End Function
    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class

''' <summary>One statement of a batch: a plain one (Toks), or IF/WHILE/BEGIN..END/TRY.</summary>
Public Class Stmt
    Public Kind As String
    Public Toks As New List(Of Tok)
    Public Cond As List(Of Tok)
    Public Body As Stmt
    Public ElseBody As Stmt
    Public Items As New List(Of Stmt)
End Class

Public Module TSql
    Private ReadOnly StartWords As New HashSet(Of String)(("select insert update delete if else begin end declare set create drop alter exec execute " &
        "return while use backup restore print truncate merge raiserror commit rollback grant deny revoke break continue throw dbcc checkpoint").Split(" "c))
    ' Words PostgreSQL reserves that T-SQL lets a table or column be called unbracketed.
    Private ReadOnly PgReserved As New HashSet(Of String)(("analyse analyze array asymmetric both do fetch ilike lateral leading limit localtime " &
        "localtimestamp notnull offset only overlaps placing returning similar symmetric trailing variadic verbose window").Split(" "c))
    Private ReadOnly StringTypes As New HashSet(Of String)("char varchar nchar nvarchar text ntext sysname".Split(" "c))

    ' ---------------- tokens ----------------
    Public Function Tokenize(sql As String) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0, n = sql.Length
        While i < n
            Dim c = sql(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim depth = 0
                Do
                    If i + 1 < n AndAlso sql(i) = "/"c AndAlso sql(i + 1) = "*"c Then
                        depth += 1 : i += 2
                    ElseIf i + 1 < n AndAlso sql(i) = "*"c AndAlso sql(i + 1) = "/"c Then
                        depth -= 1 : i += 2
                    Else
                        i += 1
                    End If
                Loop While depth > 0 AndAlso i < n
            ElseIf c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c)
                Dim sb As New StringBuilder
                i += 1
                While i < n
                    If sql(i) = close Then
                        If i + 1 < n AndAlso sql(i + 1) = close Then
                            sb.Append(close) : i += 2 : Continue While
                        End If
                        Exit While
                    End If
                    sb.Append(sql(i)) : i += 1
                End While
                i += 1
                r.Add(New Tok(TK.Word, sb.ToString(), True))
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder
                i += 1
                While i < n
                    If sql(i) = "'"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "'"c Then
                            sb.Append("'"c) : i += 2 : Continue While
                        End If
                        Exit While
                    End If
                    sb.Append(sql(i)) : i += 1
                End While
                i += 1
                r.Add(New Tok(TK.Str, sb.ToString()))
            ElseIf c = "0"c AndAlso i + 1 < n AndAlso (sql(i + 1) = "x"c OrElse sql(i + 1) = "X"c) Then
                Dim st = i + 2
                i = st
                While i < n AndAlso Uri.IsHexDigit(sql(i)) : i += 1 : End While
                r.Add(New Tok(TK.Raw, "'\x" & sql.Substring(st, i - st) & "'::bytea"))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                Dim st = i
                While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) AndAlso i + 1 < n AndAlso (Char.IsDigit(sql(i + 1)) OrElse sql(i + 1) = "-"c OrElse sql(i + 1) = "+"c) Then
                    i += 2
                    While i < n AndAlso Char.IsDigit(sql(i)) : i += 1 : End While
                End If
                r.Add(New Tok(TK.Num, sql.Substring(st, i - st)))
            ElseIf c = "@"c Then
                Dim st = i
                i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "@"c OrElse sql(i) = "#"c OrElse sql(i) = "$"c) : i += 1 : End While
                r.Add(New Tok(TK.Var, sql.Substring(st, i - st)))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim st = i
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "#"c OrElse sql(i) = "$"c OrElse sql(i) = "@"c) : i += 1 : End While
                r.Add(New Tok(TK.Word, sql.Substring(st, i - st)))
            Else
                Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
                If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" OrElse two = "!<" OrElse two = "!>" OrElse two = "+=" OrElse two = "-=" OrElse two = "*=" OrElse two = "/=" OrElse two = "::" Then
                    r.Add(New Tok(TK.Op, two)) : i += 2
                Else
                    r.Add(New Tok(TK.Op, c.ToString())) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    ''' <summary>Index of the ")" matching the "(" at i.</summary>
    Public Function Match(t As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For k = i To t.Count - 1
            If t(k).Kind = TK.Op Then
                If t(k).Text = "(" Then d += 1
                If t(k).Text = ")" Then
                    d -= 1
                    If d = 0 Then Return k
                End If
            End If
        Next
        Return t.Count - 1
    End Function

    ''' <summary>Splits t[a, b) at top-level commas.</summary>
    Public Function SplitArgs(t As List(Of Tok), a As Integer, b As Integer) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim d = 0
        For k = a To b - 1
            Dim x = t(k)
            If x.Kind = TK.Op AndAlso x.Text = "(" Then d += 1
            If x.Kind = TK.Op AndAlso x.Text = ")" Then d -= 1
            If d = 0 AndAlso x.Kind = TK.Op AndAlso x.Text = "," Then
                r.Add(cur) : cur = New List(Of Tok)
            Else
                cur.Add(x)
            End If
        Next
        If cur.Count > 0 OrElse r.Count > 0 Then r.Add(cur)
        Return r
    End Function

    Public Function Render(t As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder
        For Each x In t
            If sb.Length > 0 Then sb.Append(" "c)
            Select Case x.Kind
                Case TK.Str : sb.Append("'").Append(x.Text.Replace("'", "''")).Append("'")
                Case TK.Word
                    Dim lw = x.Text.ToLowerInvariant()
                    If x.Quoted OrElse PgReserved.Contains(lw) Then
                        sb.Append("""").Append(lw.Replace("""", """""")).Append("""")
                    Else
                        sb.Append(x.Text)
                    End If
                Case TK.Var : Throw New TSqlError("Must declare the scalar variable """ & x.Text & """.")
                Case Else : sb.Append(x.Text)
            End Select
        Next
        Return sb.ToString()
    End Function

    ''' <summary>The PostgreSQL name of a SQL Server database's schema.</summary>
    Public Function SchemaOf(db As String) As String
        Return """" & db.ToLowerInvariant().Replace("""", """""") & """"
    End Function

    ' ---------------- statements ----------------
    Public Function ParseBatch(t As List(Of Tok)) As List(Of Stmt)
        Dim i = 0
        Dim r As New List(Of Stmt)
        While i < t.Count
            Dim s = ParseStmt(t, i)
            If s IsNot Nothing Then r.Add(s)
        End While
        Return r
    End Function

    Private Function Is_(t As List(Of Tok), i As Integer, ParamArray words As String()) As Boolean
        Return i < t.Count AndAlso words.Contains(t(i).L)
    End Function

    Public Function ParseStmt(t As List(Of Tok), ByRef i As Integer) As Stmt
        While i < t.Count AndAlso t(i).L = ";"
            i += 1
        End While
        If i >= t.Count Then Return Nothing
        Dim k = t(i).L
        ' A query in parentheses, "(Select ...)", is a SELECT.
        If k = "(" AndAlso Is_(t, i + 1, "select") Then k = "select"
        Dim s As New Stmt
        If k = "begin" AndAlso Is_(t, i + 1, "try") Then
            s.Kind = "try"
            i += 2
            s.Body = ParseBlockTo(t, i, "try")
            If Is_(t, i, "begin") AndAlso Is_(t, i + 1, "catch") Then
                i += 2
                s.ElseBody = ParseBlockTo(t, i, "catch")
            End If
            Return s
        End If
        If k = "begin" AndAlso Not Is_(t, i + 1, "tran", "transaction", "distributed") Then
            i += 1
            Return ParseBlockTo(t, i, Nothing)
        End If
        If k = "if" OrElse k = "while" Then
            s.Kind = k
            i += 1
            s.Cond = New List(Of Tok)
            Dim d = 0
            While i < t.Count
                Dim x = t(i)
                If x.L = "(" Then d += 1
                If x.L = ")" Then d -= 1
                If d = 0 AndAlso s.Cond.Count > 0 AndAlso StartWords.Contains(x.L) Then Exit While
                s.Cond.Add(x) : i += 1
            End While
            s.Body = ParseStmt(t, i)
            If k = "if" Then
                While i < t.Count AndAlso t(i).L = ";"
                    i += 1
                End While
                If Is_(t, i, "else") Then
                    i += 1
                    s.ElseBody = ParseStmt(t, i)
                End If
            End If
            Return s
        End If
        ' CREATE/ALTER PROCEDURE, FUNCTION, TRIGGER and VIEW take the rest of the batch.
        Dim j = i + 1
        If Is_(t, j, "or") Then j += 2
        If (k = "create" OrElse k = "alter") AndAlso Is_(t, j, "proc", "procedure", "function", "trigger", "view") Then
            s.Kind = k & " " & If(t(j).L = "proc", "procedure", t(j).L)
            s.Toks.AddRange(t.Skip(i))
            i = t.Count
            Return s
        End If
        s.Kind = k
        s.Toks.Add(t(i))
        i += 1
        Dim depth = If(t(i - 1).L = "(", 1, 0), caseDepth = 0
        Dim seenValues = False, seenSet = False
        While i < t.Count
            Dim x = t(i)
            Dim w = x.L
            If w = "(" Then depth += 1
            If w = ")" Then depth -= 1
            If depth = 0 Then
                If w = ";" Then i += 1 : Exit While
                If k = "merge" Then
                    s.Toks.Add(x) : i += 1 : Continue While
                End If
                If w = "case" Then caseDepth += 1
                Dim prev = s.Toks(s.Toks.Count - 1).L
                If w = "end" AndAlso caseDepth > 0 Then
                    caseDepth -= 1
                ElseIf StartWords.Contains(w) AndAlso Not (w = "else" AndAlso caseDepth > 0) Then
                    Dim boundary = True
                    Select Case w
                        Case "select"
                            If ((k = "insert" OrElse k = "with") AndAlso Not seenValues) OrElse {"union", "all", "except", "intersect", "exists"}.Contains(prev) Then boundary = False

                        Case "set"
                            If (k = "update" AndAlso Not seenSet) OrElse k = "alter" Then boundary = False
                        Case "insert", "update", "delete"
                            If (k = "create" OrElse k = "alter") AndAlso {"on", "for", "after", "of", ","}.Contains(prev) Then boundary = False

                        Case "drop", "alter"
                            If k = "alter" Then boundary = False
                        Case "rollback"
                            If prev = "with" Then boundary = False
                        Case "if"
                            If {"table", "view", "procedure", "proc", "function", "index", "schema", "database", "trigger", "column", "constraint", "type"}.Contains(prev) Then boundary = False
                        Case "exec", "execute"
                            If k = "insert" AndAlso Not seenValues Then boundary = False
                    End Select
                    If boundary Then Exit While
                End If
                If w = "values" OrElse w = "select" OrElse w = "exec" Then seenValues = True
                If w = "set" Then seenSet = True
            End If
            s.Toks.Add(x)
            i += 1
        End While
        Return s
    End Function

    Private Function ParseBlockTo(t As List(Of Tok), ByRef i As Integer, endWord As String) As Stmt
        Dim b As New Stmt With {.Kind = "block"}
        While i < t.Count
            While i < t.Count AndAlso t(i).L = ";"
                i += 1
            End While
            If i >= t.Count Then Exit While
            If t(i).L = "end" Then
                i += 1
                If endWord IsNot Nothing AndAlso Is_(t, i, endWord) Then i += 1
                Exit While
            End If
            Dim s = ParseStmt(t, i)
            If s IsNot Nothing Then b.Items.Add(s)
        End While
        Return b
    End Function

    ' ---------------- rewriting ----------------
    Private Function W(text As String) As Tok
        Return New Tok(TK.Raw, text)
    End Function

    Private Function IsIntLiteral(x As Tok) As Boolean
        Return x.Kind = TK.Num AndAlso x.Text.All(Function(ch) Char.IsDigit(ch))
    End Function

    Private Function IsCompare(x As Tok) As Boolean
        Return x IsNot Nothing AndAlso x.Kind = TK.Op AndAlso {"=", "<>", "!=", "<", ">", "<=", ">="}.Contains(x.Text)
    End Function

    ''' <summary>
    ''' Rewrites t[a, b) into PostgreSQL: names (dbo., three-part names, system tables), functions
    ''' (ISNULL, CONVERT, CAST, DATEADD...), TOP, and whole numbers compared with or assigned to
    ''' a column, which go as quoted literals so that PostgreSQL reads them as the column's type
    ''' (as SQL Server converts them: 1 for a bit, '5' for text).
    ''' </summary>
    Public Function Xl(t As List(Of Tok), a As Integer, b As Integer) As List(Of Tok)
        Dim o As New List(Of Tok)
        Dim limit As String = Nothing
        Dim i = a
        While i < b
            Dim x = t(i)
            Dim l = x.L
            Dim nxt = If(i + 1 < b, t(i + 1), Nothing)
            Dim isCall = nxt IsNot Nothing AndAlso nxt.L = "("
            Dim last = If(o.Count > 0, o(o.Count - 1), Nothing)
            ' Names: [Db].dbo.T, Db..T, dbo.T, master..sysdatabases, sys.databases.
            If x.Kind = TK.Word AndAlso nxt IsNot Nothing AndAlso nxt.L = "." AndAlso (last Is Nothing OrElse last.L <> ".") Then
                Dim parts As New List(Of Tok) From {x}
                Dim k = i + 1
                While k + 1 < b AndAlso t(k).L = "."
                    If t(k + 1).L = "." Then
                        parts.Add(New Tok(TK.Word, "dbo")) : k += 1
                    ElseIf t(k + 1).Kind = TK.Word OrElse t(k + 1).L = "*" Then
                        parts.Add(t(k + 1)) : k += 2
                    Else
                        Exit While
                    End If
                End While
                Dim low = parts.Select(Function(p) p.Text.ToLowerInvariant()).ToList()
                If low.Count >= 2 AndAlso (low.Last() = "sysdatabases" OrElse (low(low.Count - 2) = "sys" AndAlso low.Last() = "databases")) Then
                    o.Add(W(If(low.Last() = "sysdatabases", "public.sysdatabases", "public.sys_databases")))
                ElseIf low.Count >= 2 AndAlso low(0) = "sys" Then
                    o.Add(W("public.sys_" & low(1)))
                ElseIf low.Count >= 3 AndAlso low(1) = "dbo" Then
                    o.Add(W(SchemaOf(parts(0).Text) & "."))
                    For p = 2 To parts.Count - 1
                        If p > 2 Then o.Add(W("."))
                        o.Add(parts(p))
                    Next
                Else
                    Dim first = If(low(0) = "dbo", 1, 0)
                    For p = first To parts.Count - 1
                        If p > first Then o.Add(W("."))
                        o.Add(parts(p))
                    Next
                End If
                i = k
                Continue While
            End If
            If x.Kind = TK.Op AndAlso x.Text = "(" Then
                Dim e = Match(t, i)
                o.Add(x)
                o.AddRange(Xl(t, i + 1, e))
                o.Add(t(e))
                i = e + 1
                Continue While
            End If
            If x.Kind = TK.Var Then
                Select Case x.Text.ToLowerInvariant()
                    Case "@@identity" : o.Add(W("lastval()"))
                    Case "@@version" : o.Add(W("'Microsoft SQL Server 2019 (stand-in on PostgreSQL)'"))
                    ' @@ERROR is always 0 here, whereas SQL Server gives the error number of the
                    ' statement just before it.
                    Case "@@error" : o.Add(W("0"))
                    ' @@SERVERNAME is a fixed text here, whereas SQL Server gives the name of the
                    ' server it runs on.
                    Case "@@servername" : o.Add(W("'SqlServer'"))
                    Case Else : o.Add(x)
                End Select
                i += 1
                Continue While
            End If
            If x.Kind = TK.Num AndAlso IsIntLiteral(x) AndAlso IsCompare(last) Then
                o.Add(New Tok(TK.Str, x.Text)) : i += 1 : Continue While
            End If
            If l = "-" AndAlso nxt IsNot Nothing AndAlso IsIntLiteral(nxt) AndAlso IsCompare(last) Then
                o.Add(New Tok(TK.Str, "-" & nxt.Text)) : i += 2 : Continue While
            End If
            Select Case l
                Case "top"
                    If last IsNot Nothing AndAlso (last.L = "select" OrElse last.L = "distinct") Then
                        Dim k = i + 1
                        Dim n As String
                        If t(k).L = "(" Then
                            Dim e = Match(t, k)
                            n = Render(Xl(t, k + 1, e))
                            k = e + 1
                        Else
                            n = t(k).Text : k += 1
                        End If
                        ' TOP n PERCENT leaves limit unset, so every row comes back, whereas SQL
                        ' Server returns that share of the rows.
                        If k < b AndAlso t(k).L = "percent" Then
                            k += 1
                        Else
                            limit = n
                        End If
                        ' WITH TIES is dropped and only a plain LIMIT is kept, so rows tied with
                        ' the last one are cut off, whereas SQL Server keeps them.
                        If k < b AndAlso t(k).L = "with" AndAlso k + 1 < b AndAlso t(k + 1).L = "ties" Then k += 2
                        i = k
                        Continue While
                    End If
                Case "with"
                    ' Table hints: WITH (NOLOCK) and the like.
                    If isCall AndAlso i + 2 < b AndAlso {"nolock", "rowlock", "updlock", "holdlock", "readuncommitted", "tablock", "index"}.Contains(t(i + 2).L) Then
                        i = Match(t, i + 1) + 1
                        Continue While
                    End If
                Case "isnull", "coalesce"
                    If isCall Then
                        Dim e = Match(t, i + 1)
                        Dim args = SplitArgs(t, i + 2, e)
                        o.Add(W("coalesce(")) 
                        For ai = 0 To args.Count - 1
                            If ai > 0 Then o.Add(W(","))
                            Dim arg = args(ai)
                            If ai > 0 AndAlso arg.Count = 1 AndAlso IsIntLiteral(arg(0)) AndAlso Not (args(0).Count = 1 AndAlso args(0)(0).Kind <> TK.Word) Then
                                o.Add(New Tok(TK.Str, arg(0).Text))
                            Else
                                o.AddRange(Xl(arg, 0, arg.Count))
                            End If
                        Next
                        o.Add(W(")"))
                        i = e + 1
                        Continue While
                    End If
                Case "dateadd", "datediff", "datepart", "datename"
                    If isCall AndAlso i + 2 < b AndAlso t(i + 2).Kind = TK.Word Then
                        o.Add(x) : o.Add(W("(")) : o.Add(New Tok(TK.Str, t(i + 2).Text.ToLowerInvariant()))
                        i += 3
                        Continue While
                    End If
                Case "cast", "try_cast"
                    If isCall Then
                        Dim e = Match(t, i + 1)
                        Dim asAt = -1, d = 0
                        For k = i + 2 To e - 1
                            If t(k).L = "(" Then d += 1
                            If t(k).L = ")" Then d -= 1
                            If d = 0 AndAlso t(k).L = "as" Then asAt = k
                        Next
                        If asAt > 0 Then
                            o.Add(W("CAST(")) : o.AddRange(Xl(t, i + 2, asAt))
                            Dim ty = MapType(t, asAt + 1)
                            o.Add(W(" AS " & ty & ")"))
                            i = e + 1
                            Continue While
                        End If
                    End If
                Case "convert", "try_convert"
                    If isCall Then
                        Dim e = Match(t, i + 1)
                        Dim args = SplitArgs(t, i + 2, e)
                        Dim ty = MapType(args(0), 0)
                        Dim expr = Xl(args(1), 0, args(1).Count)
                        ' A style that DateStyle does not list, and any style on a non-date
                        ' target, falls through to a plain CAST with the style ignored, whereas
                        ' SQL Server formats the value by that style.
                        Dim style = If(args.Count > 2, Render(args(2)), "")
                        Dim fmt = DateStyle(style)
                        If fmt IsNot Nothing AndAlso ty = "citext" Then
                            o.Add(W("to_char(")) : o.AddRange(expr) : o.Add(W(", '" & fmt & "')::citext"))
                        ElseIf fmt IsNot Nothing AndAlso (ty = "timestamp" OrElse ty = "date") Then
                            o.Add(W("to_timestamp(")) : o.AddRange(expr) : o.Add(W("::text, '" & fmt & "')::" & ty))
                        Else
                            o.Add(W("CAST(")) : o.AddRange(expr) : o.Add(W(" AS " & ty & ")"))
                        End If
                        i = e + 1
                        Continue While
                    End If
                Case "iif"
                    If isCall Then
                        Dim e = Match(t, i + 1)
                        Dim args = SplitArgs(t, i + 2, e)
                        o.Add(W("(CASE WHEN")) : o.AddRange(Xl(args(0), 0, args(0).Count))
                        o.Add(W("THEN")) : o.AddRange(Xl(args(1), 0, args(1).Count))
                        o.Add(W("ELSE")) : o.AddRange(Xl(args(2), 0, args(2).Count)) : o.Add(W("END)"))
                        i = e + 1
                        Continue While
                    End If
                Case "values", "in"
                    ' VALUES (1, 0, 'x') and IN (1, 2): whole numbers go as quoted literals.
                    If isCall Then
                        o.Add(x)
                        Do
                            Dim st = i + 1
                            Dim e = Match(t, st)
                            o.Add(W("("))
                            Dim args = SplitArgs(t, st + 1, e)
                            For ai = 0 To args.Count - 1
                                If ai > 0 Then o.Add(W(","))
                                Dim arg = args(ai)
                                If arg.Count = 1 AndAlso IsIntLiteral(arg(0)) Then
                                    o.Add(New Tok(TK.Str, arg(0).Text))
                                ElseIf arg.Count = 2 AndAlso arg(0).L = "-" AndAlso IsIntLiteral(arg(1)) Then
                                    o.Add(New Tok(TK.Str, "-" & arg(1).Text))
                                Else
                                    o.AddRange(Xl(arg, 0, arg.Count))
                                End If
                            Next
                            o.Add(W(")"))
                            i = e + 1
                            If l = "values" AndAlso i + 1 < b AndAlso t(i).L = "," AndAlso t(i + 1).L = "(" Then
                                o.Add(W(","))
                            Else
                                Exit Do
                            End If
                        Loop
                        Continue While
                    End If
                Case "getdate", "sysdatetime", "current_timestamp", "getutcdate"
                    If isCall Then
                        o.Add(W(If(l = "getutcdate", "(now() at time zone 'utc')", "localtimestamp")))
                        i = Match(t, i + 1) + 1
                        Continue While
                    ElseIf l = "current_timestamp" Then
                        o.Add(W("localtimestamp")) : i += 1 : Continue While
                    End If
                Case "newid"
                    If isCall Then o.Add(W("gen_random_uuid()")) : i = Match(t, i + 1) + 1 : Continue While
                Case "scope_identity", "ident_current"
                    ' IDENT_CURRENT's table argument is ignored and the session's lastval() is
                    ' used, whereas SQL Server gives the last identity value of the named table
                    ' from any session.
                    If isCall Then o.Add(W("lastval()")) : i = Match(t, i + 1) + 1 : Continue While
                Case "+="
                    ' SET @x += 1 reaches here only as part of an UPDATE: col += v -> col = col + v.
                    If last IsNot Nothing Then o.Add(W("=")) : o.Add(last) : o.Add(W("+")) : i += 1 : Continue While
            End Select
            o.Add(x)
            i += 1
        End While
        If limit IsNot Nothing Then o.Add(W("LIMIT " & limit))
        Return o
    End Function

    ''' <summary>The to_char pattern of a CONVERT date style the program uses (Nothing for none).</summary>
    Private Function DateStyle(style As String) As String
        Select Case style.Trim()
            Case "101" : Return "MM/DD/YYYY"
            Case "103" : Return "DD/MM/YYYY"
            Case "104" : Return "DD.MM.YYYY"
            Case "105" : Return "DD-MM-YYYY"
            Case "111" : Return "YYYY/MM/DD"
            Case "112" : Return "YYYYMMDD"
            Case "23" : Return "YYYY-MM-DD"
            Case "120", "20" : Return "YYYY-MM-DD HH24:MI:SS"
            ' Style 126 is written with a space between date and time, whereas SQL Server writes a
            ' "T" there.
            Case "121", "21", "126" : Return "YYYY-MM-DD HH24:MI:SS.MS"
            Case "108", "8" : Return "HH24:MI:SS"
            Case Else : Return Nothing
        End Select
    End Function

    ''' <summary>PostgreSQL type for the T-SQL type named at t(i) (with its (n) / (p,s) / (max)).</summary>
    Public Function MapType(t As List(Of Tok), i As Integer, Optional ByRef nextAt As Integer = 0) As String
        Dim name = t(i).Text.ToLowerInvariant()
        Dim args = ""
        nextAt = i + 1
        If nextAt < t.Count AndAlso t(nextAt).L = "(" Then
            Dim e = Match(t, nextAt)
            args = "(" & String.Join("", t.Skip(nextAt + 1).Take(e - nextAt - 1).Select(Function(x) x.Text)) & ")"
            nextAt = e + 1
        End If
        ' The length in (n) or (max) is dropped for text types, so an overlong value is neither
        ' cut short nor refused, as SQL Server would do.
        If StringTypes.Contains(name) Then Return "citext"
        Select Case name
            Case "bit" : Return "boolean"
            Case "tinyint", "smallint" : Return "smallint"
            Case "int", "integer" : Return "integer"
            Case "bigint" : Return "bigint"
            Case "decimal", "numeric", "dec" : Return "numeric" & args
            Case "money" : Return "numeric(19,4)"
            Case "smallmoney" : Return "numeric(10,4)"
            Case "float" : Return "double precision"
            Case "real" : Return "real"
            Case "datetime", "datetime2", "smalldatetime" : Return "timestamp"
            Case "date" : Return "date"
            Case "time" : Return "time"
            Case "datetimeoffset" : Return "timestamptz"
            Case "binary", "varbinary", "image", "timestamp", "rowversion" : Return "bytea"
            Case "uniqueidentifier" : Return "uuid"
            Case "xml", "sql_variant" : Return "text"
            Case Else : Return name & args
        End Select
    End Function

    Public Function IsStringType(name As String) As Boolean
        Return StringTypes.Contains(name.ToLowerInvariant())
    End Function
End Module

Public Class TSqlError
    Inherits Exception
    Public Number As Integer
    Public Sub New(msg As String, Optional number As Integer = 50000)
        MyBase.New(msg)
        Me.Number = number
    End Sub
End Class
