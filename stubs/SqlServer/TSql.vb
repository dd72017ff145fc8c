' Stands in for Microsoft SQL Server's T-SQL dialect: turns the T-SQL batches the program sends
' into PostgreSQL statements (inventory/schema.md part b lists the constructs handled here).
Imports System.Text

Public Enum TK
    Word
    Str
    Ident
    Num
    Punct
    Raw
End Enum

Public Class Tok
    Public Kind As TK
    Public Text As String   ' Word/Num/Punct/Raw: as written; Str: the value; Ident: the name
    Public Sub New(k As TK, t As String)
        Kind = k : Text = t
    End Sub
    Public Function IsW(w As String) As Boolean
        Return Kind = TK.Word AndAlso String.Equals(Text, w, StringComparison.OrdinalIgnoreCase)
    End Function
    Public Function IsP(p As String) As Boolean
        Return Kind = TK.Punct AndAlso Text = p
    End Function
    Public Function Render() As String
        Select Case Kind
            Case TK.Str : Return "'" & Text.Replace("'", "''") & "'"
            Case TK.Ident : Return """" & Text.Replace("""", """""") & """"
            Case Else : Return Text
        End Select
    End Function
End Class

Public Enum StmtKind
    Query
    BeginTran
    CommitTran
    RollbackTran
    SetVar
    FmtOnly
    None
End Enum

Public Class Stmt
    Public Kind As StmtKind
    Public Sql As String        ' PostgreSQL text (Query, SetVar); "on"/"off" for FmtOnly
    Public Var As String        ' SetVar: the @name
    Public Verb As String       ' first word of a Query, lower case
    Public Names As Dictionary(Of String, String)  ' lower-case name -> as the T-SQL wrote it
End Class

Public Module TSql
    Private ReadOnly SplitWords As String() = {"insert", "update", "delete", "begin", "commit", "rollback", "declare"}

    ' One T-SQL batch -> its statements, each turned into PostgreSQL.
    Public Function Split(batch As String) As List(Of Stmt)
        Dim toks = Tokenize(batch)
        Dim parts As New List(Of List(Of Tok)), cur As New List(Of Tok), depth = 0
        For Each k In toks
            If k.IsP("(") Then depth += 1
            If k.IsP(")") Then depth -= 1
            If depth = 0 AndAlso k.IsP(";") Then
                If cur.Count > 0 Then parts.Add(cur)
                cur = New List(Of Tok)
                Continue For
            End If
            If depth = 0 AndAlso cur.Count > 0 AndAlso k.Kind = TK.Word Then
                Dim w = k.Text.ToLowerInvariant()
                Dim brk = Array.IndexOf(SplitWords, w) >= 0
                If w = "select" AndAlso (cur(0).IsW("set") OrElse cur(0).IsW("declare")) Then brk = True
                If w = "set" AndAlso Not cur(0).IsW("update") Then brk = True
                If brk AndAlso cur.Count = 1 AndAlso cur(0).IsW("begin") Then brk = False
                If brk Then parts.Add(cur) : cur = New List(Of Tok)
            End If
            cur.Add(k)
        Next
        If cur.Count > 0 Then parts.Add(cur)
        Dim r As New List(Of Stmt)
        For Each p In parts
            r.Add(Classify(p))
        Next
        Return r
    End Function

    Private Function Classify(t As List(Of Tok)) As Stmt
        Dim s As New Stmt With {.Kind = StmtKind.Query}
        Dim first = t(0).Text.ToLowerInvariant()
        Select Case first
            ' A DECLARE is dropped whole, so an initial value given in it (DECLARE @n int = 5) is
            ' never set, unlike SQL Server, which assigns it.
            Case "declare" : s.Kind = StmtKind.None
            Case "begin" : s.Kind = StmtKind.BeginTran
            Case "commit" : s.Kind = StmtKind.CommitTran
            Case "rollback" : s.Kind = StmtKind.RollbackTran
            ' SAVE TRANSACTION is ignored here and makes no savepoint, unlike SQL Server.
            Case "save" : s.Kind = StmtKind.None
            Case "set"
                If t.Count > 3 AndAlso t(1).Text.StartsWith("@") AndAlso t(2).IsP("=") Then
                    s.Kind = StmtKind.SetVar : s.Var = t(1).Text
                    s.Sql = "select " & Join(Xf(t.GetRange(3, t.Count - 3)))
                ElseIf t.Count > 2 AndAlso t(1).IsW("fmtonly") Then
                    s.Kind = StmtKind.FmtOnly : s.Sql = t(2).Text.ToLowerInvariant()
                Else
                    ' Any other SET option, such as NOCOUNT or XACT_ABORT, is ignored, unlike SQL
                    ' Server, where each changes how the session runs later statements.
                    s.Kind = StmtKind.None
                End If
            Case "select"
                ' SELECT @v = col FROM ... becomes a plain select, and the batch runner keeps the
                ' first column of the first row (ExecuteScalar), or null when there is no row; SQL
                ' Server assigns from the last row and leaves @v unchanged when no row comes back.
                If t.Count > 3 AndAlso t(1).Kind = TK.Word AndAlso t(1).Text.StartsWith("@") AndAlso t(2).IsP("=") Then
                    s.Kind = StmtKind.SetVar : s.Var = t(1).Text
                    s.Sql = "select " & Join(Xf(t.GetRange(3, t.Count - 3)))
                End If
        End Select
        If s.Kind = StmtKind.Query Then
            Dim o = Xf(t)
            If first = "update" Then o = FixUpdateFrom(o)
            s.Sql = Join(o)
            s.Verb = first
            s.Names = New Dictionary(Of String, String)
            For x = 0 To t.Count - 1
                Dim k = t(x)
                If k.Kind = TK.Ident AndAlso s.Names.ContainsKey(k.Text.ToLowerInvariant()) Then Continue For ' [x] is lower-cased already
                If k.Kind = TK.Word OrElse k.Kind = TK.Ident OrElse (k.Kind = TK.Str AndAlso x > 0 AndAlso t(x - 1).IsW("as")) Then s.Names(k.Text.ToLowerInvariant()) = k.Text
            Next
        End If
        Return s
    End Function

    Public Function Tokenize(s As String) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0, n = s.Length
        While i < n
            Dim c = s(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                Dim e = s.IndexOf(ControlChars.Lf, i)
                i = If(e < 0, n, e + 1)
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                Dim e = s.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder, j = i + 1
                Do
                    If j >= n Then Throw New Exception("Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
                    If s(j) = "'"c Then
                        If j + 1 < n AndAlso s(j + 1) = "'"c Then
                            sb.Append("'"c) : j += 2
                            Continue Do
                        End If
                        Exit Do
                    End If
                    sb.Append(s(j)) : j += 1
                Loop
                r.Add(New Tok(TK.Str, sb.ToString()))
                i = j + 1
            ElseIf c = "["c OrElse c = """"c Then
                Dim e = s.IndexOf(If(c = "["c, "]"c, """"c), i + 1)
                If e < 0 Then Throw New Exception("Unclosed quoted identifier near '" & s.Substring(i) & "'.")
                r.Add(New Tok(TK.Ident, s.Substring(i + 1, e - i - 1).ToLowerInvariant()))
                i = e + 1
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".IndexOf(s(j)) >= 0)
                    j += 1
                End While
                Dim w = s.Substring(i, j - i)
                ' '#' is not allowed in a plain PostgreSQL name: V#PayoutSummary -> "v#payoutsummary"
                If w.Contains("#") AndAlso Not w.StartsWith("@") Then r.Add(New Tok(TK.Ident, w.ToLowerInvariant())) Else r.Add(New Tok(TK.Word, w))
                i = j
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1))) Then
                Dim j = i
                While j < n AndAlso Char.IsDigit(s(j))
                    j += 1
                End While
                If j < n AndAlso s(j) = "."c AndAlso Not (j + 1 < n AndAlso s(j + 1) = "."c) Then
                    j += 1
                    While j < n AndAlso Char.IsDigit(s(j))
                        j += 1
                    End While
                End If
                If j + 1 < n AndAlso (s(j) = "e"c OrElse s(j) = "E"c) AndAlso (Char.IsDigit(s(j + 1)) OrElse ((s(j + 1) = "-"c OrElse s(j + 1) = "+"c) AndAlso j + 2 < n AndAlso Char.IsDigit(s(j + 2)))) Then
                    j += 2
                    While j < n AndAlso Char.IsDigit(s(j))
                        j += 1
                    End While
                End If
                r.Add(New Tok(TK.Num, s.Substring(i, j - i)))
                i = j
            Else
                Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                If two = ">=" OrElse two = "<=" OrElse two = "<>" OrElse two = "!=" OrElse two = ".." Then
                    r.Add(New Tok(TK.Punct, two)) : i += 2
                ElseIf two = "!<" Then
                    r.Add(New Tok(TK.Punct, ">=")) : i += 2
                ElseIf two = "!>" Then
                    r.Add(New Tok(TK.Punct, "<=")) : i += 2
                Else
                    r.Add(New Tok(TK.Punct, c.ToString())) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    Public Function Join(t As List(Of Tok)) As String
        Dim sb As New StringBuilder
        For k = 0 To t.Count - 1
            If k > 0 AndAlso Not t(k).IsP(".") AndAlso Not t(k - 1).IsP(".") Then sb.Append(" "c)
            sb.Append(t(k).Render())
        Next
        Return sb.ToString()
    End Function

    Private Function MatchParen(t As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For j = i To t.Count - 1
            If t(j).IsP("(") Then d += 1
            If t(j).IsP(")") Then
                d -= 1
                If d = 0 Then Return j
            End If
        Next
        Throw New Exception("Incorrect syntax near '('.")
    End Function

    ' how much a token opens (+) or closes (-) parentheses
    Private Function Nest(k As Tok) As Integer
        If k.Kind = TK.Punct Then Return If(k.Text = "(", 1, If(k.Text = ")", -1, 0))
        If k.Kind = TK.Raw Then Return k.Text.Count(Function(ch) ch = "("c) - k.Text.Count(Function(ch) ch = ")"c)
        Return 0
    End Function

    ' The depth-0 comma-separated pieces of t.
    Private Function Args(t As List(Of Tok)) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok)), cur As New List(Of Tok), d = 0
        For Each k In t
            d += Nest(k)
            If d = 0 AndAlso k.IsP(",") Then
                r.Add(cur) : cur = New List(Of Tok)
            Else
                cur.Add(k)
            End If
        Next
        r.Add(cur)
        Return r
    End Function

    Private Function R(s As String) As Tok
        Return New Tok(TK.Raw, s)
    End Function

    ' Rewrites one level of tokens (and, recursively, every parenthesised part).
    Private Function Xf(t As List(Of Tok)) As List(Of Tok)
        Dim o As New List(Of Tok), limit As List(Of Tok) = Nothing
        Dim i = 0
        While i < t.Count
            Dim k = t(i)
            If k.Kind = TK.Word AndAlso i + 1 < t.Count AndAlso t(i + 1).IsP("(") Then
                Dim j = MatchParen(t, i + 1)
                Dim inner = t.GetRange(i + 2, j - i - 2)
                Dim done = True
                Select Case k.Text.ToLowerInvariant()
                    Case "isnull"
                        o.Add(R("coalesce(")) : o.AddRange(Xf(inner)) : o.Add(R(")"))
                    Case "getdate"
                        ' PostgreSQL's localtimestamp is the start time of the current
                        ' transaction, so every GETDATE() in one transaction gives the same value,
                        ' unlike SQL Server, which reads the clock each time.
                        o.Add(R("localtimestamp"))
                    Case "convert"
                        o.AddRange(ConvertCall(inner))
                    Case "cast"
                        Dim a = -1, d = 0
                        For x = 0 To inner.Count - 1
                            If inner(x).IsP("(") Then d += 1
                            If inner(x).IsP(")") Then d -= 1
                            If d = 0 AndAlso inner(x).IsW("as") Then a = x
                        Next
                        If a < 0 Then Throw New Exception("Incorrect syntax near 'Cast'.")
                        o.Add(R("cast(")) : o.AddRange(Xf(inner.GetRange(0, a)))
                        o.Add(R("as " & MapType(inner.GetRange(a + 1, inner.Count - a - 1)) & ")"))
                    Case "openrowset"
                        ' An ad-hoc remote query: run its text here, on the one database.
                        Dim q = Args(inner).Last()
                        If q.Count <> 1 OrElse q(0).Kind <> TK.Str Then Throw New Exception("Incorrect syntax near 'OpenRowSet'.")
                        o.Add(R("(")) : o.AddRange(Xf(Tokenize(q(0).Text))) : o.Add(R(")"))
                    Case Else
                        done = False
                End Select
                If done Then
                    i = j + 1
                    Continue While
                End If
            End If
            If k.IsP("(") Then
                Dim j = MatchParen(t, i)
                o.Add(k) : o.AddRange(Xf(t.GetRange(i + 1, j - i - 1))) : o.Add(t(j))
                i = j + 1
                Continue While
            End If
            If k.IsW("top") AndAlso o.Count > 0 AndAlso (o.Last().IsW("select") OrElse o.Last().IsW("distinct")) AndAlso i + 1 < t.Count Then
                ' TOP n -> LIMIT n at the end of this SELECT
                If t(i + 1).IsP("(") Then
                    Dim j = MatchParen(t, i + 1)
                    limit = Xf(t.GetRange(i + 1, j - i))
                    i = j + 1
                Else
                    limit = New List(Of Tok) From {t(i + 1)}
                    i += 2
                End If
                Continue While
            End If
            If k.IsP("..") AndAlso o.Count > 0 AndAlso o.Last().Kind = TK.Word Then
                ' The database part of db..table is dropped and the table is looked up in the one
                ' connected database, unlike SQL Server, which reads from the named database.
                o.RemoveAt(o.Count - 1) ' db..table -> table
                i += 1
                Continue While
            End If
            If k.IsW("dbo") AndAlso i + 1 < t.Count AndAlso t(i + 1).IsP(".") Then
                i += 2
                Continue While
            End If
            If k.Kind = TK.Str AndAlso o.Count > 0 AndAlso o.Last().IsW("as") Then
                o.Add(New Tok(TK.Ident, k.Text.ToLowerInvariant())) ' as 'Alias' -> as "alias", as [Alias] is
                i += 1
                Continue While
            End If
            o.Add(k)
            i += 1
        End While
        If limit IsNot Nothing Then
            o.Add(R("limit")) : o.AddRange(limit)
        End If
        Return o
    End Function

    ' Convert(type, expr[, style])
    Private Function ConvertCall(inner As List(Of Tok)) As List(Of Tok)
        Dim a = Args(inner)
        If a.Count < 2 OrElse a(0).Count = 0 Then Throw New Exception("Incorrect syntax near 'Convert'.")
        Dim o As New List(Of Tok)
        Dim ty = a(0)(0).Text.ToLowerInvariant()
        Dim fmt As String = Nothing
        ' Only the styles listed below are formatted; any other style falls through to a plain
        ' cast, unlike SQL Server, which formats every style it supports (for example 120 or 104).
        If a.Count > 2 AndAlso (ty.EndsWith("char") OrElse ty = "text") Then
            Select Case Join(a(2)).Trim()
                Case "6" : fmt = "DD Mon YY"
                Case "106" : fmt = "DD Mon YYYY"
                Case "103" : fmt = "DD/MM/YYYY"
                Case "3" : fmt = "DD/MM/YY"
                Case "101" : fmt = "MM/DD/YYYY"
                Case "105" : fmt = "DD-MM-YYYY"
                Case "112" : fmt = "YYYYMMDD"
                Case "108" : fmt = "HH24:MI:SS"
            End Select
        End If
        If fmt IsNot Nothing Then
            o.Add(R("to_char(cast(")) : o.AddRange(Xf(a(1))) : o.Add(R("as timestamp), '" & fmt & "')"))
        Else
            o.Add(R("cast(")) : o.AddRange(Xf(a(1))) : o.Add(R("as " & MapType(a(0)) & ")"))
        End If
        Return o
    End Function

    ' A T-SQL type name (with its length, precision) -> PostgreSQL's.
    Private Function MapType(t As List(Of Tok)) As String
        If t.Count = 0 Then Throw New Exception("Incorrect syntax near 'as'.")
        Dim rest = Join(t.GetRange(1, t.Count - 1))
        Select Case t(0).Text.ToLowerInvariant()
            ' String lengths are dropped (varchar(5) becomes citext), so CAST and CONVERT never
            ' truncate, unlike SQL Server, where CAST('abcdefg' AS varchar(5)) gives 'abcde'.
            Case "varchar", "nvarchar", "char", "nchar", "text", "ntext", "sysname", "character" : Return "citext"
            Case "datetime", "smalldatetime", "datetime2", "datetimeoffset" : Return "timestamp"
            Case "date" : Return "date"
            Case "int", "integer" : Return "integer"
            Case "bigint" : Return "bigint"
            ' tinyint widens to smallint, so a negative or over-255 value converts here, where SQL
            ' Server raises an overflow error.
            Case "smallint", "tinyint" : Return "smallint"
            Case "numeric", "decimal" : Return "numeric" & rest
            Case "money", "smallmoney" : Return "numeric(19,4)"
            Case "float" : Return "float8"
            Case "real" : Return "float4"
            ' bit maps to integer with no clamping: CAST(5 AS bit) stays 5 here, while SQL Server
            ' gives 1.
            Case "bit" : Return "integer"
            Case "image", "varbinary", "binary" : Return "bytea"
            Case "uniqueidentifier" : Return "uuid"
            Case Else : Return Join(t)
        End Select
    End Function

    ' T-SQL's UPDATE t SET ... FROM x AS a, t AS b WHERE ... names the target again in FROM;
    ' PostgreSQL wants UPDATE t AS b SET ... FROM x AS a WHERE ...
    Private Function FixUpdateFrom(t As List(Of Tok)) As List(Of Tok)
        If t.Count < 4 OrElse Not t(2).IsW("set") Then Return t
        Dim target = t(1).Text
        Dim f = -1, w = t.Count, d = 0
        For x = 3 To t.Count - 1
            d += Nest(t(x))
            If d = 0 AndAlso f < 0 AndAlso t(x).IsW("from") Then f = x
            If d = 0 AndAlso f >= 0 AndAlso t(x).IsW("where") Then
                w = x
                Exit For
            End If
        Next
        If f < 0 Then Return t
        Dim items = Args(t.GetRange(f + 1, w - f - 1))
        Dim hit = -1
        For x = 0 To items.Count - 1
            Dim it = items(x)
            If it.Exists(Function(k) k.IsW("join")) OrElse it.Count < 2 Then Continue For
            Dim name = it(0).Text, al = it.Last()
            If al.Kind <> TK.Word AndAlso al.Kind <> TK.Ident Then Continue For
            If String.Equals(al.Text, target, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(name, target, StringComparison.OrdinalIgnoreCase) Then hit = x
        Next
        If hit < 0 Then Return t
        Dim hitItem = items(hit)
        items.RemoveAt(hit)
        Dim o As New List(Of Tok) From {t(0), hitItem(0), R("as"), hitItem.Last()}
        ' SET a.col = ... -> SET col = ...
        Dim setPart = Args(t.GetRange(2, f - 2))
        For x = 0 To setPart.Count - 1
            Dim p = setPart(x)
            Dim st = If(x = 0, 1, 0)
            If p.Count > st + 3 AndAlso p(st + 1).IsP(".") AndAlso p(st + 3).IsP("=") Then p.RemoveRange(st, 2)
            If x > 0 Then o.Add(New Tok(TK.Punct, ","))
            o.AddRange(p)
        Next
        If items.Count > 0 Then
            o.Add(t(f))
            For x = 0 To items.Count - 1
                If x > 0 Then o.Add(New Tok(TK.Punct, ","))
                o.AddRange(items(x))
            Next
        End If
        o.AddRange(t.GetRange(w, t.Count - w))
        Return o
    End Function
End Module
