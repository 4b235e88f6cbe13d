' Part of the SQL Server stand-in (see Program.vb): one client session. It splits a T-SQL batch into
' statements (by keyword, as T-SQL allows, or by ";"), runs the control statements itself (DECLARE, SET,
' IF/ELSE, WHILE, BEGIN/END, BEGIN TRY/CATCH, BEGIN/COMMIT/ROLLBACK TRANSACTION, RAISERROR, PRINT, RETURN,
' EXEC of stored procedures, EXEC(@sql), sp_executesql) and sends every other statement, translated, to
' PostgreSQL. Stored procedures are kept as T-SQL text in the table _tsql_procs and run here.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Npgsql

Namespace SqlServerStandIn

    Public Class TsqlError
        Inherits Exception
        Public Number As Integer, Severity As Integer, State As Integer, Abort As Boolean
        Public Sub New(num As Integer, msg As String, Optional abort As Boolean = True, Optional severity As Integer = 16, Optional state As Integer = 1)
            MyBase.New(msg)
            Number = num : Me.Abort = abort : Me.Severity = severity : Me.State = state
        End Sub
    End Class
    Public Class BatchAbort
        Inherits Exception
    End Class
    Public Class ReturnSignal
        Inherits Exception
    End Class
    Public Class LoopSignal
        Inherits Exception
        Public IsBreak As Boolean
    End Class

    Public Class Stmt
        Public Kind As String            ' SQL TRY BLOCK IF WHILE BEGINTRAN COMMIT ROLLBACK
        Public T As List(Of Tok)         ' the statement (SQL) or the condition (IF/WHILE)
        Public Body As List(Of Stmt), CatchBody As List(Of Stmt)
        Public ThenS As Stmt, ElseS As Stmt
    End Class

    Public Class VarV
        Public Type As String, Args As String = ""
        Public Value As Object
    End Class

    Public Class ProcDef
        Public Params As New List(Of String())   ' name, type, args, default text, "OUT"
        Public Body As List(Of Stmt)
    End Class

    Public Class Session
        Private Sink As ISink
        Public Pg As NpgsqlConnection
        Public Db As String
        Private Tran As NpgsqlTransaction
        Private TranCount As Integer
        Private ReadOnly Scopes As New Stack(Of Dictionary(Of String, VarV))
        Private RowCnt As Long
        Private LastErr As TsqlError
        Private TryDepth As Integer
        Private FmtOnly As Boolean, Browse As Boolean, NoCount As Boolean
        Private Pars As New List(Of NpgsqlParameter)

        Public Sub New(s As ISink)
            Sink = s
        End Sub

        Public Sub Open(pgDb As String)
            If Pg IsNot Nothing Then Pg.Close()
            Dim oid As Object = Nothing
            For attempt = 1 To 2
                Pg = New NpgsqlConnection(Program.PgConnString(pgDb))
                Try
                    Pg.Open()
                    Using c As New NpgsqlCommand("SET DateStyle='ISO, MDY'; SELECT oid FROM pg_type WHERE typname = 'citext'", Pg) : oid = c.ExecuteScalar() : End Using
                    Exit For
                Catch ex As Exception When attempt = 1
                    ' a database made anew by --load ends the pooled connections to the old one
                    NpgsqlConnection.ClearPool(Pg)
                End Try
            Next
            Db = pgDb
            If Program.NewGeneration(pgDb, oid) Then Pg.ReloadTypes()
        End Sub

        Public Sub Close()
            If Pg IsNot Nothing Then Pg.Close()
        End Sub

        ''' <summary>The connection-reset flag: no open transaction, default options, the login database.</summary>
        Public Sub Reset(loginDb As String)
            If Tran IsNot Nothing Then
                Try : Tran.Rollback() : Catch : End Try
            End If
            Tran = Nothing : TranCount = 0 : FmtOnly = False : Browse = False : NoCount = False : LastErr = Nothing
            ' Opened afresh: a pooled session's PostgreSQL connection may have been ended by --load.
            Open(loginDb)
        End Sub

        ' ================================================================ entry points
        Public Sub RunBatch(sql As String, vars As Dictionary(Of String, VarV))
            Try
                If Pg.State <> Data.ConnectionState.Open Then Open(Db)
                Dim list = ParseBatch(sql)
                Scopes.Push(If(vars, New Dictionary(Of String, VarV)(StringComparer.OrdinalIgnoreCase)))
                Try
                    ExecList(list)
                Finally
                    Scopes.Pop()
                End Try
            Catch ex As BatchAbort
                AbortTran()
            Catch ex As ReturnSignal
            Catch ex As TsqlError
                Sink.Err(ex.Number, ex.Severity, ex.State, ex.Message)
                AbortTran()
            Catch ex As Exception
                Program.Log("batch failed: " & ex.ToString())
                Sink.Err(50000, 16, 1, ex.Message)
                AbortTran()
            End Try
            TryDepth = 0
        End Sub

        Private Sub AbortTran()
            If Tran IsNot Nothing Then
                Try : Tran.Rollback() : Catch : End Try
            End If
            Tran = Nothing : TranCount = 0
        End Sub

        ''' <summary>An RPC: sp_executesql(@stmt, @params, @p1...) or a stored procedure with its parameters.</summary>
        Public Sub RunRpc(proc As String, pars As List(Of KeyValuePair(Of String, Object)))
            If proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Dim vars As New Dictionary(Of String, VarV)(StringComparer.OrdinalIgnoreCase)
                Dim decl = If(pars.Count > 1, Session.AsText(pars(1).Value), "")
                Dim types = ParseDecl(decl)
                For k = 2 To pars.Count - 1
                    Dim nm = pars(k).Key
                    Dim tp As String = Nothing
                    If Not types.TryGetValue(nm, tp) Then tp = ""
                    vars(nm) = New VarV With {.Type = tp, .Value = pars(k).Value}
                Next
                RunBatch(Session.AsText(pars(0).Value), vars)
            Else
                Try
                    Scopes.Push(New Dictionary(Of String, VarV)(StringComparer.OrdinalIgnoreCase))
                    Dim named As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                    Dim pos As New List(Of Object)
                    For Each p In pars
                        If p.Key <> "" Then named(p.Key) = p.Value Else pos.Add(p.Value)
                    Next
                    CallProc(proc, pos, named, Nothing)
                Catch ex As TsqlError
                    Sink.Err(ex.Number, ex.Severity, ex.State, ex.Message)
                    AbortTran()
                Catch ex As BatchAbort
                    AbortTran()
                Catch ex As Exception
                    Sink.Err(50000, 16, 1, ex.Message)
                Finally
                    Scopes.Pop()
                End Try
            End If
        End Sub

        Private Function ParseDecl(decl As String) As Dictionary(Of String, String)
            Dim r As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim t = Tokenize(decl)
            For Each a In SplitArgs(t, 0, t.Count)
                If a.Count >= 2 Then r(a(0).Text) = a(1).Text.ToLowerInvariant()
            Next
            Return r
        End Function

        ' ================================================================ parsing
        Public Function ParseBatch(sql As String) As List(Of Stmt)
            Dim t = Tokenize(sql), i = 0
            Return ParseList(t, i, Nothing)
        End Function

        Private Shared ReadOnly Starters As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "SET", "EXEC", "EXECUTE", "IF", "ELSE", "WHILE", "BEGIN", "END",
            "COMMIT", "ROLLBACK", "RAISERROR", "PRINT", "RETURN", "CREATE", "DROP", "ALTER", "TRUNCATE", "USE", "BREAK", "CONTINUE", "SAVE"}

        Private Function ParseList(t As List(Of Tok), ByRef i As Integer, endWord As String) As List(Of Stmt)
            Dim list As New List(Of Stmt)
            While i < t.Count
                If t(i).IsOp(";") Then i += 1 : Continue While
                If endWord IsNot Nothing AndAlso t(i).IsW("END") Then
                    i += 1
                    If endWord <> "END" AndAlso i < t.Count AndAlso t(i).IsW(endWord) Then i += 1
                    Return list
                End If
                list.Add(ParseOne(t, i))
            End While
            If endWord IsNot Nothing Then Throw New TsqlError(102, "Incorrect syntax near the end of the batch: END expected.")
            Return list
        End Function

        Private Function ParseOne(t As List(Of Tok), ByRef i As Integer) As Stmt
            Dim h = t(i)
            Dim nx = If(i + 1 < t.Count, t(i + 1), New Tok(TK.Op, ""))
            If h.IsW("BEGIN") Then
                If nx.IsW("TRY") Then
                    i += 2
                    Dim s As New Stmt With {.Kind = "TRY", .Body = ParseList(t, i, "TRY")}
                    While i < t.Count AndAlso t(i).IsOp(";") : i += 1 : End While
                    If i + 1 < t.Count AndAlso t(i).IsW("BEGIN") AndAlso t(i + 1).IsW("CATCH") Then
                        i += 2 : s.CatchBody = ParseList(t, i, "CATCH")
                    Else
                        Throw New TsqlError(102, "Incorrect syntax: BEGIN CATCH expected after END TRY.")
                    End If
                    Return s
                End If
                ' BEGIN DISTRIBUTED TRANSACTION is handled here as an ordinary local transaction
                ' on the one PostgreSQL connection. SQL Server would start a distributed
                ' transaction for it.
                If nx.IsW("TRAN", "TRANSACTION", "DISTRIBUTED") Then
                    i += 2
                    If i < t.Count AndAlso t(i).IsW("TRANSACTION") Then i += 1
                    SkipName(t, i)
                    Return New Stmt With {.Kind = "BEGINTRAN"}
                End If
                i += 1
                Return New Stmt With {.Kind = "BLOCK", .Body = ParseList(t, i, "END")}
            End If
            If h.IsW("IF", "WHILE") Then
                Dim e = ScanEnd(t, i + 1, "IF")
                Dim s As New Stmt With {.Kind = h.U, .T = t.GetRange(i + 1, e - i - 1)}
                i = e
                If i >= t.Count Then Throw New TsqlError(102, "Incorrect syntax near the end of the batch.")
                s.ThenS = ParseOne(t, i)
                Dim j = i
                While j < t.Count AndAlso t(j).IsOp(";") : j += 1 : End While
                If h.IsW("IF") AndAlso j < t.Count AndAlso t(j).IsW("ELSE") Then
                    i = j + 1
                    s.ElseS = ParseOne(t, i)
                End If
                Return s
            End If
            If h.IsW("COMMIT", "ROLLBACK") Then
                i += 1
                If i < t.Count AndAlso t(i).IsW("TRAN", "TRANSACTION", "WORK") Then i += 1
                SkipName(t, i)
                Return New Stmt With {.Kind = h.U}
            End If
            If h.IsW("CREATE", "ALTER") AndAlso (nx.IsW("PROC", "PROCEDURE", "VIEW", "TRIGGER", "FUNCTION") OrElse nx.IsW("OR")) Then
                Dim s As New Stmt With {.Kind = "SQL", .T = t.GetRange(i, t.Count - i)}
                i = t.Count
                Return s
            End If
            If h.IsW("ELSE", "END") Then Throw New TsqlError(156, "Incorrect syntax near the keyword '" & h.Text & "'.")
            Dim en = ScanEnd(t, i + 1, h.U)
            Dim st As New Stmt With {.Kind = "SQL", .T = t.GetRange(i, en - i)}
            i = en
            Return st
        End Function

        Private Sub SkipName(t As List(Of Tok), ByRef i As Integer)
            If i < t.Count AndAlso ((t(i).Kind = TK.Word AndAlso Not Starters.Contains(t(i).Text)) OrElse t(i).Kind = TK.Quoted) Then i += 1
        End Sub

        ''' <summary>Index of the first token after the statement that starts before j (head = its first keyword).</summary>
        Private Function ScanEnd(t As List(Of Tok), j As Integer, head As String) As Integer
            Dim d = 0, caseD = 0, seenQuery = False, seenSet = False
            If head = "RAISERROR" AndAlso j < t.Count AndAlso t(j).IsOp("(") Then
                j = CloseParen(t, j) + 1
                If j < t.Count AndAlso t(j).IsW("WITH") Then
                    j += 1
                    While j < t.Count AndAlso (t(j).IsW("NOWAIT", "LOG", "SETERROR") OrElse t(j).IsOp(",")) : j += 1 : End While
                End If
                Return j
            End If
            While j < t.Count
                Dim x = t(j)
                If x.IsOp("(") Then d += 1
                If x.IsOp(")") Then d -= 1
                If x.IsW("CASE") Then caseD += 1
                If d = 0 AndAlso x.IsOp(";") Then Return j
                If x.IsW("END") AndAlso caseD > 0 Then caseD -= 1 : j += 1 : Continue While
                If d = 0 AndAlso caseD = 0 AndAlso x.Kind = TK.Word AndAlso Not t(j - 1).IsOp(".") Then
                    If x.IsW("VALUES") Then seenQuery = True
                    If Starters.Contains(x.Text) Then
                        Dim isBoundary = True
                        If x.IsW("SELECT") Then
                            If t(j - 1).IsW("UNION", "ALL", "EXCEPT", "INTERSECT") Then
                                isBoundary = False
                            ElseIf head = "INSERT" AndAlso Not seenQuery Then
                                isBoundary = False : seenQuery = True
                            End If
                        ElseIf x.IsW("SET") AndAlso head = "UPDATE" AndAlso Not seenSet Then
                            isBoundary = False : seenSet = True
                        ElseIf x.IsW("EXEC", "EXECUTE") AndAlso head = "INSERT" AndAlso Not seenQuery Then
                            isBoundary = False : seenQuery = True
                        End If
                        If isBoundary Then Return j
                    End If
                End If
                j += 1
            End While
            Return j
        End Function

        ' ================================================================ execution
        Private Sub ExecList(list As List(Of Stmt))
            For Each s In list
                Try
                    Exec(s)
                Catch e As TsqlError When TryDepth = 0
                    Sink.Err(e.Number, e.Severity, e.State, e.Message)
                    If e.Abort Then Throw New BatchAbort()
                End Try
            Next
        End Sub

        Private Sub Exec(s As Stmt)
            Select Case s.Kind
                Case "TRY"
                    Dim caught As TsqlError = Nothing
                    TryDepth += 1
                    Try
                        ExecList(s.Body)
                    Catch e As TsqlError
                        caught = e
                    Finally
                        TryDepth -= 1
                    End Try
                    If caught IsNot Nothing Then
                        LastErr = caught
                        ExecList(s.CatchBody)
                    End If
                Case "BLOCK" : ExecList(s.Body)
                Case "IF"
                    If Cond(s.T) Then
                        Exec(s.ThenS)
                    ElseIf s.ElseS IsNot Nothing Then
                        Exec(s.ElseS)
                    End If
                Case "WHILE"
                    While Cond(s.T)
                        Try
                            Exec(s.ThenS)
                        Catch e As LoopSignal
                            If e.IsBreak Then Exit While
                        End Try
                    End While
                Case "BEGINTRAN"
                    If TranCount = 0 Then Tran = Pg.BeginTransaction()
                    TranCount += 1
                Case "COMMIT"
                    If TranCount = 0 Then Throw New TsqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.", False)
                    TranCount -= 1
                    If TranCount = 0 Then Tran.Commit() : Tran = Nothing
                Case "ROLLBACK"
                    If TranCount = 0 Then Throw New TsqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.", False)
                    Tran.Rollback() : Tran = Nothing : TranCount = 0
                Case Else
                    ExecSql(s.T)
            End Select
        End Sub

        Private Sub ExecSql(t As List(Of Tok))
            Select Case t(0).U
                Case "DECLARE" : ExecDeclare(t)
                Case "SET" : ExecSet(t)
                Case "SELECT"
                    If Not ExecSelectAssign(t) Then RunStatement(t)
                Case "EXEC", "EXECUTE" : ExecExec(t)
                Case "RAISERROR" : ExecRaise(t)
                Case "PRINT" : Sink.Info(AsText(Eval(t.GetRange(1, t.Count - 1))))
                Case "RETURN" : Throw New ReturnSignal()
                Case "BREAK" : Throw New LoopSignal With {.IsBreak = True}
                Case "CONTINUE" : Throw New LoopSignal
                ' SAVE TRANSACTION is accepted here and does nothing. A ROLLBACK that names a
                ' savepoint has the name skipped and undoes the whole transaction. In SQL Server,
                ' SAVE TRANSACTION marks a point that a named ROLLBACK returns to, and the
                ' transaction stays open.
                Case "SAVE"
                Case "USE"
                    Dim target = Program.ResolveDb(t(1).Text)
                    If target Is Nothing Then Throw New TsqlError(911, "Database '" & t(1).Text & "' does not exist. Make sure that the name is entered correctly.")
                    Open(target)
                Case "CREATE", "ALTER", "DROP" : ExecDdl(t)
                Case Else : RunStatement(t)
            End Select
        End Sub

        ' ---------------------------------------------------------------- variables
        Private ReadOnly Property Vars As Dictionary(Of String, VarV)
            Get
                Return Scopes.Peek()
            End Get
        End Property

        Private Function GetVar(name As String) As VarV
            Dim v As VarV = Nothing
            If Not Vars.TryGetValue(name, v) Then Throw New TsqlError(137, "Must declare the scalar variable """ & name & """.")
            Return v
        End Function

        Private Sub ExecDeclare(t As List(Of Tok))
            For Each a In SplitArgs(t, 1, t.Count)
                If a.Count < 2 Then Throw New TsqlError(102, "Incorrect syntax near 'DECLARE'.")
                Dim p = 1
                If a(p).IsW("AS") Then p += 1
                Dim args As String = Nothing
                Dim tn = ReadType(a, p, args).ToLowerInvariant()
                ' Table and cursor variables are refused here with error 50000, while SQL Server
                ' supports both.
                If tn = "table" OrElse tn = "cursor" Then Throw New TsqlError(50000, "DECLARE of a " & tn & " variable is not supported by this server.")
                Dim v As New VarV With {.Type = tn, .Args = args}
                Vars(a(0).Text) = v
                If p < a.Count AndAlso a(p).IsOp("=") Then v.Value = Coerce(Eval(a.GetRange(p + 1, a.Count - p - 1)), tn, args)
            Next
        End Sub

        Private Sub ExecSet(t As List(Of Tok))
            If t.Count > 2 AndAlso t(1).Text.StartsWith("@") Then
                Dim v = GetVar(t(1).Text)
                Dim op = t(2).Text
                Dim e = t.GetRange(3, t.Count - 3)
                If op.Length = 2 AndAlso op.EndsWith("=") Then
                    e.Insert(0, New Tok(TK.Op, "(")) : e.Add(New Tok(TK.Op, ")"))
                    e.Insert(0, New Tok(TK.Op, op.Substring(0, 1))) : e.Insert(0, t(1))
                End If
                v.Value = Coerce(Eval(e), v.Type, v.Args)
                Return
            End If
            Dim opt = If(t.Count > 1, t(1).U, "")
            Dim onOff = t(t.Count - 1).U = "ON"
            ' Only NOCOUNT, FMTONLY, NO_BROWSETABLE and IDENTITY_INSERT change anything here. Any
            ' other SET option, such as XACT_ABORT or DATEFORMAT, is accepted and ignored, whereas
            ' SQL Server applies it.
            Select Case opt
                Case "NOCOUNT" : NoCount = onOff
                Case "FMTONLY" : FmtOnly = onOff
                Case "NO_BROWSETABLE" : Browse = onOff
                Case "IDENTITY_INSERT"
                    ' SET IDENTITY_INSERT ON does nothing here, and explicit identity values are
                    ' taken at any time because identity columns are made GENERATED BY DEFAULT.
                    ' SQL Server rejects such values unless the option is ON. Turning the option
                    ' OFF resets the table's identity sequences to one above the column's current
                    ' maximum.
                    If Not onOff Then SyncIdentity(Render(Translate(t.GetRange(2, t.Count - 3), Nothing)))
            End Select
        End Sub

        ''' <summary>SELECT @v = expr, ... [FROM ...]: the last row's values; the COALESCE(@v + sep, '') + x idiom aggregates.</summary>
        Private Function ExecSelectAssign(t As List(Of Tok)) As Boolean
            Dim p = 1
            If p + 1 < t.Count AndAlso Not (t(p).Text.StartsWith("@") AndAlso t(p + 1).IsOp("=")) Then Return False
            If p + 1 >= t.Count Then Return False
            ' the select list ends at FROM/WHERE/GROUP/ORDER of depth 0
            Dim e = p, d = 0
            While e < t.Count
                If t(e).IsOp("(") Then d += 1
                If t(e).IsOp(")") Then d -= 1
                If d = 0 AndAlso t(e).IsW("FROM", "WHERE", "GROUP", "ORDER", "HAVING") Then Exit While
                e += 1
            End While
            Dim items = SplitArgs(t, p, e)
            Dim rest = t.GetRange(e, t.Count - e)
            ' the string-building idioms, row by row: @v = COALESCE(@v + sep, '') + x  and  @v = @v + x
            If items.Count = 1 AndAlso items(0).Count > 4 Then
                Dim it = items(0), self = it(0).Text
                Dim sep As List(Of Tok) = Nothing, valx As List(Of Tok) = Nothing
                If it(2).IsW("COALESCE", "ISNULL") AndAlso it(3).IsOp("(") AndAlso it(4).Text.Equals(self, StringComparison.OrdinalIgnoreCase) AndAlso it(5).IsOp("+") Then
                    Dim c = CloseParen(it, 3)
                    Dim inner = SplitArgs(it, 4, c)
                    If inner.Count = 2 AndAlso c + 1 < it.Count AndAlso it(c + 1).IsOp("+") Then
                        sep = inner(0).GetRange(2, inner(0).Count - 2) : valx = it.GetRange(c + 2, it.Count - c - 2)
                    End If
                ElseIf it(2).Text.Equals(self, StringComparison.OrdinalIgnoreCase) AndAlso it(3).IsOp("+") Then
                    valx = it.GetRange(4, it.Count - 4)
                End If
                If valx IsNot Nothing Then
                    Dim q As New List(Of Tok) From {New Tok(TK.Word, "SELECT")}
                    q.AddRange(valx) : q.AddRange(rest)
                    Dim v = GetVar(self)
                    Dim sepText = If(sep Is Nothing, Nothing, AsText(Eval(sep)))
                    Dim acc = v.Value
                    For Each r In QueryRows(q, True)
                        If TypeOf r(0) Is DBNull OrElse (sep Is Nothing AndAlso acc Is Nothing) Then
                            acc = Nothing
                        ElseIf sep Is Nothing Then
                            acc = AsText(acc) & AsText(r(0))
                        Else
                            acc = If(acc Is Nothing, "", AsText(acc) & sepText) & AsText(r(0))
                        End If
                    Next
                    v.Value = Coerce(acc, v.Type, v.Args)
                    Return True
                End If
            End If
            Dim sel As New List(Of Tok) From {New Tok(TK.Word, "SELECT")}
            For k = 0 To items.Count - 1
                If items(k).Count < 3 OrElse Not items(k)(1).IsOp("=") Then Throw New TsqlError(141, "A SELECT statement that assigns a value to a variable must not be combined with data-retrieval operations.")
                If k > 0 Then sel.Add(New Tok(TK.Op, ","))
                sel.AddRange(items(k).GetRange(2, items(k).Count - 2))
            Next
            sel.AddRange(rest)
            Dim res = QueryRows(sel, True)
            If res.Count > 0 Then
                Dim last = res(res.Count - 1)
                For k = 0 To items.Count - 1
                    Dim v = GetVar(items(k)(0).Text)
                    v.Value = Coerce(last(k), v.Type, v.Args)
                Next
            End If
            RowCnt = res.Count
            Return True
        End Function

        ''' <summary>Converts a value to a declared T-SQL type, as assignment to a variable or parameter does.</summary>
        Private Function Coerce(v As Object, tn As String, Optional args As String = "") As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
            Dim a = args.Split(","c)
            Try
                Select Case tn
                    Case "int", "integer", "smallint", "tinyint", "bigint"
                        ' Every integer type is held as a Long with no range check, so a tinyint
                        ' variable accepts 300 here where SQL Server raises an arithmetic
                        ' overflow. A string that does not parse ends as error 8114, whereas SQL
                        ' Server reports a failed varchar-to-int conversion as 245.
                        If TypeOf v Is String Then
                            Dim s = CStr(v).Trim()
                            If s = "" Then Return 0
                            Return Long.Parse(s, CultureInfo.InvariantCulture)
                        End If
                        If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
                        Return CLng(Math.Truncate(Convert.ToDecimal(v, CultureInfo.InvariantCulture)))
                    Case "decimal", "numeric", "money", "smallmoney"
                        Dim d = Convert.ToDecimal(If(TypeOf v Is String, CStr(v).Trim(), v), CultureInfo.InvariantCulture)
                        Dim sc = If(tn.EndsWith("money"), 4, If(a.Length = 2, CInt(Val(a(1))), 0))
                        Return Decimal.Parse(Math.Round(d, sc).ToString("F" & sc, CultureInfo.InvariantCulture), CultureInfo.InvariantCulture)
                    Case "float", "real" : Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
                    Case "bit"
                        ' Any trimmed string other than "0" or "false" (case ignored) gives true
                        ' here, so "abc" becomes 1. SQL Server converts only 'TRUE', 'FALSE' and
                        ' numeric strings to bit and raises a conversion error for the rest.
                        If TypeOf v Is String Then Return CStr(v).Trim() <> "0" AndAlso CStr(v).Trim().ToLowerInvariant() <> "false"
                        Return Convert.ToDecimal(v) <> 0
                    Case "datetime", "smalldatetime", "date", "datetime2"
                        If TypeOf v Is DateTime Then Return v
                        If TypeOf v Is String AndAlso CStr(v).Trim() = "" Then Return New DateTime(1900, 1, 1)
                        Return DateTime.Parse(CStr(v), CultureInfo.InvariantCulture)
                    Case "varchar", "nvarchar", "char", "nchar", "text", "ntext", "sysname"
                        Dim s = AsText(v)
                        If a.Length = 1 AndAlso Val(a(0)) > 0 AndAlso s.Length > Val(a(0)) Then s = s.Substring(0, CInt(Val(a(0))))
                        Return s
                    Case Else
                        Return v
                End Select
            Catch ex As Exception When Not TypeOf ex Is TsqlError
                Throw New TsqlError(8114, "Error converting data type " & TypeName(v).ToLowerInvariant() & " to " & tn & ".")
            End Try
        End Function

        Public Shared Function AsText(v As Object) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            If TypeOf v Is DateTime Then
                Dim d = CDate(v)
                ' Doubling the spaces and then halving them gives back the same text, so a
                ' single-digit day or hour has no padding. For example, the result is "Jan 5 2024
                ' 9:07AM", where SQL Server's default date text is "Jan  5 2024  9:07AM".
                Return d.ToString("MMM d yyyy h:mmtt", CultureInfo.InvariantCulture).Replace(" ", "  ").Replace("  ", " ")
            End If
            If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
            ' A double is written here with round-trip precision, so 1/3 gives 0.3333333333333333.
            ' SQL Server's default float-to-string conversion keeps at most six significant
            ' digits, giving 0.333333.
            If TypeOf v Is Double Then Return CDbl(v).ToString("R", CultureInfo.InvariantCulture)
            If TypeOf v Is IFormattable Then Return CType(v, IFormattable).ToString(Nothing, CultureInfo.InvariantCulture)
            Return v.ToString()
        End Function

        ''' <summary>Replaces @variables, @@globals and ERROR_xxx() by literals (byte arrays by parameters).</summary>
        Private Function Subst(t As List(Of Tok)) As List(Of Tok)
            Dim r As New List(Of Tok)
            Pars = New List(Of NpgsqlParameter)
            Dim i = 0
            While i < t.Count
                Dim x = t(i)
                If x.Kind = TK.Word AndAlso x.Text.StartsWith("@@") Then
                    Select Case x.U
                        Case "@@TRANCOUNT" : r.Add(New Tok(TK.Num, TranCount.ToString()))
                        Case "@@ROWCOUNT" : r.Add(New Tok(TK.Num, RowCnt.ToString()))
                        Case "@@ERROR" : r.Add(New Tok(TK.Num, If(LastErr Is Nothing, 0, LastErr.Number).ToString()))
                        ' @@IDENTITY and SCOPE_IDENTITY() (see the SCOPE_IDENTITY branch below)
                        ' both become PostgreSQL's lastval(), the last value taken from any
                        ' sequence in the session, including one used by a trigger. lastval()
                        ' raises an error when no sequence has been used yet, where SQL Server
                        ' returns NULL. SQL Server's SCOPE_IDENTITY also ignores values produced
                        ' inside triggers.
                        Case "@@IDENTITY" : r.AddRange(Tokenize("CAST(lastval() AS numeric(38,0))"))
                        ' @@SERVERNAME gives a fixed string here rather than the name of the
                        ' machine's server instance.
                        Case "@@SERVERNAME" : r.Add(New Tok(TK.Str, "VELRA"))
                        Case "@@VERSION" : r.Add(New Tok(TK.Str, "Microsoft SQL Server stand-in on PostgreSQL"))
                        ' Any other @@ global, such as @@SPID, becomes NULL here, while SQL Server
                        ' returns its value.
                        Case Else : r.Add(New Tok(TK.Word, "NULL"))
                    End Select
                ElseIf x.Kind = TK.Word AndAlso x.Text.StartsWith("@") Then
                    Dim v = GetVar(x.Text)
                    r.AddRange(ValueToks(v.Value, v.Type))
                ElseIf x.Kind = TK.Word AndAlso i + 2 < t.Count AndAlso t(i + 1).IsOp("(") AndAlso t(i + 2).IsOp(")") AndAlso x.U.StartsWith("ERROR_") Then
                    Select Case x.U
                        Case "ERROR_MESSAGE" : r.AddRange(ValueToks(If(LastErr Is Nothing, Nothing, LastErr.Message), "nvarchar"))
                        Case "ERROR_NUMBER" : r.AddRange(ValueToks(If(LastErr Is Nothing, Nothing, CObj(LastErr.Number)), "int"))
                        Case "ERROR_SEVERITY" : r.AddRange(ValueToks(If(LastErr Is Nothing, Nothing, CObj(LastErr.Severity)), "int"))
                        Case "ERROR_STATE" : r.AddRange(ValueToks(If(LastErr Is Nothing, Nothing, CObj(LastErr.State)), "int"))
                        Case Else : r.Add(New Tok(TK.Word, "NULL"))
                    End Select
                    i += 2
                ElseIf x.IsW("SCOPE_IDENTITY") AndAlso i + 2 < t.Count AndAlso t(i + 2).IsOp(")") Then
                    r.AddRange(Tokenize("CAST(lastval() AS numeric(38,0))")) : i += 2
                Else
                    r.Add(x)
                End If
                i += 1
            End While
            Return r
        End Function

        Private Function ValueToks(v As Object, tn As String) As List(Of Tok)
            If v Is Nothing OrElse TypeOf v Is DBNull Then
                Dim pt = If(tn = "", "", PgType(tn, "", False))
                If pt = "" OrElse pt.StartsWith("varchar") OrElse Not IsPlainName(tn) Then Return New List(Of Tok) From {New Tok(TK.Word, "NULL")}
                Return Tokenize("CAST(NULL AS " & tn & ")")
            End If
            If TypeOf v Is String Then Return New List(Of Tok) From {New Tok(TK.Str, CStr(v))}
            If TypeOf v Is DateTime Then Return Tokenize("CAST('" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture) & "' AS datetime)")
            If TypeOf v Is Boolean Then Return New List(Of Tok) From {New Tok(TK.Num, If(CBool(v), "1", "0"))}
            If TypeOf v Is Byte() Then
                Dim nm = "@__p" & Pars.Count
                Pars.Add(New NpgsqlParameter(nm.Substring(1), NpgsqlTypes.NpgsqlDbType.Bytea) With {.Value = v})
                Return New List(Of Tok) From {New Tok(TK.Word, nm)}
            End If
            If TypeOf v Is IFormattable Then
                Dim s = AsText(v)
                If s.StartsWith("-") Then Return Tokenize("(" & s & ")")
                If TypeOf v Is Decimal AndAlso Not s.Contains(".") Then s &= ".0"
                Return New List(Of Tok) From {New Tok(TK.Num, s)}
            End If
            Return New List(Of Tok) From {New Tok(TK.Str, v.ToString())}
        End Function

        ' ---------------------------------------------------------------- evaluation helpers
        Private Function Eval(e As List(Of Tok)) As Object
            If e.Count = 1 AndAlso e(0).Kind = TK.Str Then Return e(0).Text
            Dim q As New List(Of Tok) From {New Tok(TK.Word, "SELECT")}
            q.AddRange(e)
            Dim rows = QueryRows(q, False)
            If rows.Count = 0 Then Return Nothing
            Dim v = rows(0)(0)
            Return If(TypeOf v Is DBNull, Nothing, v)
        End Function

        Private Function Cond(c As List(Of Tok)) As Boolean
            Dim q = Tokenize("CASE WHEN")
            q.AddRange(c) : q.AddRange(Tokenize("THEN 1 ELSE 0 END"))
            Return CInt(Eval(q)) = 1
        End Function

        Private Function QueryRows(q As List(Of Tok), substitute As Boolean) As List(Of Object())
            Dim rows As New List(Of Object())
            Dim sql = Render(Translate(Subst(q), Types()))
            RunPg(sql, Sub(rd)
                           While rd.Read()
                               Dim a(rd.FieldCount - 1) As Object
                               rd.GetValues(a)
                               rows.Add(a)
                           End While
                       End Sub)
            Return rows
        End Function

        ' ---------------------------------------------------------------- statements sent to PostgreSQL
        ''' <summary>Collects the result sets of INSERT ... EXEC.</summary>
        Private Class Capture
            Implements ISink
            Public Rows As New List(Of Object())
            Public Outer As ISink
            Public Sub ResultSet(cols As List(Of Col), rows As List(Of Object()), browse As Boolean) Implements ISink.ResultSet
                Me.Rows.AddRange(rows)
            End Sub
            Public Sub Done(curCmd As Integer, count As Long) Implements ISink.Done
            End Sub
            Public Sub Err(number As Integer, severity As Integer, state As Integer, msg As String) Implements ISink.Err
                Outer.Err(number, severity, state, msg)
            End Sub
            Public Sub Info(msg As String) Implements ISink.Info
                Outer.Info(msg)
            End Sub
        End Class

        Private Sub RunStatement(t As List(Of Tok))
            Dim head = t(0).U
            If FmtOnly AndAlso head <> "SELECT" Then Return
            Dim ex = t.FindIndex(Function(x) x.IsW("EXEC", "EXECUTE"))
            If head = "INSERT" AndAlso ex > 0 Then
                ' INSERT INTO t [(cols)] EXEC ...: the rows of the procedure's result sets go into t
                Dim cap As New Capture With {.Outer = Sink}
                Sink = cap
                Try
                    ExecExec(t.GetRange(ex, t.Count - ex))
                Finally
                    Sink = cap.Outer
                End Try
                Dim ins = Render(Translate(t.GetRange(0, ex), Types()))
                For Each r In cap.Rows
                    Dim vals As New List(Of String)
                    For k = 0 To r.Length - 1
                        Pars.Add(New NpgsqlParameter("__r" & k, If(r(k) Is Nothing, DBNull.Value, r(k))))
                        vals.Add("@__r" & k)
                    Next
                    RunPgText(ins & " VALUES (" & String.Join(", ", vals) & ")")
                Next
                RowCnt = cap.Rows.Count
                Sink.Done(&HC3, If(NoCount, -1, RowCnt))
                Return
            End If
            Dim into = t.FindIndex(Function(x) x.IsW("INTO"))
            If head = "SELECT" AndAlso into > 0 AndAlso into + 1 < t.Count AndAlso t(into + 1).Text.StartsWith("#") Then
                ' SELECT ... INTO #temp
                t = New List(Of Tok)(t)
                t.Insert(into + 1, New Tok(TK.Word, "TEMP"))
                ' An existing temp table of the same name is silently dropped here first. SQL
                ' Server's SELECT ... INTO raises error 2714 when the table already exists.
                RunPgText("DROP TABLE IF EXISTS """ & t(into + 2).Text.ToLowerInvariant() & """")
            End If
            Dim sql = Render(Translate(Subst(t), Types()))
            Dim names = Program.Names(Db, Pg)
            Dim cmd = If(head = "SELECT", &HC1, If(head = "INSERT", &HC3, If(head = "DELETE", &HC4, If(head = "UPDATE", &HC5, 0))))
            RunPg(sql, Sub(rd)
                           If rd.FieldCount > 0 Then
                               SendRows(rd, t, names)
                               Sink.Done(&HC1, If(NoCount, -1, RowCnt))
                           Else
                               RowCnt = Math.Max(rd.RecordsAffected, 0)
                               If cmd <> 0 AndAlso cmd <> &HC1 Then Sink.Done(cmd, If(NoCount, -1, RowCnt))
                           End If
                       End Sub)
            If head = "CREATE" OrElse head = "ALTER" OrElse head = "DROP" Then Program.ForgetTypes(Db)
        End Sub

        ''' <summary>Runs one PostgreSQL statement; inside a transaction a savepoint keeps a failed statement from dooming it.</summary>
        Private Sub RunPg(sql As String, read As Action(Of NpgsqlDataReader))
            Dim sp = TranCount > 0
            If Program.Trace Then Program.Log("PG> " & sql)
            Try
                If sp Then PgExec("SAVEPOINT tsql_sp")
                Using cmd As New NpgsqlCommand(sql, Pg)
                    cmd.CommandTimeout = 0
                    For Each p In Pars : cmd.Parameters.Add(p) : Next
                    Using rd = cmd.ExecuteReader(If(Browse, Data.CommandBehavior.KeyInfo, Data.CommandBehavior.Default))
                        read(rd)
                    End Using
                End Using
                If sp Then PgExec("RELEASE SAVEPOINT tsql_sp")
            Catch pe As PostgresException
                If sp Then
                    Try : PgExec("ROLLBACK TO SAVEPOINT tsql_sp") : PgExec("RELEASE SAVEPOINT tsql_sp") : Catch : End Try
                End If
                If Program.Trace OrElse Program.LogErrors Then Program.Log("PG error " & pe.SqlState & ": " & pe.MessageText & " in: " & sql)
                Throw MapError(pe)
            Finally
                Pars = New List(Of NpgsqlParameter)
            End Try
        End Sub

        Private Sub PgExec(sql As String)
            Using c As New NpgsqlCommand(sql, Pg) : c.ExecuteNonQuery() : End Using
        End Sub

        Private Shared Function MapError(pe As PostgresException) As TsqlError
            Dim m = pe.MessageText
            Dim q = Regex.Match(m, """([^""]*)""").Groups(1).Value
            Select Case pe.SqlState
                ' Every unique violation is reported as 2627 with "PRIMARY KEY" in the text. SQL
                ' Server says "UNIQUE KEY" for a unique constraint and raises 2601 for a unique
                ' index.
                Case "23505" : Return New TsqlError(2627, "Violation of PRIMARY KEY constraint '" & pe.ConstraintName & "'. Cannot insert duplicate key in object 'dbo." & pe.TableName & "'. " & pe.Detail, False, 14)
                Case "23503", "23514" : Return New TsqlError(547, "The statement conflicted with the constraint """ & pe.ConstraintName & """. " & m, False)
                Case "23502" : Return New TsqlError(515, "Cannot insert the value NULL into column '" & pe.ColumnName & "', table '" & pe.TableName & "'; column does not allow nulls. INSERT fails.", False)
                Case "22001" : Return New TsqlError(8152, "String or binary data would be truncated.", False)
                Case "22P02", "22007", "22008" : Return New TsqlError(245, "Conversion failed: " & m)
                Case "22003" : Return New TsqlError(8115, "Arithmetic overflow error: " & m)
                Case "22012" : Return New TsqlError(8134, "Divide by zero error encountered.")
                Case "42P01" : Return New TsqlError(208, "Invalid object name '" & q & "'.")
                Case "42703" : Return New TsqlError(207, "Invalid column name '" & q.Split("."c).Last() & "'.")
                Case "42601" : Return New TsqlError(102, "Incorrect syntax: " & m)
                Case Else : Return New TsqlError(50000, m)
            End Select
        End Function

        Private Shared ReadOnly FuncNames As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "case", "coalesce", "count", "sum", "max", "min", "avg", "string_agg", "to_char", "rpad", "length", "strpos", "upper", "lower",
            "replace", "abs", "round", "row_number", "getdate", "now", "nullif", "ltrim", "rtrim", "left", "right", "substring", "int4", "int8",
            "int2", "numeric", "varchar", "text", "timestamp", "bpchar", "date", "float8", "bool", "bytea", "exists", "concat", "lastval", "citext"}

        ''' <summary>Sends the reader's rows as a result set; names get the spelling the statement or the schema uses.</summary>
        Private Sub SendRows(rd As NpgsqlDataReader, stmt As List(Of Tok), names As Dictionary(Of String, String))
            Dim spell As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For k = 0 To stmt.Count - 1
                Dim x = stmt(k)
                If x.Kind = TK.Word AndAlso Not x.Text.StartsWith("@") AndAlso Not (k + 1 < stmt.Count AndAlso stmt(k + 1).IsOp("(")) AndAlso Not spell.ContainsKey(x.Text) Then spell(x.Text) = x.Text
                If x.Kind = TK.Quoted AndAlso Not spell.ContainsKey(x.Text) Then spell(x.Text) = x.Text
            Next
            Dim cols As New List(Of Col), n = rd.FieldCount
            For k = 0 To n - 1
                Dim nm = rd.GetName(k), sp As String = Nothing
                If nm = "?column?" Then
                    nm = ""
                ElseIf spell.TryGetValue(nm, sp) Then
                    nm = sp
                ElseIf FuncNames.Contains(nm) Then
                    nm = ""
                ElseIf names.TryGetValue(nm, sp) Then
                    nm = sp
                End If
                Dim c As New Col With {.Name = nm}
                Dim ft = rd.GetFieldType(k)
                If ft Is GetType(Integer) Then
                    c.Kind = "i4"
                ElseIf ft Is GetType(Long) Then
                    c.Kind = "i8"
                ElseIf ft Is GetType(Short) Then
                    c.Kind = "i2"
                ElseIf ft Is GetType(Decimal) Then
                    c.Kind = "dec"
                ElseIf ft Is GetType(Double) Then
                    c.Kind = "f8"
                ElseIf ft Is GetType(Single) Then
                    c.Kind = "f4"
                ElseIf ft Is GetType(Boolean) Then
                    c.Kind = "bit"
                ElseIf ft Is GetType(DateTime) Then
                    c.Kind = "dt"
                ElseIf ft Is GetType(Byte()) Then
                    c.Kind = "bin" : c.Long_ = True
                Else
                    c.Kind = "str"
                End If
                cols.Add(c)
            Next
            Dim rows As New List(Of Object())
            While rd.Read()
                Dim a(n - 1) As Object
                For k = 0 To n - 1
                    If rd.IsDBNull(k) Then
                        a(k) = DBNull.Value
                    ElseIf cols(k).Kind = "str" Then
                        a(k) = AsText(rd.GetValue(k))
                    Else
                        a(k) = rd.GetValue(k)
                    End If
                Next
                ' Under FMTONLY the SELECT has still run on PostgreSQL, and its rows are only
                ' dropped here. SQL Server returns the metadata without running the query.
                If Not FmtOnly Then rows.Add(a)
            End While
            RowCnt = rows.Count
            ' decimal precision/scale and long strings from the values
            For k = 0 To n - 1
                Dim c = cols(k)
                If c.Kind = "dec" Then
                    Dim sc = 0, ip = 1
                    For Each r In rows
                        If TypeOf r(k) Is Decimal Then
                            Dim d = CDec(r(k))
                            sc = Math.Max(sc, (Decimal.GetBits(d)(3) >> 16) And &HFF)
                            ip = Math.Max(ip, Decimal.Truncate(Math.Abs(d)).ToString(CultureInfo.InvariantCulture).Length)
                        End If
                    Next
                    ' Precision and scale are derived from the returned values, not from the
                    ' column's declared type that SQL Server would send. For example, 12.5 and
                    ' 1234.125 give scale 3 and 4 integer digits, so Prec = Min(38, Max(18, 4 +
                    ' 3)) = 18. An empty result gets scale 2, and scale is capped at 20.
                    c.Scale = Math.Min(sc, 20) : c.Prec = Math.Min(38, Math.Max(18, ip + c.Scale))
                    If rows.Count = 0 Then c.Scale = 2
                ElseIf c.Kind = "str" Then
                    Dim kk = k
                    ' A string column is flagged long only when some returned value exceeds 4000
                    ' characters, so the same column can be described differently from one result
                    ' to the next. SQL Server decides this from the declared type.
                    c.Long_ = rows.Any(Function(r) TypeOf r(kk) Is String AndAlso CStr(r(kk)).Length > 4000)
                End If
            Next
            If Browse Then
                Try
                    Dim schema = rd.GetColumnSchema()
                    For k = 0 To n - 1
                        Dim s = schema(k)
                        If Program.Trace Then Program.Log("schema " & k & ": " & s.BaseTableName & "." & s.BaseColumnName & " key=" & s.IsKey.ToString())
                        If s.BaseTableName IsNot Nothing AndAlso s.BaseColumnName IsNot Nothing Then
                            Dim tn As String = Nothing
                            cols(k).BaseTable = If(names.TryGetValue(s.BaseTableName, tn), tn, s.BaseTableName)
                            cols(k).BaseCol = If(names.TryGetValue(s.BaseColumnName, tn), tn, s.BaseColumnName)
                            cols(k).IsKey = s.IsKey.GetValueOrDefault()
                            cols(k).IsIdentity = s.IsIdentity.GetValueOrDefault() OrElse s.IsAutoIncrement.GetValueOrDefault()
                        End If
                    Next
                Catch ex As Exception
                    Program.Log("column schema: " & ex.Message)
                End Try
            End If
            Sink.ResultSet(cols, rows, Browse)
        End Sub

        Private Function Types() As ColTypes
            Return Program.Types(Db, Pg)
        End Function

        Private Sub SyncIdentity(table As String)
            Dim rows As New List(Of Object())
            RunPg("SELECT column_name FROM information_schema.columns WHERE table_schema='public' AND is_identity='YES' AND table_name='" & table.Trim(""""c).Replace("'", "''") & "'",
                  Sub(rd)
                      While rd.Read() : rows.Add(New Object() {rd.GetString(0)}) : End While
                  End Sub)
            For Each r In rows
                Dim c = """" & CStr(r(0)) & """"
                RunPg("SELECT setval(pg_get_serial_sequence('" & table.Replace("'", "''") & "','" & CStr(r(0)) & "'), COALESCE(MAX(" & c & "),0)+1, false) FROM " & table, Sub(rd)
                                                                                                                                                                            End Sub)
            Next
        End Sub

        ' ---------------------------------------------------------------- EXEC, procedures, RAISERROR
        Private Sub ExecExec(t As List(Of Tok))
            Dim p = 1
            If p < t.Count AndAlso t(p).IsOp("(") Then
                Dim c = CloseParen(t, p)
                Dim sql = AsText(Eval(t.GetRange(p + 1, c - p - 1)))
                RunNested(sql, Nothing)
                Return
            End If
            Dim retVar As String = Nothing
            If p + 1 < t.Count AndAlso t(p).Text.StartsWith("@") AndAlso t(p + 1).IsOp("=") Then retVar = t(p).Text : p += 2
            ' procedure name, maybe dbo.name
            Dim name = t(p).Text : p += 1
            While p + 1 < t.Count AndAlso t(p).IsOp(".")
                name = t(p + 1).Text : p += 2
            End While
            If name.StartsWith("@") Then name = AsText(GetVar(name).Value)
            Dim args = If(p < t.Count, SplitArgs(t, p, t.Count), New List(Of List(Of Tok)))
            Dim pos As New List(Of Object), named As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            Dim outs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each a In args
                If a.Count = 0 Then Continue For
                If a(a.Count - 1).IsW("OUTPUT", "OUT") Then
                    a = a.GetRange(0, a.Count - 1)
                    If a.Count >= 3 AndAlso a(1).IsOp("=") Then outs(a(0).Text) = a(2).Text
                End If
                If a.Count >= 3 AndAlso a(0).Text.StartsWith("@") AndAlso a(1).IsOp("=") Then
                    named(a(0).Text) = ArgValue(a.GetRange(2, a.Count - 2))
                Else
                    pos.Add(ArgValue(a))
                End If
            Next
            If name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Dim vars As New Dictionary(Of String, VarV)(StringComparer.OrdinalIgnoreCase)
                Dim types = ParseDecl(If(pos.Count > 1, AsText(pos(1)), ""))
                For Each kv In named
                    Dim tp As String = Nothing
                    types.TryGetValue(kv.Key, tp)
                    vars(kv.Key) = New VarV With {.Type = If(tp, ""), .Value = Coerce(kv.Value, If(tp, ""))}
                Next
                RunNested(AsText(pos(0)), vars)
                Return
            End If
            Dim outVals As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            CallProc(name, pos, named, outVals)
            For Each kv In outs
                If outVals.ContainsKey(kv.Key) Then GetVar(kv.Value).Value = outVals(kv.Key)
            Next
            ' The status variable of EXEC @status = proc is always set to 0 here, since
            ' ReturnSignal carries no value. SQL Server gives it the integer from the procedure's
            ' RETURN statement.
            If retVar IsNot Nothing Then GetVar(retVar).Value = 0
        End Sub

        Private Function ArgValue(a As List(Of Tok)) As Object
            If a.Count = 1 AndAlso a(0).Kind = TK.Str Then Return a(0).Text
            If a.Count = 1 AndAlso a(0).IsW("DEFAULT") Then Return Missing
            If a.Count = 1 AndAlso a(0).Text.StartsWith("@") AndAlso Not a(0).Text.StartsWith("@@") Then Return GetVar(a(0).Text).Value
            If a.Count = 1 AndAlso a(0).IsW("NULL") Then Return Nothing
            If a.Count = 1 AndAlso a(0).Kind = TK.Num Then Return Decimal.Parse(a(0).Text, NumberStyles.Float, CultureInfo.InvariantCulture)
            If a.Count = 1 AndAlso a(0).Kind = TK.Word Then Return a(0).Text
            Return Eval(a)
        End Function
        Private Shared ReadOnly Missing As New Object

        Private Sub RunNested(sql As String, vars As Dictionary(Of String, VarV))
            Dim list = ParseBatch(sql)
            Scopes.Push(If(vars, New Dictionary(Of String, VarV)(StringComparer.OrdinalIgnoreCase)))
            Try
                ExecList(list)
            Catch ex As ReturnSignal
            Finally
                Scopes.Pop()
            End Try
        End Sub

        Private Sub CallProc(name As String, pos As List(Of Object), named As Dictionary(Of String, Object), outVals As Dictionary(Of String, Object))
            Dim def = Program.GetProc(Db, Pg, name)
            If def Is Nothing Then Throw New TsqlError(2812, "Could not find stored procedure '" & name & "'.")
            Dim scope As New Dictionary(Of String, VarV)(StringComparer.OrdinalIgnoreCase)
            For k = 0 To def.Params.Count - 1
                Dim pd = def.Params(k)
                Dim v As Object = Missing
                If k < pos.Count Then v = pos(k)
                If named.ContainsKey(pd(0)) Then v = named(pd(0))
                If v Is Missing Then
                    If pd(3) Is Nothing Then Throw New TsqlError(201, "Procedure or function '" & name & "' expects parameter '" & pd(0) & "', which was not supplied.")
                    v = If(pd(3).ToUpperInvariant() = "NULL", Nothing, Eval(Tokenize(pd(3))))
                End If
                scope(pd(0)) = New VarV With {.Type = pd(1), .Args = pd(2), .Value = Coerce(v, pd(1), pd(2))}
            Next
            Scopes.Push(scope)
            Try
                ExecList(def.Body)
            Catch ex As ReturnSignal
            Finally
                Scopes.Pop()
            End Try
            If outVals IsNot Nothing Then
                For Each pd In def.Params
                    If pd(4) = "OUT" Then outVals(pd(0)) = scope(pd(0)).Value
                Next
            End If
        End Sub

        Private Sub ExecRaise(t As List(Of Tok))
            Dim c = CloseParen(t, 1)
            Dim args = SplitArgs(t, 2, c)
            Dim vals = args.Select(Function(a) ArgValue(a)).ToList()
            Dim msg = AsText(vals(0))
            Dim sev = If(vals.Count > 1, CInt(Val(AsText(vals(1)))), 16)
            Dim st = If(vals.Count > 2, CInt(Val(AsText(vals(2)))), 1)
            Dim k = 3
            ' Each format specifier is replaced by the next argument as plain text, ignoring
            ' flags, width and precision. For example, '%5d' with 7 gives "7", where SQL Server
            ' pads it to "    7". Specifiers left without an argument stay in the text as written.
            msg = Regex.Replace(msg, "%[-+ 0#]*\d*[sdiuxX]", Function(m)
                                                                 If k < vals.Count Then k += 1 : Return AsText(vals(k - 1))
                                                                 Return m.Value
                                                             End Function)
            If sev <= 10 Then Sink.Info(msg) : Return
            Throw New TsqlError(50000, msg, False, sev, Math.Max(st, 1))
        End Sub

        ' ---------------------------------------------------------------- DDL
        Private Sub ExecDdl(t As List(Of Tok))
            Dim what = If(t.Count > 1, t(1).U, "")
            Dim k = 1
            If what = "OR" Then k = 3 : what = t(3).U
            Select Case what
                Case "PROC", "PROCEDURE"
                    If t(0).IsW("DROP") Then
                        For Each a In SplitArgs(t, 2, t.Count)
                            ' Dropping a procedure that does not exist deletes no row and raises
                            ' no error here. SQL Server raises error 3701 unless IF EXISTS is
                            ' given.
                            RunPgText("DELETE FROM _tsql_procs WHERE name = '" & a(a.Count - 1).Text.Replace("'", "''") & "'")
                        Next
                    Else
                        CreateProc(t, k + 1)
                    End If
                    Program.ForgetProcs(Db)
                Case "TABLE"
                    If t(0).IsW("CREATE") Then
                        RunPgText(CreateTableSql(t))
                        Program.ForgetTypes(Db)
                    Else
                        RunStatement(t)
                    End If
                Case "TRIGGER"
                    If t(0).IsW("DROP") Then
                        RunStatement(t)
                    Else
                        CreateTrigger(t, k + 1)
                    End If
                Case "VIEW"
                    If Not t(0).IsW("CREATE") OrElse k = 3 Then
                        Dim nm = Render(Translate(New List(Of Tok) From {If(t(0).IsW("DROP"), t(t.Count - 1), t(k + 1))}, Nothing))
                        RunPgText("DROP VIEW IF EXISTS " & nm)
                        If t(0).IsW("DROP") Then Return
                        t = New List(Of Tok)(t) : t.RemoveRange(0, k + 1)
                        t.InsertRange(0, Tokenize("CREATE VIEW"))
                    End If
                    RunStatement(t)
                Case Else
                    Dim u = t.Where(Function(x) Not x.IsW("CLUSTERED", "NONCLUSTERED")).ToList()
                    RunStatement(u)
            End Select
        End Sub

        Private Sub RunPgText(sql As String)
            RunPg(sql, Sub(rd)
                       End Sub)
        End Sub

        ''' <summary>CREATE TABLE with T-SQL types -> PostgreSQL (text types become citext: compare ignoring case).</summary>
        Private Function CreateTableSql(t As List(Of Tok)) As String
            Dim name = Render(Translate(t.GetRange(2, t.FindIndex(Function(x) x.IsOp("(")) - 2), Nothing))
            Dim o = t.FindIndex(Function(x) x.IsOp("("))
            Dim c = CloseParen(t, o)
            Dim defs As New List(Of String)
            For Each item In SplitArgs(t, o + 1, c)
                item = item.Where(Function(x) Not x.IsW("CLUSTERED", "NONCLUSTERED", "ROWGUIDCOL", "SPARSE")).ToList()
                If item.Count = 0 Then Continue For
                If item(0).IsW("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then
                    Dim w = item.FindIndex(Function(x) x.IsW("WITH"))
                    If w > 0 Then item = item.GetRange(0, w)
                    Dim onp = item.FindIndex(Function(x) x.IsW("ON"))
                    If onp > 0 AndAlso Not item.Any(Function(x) x.IsW("REFERENCES")) Then item = item.GetRange(0, onp)
                    item = item.Where(Function(x) Not x.IsW("ASC", "DESC")).ToList()
                    defs.Add(Render(Translate(item, Nothing)))
                    Continue For
                End If
                Dim p = 1, args As String = Nothing
                Dim colName = Render(Translate(New List(Of Tok) From {item(0)}, Nothing))
                If p < item.Count AndAlso item(p).IsW("AS") Then
                    ' A computed column is always a stored varchar here. SQL Server types it from
                    ' its expression and computes it when read unless PERSISTED is given.
                    defs.Add(colName & " varchar GENERATED ALWAYS AS (" & Render(Translate(item.GetRange(p + 1, item.Count - p - 1), Nothing)) & ") STORED")
                    Continue For
                End If
                Dim tn = ReadType(item, p, args)
                Dim pgt = PgType(tn, args, True)
                Dim ident = ""
                Dim rest As New List(Of Tok)
                While p < item.Count
                    If item(p).IsW("IDENTITY") Then
                        ident = " GENERATED BY DEFAULT AS IDENTITY"
                        If p + 1 < item.Count AndAlso item(p + 1).IsOp("(") Then
                            Dim cc = CloseParen(item, p + 1)
                            Dim ia = SplitArgs(item, p + 2, cc)
                            If ia.Count = 2 Then ident &= " (START WITH " & Render(ia(0)) & " INCREMENT BY " & Render(ia(1)) & ")"
                            p = cc
                        End If
                        If pgt.StartsWith("numeric") Then pgt = "bigint"
                    ElseIf item(p).IsW("COLLATE") Then
                        p += 1
                    ElseIf item(p).IsW("NOT") AndAlso p + 2 < item.Count AndAlso item(p + 1).IsW("FOR") Then
                        p += 2
                    Else
                        rest.Add(item(p))
                    End If
                    p += 1
                End While
                defs.Add(colName & " " & pgt & ident & " " & Render(Translate(rest, Nothing)))
            Next
            If t(2).Text.StartsWith("#") Then ' a local temporary table: gone when the session ends, replaced when made again
                ' SQL Server raises error 2714 when CREATE TABLE names a temp table that already
                ' exists in the session.
                Return "DROP TABLE IF EXISTS " & name & "; CREATE TEMP TABLE " & name & " (" & String.Join(", ", defs) & ")"
            End If
            Return "CREATE TABLE " & name & " (" & String.Join(", ", defs) & ")"
        End Function

        ''' <summary>CREATE PROCEDURE name @p type [= default] [OUTPUT], ... AS body: stored as T-SQL in _tsql_procs.</summary>
        Private Sub CreateProc(t As List(Of Tok), p As Integer)
            Dim name = t(p).Text : p += 1
            While p + 1 < t.Count AndAlso t(p).IsOp(".") : name = t(p + 1).Text : p += 2 : End While
            Dim asAt = p, d = 0
            While asAt < t.Count
                If t(asAt).IsOp("(") Then d += 1
                If t(asAt).IsOp(")") Then d -= 1
                If d = 0 AndAlso t(asAt).IsW("AS") Then Exit While
                asAt += 1
            End While
            Dim ps = t.GetRange(p, asAt - p)
            If ps.Count > 0 AndAlso ps(0).IsOp("(") AndAlso ps(ps.Count - 1).IsOp(")") Then ps = ps.GetRange(1, ps.Count - 2)
            Dim w = ps.FindIndex(Function(x) x.IsW("WITH"))
            If w >= 0 Then ps = ps.GetRange(0, w)
            Dim body = t.GetRange(asAt + 1, t.Count - asAt - 1)
            ParseProc(Render(ps), Render(body)) ' fails here, not at the first call, when the body does not parse
            ' CREATE PROCEDURE overwrites an existing procedure of the same name here. SQL Server
            ' raises error 2714 in that case unless ALTER or CREATE OR ALTER is used.
            Using cmd As New NpgsqlCommand("INSERT INTO _tsql_procs(name, params, body) VALUES (@n, @p, @b) ON CONFLICT (name) DO UPDATE SET params = EXCLUDED.params, body = EXCLUDED.body", Pg)
                cmd.Parameters.AddWithValue("n", name) : cmd.Parameters.AddWithValue("p", Render(ps)) : cmd.Parameters.AddWithValue("b", Render(body))
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Function ParseProc(params As String, body As String) As ProcDef
            Dim def As New ProcDef
            Dim pt = Tokenize(params)
            For Each a In SplitArgs(pt, 0, pt.Count)
                If a.Count < 2 Then Continue For
                Dim p = 1
                If a(p).IsW("AS") Then p += 1
                Dim args As String = Nothing
                Dim tn = ReadType(a, p, args).ToLowerInvariant()
                Dim dflt As String = Nothing, outp = ""
                If p < a.Count AndAlso a(p).IsOp("=") Then
                    Dim e = p + 1
                    While e < a.Count AndAlso Not a(e).IsW("OUTPUT", "OUT", "READONLY") : e += 1 : End While
                    dflt = Render(a.GetRange(p + 1, e - p - 1)) : p = e
                End If
                If p < a.Count AndAlso a(p).IsW("OUTPUT", "OUT") Then outp = "OUT"
                def.Params.Add(New String() {a(0).Text, tn, args, dflt, outp})
            Next
            Dim bt = Tokenize(body), i = 0
            def.Body = ParseList(bt, i, Nothing)
            Return def
        End Function

        ''' <summary>CREATE TRIGGER name ON table AFTER|FOR INSERT[, UPDATE, DELETE] AS body -> PL/pgSQL statement triggers
        ''' whose transition tables are called inserted / deleted.</summary>
        Private Sub CreateTrigger(t As List(Of Tok), p As Integer)
            Dim name = t(p).Text.ToLowerInvariant() : p += 1
            If Not t(p).IsW("ON") Then Throw New TsqlError(102, "Incorrect syntax near '" & t(p).Text & "'.")
            Dim table = Render(Translate(New List(Of Tok) From {t(p + 1)}, Nothing)) : p += 2
            Dim events As New List(Of String)
            While p < t.Count AndAlso Not t(p).IsW("AS")
                If t(p).IsW("INSERT", "UPDATE", "DELETE") Then events.Add(t(p).U)
                p += 1
            End While
            Dim bt = t.GetRange(p + 1, t.Count - p - 1), i = 0
            Dim body = ParseList(bt, i, Nothing)
            Dim decl As New StringBuilder, code As New StringBuilder
            For Each s In body : PlStmt(s, decl, code) : Next
            Dim fn = """tsql_trg_" & name & """"
            RunPgText("CREATE OR REPLACE FUNCTION " & fn & "() RETURNS trigger LANGUAGE plpgsql AS $tsql$ DECLARE " & decl.ToString() & " BEGIN " & code.ToString() & " RETURN NULL; END $tsql$")
            For Each ev In events
                Dim refs = If(ev = "INSERT", "NEW TABLE AS inserted", If(ev = "DELETE", "OLD TABLE AS deleted", "NEW TABLE AS inserted OLD TABLE AS deleted"))
                Dim tn = """" & name & "_" & ev.ToLowerInvariant() & """"
                RunPgText("DROP TRIGGER IF EXISTS " & tn & " ON " & table)
                RunPgText("CREATE TRIGGER " & tn & " AFTER " & ev & " ON " & table & " REFERENCING " & refs & " FOR EACH STATEMENT EXECUTE FUNCTION " & fn & "()")
            Next
        End Sub

        ''' <summary>One T-SQL statement of a trigger body as PL/pgSQL (variables become v_name).</summary>
        Private Sub PlStmt(s As Stmt, decl As StringBuilder, code As StringBuilder)
            Select Case s.Kind
                Case "BLOCK" : For Each x In s.Body : PlStmt(x, decl, code) : Next
                Case "IF"
                    code.Append("IF " & PlExpr(s.T) & " THEN ") : PlStmt(s.ThenS, decl, code)
                    If s.ElseS IsNot Nothing Then code.Append(" ELSE ") : PlStmt(s.ElseS, decl, code)
                    code.Append(" END IF; ")
                Case "SQL"
                    Dim t = s.T
                    Select Case t(0).U
                        Case "SET"
                            If t(1).Text.StartsWith("@") Then code.Append(PlVar(t(1).Text) & " := (" & PlExpr(t.GetRange(3, t.Count - 3)) & "); ")
                        Case "DECLARE"
                            For Each a In SplitArgs(t, 1, t.Count)
                                Dim p = 1, args As String = Nothing
                                If a(p).IsW("AS") Then p += 1
                                Dim tn = ReadType(a, p, args)
                                decl.Append(PlVar(a(0).Text) & " " & PgType(tn, args, False) & "; ")
                                If p < a.Count AndAlso a(p).IsOp("=") Then code.Append(PlVar(a(0).Text) & " := (" & PlExpr(a.GetRange(p + 1, a.Count - p - 1)) & "); ")
                            Next
                        Case "SELECT"
                            If t.Count > 2 AndAlso t(1).Text.StartsWith("@") AndAlso t(2).IsOp("=") Then
                                Dim e = 1, d = 0
                                While e < t.Count
                                    If t(e).IsOp("(") Then d += 1
                                    If t(e).IsOp(")") Then d -= 1
                                    If d = 0 AndAlso t(e).IsW("FROM", "WHERE") Then Exit While
                                    e += 1
                                End While
                                Dim items = SplitArgs(t, 1, e)
                                Dim q As New List(Of Tok) From {New Tok(TK.Word, "SELECT")}
                                For k = 0 To items.Count - 1
                                    If k > 0 Then q.Add(New Tok(TK.Op, ","))
                                    q.AddRange(items(k).GetRange(2, items(k).Count - 2))
                                Next
                                q.Add(New Tok(TK.Word, "INTO"))
                                For k = 0 To items.Count - 1
                                    If k > 0 Then q.Add(New Tok(TK.Op, ","))
                                    q.Add(items(k)(0))
                                Next
                                q.AddRange(t.GetRange(e, t.Count - e))
                                code.Append(PlExpr(q) & "; ")
                            Else
                                code.Append("PERFORM " & PlExpr(t.GetRange(1, t.Count - 1)) & "; ")
                            End If
                        Case Else
                            code.Append(PlExpr(t) & "; ")
                    End Select
                Case Else
                    ' TRY, WHILE, BEGIN/COMMIT/ROLLBACK TRANSACTION and any other kind besides
                    ' BLOCK, IF and SQL make the trigger fail when it is created. SQL Server
                    ' allows these statements in a trigger body.
                    Throw New TsqlError(50000, "This statement is not supported in a trigger by this server: " & s.Kind)
            End Select
        End Sub

        Private Shared Function PlVar(n As String) As String
            Return "v_" & n.TrimStart("@"c).ToLowerInvariant()
        End Function

        Private Function PlExpr(t As List(Of Tok)) As String
            Dim u = t.Select(Function(x) If(x.Kind = TK.Word AndAlso x.Text.StartsWith("@") AndAlso Not x.Text.StartsWith("@@"), New Tok(TK.Word, PlVar(x.Text)), x)).ToList()
            Return Render(Translate(u, Types()))
        End Function
    End Class
End Namespace
