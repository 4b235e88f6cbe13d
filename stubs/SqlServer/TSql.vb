' Part of the SQL Server stand-in (see Program.vb): the T-SQL tokenizer and the passes that rewrite one
' T-SQL statement into PostgreSQL. Names become lower case (PostgreSQL folds unquoted names the same way),
' V#names and [odd names] are quoted, and the T-SQL the program sends (ISNULL, CONVERT styles, CAST types,
' TOP, STUFF ... FOR XML PATH, COUNT, DELETE without FROM, '' into typed columns) gets its PostgreSQL form.
' "+" on strings needs no rewrite: every database gets an operator + (text, text) at load.
Imports System.Globalization

Namespace SqlServerStandIn

    ''' <summary>
    ''' Turns one T-SQL statement into PostgreSQL text in three stages. Tokenize splits the source
    ''' into Tok values. Translate then rewrites that token list through a fixed order of passes:
    ''' names, statement heads, Funcs, key order, union order, null order, TOP and empty literals.
    ''' Render joins the tokens back into a string, placing spaces according to neighbouring
    ''' operators. ColTypes supplies column kinds and primary keys, and KeyOrder and EmptyLiterals
    ''' are skipped when it is null.
    ''' </summary>
    Public Enum TK
        Word
        Quoted
        Str
        Num
        Op
        Raw
    End Enum

    Public Class Tok
        Public Kind As TK
        Public Text As String
        Public Sub New(k As TK, t As String)
            Kind = k : Text = t
        End Sub
        Public ReadOnly Property U As String
            Get
                Return If(Kind = TK.Word, Text.ToUpperInvariant(), "")
            End Get
        End Property
        Public Function IsW(ParamArray words As String()) As Boolean
            If Kind <> TK.Word Then Return False
            For Each w In words
                If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function
        Public Function IsOp(s As String) As Boolean
            Return Kind = TK.Op AndAlso Text = s
        End Function
        Public Overrides Function ToString() As String
            Select Case Kind
                Case TK.Str : Return "'" & Text.Replace("'", "''") & "'"
                Case TK.Quoted : Return """" & Text.Replace("""", """""") & """"
                Case Else : Return Text
            End Select
        End Function
    End Class

    Public Module TSql

        Public Function Tokenize(sql As String) As List(Of Tok)
            Dim r As New List(Of Tok), i As Integer = 0, n As Integer = sql.Length
            While i < n
                Dim c As Char = sql(i)
                If Char.IsWhiteSpace(c) Then
                    i += 1
                ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                    While i < n AndAlso sql(i) <> vbLf : i += 1 : End While
                ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                    Dim e = sql.IndexOf("*/", i + 2)
                    i = If(e < 0, n, e + 2)
                ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                    If c <> "'"c Then i += 1
                    Dim sb As New StringBuilder : i += 1
                    While i < n
                        If sql(i) = "'"c Then
                            If i + 1 < n AndAlso sql(i + 1) = "'"c Then sb.Append("'"c) : i += 2 : Continue While
                            Exit While
                        End If
                        sb.Append(sql(i)) : i += 1
                    End While
                    i += 1
                    r.Add(New Tok(TK.Str, sb.ToString()))
                ElseIf c = "["c OrElse c = """"c Then
                    Dim close As Char = If(c = "["c, "]"c, """"c)
                    Dim sb As New StringBuilder : i += 1
                    While i < n
                        If sql(i) = close Then
                            If i + 1 < n AndAlso sql(i + 1) = close Then sb.Append(close) : i += 2 : Continue While
                            Exit While
                        End If
                        sb.Append(sql(i)) : i += 1
                    End While
                    i += 1
                    r.Add(New Tok(TK.Quoted, sb.ToString()))
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                    Dim s = i
                    If c = "0"c AndAlso i + 1 < n AndAlso (sql(i + 1) = "x"c OrElse sql(i + 1) = "X"c) Then
                        i += 2
                        While i < n AndAlso Uri.IsHexDigit(sql(i)) : i += 1 : End While
                        r.Add(New Tok(TK.Raw, "'\x" & sql.Substring(s + 2, i - s - 2) & "'::bytea"))
                        Continue While
                    End If
                    While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                    If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) AndAlso i + 1 < n AndAlso (Char.IsDigit(sql(i + 1)) OrElse ((sql(i + 1) = "+"c OrElse sql(i + 1) = "-"c) AndAlso i + 2 < n AndAlso Char.IsDigit(sql(i + 2)))) Then
                        i += 2
                        While i < n AndAlso Char.IsDigit(sql(i)) : i += 1 : End While
                    End If
                    r.Add(New Tok(TK.Num, sql.Substring(s, i - s)))
                ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                    Dim s = i
                    While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "@"c OrElse sql(i) = "#"c OrElse sql(i) = "$"c) : i += 1 : End While
                    r.Add(New Tok(TK.Word, sql.Substring(s, i - s)))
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

        Public Function Render(toks As IEnumerable(Of Tok)) As String
            Dim sb As New StringBuilder, prev As Tok = Nothing
            For Each t In toks
                If prev IsNot Nothing AndAlso Not (t.IsOp(".") OrElse prev.IsOp(".") OrElse t.IsOp(",") OrElse t.IsOp(")") OrElse prev.IsOp("(") OrElse (t.IsOp("(") AndAlso prev.Kind = TK.Word)) Then sb.Append(" "c)
                sb.Append(t.ToString())
                prev = t
            Next
            Return sb.ToString()
        End Function

        ''' <summary>Index of the ")" that closes the "(" at i.</summary>
        Public Function CloseParen(t As List(Of Tok), i As Integer) As Integer
            Dim d = 0
            For j = i To t.Count - 1
                If t(j).IsOp("(") Then d += 1
                If t(j).IsOp(")") Then
                    d -= 1
                    If d = 0 Then Return j
                End If
            Next
            Return t.Count - 1
        End Function

        ''' <summary>Splits t(from..[to)) at the commas of depth 0.</summary>
        Public Function SplitArgs(t As List(Of Tok), from As Integer, upto As Integer) As List(Of List(Of Tok))
            Dim r As New List(Of List(Of Tok)), cur As New List(Of Tok), d = 0
            For j = from To upto - 1
                Dim x = t(j)
                If x.IsOp("(") Then d += 1
                If x.IsOp(")") Then d -= 1
                If d = 0 AndAlso x.IsOp(",") Then r.Add(cur) : cur = New List(Of Tok) : Continue For
                cur.Add(x)
            Next
            r.Add(cur)
            Return r
        End Function

        Private ReadOnly PgReserved As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "all", "analyse", "analyze", "and", "any", "array", "as", "asc", "asymmetric", "both", "case", "cast", "check", "collate", "column",
            "constraint", "create", "current_catalog", "current_date", "current_role", "current_time", "current_timestamp", "current_user",
            "default", "deferrable", "desc", "distinct", "do", "else", "end", "except", "false", "fetch", "for", "foreign", "from", "grant",
            "group", "having", "in", "initially", "intersect", "into", "lateral", "leading", "limit", "localtime", "localtimestamp", "not",
            "null", "offset", "on", "only", "or", "order", "placing", "primary", "references", "returning", "select", "session_user", "some",
            "symmetric", "table", "then", "to", "trailing", "true", "union", "unique", "user", "using", "variadic", "when", "where", "window", "with"}

        ' words PostgreSQL reserves that T-SQL lets the program use as plain names
        Private ReadOnly PgOnlyReserved As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "limit", "offset", "window", "do", "only", "analyse", "analyze", "array", "both", "leading", "trailing", "returning",
            "symmetric", "asymmetric", "variadic", "placing", "lateral", "verbose", "freeze", "notnull", "similar"}

        ''' <summary>T-SQL type name (and its arguments) to the PostgreSQL type used in casts and variables.</summary>
        Public Function PgType(name As String, args As String, forTable As Boolean) As String
            Select Case name.ToLowerInvariant()
                Case "varchar", "nvarchar", "char", "nchar", "text", "ntext", "sysname", "xml"
                    If forTable Then Return "citext"
                    ' A varchar with no length becomes an unbounded varchar here. SQL Server gives
                    ' CAST and CONVERT to varchar with no length a length of 30, so longer values
                    ' are cut there but not here.
                    If args = "" OrElse args.ToLowerInvariant() = "max" OrElse name.ToLowerInvariant().EndsWith("text") Then Return "varchar"
                    Return "varchar(" & args & ")"
                Case "int", "integer" : Return "integer"
                Case "bigint" : Return "bigint"
                ' tinyint becomes smallint, which also takes negative values and values above 255
                ' that SQL Server's tinyint rejects.
                Case "smallint", "tinyint" : Return "smallint"
                Case "bit" : Return "boolean"
                Case "decimal", "numeric" : Return If(args = "", "numeric(18,0)", "numeric(" & args & ")")
                Case "money", "smallmoney" : Return "numeric(19,4)"
                Case "float" : Return "double precision"
                Case "real" : Return "real"
                ' datetime2 keeps up to seven fractional digits in SQL Server, but here it is cut
                ' to milliseconds like datetime.
                Case "datetime", "smalldatetime", "datetime2" : Return "timestamp(3)"
                Case "date" : Return "date"
                Case "time" : Return "time"
                Case "image", "varbinary", "binary", "timestamp", "rowversion" : Return "bytea"
                Case "uniqueidentifier" : Return "uuid"
                Case Else : Return name
            End Select
        End Function

        ''' <summary>Reads a type at t(i): name [ ( args ) ]; returns the T-SQL name and args, and moves i past it.</summary>
        Public Function ReadType(t As List(Of Tok), ByRef i As Integer, ByRef args As String) As String
            Dim name = t(i).Text : i += 1
            args = ""
            If i < t.Count AndAlso t(i).IsOp("(") Then
                Dim c = CloseParen(t, i)
                args = String.Join("", t.GetRange(i + 1, c - i - 1).Select(Function(x) x.Text))
                i = c + 1
            End If
            Return name
        End Function

        Private ReadOnly DateStyles As New Dictionary(Of Integer, String) From {
            {1, "MM/DD/YY"}, {3, "DD/MM/YY"}, {5, "DD-MM-YY"}, {6, "DD Mon YY"}, {7, "Mon DD, YY"}, {23, "YYYY-MM-DD"},
            {100, "Mon DD YYYY HH12:MIAM"}, {101, "MM/DD/YYYY"}, {102, "YYYY.MM.DD"}, {103, "DD/MM/YYYY"}, {104, "DD.MM.YYYY"},
            {105, "DD-MM-YYYY"}, {106, "DD Mon YYYY"}, {107, "Mon DD, YYYY"}, {108, "HH24:MI:SS"}, {111, "YYYY/MM/DD"},
            {112, "YYYYMMDD"}, {113, "DD Mon YYYY HH24:MI:SS:MS"}, {120, "YYYY-MM-DD HH24:MI:SS"}, {121, "YYYY-MM-DD HH24:MI:SS.MS"}}

        Private Function Raw(s As String) As List(Of Tok)
            Return Tokenize(s)
        End Function

        ''' <summary>The column types of the database, for '' into typed columns (table.column and column alone).</summary>
        Public Class ColTypes
            Public ByTable As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
            Public ByName As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Public Pk As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
            ''' <summary>"n" (int-like), "d" (date), "x" (numeric), "s" (text); "" when unknown or mixed.</summary>
            Public Function Kind(table As String, col As String) As String
                Dim m As Dictionary(Of String, String) = Nothing, k As String = Nothing
                If table IsNot Nothing AndAlso ByTable.TryGetValue(table, m) AndAlso m.TryGetValue(col, k) Then Return k
                If table Is Nothing AndAlso ByName.TryGetValue(col, k) Then Return k
                Return ""
            End Function
        End Class

        Private Function EmptyFor(kind As String) As Tok
            Select Case kind
                Case "n", "x" : Return New Tok(TK.Num, "0")
                Case "d" : Return New Tok(TK.Str, "1900-01-01")
                Case Else : Return Nothing
            End Select
        End Function

        ''' <summary>Rewrites one T-SQL statement (variables already replaced) into PostgreSQL tokens.</summary>
        Public Function Translate(src As List(Of Tok), types As ColTypes) As List(Of Tok)
            Dim t As New List(Of Tok)
            ' names: dbo. goes, [x]/"x" and V#x become plain or quoted lower-case names, 'alias' after AS a quoted name
            For i = 0 To src.Count - 1
                Dim x = src(i)
                If (x.IsW("dbo") OrElse (x.Kind = TK.Quoted AndAlso x.Text.ToLowerInvariant() = "dbo")) AndAlso i + 1 < src.Count AndAlso src(i + 1).IsOp(".") Then
                    i += 1 : Continue For
                End If
                If x.IsW("WITH") AndAlso i + 2 < src.Count AndAlso src(i + 1).IsOp("(") AndAlso src(i + 2).IsW("NOLOCK", "UPDLOCK", "HOLDLOCK", "ROWLOCK", "TABLOCK", "TABLOCKX", "XLOCK", "READPAST") Then
                    i = CloseParen(src, i + 1) : Continue For ' a table hint (WITH (UPDLOCK, HOLDLOCK)...) has no PostgreSQL form: dropped
                End If
                If x.Kind = TK.Quoted Then
                    If IsPlainName(x.Text) AndAlso Not PgReserved.Contains(x.Text) Then
                        t.Add(New Tok(TK.Word, x.Text.ToLowerInvariant()))
                    Else
                        t.Add(New Tok(TK.Quoted, x.Text.ToLowerInvariant()))
                    End If
                ElseIf x.Kind = TK.Word AndAlso Not x.Text.StartsWith("@") AndAlso (x.Text.Contains("#") OrElse x.Text.Contains("$") OrElse x.Text.Contains("@")) Then
                    t.Add(New Tok(TK.Quoted, x.Text.ToLowerInvariant()))
                ElseIf x.Kind = TK.Str AndAlso t.Count > 0 AndAlso t(t.Count - 1).IsW("AS") AndAlso Not (i + 1 < src.Count AndAlso src(i + 1).IsOp("(")) Then
                    t.Add(New Tok(TK.Quoted, x.Text))
                ElseIf x.IsW("LIKE") Then
                    ' T-SQL LIKE also reads [abc] and [^abc] as character sets, while PostgreSQL
                    ' ILIKE treats brackets as literal characters.
                    t.Add(New Tok(TK.Word, "ILIKE")) ' LIKE ignores case under SQL Server's default collation
                ElseIf x.Kind = TK.Word AndAlso (PgOnlyReserved.Contains(x.Text) OrElse (PgReserved.Contains(x.Text) AndAlso i > 0 AndAlso src(i - 1).IsOp("."))) Then
                    t.Add(New Tok(TK.Quoted, x.Text.ToLowerInvariant()))
                Else
                    t.Add(x)
                End If
            Next
            ' statement heads: DELETE without FROM, INSERT without INTO
            If t.Count > 1 AndAlso t(0).IsW("DELETE") AndAlso Not t(1).IsW("FROM") Then t.Insert(1, New Tok(TK.Word, "FROM"))
            If t.Count > 1 AndAlso t(0).IsW("INSERT") AndAlso Not t(1).IsW("INTO") Then t.Insert(1, New Tok(TK.Word, "INTO"))
            t = Funcs(t, types)
            If types IsNot Nothing Then KeyOrder(t, types)
            UnionOrder(t)
            NullsFirst(t)
            Tops(t)
            If types IsNot Nothing Then EmptyLiterals(t, types)
            Return t
        End Function

        Public Function IsPlainName(s As String) As Boolean
            If s = "" OrElse Not (Char.IsLetter(s(0)) OrElse s(0) = "_"c) Then Return False
            For Each c In s
                If Not (Char.IsLetterOrDigit(c) OrElse c = "_"c) Then Return False
            Next
            Return True
        End Function

        ''' <summary>Function-call rewrites (recursive over the arguments).</summary>
        Private Function Funcs(t As List(Of Tok), types As ColTypes) As List(Of Tok)
            Dim r As New List(Of Tok)
            Dim i = 0
            While i < t.Count
                Dim x = t(i)
                If x.Kind = TK.Word AndAlso i + 1 < t.Count AndAlso t(i + 1).IsOp("(") AndAlso Not (i > 0 AndAlso t(i - 1).IsOp(".")) Then
                    Dim c = CloseParen(t, i + 1)
                    Dim args = SplitArgs(t, i + 2, c)
                    Dim name = x.U
                    Select Case name
                        Case "ISNULL"
                            If args.Count = 2 Then
                                Dim a = Funcs(args(0), types), b = Funcs(args(1), types)
                                If b.Count = 1 AndAlso (b(0).Kind = TK.Num OrElse (b(0).Kind = TK.Str AndAlso b(0).Text = "")) Then
                                    Dim k = ColKind(a, types)
                                    If k = "d" Then
                                        b = New List(Of Tok) From {New Tok(TK.Str, "1900-01-01")}
                                    ElseIf b(0).Kind = TK.Str AndAlso (k = "n" OrElse k = "x") Then
                                        b = New List(Of Tok) From {New Tok(TK.Num, "0")}
                                    ElseIf b(0).Kind = TK.Num Then
                                        b = New List(Of Tok) From {New Tok(TK.Str, b(0).Text)}
                                    End If
                                End If
                                r.Add(New Tok(TK.Word, "COALESCE")) : r.Add(New Tok(TK.Op, "("))
                                r.AddRange(a) : r.Add(New Tok(TK.Op, ",")) : r.AddRange(b) : r.Add(New Tok(TK.Op, ")"))
                                i = c + 1 : Continue While
                            End If
                        Case "CAST"
                            ' CAST(expr AS type): the type is the last "AS type" at depth 0
                            Dim inner = t.GetRange(i + 2, c - i - 2), asAt = -1, d = 0
                            For j = 0 To inner.Count - 1
                                If inner(j).IsOp("(") Then d += 1
                                If inner(j).IsOp(")") Then d -= 1
                                If d = 0 AndAlso inner(j).IsW("AS") Then asAt = j
                            Next
                            If asAt > 0 Then
                                Dim p = asAt + 1, targs As String = Nothing
                                Dim tn = ReadType(inner, p, targs)
                                Dim e = Funcs(inner.GetRange(0, asAt), types)
                                If (tn.ToLowerInvariant() = "char" OrElse tn.ToLowerInvariant() = "nchar") AndAlso targs <> "" Then
                                    r.AddRange(Raw("rpad(CAST(")) : r.AddRange(e) : r.AddRange(Raw("AS text)," & targs & ")"))
                                Else
                                    r.AddRange(Raw("CAST(")) : r.AddRange(e) : r.AddRange(Raw("AS " & PgType(tn, targs, False) & ")"))
                                End If
                                i = c + 1 : Continue While
                            End If
                        Case "CONVERT"
                            If args.Count >= 2 Then
                                Dim p = 0, targs As String = Nothing
                                Dim tn = ReadType(args(0), p, targs)
                                Dim e = Funcs(args(1), types)
                                Dim pt = PgType(tn, targs, False)
                                ' A style is used only when the target maps to a varchar and the
                                ' style is in DateStyles; any other style is dropped. SQL Server
                                ' applies a valid style in either direction, including when it
                                ' parses text into dates.
                                If args.Count = 3 AndAlso pt.StartsWith("varchar") AndAlso args(2).Count = 1 AndAlso DateStyles.ContainsKey(CInt(Val(args(2)(0).Text))) Then
                                    r.AddRange(Raw("to_char(CAST(")) : r.AddRange(e) : r.AddRange(Raw("AS timestamp),'" & DateStyles(CInt(Val(args(2)(0).Text))) & "')"))
                                Else
                                    r.AddRange(Raw("CAST(")) : r.AddRange(e) : r.AddRange(Raw("AS " & pt & ")"))
                                End If
                                i = c + 1 : Continue While
                            End If
                        Case "STUFF"
                            ' STUFF((SELECT sep + expr FROM ... FOR XML PATH('')),1,n,'') -> (SELECT string_agg(expr, sep) FROM ...)
                            If args.Count = 4 AndAlso args(0).Count > 4 AndAlso args(0)(0).IsOp("(") AndAlso args(0)(1).IsW("SELECT") Then
                                Dim q = args(0).GetRange(1, args(0).Count - 2)
                                Dim fx = q.FindIndex(Function(z) z.IsW("FOR"))
                                Dim fr = q.FindIndex(Function(z) z.IsW("FROM"))
                                If fx > 0 AndAlso fr > 3 AndAlso q(2).IsOp("+") Then
                                    Dim sep = q(1), expr = q.GetRange(3, fr - 3)
                                    ' the rows come in key order, as SQL Server reads them
                                    Dim body = Funcs(q.GetRange(fr, fx - fr), types)
                                    Dim probe As New List(Of Tok) From {New Tok(TK.Word, "SELECT"), New Tok(TK.Num, "1")}
                                    probe.AddRange(body)
                                    If types IsNot Nothing Then KeyOrder(probe, types)
                                    Dim ob = probe.FindLastIndex(Function(z) z.IsW("ORDER"))
                                    Dim order = If(ob > 0, probe.GetRange(ob, probe.Count - ob), New List(Of Tok))
                                    If ob > 0 Then body = probe.GetRange(2, ob - 2)
                                    ' string_agg joins the raw text. In SQL Server, FOR XML
                                    ' PATH('') escapes characters such as &, < and > as XML
                                    ' entities unless the result is read back with TYPE.
                                    r.AddRange(Raw("(SELECT string_agg(CAST(")) : r.AddRange(Funcs(expr, types)) : r.AddRange(Raw("AS text)," & sep.ToString()))
                                    r.AddRange(order) : r.Add(New Tok(TK.Op, ")"))
                                    r.AddRange(body) : r.Add(New Tok(TK.Op, ")"))
                                    i = c + 1 : Continue While
                                End If
                            End If
                            If args.Count = 4 Then
                                ' overlay never gives NULL when the start is past the end or below
                                ' 1, whereas SQL Server's STUFF returns NULL in those cases.
                                r.AddRange(Raw("overlay(CAST(")) : r.AddRange(Funcs(args(0), types)) : r.AddRange(Raw("AS text) placing CAST("))
                                r.AddRange(Funcs(args(3), types)) : r.AddRange(Raw("AS text) from")) : r.AddRange(Funcs(args(1), types))
                                r.AddRange(Raw("for")) : r.AddRange(Funcs(args(2), types)) : r.AddRange(Raw(")"))
                                i = c + 1 : Continue While
                            End If
                        Case "DATEADD", "DATEDIFF", "DATEPART"
                            Dim part = If(args.Count > 0 AndAlso args(0).Count = 1, args(0)(0).Text.ToLowerInvariant(), "")
                            Dim unit = DatePart(part)
                            If unit IsNot Nothing AndAlso ((name = "DATEPART" AndAlso args.Count = 2) OrElse args.Count = 3) Then
                                Dim a1 = Funcs(args(1), types)
                                If name = "DATEPART" Then
                                    ' EXTRACT(week) gives the ISO week number. SQL Server's
                                    ' DATEPART(week) counts from the week holding 1 January, so
                                    ' the values differ around the start of a year.
                                    r.AddRange(Raw("CAST(EXTRACT(" & If(unit = "week", "week", unit) & " FROM CAST(")) : r.AddRange(a1) : r.AddRange(Raw("AS timestamp)) AS integer)"))
                                ElseIf name = "DATEADD" Then
                                    ' The result is always a timestamp here. SQL Server's DATEADD
                                    ' keeps the type of its date argument, so a date stays a date
                                    ' there.
                                    r.AddRange(Raw("(CAST(")) : r.AddRange(Funcs(args(2), types)) : r.AddRange(Raw("AS timestamp) + (")) : r.AddRange(a1) : r.AddRange(Raw(") * interval '1 " & unit & "')"))
                                Else
                                    Dim a2 = Funcs(args(2), types)
                                    Dim e As New List(Of Tok)
                                    Select Case unit
                                        Case "year", "month"
                                            e.AddRange(Raw("CAST((EXTRACT(YEAR FROM CAST(")) : e.AddRange(a2) : e.AddRange(Raw("AS timestamp)) - EXTRACT(YEAR FROM CAST(")) : e.AddRange(a1) : e.AddRange(Raw("AS timestamp)))"))
                                            If unit = "month" Then e.AddRange(Raw("* 12 + EXTRACT(MONTH FROM CAST(")) : e.AddRange(a2) : e.AddRange(Raw("AS timestamp)) - EXTRACT(MONTH FROM CAST(")) : e.AddRange(a1) : e.AddRange(Raw("AS timestamp))"))
                                            e.AddRange(Raw("AS integer)"))
                                        Case "day", "week"
                                            ' Here the week difference is whole days divided by 7.
                                            ' SQL Server's DATEDIFF with week counts the Sunday
                                            ' boundaries crossed, so Saturday to the next Sunday
                                            ' gives 1 there and 0 here.
                                            e.AddRange(Raw("((CAST(")) : e.AddRange(a2) : e.AddRange(Raw("AS date) - CAST(")) : e.AddRange(a1) : e.AddRange(Raw("AS date))" & If(unit = "week", " / 7", "") & ")"))
                                        Case Else
                                            Dim secs = If(unit = "hour", "3600", If(unit = "minute", "60", "1"))
                                            e.AddRange(Raw("CAST(floor(EXTRACT(EPOCH FROM date_trunc('" & unit & "', CAST(")) : e.AddRange(a2) : e.AddRange(Raw("AS timestamp)) - date_trunc('" & unit & "', CAST(")) : e.AddRange(a1) : e.AddRange(Raw("AS timestamp))) / " & secs & ") AS integer)"))
                                    End Select
                                    r.AddRange(e)
                                End If
                                i = c + 1 : Continue While
                            End If
                        Case "YEAR", "MONTH", "DAY"
                            If args.Count = 1 Then
                                r.AddRange(Raw("CAST(EXTRACT(" & name & " FROM CAST(")) : r.AddRange(Funcs(args(0), types)) : r.AddRange(Raw("AS timestamp)) AS integer)"))
                                i = c + 1 : Continue While
                            End If
                        Case "IIF"
                            If args.Count = 3 Then
                                r.AddRange(Raw("CASE WHEN")) : r.AddRange(Funcs(args(0), types)) : r.AddRange(Raw("THEN")) : r.AddRange(Funcs(args(1), types))
                                r.AddRange(Raw("ELSE")) : r.AddRange(Funcs(args(2), types)) : r.AddRange(Raw("END"))
                                i = c + 1 : Continue While
                            End If
                        Case "ISNUMERIC"
                            ' The pattern accepts only plain decimals. SQL Server's ISNUMERIC also
                            ' gives 1 for forms such as '1e5' or '$12', which give 0 here.
                            r.AddRange(Raw("(CASE WHEN CAST(")) : r.AddRange(Funcs(t.GetRange(i + 2, c - i - 2), types)) : r.AddRange(Raw("AS text) ~ '^\s*[-+]?([0-9]+[.]?[0-9]*|[.][0-9]+)\s*$' THEN 1 ELSE 0 END)"))
                            i = c + 1 : Continue While
                        Case "REPLICATE"
                            r.AddRange(Raw("repeat(")) : r.AddRange(Funcs(t.GetRange(i + 2, c - i - 2), types)) : r.AddRange(Raw(")"))
                            i = c + 1 : Continue While
                        Case "SPACE"
                            r.AddRange(Raw("repeat(' ',")) : r.AddRange(Funcs(t.GetRange(i + 2, c - i - 2), types)) : r.AddRange(Raw(")"))
                            i = c + 1 : Continue While
                        Case "NEWID"
                            r.AddRange(Raw("gen_random_uuid()"))
                            i = c + 1 : Continue While
                        Case "COUNT"
                            r.AddRange(Raw("CAST(count(")) : r.AddRange(Funcs(t.GetRange(i + 2, c - i - 2), types)) : r.AddRange(Raw(") AS integer)"))
                            i = c + 1 : Continue While
                        Case "LEN"
                            r.AddRange(Raw("length(rtrim(")) : r.AddRange(Funcs(t.GetRange(i + 2, c - i - 2), types)) : r.AddRange(Raw("))"))
                            i = c + 1 : Continue While
                        Case "CHARINDEX"
                            If args.Count = 2 Then
                                r.AddRange(Raw("strpos(")) : r.AddRange(Funcs(args(1), types)) : r.Add(New Tok(TK.Op, ",")) : r.AddRange(Funcs(args(0), types)) : r.Add(New Tok(TK.Op, ")"))
                                i = c + 1 : Continue While
                            End If
                    End Select
                    r.Add(x) : r.Add(t(i + 1))
                    r.AddRange(Funcs(t.GetRange(i + 2, c - i - 2), types))
                    If c > i + 1 AndAlso c < t.Count AndAlso t(c).IsOp(")") Then r.Add(t(c))
                    i = c + 1 : Continue While
                End If
                r.Add(x) : i += 1
            End While
            Return r
        End Function

        Private Function DatePart(p As String) As String
            Select Case p
                Case "year", "yy", "yyyy" : Return "year"
                Case "month", "mm", "m" : Return "month"
                ' dayofyear, dy and y map to day, so DATEPART with them gives the day of the month
                ' here, where SQL Server gives the day of the year (for 1 February: 1 here, 32
                ' there).
                Case "day", "dd", "d", "dayofyear", "dy", "y" : Return "day"
                Case "week", "wk", "ww" : Return "week"
                Case "hour", "hh" : Return "hour"
                Case "minute", "mi", "n" : Return "minute"
                Case "second", "ss", "s" : Return "second"
                Case Else : Return Nothing
            End Select
        End Function

        ''' <summary>The kind of a plain column reference (col or alias.col), from the database's column types.</summary>
        Private Function ColKind(e As List(Of Tok), types As ColTypes) As String
            If types Is Nothing Then Return ""
            If e.Count = 1 AndAlso e(0).Kind = TK.Word Then Return types.Kind(Nothing, e(0).Text)
            If e.Count = 3 AndAlso e(0).Kind = TK.Word AndAlso e(1).IsOp(".") AndAlso e(2).Kind = TK.Word Then Return types.Kind(Nothing, e(2).Text)
            Return ""
        End Function

        ''' <summary>A SELECT from one table without ORDER BY (the statement itself, or a TOP sub-query) gets ORDER BY the
        ''' primary key: SQL Server returns such rows in clustered-key order, PostgreSQL in the order rows were last written.</summary>
        Private Sub KeyOrder(t As List(Of Tok), types As ColTypes)
            For s = t.Count - 1 To 0 Step -1
                If Not t(s).IsW("SELECT") Then Continue For
                Dim top = s + 1 < t.Count AndAlso t(s + 1).IsW("TOP")
                If Not (s = 0 OrElse (top AndAlso t(s - 1).IsOp("("))) Then Continue For
                Dim d = 0, e = s + 1, from = -1, agg = False
                While e < t.Count
                    Dim x = t(e)
                    If x.IsOp("(") Then d += 1
                    If x.IsOp(")") Then
                        If d = 0 Then Exit While
                        d -= 1
                    End If
                    If d = 0 AndAlso from > -2 Then
                        If x.IsW("ORDER", "GROUP", "UNION", "EXCEPT", "INTERSECT", "JOIN", "DISTINCT", "HAVING", "INTO") OrElse (from >= 0 AndAlso x.IsOp(",")) Then from = -2 : Exit While
                        If from < 0 AndAlso x.IsW("FROM") Then from = e
                    End If
                    If from < 0 AndAlso x.IsW("SUM", "COUNT", "MAX", "MIN", "AVG", "STRING_AGG") Then agg = True
                    e += 1
                End While
                If from < 0 OrElse agg OrElse from + 1 >= e Then Continue For
                Dim tbl = t(from + 1), qual = ""
                Dim k = from + 2
                If k < e AndAlso t(k).IsW("AS") Then k += 1
                If k < e AndAlso t(k).Kind = TK.Word AndAlso Not t(k).IsW("WHERE") Then qual = t(k).Text & "."
                Dim pk As List(Of String) = Nothing
                If tbl.Kind = TK.Op OrElse Not types.Pk.TryGetValue(tbl.Text, pk) Then Continue For
                Dim ob As New List(Of Tok) From {New Tok(TK.Word, "ORDER"), New Tok(TK.Word, "BY")}
                For i = 0 To pk.Count - 1
                    If i > 0 Then ob.Add(New Tok(TK.Op, ","))
                    ob.AddRange(Tokenize(qual & """" & pk(i) & """"))
                Next
                t.InsertRange(e, ob)
            Next
        End Sub

        ''' <summary>The ORDER BY of a UNION may name a column of the first SELECT with its table (a.BillId) in SQL Server;
        ''' PostgreSQL takes only the output name, so the qualifier is dropped there.</summary>
        Private Sub UnionOrder(t As List(Of Tok))
            Dim d = 0, union = False, i = -1
            While i + 2 < t.Count
                i += 1
                If t(i).IsOp("(") Then d += 1
                If t(i).IsOp(")") Then d -= 1
                If d <> 0 Then Continue While
                If t(i).IsOp(";") OrElse (t(i).IsW("SELECT") AndAlso i > 0 AndAlso Not t(i - 1).IsW("ALL", "UNION", "EXCEPT", "INTERSECT")) Then union = False
                If t(i).IsW("UNION", "EXCEPT", "INTERSECT") Then union = True
                If Not (union AndAlso t(i).IsW("ORDER") AndAlso t(i + 1).IsW("BY")) Then Continue While
                Dim dd = 0, j = i + 2
                While j + 2 < t.Count
                    If t(j).IsOp("(") Then dd += 1
                    If t(j).IsOp(")") Then
                        If dd = 0 Then Exit While
                        dd -= 1
                    End If
                    If dd = 0 AndAlso t(j).IsOp(";") Then Exit While
                    If dd = 0 AndAlso (j = i + 2 OrElse t(j - 1).IsOp(",")) AndAlso t(j).Kind = TK.Word AndAlso t(j + 1).IsOp(".") AndAlso t(j + 2).Kind = TK.Word Then t.RemoveRange(j, 2)
                    j += 1
                End While
                union = False
            End While
        End Sub

        ''' <summary>SQL Server sorts NULL before every value: ORDER BY x -> x NULLS FIRST, x DESC -> x DESC NULLS LAST.</summary>
        Private Sub NullsFirst(t As List(Of Tok))
            For o = t.Count - 2 To 0 Step -1
                If Not (t(o).IsW("ORDER") AndAlso t(o + 1).IsW("BY")) Then Continue For
                Dim d = 0, j = o + 2
                Dim ends As New List(Of Integer)
                While j < t.Count
                    If t(j).IsOp("(") Then d += 1
                    If t(j).IsOp(")") Then
                        If d = 0 Then Exit While
                        d -= 1
                    End If
                    If d = 0 AndAlso (t(j).IsW("LIMIT", "UNION", "EXCEPT", "INTERSECT", "FOR", "OFFSET", "ORDER") OrElse t(j).IsOp(";")) Then Exit While
                    If d = 0 AndAlso t(j).IsOp(",") Then ends.Add(j)
                    j += 1
                End While
                ends.Add(j)
                For k = ends.Count - 1 To 0 Step -1
                    Dim e = ends(k)
                    If t(e - 1).IsW("NULLS") OrElse t(e - 1).IsW("FIRST", "LAST") Then Continue For
                    t.InsertRange(e, {New Tok(TK.Word, "NULLS"), New Tok(TK.Word, If(t(e - 1).IsW("DESC"), "LAST", "FIRST"))})
                Next
            Next
        End Sub

        ''' <summary>SELECT [DISTINCT] TOP n ... -> SELECT [DISTINCT] ... LIMIT n, at the end of that SELECT.</summary>
        Private Sub Tops(t As List(Of Tok))
            Dim i = 0
            While i < t.Count
                If t(i).IsW("TOP") AndAlso i > 0 AndAlso (t(i - 1).IsW("SELECT") OrElse t(i - 1).IsW("DISTINCT") OrElse t(i - 1).IsW("ALL")) Then
                    Dim sel = If(t(i - 1).IsW("SELECT"), i - 1, i - 2)
                    Dim cnt As List(Of Tok)
                    Dim e As Integer
                    If t(i + 1).IsOp("(") Then
                        Dim c = CloseParen(t, i + 1)
                        cnt = t.GetRange(i + 1, c - i) : e = c + 1
                    Else
                        cnt = New List(Of Tok) From {t(i + 1)} : e = i + 2
                    End If
                    Dim pct = e < t.Count AndAlso t(e).IsW("PERCENT")
                    If pct Then e += 1
                    t.RemoveRange(i, e - i)
                    ' find the end of this SELECT: the ")" closing its depth, a UNION at its depth, or the end
                    Dim d = 0, j = i, union = False
                    While j < t.Count
                        If t(j).IsOp("(") Then d += 1
                        If t(j).IsOp(")") Then
                            If d = 0 Then Exit While
                            d -= 1
                        End If
                        If d = 0 AndAlso (t(j).IsW("UNION") OrElse t(j).IsW("EXCEPT") OrElse t(j).IsW("INTERSECT")) Then union = True : Exit While
                        j += 1
                    End While
                    ' With PERCENT no LIMIT is added, so every row comes back, whereas SQL Server
                    ' returns only that percentage of the rows.
                    If Not pct Then
                        Dim lim As New List(Of Tok) From {New Tok(TK.Word, "LIMIT")}
                        lim.AddRange(cnt)
                        If union Then lim.Add(New Tok(TK.Op, ")"))
                        t.InsertRange(j, lim)
                        If union Then t.Insert(sel, New Tok(TK.Op, "("))
                    End If
                End If
                i += 1
            End While
        End Sub

        ''' <summary>'' written into, or compared with, an int or date column means 0 or 1900-01-01 in T-SQL.</summary>
        Private Sub EmptyLiterals(t As List(Of Tok), types As ColTypes)
            ' INSERT INTO tbl (cols) VALUES (...) / SELECT ...
            If t.Count > 4 AndAlso t(0).IsW("INSERT") AndAlso t(2).Kind <> TK.Op AndAlso t(3).IsOp("(") Then
                Dim tbl = t(2).Text
                Dim c = CloseParen(t, 3)
                Dim cols = SplitArgs(t, 4, c).Select(Function(a) If(a.Count > 0, a(a.Count - 1).Text, "")).ToList()
                Dim p = c + 1
                While p < t.Count
                    If t(p).IsW("VALUES") OrElse (t(p).IsOp(",") AndAlso p + 1 < t.Count AndAlso t(p + 1).IsOp("(")) Then
                        Dim o = If(t(p).IsW("VALUES"), p + 1, p + 1)
                        If o < t.Count AndAlso t(o).IsOp("(") Then
                            Dim oc = CloseParen(t, o)
                            FixList(t, o + 1, oc, cols, tbl, types)
                            p = oc
                        End If
                    ElseIf t(p).IsW("SELECT") Then
                        Dim e = p + 1, d = 0
                        While e < t.Count
                            If t(e).IsOp("(") Then d += 1
                            If t(e).IsOp(")") Then d -= 1
                            If d = 0 AndAlso (t(e).IsW("FROM") OrElse t(e).IsW("UNION") OrElse t(e).IsW("WHERE")) Then Exit While
                            e += 1
                        End While
                        FixList(t, p + 1, e, cols, tbl, types)
                        p = e - 1
                    End If
                    p += 1
                End While
            End If
            ' col = '' / col <> '' and UPDATE ... SET col = ''
            Dim tblU As String = If(t.Count > 2 AndAlso t(0).IsW("UPDATE"), t(1).Text, Nothing)
            Dim compares = False
            For i = 2 To t.Count - 1
                If t(i).IsW("WHERE", "ON", "WHEN", "HAVING") Then compares = True
                ' trailing spaces do not count when SQL Server compares strings
                If compares AndAlso t(i).Kind = TK.Str AndAlso t(i).Text.EndsWith(" ") AndAlso t(i - 1).Kind = TK.Op AndAlso (t(i - 1).Text = "=" OrElse t(i - 1).Text = "<>" OrElse t(i - 1).Text = "!=") Then t(i) = New Tok(TK.Str, t(i).Text.TrimEnd(" "c))
                If t(i).Kind = TK.Str AndAlso t(i).Text = "" AndAlso t(i - 1).Kind = TK.Op AndAlso (t(i - 1).Text = "=" OrElse t(i - 1).Text = "<>" OrElse t(i - 1).Text = "!=") AndAlso t(i - 2).Kind = TK.Word Then
                    Dim k = types.Kind(tblU, t(i - 2).Text)
                    If k = "" AndAlso tblU IsNot Nothing Then k = types.Kind(Nothing, t(i - 2).Text)
                    Dim z = EmptyFor(k)
                    If z IsNot Nothing Then t(i) = z
                End If
            Next
        End Sub

        Private Sub FixList(t As List(Of Tok), from As Integer, upto As Integer, cols As List(Of String), tbl As String, types As ColTypes)
            Dim k = 0, d = 0
            For j = from To upto - 1
                If t(j).IsOp("(") Then d += 1
                If t(j).IsOp(")") Then d -= 1
                If d = 0 AndAlso t(j).IsOp(",") Then k += 1 : Continue For
                If d = 0 AndAlso k < cols.Count AndAlso t(j).Kind = TK.Str AndAlso t(j).Text = "" AndAlso (j = from OrElse t(j - 1).IsOp(",")) AndAlso (j + 1 = upto OrElse t(j + 1).IsOp(",")) Then
                    Dim z = EmptyFor(types.Kind(tbl, cols(k)))
                    If z IsNot Nothing Then t(j) = z
                End If
            Next
        End Sub

    End Module
End Namespace
