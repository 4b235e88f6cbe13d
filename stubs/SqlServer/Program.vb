' Stands in for Microsoft SQL Server: the database server the POS (ModuleFun's Cnn, through
' System.Data.SqlClient) and the web-service stand-in talk to. It listens for TDS on 127.0.0.1 (port from
' the settings in SqlServer.exe.config, 1433 by default), accepts the login named there, translates each
' T-SQL batch to PostgreSQL and runs it on a local PostgreSQL server (through Npgsql), and answers with
' typed result sets, row counts and errors as SQL Server would.
'
' Command lines (mono out/SqlServer.exe ...):
'   (no arguments)                 serve TDS until killed (stubs/SqlServer/start.sh starts it in the background)
'   --load <database> <folder>     create <database> afresh on PostgreSQL and run the folder's *.sql files
'                                  in file-name order, batches separated by lines holding only GO
'                                  e.g. mono out/SqlServer.exe --load VelraTec 002_POSVelraTec/Database
' A database answers to its own name (case ignored), to the names in the DatabaseAliases setting and to
' its name with a "25" added (the POS passes DsnName to the web service and DsnName without "25" here).
Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Npgsql

Namespace SqlServerStandIn

    Public Module Program
        Public Trace As Boolean
        Public LogErrors As Boolean = True
        Private ReadOnly LogLock As New Object

        Public Function Setting(key As String) As String
            Dim v = ConfigurationManager.AppSettings(key)
            If v Is Nothing Then
                Select Case key
                    Case "TdsPort" : Return "1433"
                    Case "PgPort" : Return "5433"
                    Case "PgUser" : Return "postgres"
                    Case Else : Return ""
                End Select
            End If
            Return v
        End Function

        Public Sub Log(msg As String)
            SyncLock LogLock
                Console.WriteLine(DateTime.Now.ToString("HH:mm:ss.fff") & " " & msg)
            End SyncLock
        End Sub

        Public Function PgConnString(db As String) As String
            Dim s = "Host=127.0.0.1;Port=" & Setting("PgPort") & ";Username=" & Setting("PgUser") & ";Database=" & db &
                    ";Timeout=15;Command Timeout=0;Enlist=false"
            If Setting("PgPassword") <> "" Then s &= ";Password=" & Setting("PgPassword")
            Return s
        End Function

        Function Main(args As String()) As Integer
            Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
            Trace = Setting("Trace").ToLowerInvariant() = "true" OrElse Environment.GetEnvironmentVariable("SQLSERVER_TRACE") = "1"
            If args.Length = 3 AndAlso args(0) = "--load" Then Return Load(args(1), args(2))
            If args.Length > 0 Then
                Console.Error.WriteLine("usage: SqlServer.exe [--load <database> <folder>]")
                Return 2
            End If
            Dim listener As New TcpListener(IPAddress.Parse("127.0.0.1"), CInt(Setting("TdsPort")))
            listener.Start()
            Log("SQL Server stand-in listening on 127.0.0.1:" & Setting("TdsPort") & ", PostgreSQL on port " & Setting("PgPort"))
            While True
                Dim c = listener.AcceptTcpClient()
                Dim th As New Thread(Sub()
                                         Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
                                         Call New TdsConn(c).Run()
                                     End Sub)
                th.IsBackground = True
                th.Start()
            End While
            Return 0
        End Function

        ' ------------------------------------------------------------------ databases
        ''' <summary>The PostgreSQL database a catalog name means, or Nothing.</summary>
        Public Function ResolveDb(name As String) As String
            Dim n = name.Trim().Trim("["c, "]"c)
            For Each pair In Setting("DatabaseAliases").Split(";"c)
                Dim kv = pair.Split("="c)
                If kv.Length = 2 AndAlso kv(0).Trim().Equals(n, StringComparison.OrdinalIgnoreCase) Then n = kv(1).Trim()
            Next
            ' After the DatabaseAliases setting may have swapped the name, the lower-cased name is
            ' tried, then the same name with every "25" in it removed. SQL Server resolves a
            ' catalog name only to the database that has that name, with no aliases and no
            ' rewriting.
            For Each cand In {n.ToLowerInvariant(), n.ToLowerInvariant().Replace("25", "")}
                If DbExists(cand) Then Return cand
            Next
            Return Nothing
        End Function

        Private Function DbExists(db As String) As Boolean
            Using c As New NpgsqlConnection(PgConnString("postgres"))
                c.Open()
                Using cmd As New NpgsqlCommand("SELECT 1 FROM pg_database WHERE datname = @d", c)
                    cmd.Parameters.AddWithValue("d", db)
                    Return cmd.ExecuteScalar() IsNot Nothing
                End Using
            End Using
        End Function

        Private ReadOnly TypeCache As New Dictionary(Of String, TSql.ColTypes)
        Private ReadOnly NameCache As New Dictionary(Of String, Dictionary(Of String, String))
        Private ReadOnly ProcCache As New Dictionary(Of String, Dictionary(Of String, ProcDef))

        ''' <summary>Column types of the database's tables (for '' into typed columns), cached until DDL runs.</summary>
        Public Function Types(db As String, pg As NpgsqlConnection) As TSql.ColTypes
            SyncLock TypeCache
                Dim r As TSql.ColTypes = Nothing
                If TypeCache.TryGetValue(db, r) Then Return r
            End SyncLock
            Dim ct As New TSql.ColTypes, mixed As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Using cmd As New NpgsqlCommand("SELECT c.table_name, c.column_name, c.data_type FROM information_schema.columns c JOIN information_schema.tables t ON t.table_name = c.table_name AND t.table_schema = c.table_schema WHERE c.table_schema = 'public' AND t.table_type = 'BASE TABLE'", pg)
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        Dim k As String
                        Select Case rd.GetString(2)
                            Case "integer", "bigint", "smallint" : k = "n"
                            Case "numeric", "double precision", "real" : k = "x"
                            Case "timestamp without time zone", "date" : k = "d"
                            Case "boolean" : k = "b"
                            Case Else : k = "s"
                        End Select
                        Dim tbl = rd.GetString(0), col = rd.GetString(1)
                        If Not ct.ByTable.ContainsKey(tbl) Then ct.ByTable(tbl) = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                        ct.ByTable(tbl)(col) = k
                        Dim old As String = Nothing
                        If ct.ByName.TryGetValue(col, old) AndAlso old <> k Then mixed.Add(col)
                        ct.ByName(col) = k
                    End While
                End Using
            End Using
            For Each m In mixed : ct.ByName(m) = "" : Next
            Using cmd As New NpgsqlCommand("SELECT tc.table_name, k.column_name FROM information_schema.table_constraints tc JOIN information_schema.key_column_usage k ON k.constraint_name = tc.constraint_name AND k.table_schema = tc.table_schema WHERE tc.constraint_type = 'PRIMARY KEY' AND tc.table_schema = 'public' ORDER BY tc.table_name, k.ordinal_position", pg)
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        If Not ct.Pk.ContainsKey(rd.GetString(0)) Then ct.Pk(rd.GetString(0)) = New List(Of String)
                        ct.Pk(rd.GetString(0)).Add(rd.GetString(1))
                    End While
                End Using
            End Using
            SyncLock TypeCache
                TypeCache(db) = ct
            End SyncLock
            Return ct
        End Function

        Private ReadOnly Generations As New Dictionary(Of String, String)

        ''' <summary>True when the database was made anew (by --load) since it was last seen: caches go.</summary>
        Public Function NewGeneration(db As String, citextOid As Object) As Boolean
            Dim g = If(citextOid, "").ToString()
            SyncLock Generations
                Dim old As String = Nothing
                If Generations.TryGetValue(db, old) AndAlso old = g Then Return False
                Generations(db) = g
                If old Is Nothing Then Return False
            End SyncLock
            ForgetTypes(db) : ForgetProcs(db)
            SyncLock NameCache
                NameCache.Remove(db)
            End SyncLock
            Return True
        End Function

        Public Sub ForgetTypes(db As String)
            SyncLock TypeCache
                TypeCache.Remove(db)
            End SyncLock
        End Sub

        ''' <summary>Lower-case name -> the spelling of the schema files (result column names keep it).</summary>
        Public Function Names(db As String, pg As NpgsqlConnection) As Dictionary(Of String, String)
            SyncLock NameCache
                Dim r As Dictionary(Of String, String) = Nothing
                If NameCache.TryGetValue(db, r) Then Return r
            End SyncLock
            Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Using cmd As New NpgsqlCommand("SELECT lname, name FROM _tsql_names", pg)
                Using rd = cmd.ExecuteReader()
                    While rd.Read() : d(rd.GetString(0)) = rd.GetString(1) : End While
                End Using
            End Using
            SyncLock NameCache
                NameCache(db) = d
            End SyncLock
            Return d
        End Function

        Public Function GetProc(db As String, pg As NpgsqlConnection, name As String) As ProcDef
            SyncLock ProcCache
                Dim m As Dictionary(Of String, ProcDef) = Nothing, p As ProcDef = Nothing
                If ProcCache.TryGetValue(db, m) AndAlso m.TryGetValue(name, p) Then Return p
            End SyncLock
            Dim ps As String = Nothing, body As String = Nothing
            Using cmd As New NpgsqlCommand("SELECT params, body FROM _tsql_procs WHERE name = @n", pg)
                cmd.Parameters.AddWithValue("n", name)
                Using rd = cmd.ExecuteReader()
                    If Not rd.Read() Then Return Nothing
                    ps = rd.GetString(0) : body = rd.GetString(1)
                End Using
            End Using
            Dim def = New Session(Nothing).ParseProc(ps, body)
            SyncLock ProcCache
                If Not ProcCache.ContainsKey(db) Then ProcCache(db) = New Dictionary(Of String, ProcDef)(StringComparer.OrdinalIgnoreCase)
                ProcCache(db)(name) = def
            End SyncLock
            Return def
        End Function

        Public Sub ForgetProcs(db As String)
            SyncLock ProcCache
                ProcCache.Remove(db)
            End SyncLock
        End Sub

        ' ------------------------------------------------------------------ --load
        ''' <summary>What every database gets first: citext, T-SQL's functions and "+" on strings, the conversions
        ''' T-SQL makes when a string is stored into a number or date column, and the stand-in's own tables.</summary>
        Private Const Setup As String = "
CREATE EXTENSION IF NOT EXISTS citext;
CREATE FUNCTION getdate() RETURNS timestamp(3) LANGUAGE sql STABLE AS $$SELECT date_trunc('second', localtimestamp) + round(round((extract(microseconds FROM localtimestamp)::numeric % 1000000) * 0.0003) * 10 / 3) * interval '1 millisecond'$$;
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);
CREATE FUNCTION round(double precision, integer) RETURNS double precision LANGUAGE sql IMMUTABLE AS 'SELECT round($1::numeric, $2)::double precision';
CREATE FUNCTION tsql_int(text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN trim($1) = '' THEN 0 ELSE trim($1)::varchar::integer END$$;
CREATE FUNCTION tsql_bigint(text) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN trim($1) = '' THEN 0 ELSE trim($1)::varchar::bigint END$$;
CREATE FUNCTION tsql_smallint(text) RETURNS smallint LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN trim($1) = '' THEN 0 ELSE trim($1)::varchar::smallint END$$;
CREATE FUNCTION tsql_ts(text) RETURNS timestamp LANGUAGE sql STABLE AS $$SELECT CASE WHEN trim($1) = '' THEN timestamp '1900-01-01' ELSE $1::varchar::timestamp END$$;
CREATE FUNCTION tsql_date(text) RETURNS date LANGUAGE sql STABLE AS $$SELECT CASE WHEN trim($1) = '' THEN date '1900-01-01' ELSE $1::varchar::date END$$;
CREATE CAST (text AS integer) WITH FUNCTION tsql_int(text) AS ASSIGNMENT;
CREATE CAST (text AS bigint) WITH FUNCTION tsql_bigint(text) AS ASSIGNMENT;
CREATE CAST (text AS smallint) WITH FUNCTION tsql_smallint(text) AS ASSIGNMENT;
CREATE CAST (text AS timestamp) WITH FUNCTION tsql_ts(text) AS ASSIGNMENT;
CREATE CAST (text AS date) WITH FUNCTION tsql_date(text) AS ASSIGNMENT;
CREATE CAST (text AS numeric) WITH INOUT AS ASSIGNMENT;
CREATE CAST (text AS double precision) WITH INOUT AS ASSIGNMENT;
CREATE CAST (text AS boolean) WITH INOUT AS ASSIGNMENT;
CREATE CAST (citext AS integer) WITH INOUT AS ASSIGNMENT;
CREATE CAST (citext AS numeric) WITH INOUT AS ASSIGNMENT;
CREATE CAST (citext AS timestamp) WITH INOUT AS ASSIGNMENT;
UPDATE pg_cast SET castcontext = 'a' WHERE castsource = 'integer'::regtype AND casttarget = 'boolean'::regtype;
CREATE FUNCTION tsql_booleq(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 = ($2 <> 0)';
CREATE FUNCTION tsql_boolne(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 <> ($2 <> 0)';
CREATE OPERATOR = (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql_booleq);
CREATE OPERATOR <> (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql_boolne);
CREATE FUNCTION tsql_num(text) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN trim($1) = '' THEN 0 ELSE trim($1)::varchar::numeric END$$;
DO $$ DECLARE s text; n text; o text; f text; i int := 0; BEGIN
  -- a string compared with a number is compared as a number, as T-SQL converts the string
  FOREACH s IN ARRAY ARRAY['text', 'citext'] LOOP FOREACH n IN ARRAY ARRAY['integer', 'bigint', 'numeric'] LOOP
    FOREACH o IN ARRAY ARRAY['=', '<>', '<', '>', '<=', '>='] LOOP
      i := i + 1; f := 'tsql_cmp' || i;
      EXECUTE format('CREATE FUNCTION %s(%s, %s) RETURNS boolean LANGUAGE sql IMMUTABLE AS ''SELECT tsql_num($1::text) %s $2''', f, s, n, o);
      EXECUTE format('CREATE OPERATOR %s (LEFTARG = %s, RIGHTARG = %s, FUNCTION = %s)', o, s, n, f);
      EXECUTE format('CREATE FUNCTION %sr(%s, %s) RETURNS boolean LANGUAGE sql IMMUTABLE AS ''SELECT $1 %s tsql_num($2::text)''', f, n, s, o);
      EXECUTE format('CREATE OPERATOR %s (LEFTARG = %s, RIGHTARG = %s, FUNCTION = %sr)', o, n, s, f);
    END LOOP; END LOOP; END LOOP; END $$;
CREATE TABLE _tsql_procs (name citext PRIMARY KEY, params text NOT NULL, body text NOT NULL);
CREATE TABLE _tsql_names (lname text PRIMARY KEY, name text NOT NULL);
"

        Private Class LoadSink
            Implements ISink
            Public Where As String, Errors As Integer
            Public Sub ResultSet(cols As List(Of Col), rows As List(Of Object()), browse As Boolean) Implements ISink.ResultSet
            End Sub
            Public Sub Done(curCmd As Integer, count As Long) Implements ISink.Done
            End Sub
            Public Sub Err(number As Integer, severity As Integer, state As Integer, msg As String) Implements ISink.Err
                If severity <= 10 Then Return
                Errors += 1
                Console.Error.WriteLine(Where & ": error " & number & ": " & msg)
            End Sub
            Public Sub Info(msg As String) Implements ISink.Info
            End Sub
        End Class

        Private Function Load(db As String, folder As String) As Integer
            Dim pgDb = db.ToLowerInvariant()
            Using c As New NpgsqlConnection(PgConnString("postgres"))
                c.Open()
                For Each q In {"DROP DATABASE IF EXISTS """ & pgDb & """ WITH (FORCE)", "CREATE DATABASE """ & pgDb & """ TEMPLATE template0 ENCODING 'UTF8'"}
                    Using cmd As New NpgsqlCommand(q, c) : cmd.ExecuteNonQuery() : End Using
                Next
            End Using
            Dim sink As New LoadSink
            Dim s As New Session(sink)
            s.Open(pgDb)
            Using cmd As New NpgsqlCommand(Setup, s.Pg) : cmd.ExecuteNonQuery() : End Using
            Dim spell As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim files = Directory.GetFiles(folder, "*.sql").OrderBy(Function(f) Path.GetFileName(f), StringComparer.Ordinal).ToList()
            Dim batches = 0
            For Each f In files
                Dim text = File.ReadAllText(f)
                Dim parts = Regex.Split(text, "^[ \t]*GO[ \t]*\r?$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                Dim n = 0
                For Each b In parts
                    n += 1
                    If b.Trim() = "" Then Continue For
                    For Each t In TSql.Tokenize(b)
                        If (t.Kind = TK.Word AndAlso Not t.Text.StartsWith("@")) OrElse t.Kind = TK.Quoted Then
                            If Not spell.ContainsKey(t.Text) Then spell(t.Text) = t.Text
                        End If
                    Next
                    Dim line = text.Substring(0, Math.Max(0, text.IndexOf(b, StringComparison.Ordinal))).Count(Function(ch) ch = vbLf(0)) + 1
                    sink.Where = Path.GetFileName(f) & " batch " & n & " (line " & line & ")"
                    s.RunBatch(b, Nothing)
                    batches += 1
                Next
            Next
            ' identity columns continue after the rows the files gave them
            Dim idents As New List(Of String())
            Using cmd As New NpgsqlCommand("SELECT table_name, column_name FROM information_schema.columns WHERE table_schema='public' AND is_identity='YES'", s.Pg)
                Using rd = cmd.ExecuteReader()
                    While rd.Read() : idents.Add(New String() {rd.GetString(0), rd.GetString(1)}) : End While
                End Using
            End Using
            For Each id In idents
                Using cmd As New NpgsqlCommand("SELECT setval(pg_get_serial_sequence('""" & id(0) & """','" & id(1) & "'), COALESCE(MAX(""" & id(1) & """),0)+1, false) FROM """ & id(0) & """", s.Pg)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            Using tr = s.Pg.BeginTransaction()
                For Each kv In spell
                    Using cmd As New NpgsqlCommand("INSERT INTO _tsql_names(lname, name) VALUES (@l, @n) ON CONFLICT DO NOTHING", s.Pg)
                        cmd.Parameters.AddWithValue("l", kv.Key.ToLowerInvariant()) : cmd.Parameters.AddWithValue("n", kv.Value)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                tr.Commit()
            End Using
            s.Close()
            Console.WriteLine("loaded " & files.Count & " file(s), " & batches & " batch(es) into " & pgDb & "; " & sink.Errors & " error(s)")
            Return If(sink.Errors = 0, 0, 1)
        End Function
    End Module
End Namespace
