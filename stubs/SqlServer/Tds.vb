' Part of the SQL Server stand-in (see Program.vb): the TDS side. One TdsConn per client connection:
' pre-login (no encryption), LOGIN7 (checked against the settings), SQL batches, RPC requests
' (sp_executesql and procedures by name), transaction-manager requests, attention and the reset flag;
' answers are written as TDS 7.4 tokens.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics

Namespace SqlServerStandIn

    ''' <summary>One column of a result set as it goes to the client.</summary>
    Public Class Col
        Public Name As String
        Public Kind As String          ' i1 i2 i4 i8 dec f4 f8 bit dt str bin
        Public Prec As Integer = 18, Scale As Integer
        Public Long_ As Boolean       ' nvarchar(max) / varbinary(max)
        Public BaseTable As String, BaseCol As String, IsKey As Boolean, IsIdentity As Boolean, Hidden As Boolean
    End Class

    ''' <summary>Where the batch interpreter sends results.</summary>
    Public Interface ISink
        Sub ResultSet(cols As List(Of Col), rows As List(Of Object()), browse As Boolean)
        Sub Done(curCmd As Integer, count As Long)
        Sub Err(number As Integer, severity As Integer, state As Integer, msg As String)
        Sub Info(msg As String)
    End Interface

    Public Class TdsConn
        Implements ISink

        Private ReadOnly Client As TcpClient
        Private ReadOnly Net As NetworkStream
        Private PacketSize As Integer = 4096
        Private Sess As Session
        Private LoginDb As String
        Private ReadOnly Pkt As New MemoryStream
        Private PktType As Byte = 4
        Private PktId As Byte = 1
        ' the DONE of the last statement waits until we know whether more follows
        Private PendTok As Integer = -1, PendStatus As Integer, PendCmd As Integer, PendCount As Long
        Private InRpc As Boolean
        Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

        Public Sub New(c As TcpClient)
            Client = c : Net = c.GetStream() : c.NoDelay = True
        End Sub

        Public Sub Run()
            Try
                While True
                    Dim typ As Byte, status As Byte
                    Dim msg = ReadMessage(typ, status)
                    If msg Is Nothing Then Exit While
                    If (status And &H18) <> 0 AndAlso Sess IsNot Nothing Then
                        Sess.Reset(LoginDb)
                        PendEnvReset = True
                    End If
                    Select Case typ
                        ' The client's pre-login options are never read, and the same fixed answer
                        ' goes back whatever the client asked, whereas SQL Server shapes its
                        ' answer from the client's options.
                        Case &H12 : PreLogin()
                        Case &H10 : If Not Login(msg) Then Exit While
                        Case &H1 : Batch(msg)
                        Case &H3 : Rpc(msg)
                        Case &HE : TranMgr(msg)
                        Case &H6
                            ' An attention is answered at once with a DONE carrying the attention
                            ' flag. Each request here runs to completion before the next message
                            ' is read, so nothing is cancelled, unlike SQL Server, which stops the
                            ' request that is running.
                            Tok(&HFD) : U16(&H20) : U16(0) : U64(0) : Flush(True)
                        Case Else
                            Program.Log("unknown TDS packet type " & typ)
                            Exit While
                    End Select
                End While
            Catch ex As IOException
            Catch ex As Exception
                Program.Log("connection ended: " & ex.ToString())
            Finally
                Try : If Sess IsNot Nothing Then Sess.Close()
                Catch : End Try
                Client.Close()
            End Try
        End Sub
        Private PendEnvReset As Boolean

        ' ---------------------------------------------------------------- packets
        Private Function ReadExact(n As Integer) As Byte()
            Dim b(n - 1) As Byte, o = 0
            While o < n
                Dim k = Net.Read(b, o, n - o)
                If k <= 0 Then Return Nothing
                o += k
            End While
            Return b
        End Function

        Private Function ReadMessage(ByRef typ As Byte, ByRef status As Byte) As Byte()
            Dim ms As New MemoryStream, first = True
            While True
                Dim h = ReadExact(8)
                If h Is Nothing Then Return Nothing
                Dim len = (CInt(h(2)) << 8) Or h(3)
                Dim body = ReadExact(len - 8)
                If body Is Nothing Then Return Nothing
                If first Then typ = h(0) : status = h(1) : first = False
                ms.Write(body, 0, body.Length)
                If (h(1) And 1) <> 0 Then Exit While
            End While
            Return ms.ToArray()
        End Function

        Private Sub Flush(last As Boolean)
            Dim data = Pkt.ToArray()
            Dim o = 0, max = PacketSize - 8
            Do
                Dim n = Math.Min(max, data.Length - o)
                Dim isLast = last AndAlso o + n >= data.Length
                If Not isLast AndAlso n < max Then Exit Do
                Dim h(7) As Byte
                h(0) = PktType : h(1) = If(isLast, CByte(1), CByte(0))
                h(2) = CByte((n + 8) >> 8) : h(3) = CByte((n + 8) And &HFF)
                h(6) = PktId : PktId = CByte((PktId + 1) Mod 256)
                Net.Write(h, 0, 8) : Net.Write(data, o, n)
                o += n
                If isLast Then Exit Do
            Loop
            Pkt.SetLength(0)
            If o < data.Length Then Pkt.Write(data, o, data.Length - o)
        End Sub

        Private Sub B(v As Integer)
            Pkt.WriteByte(CByte(v And &HFF))
            If Pkt.Length >= PacketSize * 4 Then Flush(False)
        End Sub
        Private Sub Bytes(a As Byte())
            Pkt.Write(a, 0, a.Length)
            If Pkt.Length >= PacketSize * 4 Then Flush(False)
        End Sub
        Private Sub U16(v As Integer)
            B(v) : B(v >> 8)
        End Sub
        Private Sub I32(v As Integer)
            Bytes(BitConverter.GetBytes(v))
        End Sub
        Private Sub U64(v As Long)
            Bytes(BitConverter.GetBytes(v))
        End Sub
        Private Sub BVar(s As String)
            B(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
        End Sub
        Private Sub UsVar(s As String)
            U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
        End Sub
        Private Sub Tok(t As Integer)
            FlushPend()
            B(t)
        End Sub
        Private Sub FlushPend()
            If PendTok >= 0 Then
                Dim pt = PendTok : PendTok = -1
                B(pt) : U16(PendStatus Or 1) : U16(PendCmd) : U64(PendCount)
            End If
        End Sub

        ' ---------------------------------------------------------------- pre-login and login
        Private Sub PreLogin()
            PktType = 4
            Dim opts As Byte()() = {New Byte() {&HF, 0, &H7, &HD0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
            Dim off = opts.Length * 5 + 1
            For k = 0 To opts.Length - 1
                B(k) : B(off >> 8) : B(off) : B(opts(k).Length >> 8) : B(opts(k).Length)
                off += opts(k).Length
            Next
            B(&HFF)
            For Each o In opts : Bytes(o) : Next
            Flush(True)
        End Sub

        Private Shared Function LStr(p As Byte(), at As Integer) As String
            Dim o = BitConverter.ToUInt16(p, at), l = BitConverter.ToUInt16(p, at + 2)
            Return Encoding.Unicode.GetString(p, o, l * 2)
        End Function

        Private Function Login(p As Byte()) As Boolean
            Dim reqSize = BitConverter.ToInt32(p, 8)
            Dim user = LStr(p, 40), db = LStr(p, 68)
            Dim po = BitConverter.ToUInt16(p, 44), pl = BitConverter.ToUInt16(p, 46)
            Dim pw(pl * 2 - 1) As Byte
            For k = 0 To pw.Length - 1
                Dim x = p(po + k) Xor &HA5
                pw(k) = CByte(((x << 4) Or (x >> 4)) And &HFF)
            Next
            Dim pass = Encoding.Unicode.GetString(pw)
            PktType = 4
            If user <> Program.Setting("Login") OrElse pass <> Program.Setting("Password") Then
                LoginFail(18456, "Login failed for user '" & user & "'.")
                Return False
            End If
            If db = "" Then db = Program.Setting("DefaultDatabase")
            Dim pgDb As String
            Try
                pgDb = Program.ResolveDb(db)
            Catch ex As Exception
                LoginFail(4060, "Cannot open database """ & db & """ requested by the login. " & ex.Message)
                Return False
            End Try
            If pgDb Is Nothing Then
                LoginFail(4060, "Cannot open database """ & db & """ requested by the login. The login failed.")
                Return False
            End If
            Sess = New Session(Me)
            Try
                Sess.Open(pgDb)
            Catch ex As Exception
                LoginFail(4060, "Cannot open database """ & db & """ requested by the login. " & ex.Message)
                Return False
            End Try
            LoginDb = pgDb
            If reqSize >= 512 AndAlso reqSize <= 32767 Then PacketSize = reqSize
            EnvStr(1, db, "master")
            Info(5701, "Changed database context to '" & db & "'.")
            EnvBin(7, Collation, New Byte() {})
            EnvStr(2, "us_english", "")
            Info(5703, "Changed language setting to us_english.")
            ' LOGINACK
            Dim prog = "Microsoft SQL Server"
            ' The LOGINACK always reports the same TDS version and server version, because the TDS
            ' version the client asked for in LOGIN7 is never read; SQL Server agrees on the
            ' version with the client.
            Tok(&HAD) : U16(1 + 4 + 1 + prog.Length * 2 + 4) : B(1)
            B(&H74) : B(0) : B(0) : B(4)
            BVar(prog) : B(15) : B(0) : B(7) : B(&HD0)
            EnvStr(4, PacketSize.ToString(), "4096")
            Tok(&HFD) : U16(0) : U16(0) : U64(0)
            Flush(True)
            Return True
        End Function

        Private Sub LoginFail(num As Integer, msg As String)
            WriteErr(num, 14, 1, msg)
            Tok(&HFD) : U16(2) : U16(0) : U64(0)
            Flush(True)
        End Sub

        Private Sub EnvStr(kind As Integer, nv As String, ov As String)
            Tok(&HE3) : U16(1 + 1 + nv.Length * 2 + 1 + ov.Length * 2) : B(kind) : BVar(nv) : BVar(ov)
        End Sub
        Private Sub EnvBin(kind As Integer, nv As Byte(), ov As Byte())
            Tok(&HE3) : U16(1 + 1 + nv.Length + 1 + ov.Length) : B(kind) : B(nv.Length) : Bytes(nv) : B(ov.Length) : Bytes(ov)
        End Sub

        ''' <summary>
        ''' Info and WriteErr always send line number 1 and an empty procedure name, whereas SQL
        ''' Server reports the line and procedure where the message arose.
        ''' </summary>
        Private Sub Info(num As Integer, msg As String)
            Dim srv = "VELRA"
            Tok(&HAB) : U16(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + srv.Length * 2 + 1 + 4)
            I32(num) : B(1) : B(0) : UsVar(msg) : BVar(srv) : BVar("") : I32(1)
        End Sub

        Private Sub WriteErr(num As Integer, severity As Integer, state As Integer, msg As String)
            If msg.Length > 4000 Then msg = msg.Substring(0, 4000)
            Dim srv = "VELRA"
            Tok(&HAA) : U16(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + srv.Length * 2 + 1 + 4)
            I32(num) : B(state) : B(severity) : UsVar(msg) : BVar(srv) : BVar("") : I32(1)
        End Sub

        ' ---------------------------------------------------------------- requests
        Private Sub StartReply()
            PktType = 4
            If PendEnvReset Then EnvBin(18, New Byte() {}, New Byte() {}) : PendEnvReset = False
        End Sub

        Private Sub EndReply()
            If PendTok >= 0 Then
                Dim pt = PendTok : PendTok = -1
                B(pt) : U16(PendStatus) : U16(PendCmd) : U64(PendCount)
            Else
                B(If(InRpc, &HFE, &HFD)) : U16(0) : U16(0) : U64(0)
            End If
            Flush(True)
        End Sub

        Private Shared Function SkipHeaders(p As Byte()) As Integer
            If p.Length >= 4 Then
                Dim l = BitConverter.ToInt32(p, 0)
                If l >= 4 AndAlso l <= p.Length Then Return l
            End If
            Return 0
        End Function

        Private Sub Batch(p As Byte())
            Dim o = SkipHeaders(p)
            Dim sql = Encoding.Unicode.GetString(p, o, p.Length - o)
            StartReply() : InRpc = False
            If Program.Trace Then Program.Log("BATCH> " & sql)
            Sess.RunBatch(sql, Nothing)
            EndReply()
        End Sub

        Private Sub TranMgr(p As Byte())
            Dim o = SkipHeaders(p)
            Dim req = BitConverter.ToUInt16(p, o)
            StartReply() : InRpc = False
            ' The transaction descriptor is always 1, so every transaction gets the same one,
            ' whereas SQL Server hands out a distinct descriptor for each transaction.
            Dim desc As Byte() = BitConverter.GetBytes(1L)
            ' Only begin, commit and rollback are acted on, and the options that follow the
            ' request type are never read. Any other request type, such as a save point, gets only
            ' the closing DONE, whereas SQL Server handles those too.
            Select Case req
                Case 5
                    Sess.RunBatch("BEGIN TRANSACTION", Nothing)
                    EnvBin(8, desc, New Byte() {})
                Case 7
                    Sess.RunBatch("COMMIT TRANSACTION", Nothing)
                    EnvBin(10, New Byte() {}, desc)
                Case 8
                    Sess.RunBatch("IF @@TRANCOUNT > 0 ROLLBACK TRANSACTION", Nothing)
                    EnvBin(9, New Byte() {}, desc)
            End Select
            EndReply()
        End Sub

        Private Sub Rpc(p As Byte())
            Dim o = SkipHeaders(p)
            StartReply() : InRpc = True
            While o < p.Length
                Dim nl = BitConverter.ToUInt16(p, o) : o += 2
                Dim proc As String
                If nl = &HFFFF Then
                    Dim id = BitConverter.ToUInt16(p, o) : o += 2
                    ' Only procedure id 10 is mapped to a name; any other id becomes "#" followed
                    ' by the number, whereas SQL Server runs the system procedure that the id
                    ' names.
                    proc = If(id = 10, "sp_executesql", "#" & id)
                Else
                    proc = Encoding.Unicode.GetString(p, o, nl * 2) : o += nl * 2
                End If
                o += 2 ' option flags
                Dim pars As New List(Of KeyValuePair(Of String, Object))
                While o < p.Length AndAlso p(o) <> &H80 AndAlso p(o) <> &HFF AndAlso p(o) <> &HFE
                    Dim pn = Encoding.Unicode.GetString(p, o + 1, p(o) * 2) : o += 1 + p(o) * 2
                    ' The status byte, which marks output parameters, is skipped, so output
                    ' parameters are treated like inputs.
                    o += 1 ' status
                    Dim v = ReadValue(p, o)
                    pars.Add(New KeyValuePair(Of String, Object)(pn, v))
                End While
                If Program.Trace Then Program.Log("RPC> " & proc & " " & String.Join(", ", pars.Select(Function(kv) kv.Key & "=" & Session.AsText(kv.Value))))
                Sess.RunRpc(proc, pars)
                If o < p.Length Then o += 1
            End While
            ' RETURNSTATUS then DONEPROC
            Tok(&H79) : I32(0)
            EndReply()
            InRpc = False
        End Sub

        ''' <summary>Reads TYPE_INFO and the value of one RPC parameter.</summary>
        Private Shared Function ReadValue(p As Byte(), ByRef o As Integer) As Object
            Dim tt = p(o) : o += 1
            Select Case tt
                Case &H30 : o += 1 : Return CInt(p(o - 1))
                Case &H34 : o += 2 : Return CInt(BitConverter.ToInt16(p, o - 2))
                Case &H38 : o += 4 : Return BitConverter.ToInt32(p, o - 4)
                Case &H7F : o += 8 : Return BitConverter.ToInt64(p, o - 8)
                Case &H32 : o += 1 : Return p(o - 1) <> 0
                Case &H3B : o += 4 : Return CDbl(BitConverter.ToSingle(p, o - 4))
                Case &H3E : o += 8 : Return BitConverter.ToDouble(p, o - 8)
                Case &H3D : o += 8 : Return DateTimeOf(BitConverter.ToInt32(p, o - 8), BitConverter.ToUInt32(p, o - 4))
                Case &H3C : o += 8 : Return MoneyOf(p, o - 8)
                Case &H7A : o += 4 : Return CDec(BitConverter.ToInt32(p, o - 4)) / 10000D
                Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                    o += 1 ' max length
                    Dim l = p(o) : o += 1
                    If l = 0 Then Return DBNull.Value
                    o += l
                    Dim s = o - l
                    Select Case tt
                        Case &H26 : Return If(l = 1, CInt(p(s)), If(l = 2, CInt(BitConverter.ToInt16(p, s)), If(l = 4, CObj(BitConverter.ToInt32(p, s)), CObj(BitConverter.ToInt64(p, s)))))
                        Case &H68 : Return p(s) <> 0
                        Case &H6D : Return If(l = 4, CDbl(BitConverter.ToSingle(p, s)), BitConverter.ToDouble(p, s))
                        Case &H6E : Return If(l = 4, CDec(BitConverter.ToInt32(p, s)) / 10000D, MoneyOf(p, s))
                        Case &H6F
                            If l = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(p, s)).AddMinutes(BitConverter.ToUInt16(p, s + 2))
                            Return DateTimeOf(BitConverter.ToInt32(p, s), BitConverter.ToUInt32(p, s + 4))
                        Case Else
                            Dim g(15) As Byte : Array.Copy(p, s, g, 0, 16) : Return New Guid(g).ToString()
                    End Select
                Case &H6A, &H6C
                    o += 1
                    o += 1 ' precision
                    Dim scale = p(o) : o += 1
                    Dim l = p(o) : o += 1
                    If l = 0 Then Return DBNull.Value
                    Dim mag(l - 1) As Byte
                    Array.Copy(p, o + 1, mag, 0, l - 1)
                    Dim bi As New BigInteger(mag)
                    Dim d = CDec(bi.ToString()) / CDec(BigInteger.Pow(10, scale).ToString())
                    If p(o) = 0 Then d = -d
                    o += l
                    Return d
                Case &H28
                    Dim l = p(o) : o += 1
                    If l = 0 Then Return DBNull.Value
                    Dim days = p(o) Or (CInt(p(o + 1)) << 8) Or (CInt(p(o + 2)) << 16)
                    o += 3
                    Return New DateTime(1, 1, 1).AddDays(days)
                Case &H29, &H2A, &H2B
                    Dim scale = p(o) : o += 1
                    Dim l = p(o) : o += 1
                    If l = 0 Then Return DBNull.Value
                    Dim tl = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                    Dim ticks As Long = 0
                    For k = tl - 1 To 0 Step -1 : ticks = (ticks << 8) Or p(o + k) : Next
                    Dim ts = New TimeSpan(ticks * CLng(Math.Pow(10, 7 - scale)))
                    If tt = &H29 Then o += l : Return ts.ToString()
                    Dim days = p(o + tl) Or (CInt(p(o + tl + 1)) << 8) Or (CInt(p(o + tl + 2)) << 16)
                    o += l
                    Return New DateTime(1, 1, 1).AddDays(days).Add(ts)
                Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                    Dim maxl = BitConverter.ToUInt16(p, o) : o += 2
                    Dim isText = tt <> &HA5 AndAlso tt <> &HAD
                    If isText Then o += 5
                    Dim data As Byte()
                    If maxl = &HFFFF Then
                        data = ReadPlp(p, o)
                    Else
                        Dim l = BitConverter.ToUInt16(p, o) : o += 2
                        If l = &HFFFF Then
                            data = Nothing
                        Else
                            data = New Byte(l - 1) {} : Array.Copy(p, o, data, 0, l) : o += l
                        End If
                    End If
                    If data Is Nothing Then Return DBNull.Value
                    If Not isText Then Return data
                    Return If(tt = &HE7 OrElse tt = &HEF, Encoding.Unicode.GetString(data), Encoding.GetEncoding(1252).GetString(data))
                Case &H22, &H23, &H63
                    o += 4
                    If tt <> &H22 Then o += 5
                    Dim l = BitConverter.ToInt32(p, o) : o += 4
                    If l = -1 Then Return DBNull.Value
                    Dim data(l - 1) As Byte : Array.Copy(p, o, data, 0, l) : o += l
                    If tt = &H22 Then Return data
                    Return If(tt = &H63, Encoding.Unicode.GetString(data), Encoding.GetEncoding(1252).GetString(data))
                Case &HF1 ' xml
                    o += 1
                    Dim data = ReadPlp(p, o)
                    Return If(data Is Nothing, CObj(DBNull.Value), Encoding.Unicode.GetString(data))
            End Select
            Throw New NotSupportedException("parameter type 0x" & tt.ToString("X2"))
        End Function

        Private Shared Function ReadPlp(p As Byte(), ByRef o As Integer) As Byte()
            Dim total = BitConverter.ToUInt64(p, o) : o += 8
            If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
            Dim ms As New MemoryStream
            While True
                Dim cl = BitConverter.ToInt32(p, o) : o += 4
                If cl = 0 Then Exit While
                ms.Write(p, o, cl) : o += cl
            End While
            Return ms.ToArray()
        End Function

        Private Shared Function MoneyOf(p As Byte(), s As Integer) As Decimal
            Dim v = (CLng(BitConverter.ToInt32(p, s)) << 32) Or BitConverter.ToUInt32(p, s + 4)
            Return CDec(v) / 10000D
        End Function

        Private Shared Function DateTimeOf(days As Integer, ticks As UInteger) As DateTime
            Return New DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3))
        End Function

        ' ---------------------------------------------------------------- ISink: results
        Public Sub ResultSet(cols As List(Of Col), rows As List(Of Object()), browse As Boolean) Implements ISink.ResultSet
            Tok(&H81) : U16(cols.Count)
            For Each c In cols
                I32(0)
                Dim flags = 1 Or If(c.IsIdentity, &H10, 0) Or If(browse, If(c.BaseCol IsNot Nothing, 8, 0), 0) Or If(c.Hidden, &H2000, 0) Or If(c.IsKey, &H4000, 0)
                U16(flags)
                Select Case c.Kind
                    Case "i1" : B(&H26) : B(1)
                    Case "i2" : B(&H26) : B(2)
                    Case "i4" : B(&H26) : B(4)
                    Case "i8" : B(&H26) : B(8)
                    Case "bit" : B(&H68) : B(1)
                    Case "f4" : B(&H6D) : B(4)
                    Case "f8" : B(&H6D) : B(8)
                    Case "dt" : B(&H6F) : B(8)
                    Case "dec" : B(&H6C) : B(DecLen(c.Prec)) : B(c.Prec) : B(c.Scale)
                    Case "bin" : B(&HA5) : U16(If(c.Long_, &HFFFF, 8000))
                    Case Else : B(&HE7) : U16(If(c.Long_, &HFFFF, 8000)) : Bytes(Collation)
                End Select
                BVar(If(c.Name, ""))
            Next
            If browse Then
                Dim tables = cols.Where(Function(c) c.BaseTable IsNot Nothing).Select(Function(c) c.BaseTable).Distinct().ToList()
                Dim ms As New MemoryStream
                For Each tname In tables
                    ms.WriteByte(1)
                    ms.WriteByte(CByte(tname.Length And &HFF)) : ms.WriteByte(CByte(tname.Length >> 8))
                    Dim tb = Encoding.Unicode.GetBytes(tname) : ms.Write(tb, 0, tb.Length)
                Next
                Tok(&HA4) : U16(CInt(ms.Length)) : Bytes(ms.ToArray())
                ms = New MemoryStream
                For k = 0 To cols.Count - 1
                    Dim c = cols(k)
                    ms.WriteByte(CByte(k + 1))
                    ms.WriteByte(CByte(If(c.BaseTable Is Nothing, 0, tables.IndexOf(c.BaseTable) + 1)))
                    Dim diff = c.BaseCol IsNot Nothing AndAlso c.BaseCol <> c.Name
                    ms.WriteByte(CByte(If(c.BaseCol Is Nothing, 4, 0) Or If(c.IsKey, 8, 0) Or If(c.Hidden, &H10, 0) Or If(diff, &H20, 0)))
                    If diff Then
                        ms.WriteByte(CByte(c.BaseCol.Length))
                        Dim nb = Encoding.Unicode.GetBytes(c.BaseCol) : ms.Write(nb, 0, nb.Length)
                    End If
                Next
                Tok(&HA5) : U16(CInt(ms.Length)) : Bytes(ms.ToArray())
            End If
            For Each r In rows
                Tok(&HD1)
                For k = 0 To cols.Count - 1
                    WriteVal(cols(k), r(k))
                Next
            Next
        End Sub

        Private Shared Function DecLen(prec As Integer) As Integer
            Return If(prec <= 9, 5, If(prec <= 19, 9, If(prec <= 28, 13, 17)))
        End Function

        Private Sub WriteVal(c As Col, v As Object)
            Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
            Select Case c.Kind
                Case "i1", "i2", "i4", "i8", "bit", "f4", "f8", "dt"
                    If isNull Then B(0) : Return
                    Select Case c.Kind
                        Case "i1" : B(1) : B(CInt(v))
                        Case "i2" : B(2) : U16(CShort(v))
                        Case "i4" : B(4) : I32(CInt(v))
                        Case "i8" : B(8) : U64(CLng(v))
                        Case "bit" : B(1) : B(If(CBool(v), 1, 0))
                        Case "f4" : B(4) : Bytes(BitConverter.GetBytes(CSng(v)))
                        Case "f8" : B(8) : Bytes(BitConverter.GetBytes(CDbl(v)))
                        Case "dt"
                            Dim d = CDate(v)
                            Dim days = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays)
                            Dim ticks = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                            If ticks >= 25920000 Then days += 1 : ticks = 0
                            B(8) : I32(days) : I32(CInt(ticks))
                    End Select
                Case "dec"
                    If isNull Then B(0) : Return
                    Dim d = Math.Round(CDec(v), c.Scale)
                    Dim l = DecLen(c.Prec)
                    Dim bi = BigInteger.Abs(BigInteger.Parse(Math.Abs(d).ToString("F" & c.Scale, Globalization.CultureInfo.InvariantCulture).Replace(".", "")))
                    Dim mag = bi.ToByteArray()
                    Dim outb(l - 2) As Byte
                    Array.Copy(mag, outb, Math.Min(mag.Length, outb.Length))
                    B(l) : B(If(d < 0, 0, 1)) : Bytes(outb)
                Case "bin"
                    If isNull Then
                        If c.Long_ Then U64(-1) Else U16(&HFFFF)
                        Return
                    End If
                    Plp(c.Long_, CType(v, Byte()))
                Case Else
                    If isNull Then
                        If c.Long_ Then U64(-1) Else U16(&HFFFF)
                        Return
                    End If
                    Plp(c.Long_, Encoding.Unicode.GetBytes(Session.AsText(v)))
            End Select
        End Sub

        Private Sub Plp(isLong As Boolean, data As Byte())
            If isLong Then
                U64(data.Length)
                If data.Length > 0 Then I32(data.Length) : Bytes(data)
                I32(0)
            Else
                U16(data.Length) : Bytes(data)
            End If
        End Sub

        Public Sub Done(curCmd As Integer, count As Long) Implements ISink.Done
            FlushPend()
            PendTok = If(InRpc, &HFF, &HFD) : PendStatus = If(count < 0, 0, &H10) : PendCmd = curCmd : PendCount = Math.Max(count, 0)
        End Sub

        Public Sub Err(number As Integer, severity As Integer, state As Integer, msg As String) Implements ISink.Err
            If severity <= 10 Then Info(number, msg) : Return
            ' An error of severity 20 or more is sent like any other and the connection stays
            ' open, whereas SQL Server ends the connection on such errors.
            WriteErr(number, severity, state, msg)
            PendTok = If(InRpc, &HFF, &HFD) : PendStatus = 2 : PendCmd = 0 : PendCount = 0
        End Sub

        Public Sub InfoMsg(msg As String) Implements ISink.Info
            Info(0, msg)
        End Sub
    End Class
End Namespace
