' Stand-in for Microsoft SQL Server, the part that the ADODB stand-in (stubs/ADODB) and the
' System.Data.OleDb stand-in (stubs/OleDb) share. Statements go to PostgreSQL through Npgsql:
' this maps an OLE DB connection string to PostgreSQL, rewrites the T-SQL that no function of
' tsql.sql can give (TOP n, [names], ? parameters, @@IDENTITY, USE db, EXEC and CREATE PROCEDURE, CREATE and ALTER LOGIN, CONVERT, date part
' names, T-SQL type names and DDL, AS 'alias', ORDER BY 'alias', alias = x, a bare LIMIT, '' and a time alone as a
' datetime column's value), binds values, gives SQL Server's native error numbers, and names
' result columns as SQL Server would (PostgreSQL gives them in lower case).
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Npgsql
Imports NpgsqlTypes

Namespace SqlServerStandIn

    Public NotInheritable Class TSql
        Private Sub New()
        End Sub

        Private Const Opt As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Multiline
        ' PostgreSQL's reserved words: a [name] that is one stays quoted
        Private Const Reserved As String = " all analyse analyze and any array as asc asymmetric authorization binary both case cast check collate collation column concurrently constraint create cross current_catalog current_date current_role current_schema current_time current_timestamp current_user default deferrable desc distinct do else end except false fetch for foreign freeze from full grant group having ilike in initially inner intersect into is isnull join lateral leading left like limit localtime localtimestamp natural not notnull null offset on only or order outer overlaps placing primary references returning right select session_user similar some symmetric table tablesample then to trailing true union unique user using variadic verbose when where window with "

        ' Provider=sqloledb;Data Source=S;Initial Catalog=D;User ID=U;pwd=P: host S (this machine's
        ' names: 127.0.0.1), database D in lower case (none or master: postgres), port $PGPORT or 5432.
        ' Integrated Security / Trusted_Connection (SQL Server then ignores User ID and pwd) or no User ID:
        ' role $PGUSER (postgres), $PGPASSWORD.
        Public Shared Function ConnectionString(oleDbString As String) As String
            Dim host = "", db = "", user = "", pwd = "", timeout = "", trusted = False
            For Each part In oleDbString.Split(";"c)
                Dim i = part.IndexOf("="c)
                If i < 0 Then Continue For
                Dim v = part.Substring(i + 1).Trim()
                Select Case part.Substring(0, i).Trim().ToLowerInvariant()
                    Case "provider"
                        If Not v.ToLowerInvariant().StartsWith("sql") Then Throw New ArgumentException("Provider cannot be found. It may not be properly installed. (" & v & ")")
                    Case "data source", "server", "address", "addr"
                        host = v
                    Case "initial catalog", "database"
                        db = v
                    Case "user id", "uid", "user"
                        user = v
                    Case "password", "pwd"
                        pwd = v
                    Case "connect timeout", "connection timeout", "timeout"
                        timeout = v
                    Case "integrated security", "trusted_connection"
                        trusted = {"sspi", "true", "yes"}.Contains(v.ToLowerInvariant())
                End Select
            Next
            host = Regex.Replace(host, "^tcp:|[\\,].*$", "", RegexOptions.IgnoreCase)
            If host = "" OrElse host = "." OrElse host.Equals("(local)", StringComparison.OrdinalIgnoreCase) OrElse
               host.Equals("localhost", StringComparison.OrdinalIgnoreCase) OrElse
               host.Equals(Environment.MachineName, StringComparison.OrdinalIgnoreCase) Then host = "127.0.0.1"
            Dim b As New NpgsqlConnectionStringBuilder()
            b.Host = host
            b.Port = CInt(If(Environment.GetEnvironmentVariable("PGPORT"), "5432"))
            b.Database = If(db = "" OrElse db.Equals("master", StringComparison.OrdinalIgnoreCase), "postgres", db.ToLowerInvariant())
            If user = "" OrElse trusted Then
                b.Username = If(Environment.GetEnvironmentVariable("PGUSER"), "postgres")
                pwd = Environment.GetEnvironmentVariable("PGPASSWORD")
            Else
                b.Username = user
            End If
            If pwd <> "" Then b.Password = pwd
            b.SearchPath = "dbo,public,pg_catalog"
            If timeout <> "" Then b.Timeout = CInt(timeout)
            Return b.ConnectionString
        End Function

        Public Shared Function Open(oleDbString As String) As NpgsqlConnection
            Dim c As New NpgsqlConnection(ConnectionString(oleDbString))
            c.Open()
            Return c
        End Function

        ' A command for the T-SQL text sql with the values of its ? placeholders, on session conn.
        ' A leading USE db switches conn to that database.
        Public Shared Function Command(conn As NpgsqlConnection, sql As String, values As IList, timeout As Integer) As NpgsqlCommand
            Dim db As String = Nothing
            ' a batch that starts with a procedure's name, alone or with its values, runs it, as EXEC name does
            If Regex.IsMatch(sql, "^\s*[\w.\[\]]+([\s;]*$|\s+N?['?@])") AndAlso Not Regex.IsMatch(sql, "^\s*(COMMIT|ROLLBACK|BEGIN|END|CHECKPOINT|SHUTDOWN|RECONFIGURE|GO|WHILE|" & Stmts.Trim().Replace(" ", "|") & ")\b", RegexOptions.IgnoreCase) Then sql = "EXEC " & sql
            ' a time alone passed as text goes in as a literal, so that it meets a datetime column as SQL Server reads it
            Dim times As New Dictionary(Of Integer, String)
            For k = 0 To If(values Is Nothing, 0, values.Count) - 1
                If TypeOf values(k) Is String AndAlso Regex.IsMatch(CStr(values(k)), "^\s*\d{1,2}:\d{2}(:\d{2}(\.\d+)?)?(\s*[AP]M)?\s*$", RegexOptions.IgnoreCase) Then times(k + 1) = CStr(values(k))
            Next
            Dim text = Translate(sql, db, If(times.Count > 0 OrElse Regex.IsMatch(sql, "'(\s*\d{1,2}:\d{2}[^']*)?'|\d:\d{2}:\d{2}:\d{1,3}\s*([AP]M\s*)?'", RegexOptions.IgnoreCase), Dates(conn), Nothing), times)
            If db IsNot Nothing Then conn.ChangeDatabase(db)
            If Regex.IsMatch(sql, "\b(CREATE|ALTER)\s+(TABLE|VIEW|PROC|PROCEDURE)\b", Opt) Then
                Record(conn, Declared(Tokens(sql)))
                SyncLock datetimes
                    datetimes.Remove(conn.Host & ":" & conn.Port & "/" & conn.Database)
                End SyncLock
            End If
            Columns(conn, True)
            If text.Trim(" "c, ";"c, ControlChars.Cr, ControlChars.Lf, ControlChars.Tab) = "" Then text = "SELECT NULL WHERE FALSE"
            Dim cmd As New NpgsqlCommand(text, conn)
            If timeout > 0 Then cmd.CommandTimeout = timeout
            If values IsNot Nothing Then Bind(cmd, values)
            For Each k In times.Keys
                cmd.Parameters.RemoveAt("p" & k)
            Next
            Return cmd
        End Function

        ' Binds values to @p1, @p2, ... Text and whole numbers go untyped, so that the server reads them
        ' as the column or operand they meet wants (as SQL Server converts); the rest by their type.
        Public Shared Sub Bind(cmd As NpgsqlCommand, values As IList)
            For k = 0 To values.Count - 1
                Dim v = values(k), name = "p" & (k + 1)
                If v Is Nothing OrElse IsDBNull(v) Then
                    cmd.Parameters.Add(New NpgsqlParameter(name, NpgsqlDbType.Unknown) With {.Value = DBNull.Value})
                ElseIf TypeOf v Is Boolean OrElse TypeOf v Is DateTime OrElse TypeOf v Is Byte() OrElse TypeOf v Is Guid OrElse TypeOf v Is TimeSpan OrElse
                       ((TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal) AndAlso Math.Truncate(CDbl(v)) <> CDbl(v)) Then
                    cmd.Parameters.Add(New NpgsqlParameter(name, v))
                Else
                    cmd.Parameters.Add(New NpgsqlParameter(name, NpgsqlDbType.Unknown) With {.Value = Convert.ToString(v, CultureInfo.InvariantCulture)})
                End If
            Next
        End Sub

        ' SQL Server's number for an error: no database 4060, login failed 18456, no server 17, ...
        Public Shared Function NativeError(ex As Exception) As Integer
            Dim pg = TryCast(ex, PostgresException)
            If pg Is Nothing Then Return If(TypeOf ex Is NpgsqlException OrElse TypeOf ex Is Net.Sockets.SocketException OrElse TypeOf ex Is TimeoutException, 17, 0)
            Select Case pg.SqlState
                Case "3D000" : Return 4060
                Case "28000", "28P01" : Return 18456
                Case "42P01" : Return 208
                Case "42703" : Return 207
                Case "42601" : Return 102
                Case "23505" : Return 2627
                Case "23502" : Return 515
                Case "23503" : Return 547
                Case "22P02", "22007", "22008" : Return 245
                Case Else : Return 50000
            End Select
        End Function

        ' T-SQL to PostgreSQL. ? becomes @p1, @p2, ... (the nth, where times holds n, that literal time); a leading USE db
        ' is taken off into useDb. dates (see Dates) lets '', a time alone and hh:mm:ss:mmm meet a datetime column as in
        ' SQL Server (see Dated).
        Public Shared Function Translate(sql As String, ByRef useDb As String, Optional dates As Dictionary(Of String, List(Of String)) = Nothing, Optional times As Dictionary(Of Integer, String) = Nothing) As String
            ' CREATE LOGIN [name] WITH PASSWORD = 'p', ... (ALTER LOGIN too): the role "name", spelt as given, that logs in with p
            Dim login = Regex.Match(sql, "^\s*(CREATE|ALTER)\s+LOGIN\s+\[((?:[^\]]|\]\])*)\]\s+WITH\s+PASSWORD\s*=\s*('(?:[^']|'')*')", RegexOptions.IgnoreCase)
            If login.Success Then sql = login.Groups(1).Value & " ROLE """ & login.Groups(2).Value.Replace("]]", "]").Replace("""", """""") & """ LOGIN PASSWORD " & login.Groups(3).Value
            Dim lits As New List(Of String), sb As New StringBuilder(), n = 0, i = 0
            ' string literals are set aside, [names] made PostgreSQL's, comments dropped
            Do While i < sql.Length
                Dim c = sql(i), nx = If(i + 1 < sql.Length, sql(i + 1), ChrW(0))
                If c = "'"c OrElse c = """"c OrElse c = "["c Then
                    Dim q = If(c = "["c, "]"c, c), j = i + 1
                    Do While j < sql.Length
                        If sql(j) = q Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = q Then j += 1 Else Exit Do
                        End If
                        j += 1
                    Loop
                    Dim body = sql.Substring(i + 1, Math.Min(j, sql.Length) - i - 1)
                    If c = "["c Then
                        ' [Name]FROM and AS[Name] are two tokens there: a bare name run into a word is one here
                        Dim word = Function(x As Char) Char.IsLetterOrDigit(x) OrElse "_@#$".Contains(x)
                        If sb.Length > 0 AndAlso word(sb(sb.Length - 1)) Then sb.Append(" "c)
                        sb.Append(Ident(body.Replace("]]", "]")))
                        If j + 1 < sql.Length AndAlso word(sql(j + 1)) Then sb.Append(" "c)
                    Else
                        sb.Append(ChrW(1) & lits.Count & ChrW(2))
                        lits.Add(c & body & c)
                    End If
                    i = j + 1
                ElseIf c = "-"c AndAlso nx = "-"c Then
                    Do While i < sql.Length AndAlso sql(i) <> ControlChars.Lf : i += 1 : Loop
                ElseIf c = "/"c AndAlso nx = "*"c Then
                    Dim j = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                    i = If(j < 0, sql.Length, j + 2)
                    sb.Append(" "c)
                ElseIf c = "0"c AndAlso (nx = "x"c OrElse nx = "X"c) AndAlso (i = 0 OrElse Not (Char.IsLetterOrDigit(sql(i - 1)) OrElse sql(i - 1) = "_"c)) Then
                    ' a binary constant 0x... is PostgreSQL's bytea of those bytes
                    Dim j = i + 2
                    Do While j < sql.Length AndAlso Uri.IsHexDigit(sql(j)) : j += 1 : Loop
                    Dim hex = sql.Substring(i + 2, j - i - 2)
                    sb.Append(ChrW(1) & lits.Count & ChrW(2))
                    lits.Add("decode('" & If(hex.Length Mod 2 = 1, "0", "") & hex & "', 'hex')")
                    i = j
                ElseIf c = "?"c Then
                    n += 1
                    If times IsNot Nothing AndAlso times.ContainsKey(n) Then
                        sb.Append(ChrW(1) & lits.Count & ChrW(2))
                        lits.Add("'" & times(n) & "'")
                    Else
                        sb.Append("@p" & n)
                    End If
                    i += 1
                Else
                    sb.Append(c)
                    i += 1
                End If
            Loop
            Dim s = Regex.Replace(sb.ToString(), "\bN(?=\x01)", "", Opt)
            ' DECLARE @v type SELECT @v = COALESCE(@v + sep, '') + x FROM ... SELECT f(@v): f of the x joined by sep
            Dim lst = Regex.Match(s, "^\s*DECLARE\s+@(\w+)\s+(\w+(\s*\(\s*\d+\s*\))?)\s+SELECT\s+@\1\s*=\s*COALESCE\s*\(\s*@\1\s*\+\s*(\x01\d+\x02)\s*,\s*\x01\d+\x02\s*\)\s*\+\s*(.+?)\s+(FROM\s+.+)\s+SELECT\s+(.+?)[\s;]*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If lst.Success Then
                Dim joined = "CAST((SELECT string_agg(v, " & lst.Groups(4).Value & ") FROM (SELECT " & lst.Groups(5).Value & " AS v " & lst.Groups(6).Value & ") tsql_list) AS " & lst.Groups(2).Value & ")"
                s = "SELECT " & Regex.Replace(lst.Groups(7).Value, "@" & lst.Groups(1).Value & "\b", Function(m) joined, RegexOptions.IgnoreCase)
            End If
            ' x AS 'name' names a column as x AS [name] does; a bare LIMIT is a column (T-SQL has no such word)
            s = Regex.Replace(s, "\bAS\s+\x01(\d+)\x02", Function(m)
                                                             Dim a = lits(CInt(m.Groups(1).Value))
                                                             Return If(a(0) = "'"c, "AS " & Ident(a.Substring(1, a.Length - 2).Replace("''", "'")), m.Value)
                                                         End Function, Opt)
            ' ORDER BY 'name' sorts by the select-list column so named, as SQL Server takes it (PostgreSQL refuses a constant there)
            s = Regex.Replace(s, "(?<=\bORDER\s+BY\s+([^;()]*,\s*)?)\x01(\d+)\x02(?=\s*(ASC\b|DESC\b)?\s*([,);]|$))", Function(m)
                                                                                                                   Dim a = lits(CInt(m.Groups(2).Value)), id = Ident(a.Substring(1, a.Length - 2).Replace("''", "'"))
                                                                                                                   Return If(a(0) = "'"c AndAlso Regex.IsMatch(s, "\bAS\s+" & Regex.Escape(id) & "(?!\w)", Opt), id, m.Value)
                                                                                                               End Function, Opt)
            ' ORDER BY t.col after a UNION sorts by the first SELECT's item t.col [AS name], as SQL Server takes it
            ' (PostgreSQL sorts a union only by an output name or position)
            Dim uo = Regex.Match(s, "\bORDER\s+BY\b([^();]*)$", Opt), un = Regex.Match(s, "\bUNION\b", Opt)
            If uo.Success AndAlso un.Success AndAlso un.Index < uo.Index AndAlso s.Substring(0, un.Index).Split("("c).Length = s.Substring(0, un.Index).Split(")"c).Length Then
                Dim first = s.Substring(0, un.Index)
                s = s.Substring(0, uo.Groups(1).Index) & Regex.Replace(uo.Groups(1).Value, "(\w+)\.(\w+)", Function(m)
                                                                                                    Dim a = Regex.Match(first, "\b" & Regex.Escape(m.Value) & "\s+AS\s+(""[^""]*""|\w+)", Opt)
                                                                                                    Return If(a.Success, a.Groups(1).Value, m.Groups(2).Value)
                                                                                                End Function)
            End If
            s = Regex.Replace(s, """[^""]*""|\bLIMIT\b", Function(m) If(m.Value(0) = """"c, m.Value, """limit"""), Opt)
            ' a number run into a word (SYSID=12AND ...) ends before it, as SQL Server reads it
            s = Regex.Replace(s, "(?<![\w.""])(\d+(\.\d+)?)(?=[A-Za-z_])", "$1 ")
            ' name = x in a select list -> x AS name
            Dim eqs = Regex.Matches(s, "(?<=[\s,])(""[^""]*""|\w+)\s*=(?![=<>])", Opt)
            For k = eqs.Count - 1 To 0 Step -1
                Dim m = eqs(k), e = m.Index + m.Length, depth = 0, kw = ""
                For Each t As Match In Regex.Matches(s.Substring(0, m.Index), "[()]|\b(SELECT|SET|WHERE|ON|AND|OR|WHEN|HAVING|FROM|JOIN|VALUES|IF|WHILE|UPDATE|DECLARE)\b", RegexOptions.IgnoreCase Or RegexOptions.RightToLeft)
                    depth += If(t.Value = ")", 1, If(t.Value = "(", -1, 0))
                    kw = If(depth < 0 OrElse (depth = 0 AndAlso t.Value.Length > 1), t.Value, "")
                    If kw <> "" Then Exit For
                Next
                If Not kw.Equals("SELECT", StringComparison.OrdinalIgnoreCase) Then Continue For
                depth = 0
                For Each t As Match In Regex.Matches(s.Substring(e), "[(),;]|\b(FROM|INTO|WHERE|UNION|EXCEPT|INTERSECT|ORDER|GROUP)\b|$", RegexOptions.IgnoreCase)
                    If t.Value = "(" Then depth += 1
                    If t.Value = ")" Then depth -= 1
                    If depth < 0 OrElse (depth = 0 AndAlso t.Value <> "(" AndAlso t.Value <> ")") Then
                        s = s.Substring(0, m.Index) & s.Substring(e, t.Index).Trim() & " AS " & m.Groups(1).Value & " " & s.Substring(e + t.Index)
                        Exit For
                    End If
                Next
            Next
            s = Regex.Replace(s, "@@(\w+)", Function(m) "tsql_" & m.Groups(1).Value.ToLowerInvariant() & "()")
            s = Regex.Replace(s, "(^|;)\s*SET\s+(ANSI_\w+|QUOTED_IDENTIFIER|NOCOUNT|ARITHABORT|XACT_ABORT|CONCAT_NULL_YIELDS_NULL|NUMERIC_ROUNDABORT|IDENTITY_INSERT\s+\S+)\s+(ON|OFF)\b\s*;?", "$1", Opt)
            Dim use = Regex.Match(s, "^\s*USE\s+([^\s;]+)\s*;?", RegexOptions.IgnoreCase)
            If use.Success Then
                useDb = use.Groups(1).Value.Trim(""""c).ToLowerInvariant()
                s = s.Substring(use.Length)
            End If
            s = Regex.Replace(s, "^\s*EXEC(UTE)?\s+([\w.""]+)\s*(.*?)[\s;]*$", "SELECT * FROM $2($3)", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            s = Regex.Replace(s, "\bINSERT\s+(?!INTO\b)(?=[\w.""]+\s*(\(|VALUES\b|SELECT\b))", "INSERT INTO ", Opt)
            s = Regex.Replace(s, "\bDELETE\s+(?!FROM\b)(?=[\w.""]+\s*(WHERE\b|;|$))", "DELETE FROM ", Opt)
            s = Regex.Replace(s, "\b(DATEDIFF|DATEADD|DATEPART|DATENAME)\s*\(\s*([A-Za-z]+)\s*,", "$1('$2',", Opt)
            ' CONVERT(type, x[, style]) -> CAST(x AS type), the innermost first
            Dim ms = Regex.Matches(s, "\bCONVERT\s*\(", Opt)
            For k = ms.Count - 1 To 0 Step -1
                Dim e As Integer, a = Args(s, ms(k).Index + ms(k).Length, e)
                If a.Count < 2 Then Continue For
                Dim x = If(a.Count > 2, "tsql_style(" & a(1) & ", " & a(2) & ")", a(1))
                ' (a char with no length is 30 long there, 1 long in PostgreSQL)
                Dim type = If(Regex.IsMatch(a(0), "^\s*n?char\s*$", Opt), "char(30)", a(0))
                s = s.Substring(0, ms(k).Index) & "CAST(" & x & " AS " & type & ")" & s.Substring(Math.Min(e + 1, s.Length))
            Next
            ' types
            s = Regex.Replace(s, "\bn?varchar\s*\(\s*max\s*\)", "text", Opt)
            s = Regex.Replace(s, "\bvarbinary\b(\s*\(\s*(max|\d+)\s*\))?", "bytea", Opt)
            s = Regex.Replace(s, "\bnvarchar\b", "varchar", Opt)
            s = Regex.Replace(s, "\bnchar\b", "char", Opt)
            s = Regex.Replace(s, "\bntext\b", "text", Opt)
            s = Regex.Replace(s, "\bAS\s+bit\b", "AS boolean", Opt)
            ' DDL: IDENTITY, text without regard to case, SQL Server's storage options
            If Regex.IsMatch(s, "\b(CREATE|ALTER)\s+TABLE\b", Opt) Then
                s = Regex.Replace(s, "\b(numeric|decimal)\s*\(\s*\d+\s*(,\s*0\s*)?\)(?=\s+IDENTITY\b)", "bigint", Opt)
                s = Regex.Replace(s, "\bIDENTITY\s*\(\s*(-?\d+)\s*,\s*(-?\d+)\s*\)", "GENERATED BY DEFAULT AS IDENTITY (START WITH $1 INCREMENT BY $2)", Opt)
                s = Regex.Replace(s, "\bIDENTITY\b(?!\s*\()", "GENERATED BY DEFAULT AS IDENTITY", Opt)
                s = Regex.Replace(s, "\bbit\b(?=\s*([,)]|$|NULL\b|NOT\b|DEFAULT\b|CONSTRAINT\b))", "boolean", Opt)
                s = Regex.Replace(s, "\b(varchar|char|text|character varying|character)\b(\s*\(\s*\d+\s*\))?(?=\s*([,)]|$|NULL\b|NOT\b|DEFAULT\b|COLLATE\b|PRIMARY\b|UNIQUE\b|CONSTRAINT\b))", "citext", Opt)
                s = Regex.Replace(s, "\b(NON)?CLUSTERED\b|\bCOLLATE\s+\w+|\bWITH\s*\(\s*PAD_INDEX[^)]*\)|\b(TEXTIMAGE_)?ON\s+""primary""", "", Opt)
                s = Regex.Replace(s, "\b(PRIMARY\s+KEY|UNIQUE)\s*\(([^()]*)\)", Function(m) m.Groups(1).Value & " (" & Regex.Replace(m.Groups(2).Value, "\s+(ASC|DESC)\b", "", Opt) & ")", Opt)
                s = Regex.Replace(s, "\bALTER\s+TABLE\s+(\S+)\s+ADD\s+(CONSTRAINT\s+\S+\s+)?DEFAULT\s+(.+?)\s+FOR\s+(\S+)", "ALTER TABLE $1 ALTER COLUMN $4 SET DEFAULT $3", Opt)
            End If
            ' SELECT TOP n ... -> SELECT ... LIMIT n, at the end of that SELECT
            ms = Regex.Matches(s, "\bSELECT(\s+DISTINCT)?\s+TOP\s*(\(\s*(\d+)\s*\)\s*|(\d+)\s+)(PERCENT\b)?", Opt)
            For k = ms.Count - 1 To 0 Step -1
                Dim m = ms(k), rest = s.Substring(m.Index + m.Length), e = 0, depth = 0
                Do While e < rest.Length
                    If rest(e) = "("c Then
                        depth += 1
                    ElseIf rest(e) = ")"c Then
                        If depth = 0 Then Exit Do
                        depth -= 1
                    ElseIf rest(e) = ";"c AndAlso depth = 0 Then
                        Exit Do
                    End If
                    e += 1
                Loop
                Dim limit = If(m.Groups(5).Success, "", " LIMIT " & m.Groups(3).Value & m.Groups(4).Value & " ")
                s = s.Substring(0, m.Index) & "SELECT" & m.Groups(1).Value & " " & rest.Substring(0, e) & limit & rest.Substring(e)
            Next
            ' T-SQL runs statements one after another without ";"
            ms = Regex.Matches(s, "\b(INSERT|UPDATE|DELETE)\b", Opt)
            For k = ms.Count - 1 To 0 Step -1
                Dim before = s.Substring(0, ms(k).Index)
                If before.Split("("c).Length <> before.Split(")"c).Length OrElse before.Trim() = "" OrElse before.Split(""""c).Length Mod 2 = 0 OrElse
                   Regex.IsMatch(before, "(\b(ON|FOR|AFTER|BEFORE|OF|OR|INSTEAD|GRANT|REVOKE)|[,(;])\s*$", RegexOptions.IgnoreCase) Then Continue For
                s = before & "; " & s.Substring(ms(k).Index)
            Next
            ' CREATE PROCEDURE name @a type, ... AS SELECT ...: tsql_procedure (tsql.sql) makes it a function
            ' name(type, ...) returning the SELECT's rows, @a being $1 there (bit is passed as 0 or 1)
            Dim proc = Regex.Match(s, "^\s*CREATE\s+PROC(EDURE)?\s+([\w.""]+)\s*\(?(.*?)\)?\s*\bAS\b(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If proc.Success Then
                Dim body = proc.Groups(4).Value, types As New List(Of String)
                For Each p As Match In Regex.Matches(proc.Groups(3).Value, "@(\w+)\s+(\w+(\s*\([\d,\s]*\))?)")
                    types.Add("'" & Regex.Replace(p.Groups(2).Value, "^bit$", "integer", RegexOptions.IgnoreCase) & "'")
                    body = Regex.Replace(body, "@" & p.Groups(1).Value & "\b", "$$" & types.Count, RegexOptions.IgnoreCase)
                Next
                s = "SELECT tsql_procedure('" & proc.Groups(2).Value.Replace("'", "''") & "', ARRAY[" & String.Join(", ", types) & "]::text[], $tsql$" & body & "$tsql$)"
            End If
            s = Objects(s)
            If dates IsNot Nothing Then Dated(s, lits, dates)
            Return Regex.Replace(s, "\x01(\d+)\x02", Function(m) lits(CInt(m.Groups(1).Value)))
        End Function

        ' The objects of SQL Server that PostgreSQL keeps otherwise, in s as the rewrites above leave it.
        ' INFORMATION_SCHEMA.TABLES is read from sys.information_schema_tables (tsql.sql: the tables named as
        ' their DDL spelt them, compared without regard to case). CREATE TRIGGER name ON table {AFTER | FOR}
        ' INSERT | UPDATE | DELETE AS body becomes a PL/pgSQL function name() and a trigger of that name on
        ' table that runs it once a statement, the statement's rows being the tables inserted and deleted. In
        ' body DECLARE @v [AS] type makes a variable ("@v"), SELECT @v = x, ... [FROM ...] and SET @v = x set
        ' it, IF x takes the next statement or BEGIN ... END block, and INSERT runs as it is. DROP TRIGGER
        ' name drops that function, and so the trigger.
        Private Shared Function Objects(s As String) As String
            s = Regex.Replace(s, "\bINFORMATION_SCHEMA\s*\.\s*TABLES\b", "sys.information_schema_tables", Opt)
            s = Regex.Replace(s, "\bDROP\s+TRIGGER\s+([\w.""]+)", "DROP FUNCTION $1() CASCADE", Opt)
            ' (a trigger's INSERT AS and DELETE AS may have met the rewrites above of INSERT t and DELETE t)
            Dim m = Regex.Match(s, "^\s*CREATE\s+TRIGGER\s+([\w.""]+)\s+ON\s+([\w.""]+)\s+(AFTER|FOR)\s+(INSERT|UPDATE|DELETE)\s+((INTO|FROM)\s+)?AS\b(.*?)[\s;]*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not m.Success Then Return s
            ' what pattern finds in text outside brackets and "names"
            Dim outside = Function(text As String, pattern As String)
                              Dim r As New List(Of Match), depth = 0
                              For Each t As Match In Regex.Matches(text, """[^""]*""|[()]|" & pattern, RegexOptions.IgnoreCase)
                                  depth += If(t.Value = "(", 1, If(t.Value = ")", -1, 0))
                                  If depth = 0 AndAlso t.Value <> ")" AndAlso t.Value(0) <> """"c Then r.Add(t)
                              Next
                              Return r
                          End Function
            Dim vars = Function(text As String) Regex.Replace(text, "@(\w+)", Function(v) """@" & v.Groups(1).Value.ToLowerInvariant() & """")
            ' the statements one by one (T-SQL needs no ";" between them; the rewrites above may have put one)
            Dim body = m.Groups(7).Value, parts As New List(Of String), start = 0
            For Each t In outside(body, "\b(DECLARE|SELECT|SET|IF|BEGIN|END|INSERT)\b|;")
                If body.Substring(start, t.Index - start).Trim() <> "" Then parts.Add(body.Substring(start, t.Index - start).Trim())
                start = t.Index + If(t.Value = ";", 1, 0)
            Next
            If body.Substring(start).Trim() <> "" Then parts.Add(body.Substring(start).Trim())
            Dim decls As New StringBuilder(), k = 0, nl = ControlChars.Lf
            Dim stmt As Func(Of String) = Nothing
            stmt = Function()
                       Dim p = parts(k), w = Regex.Match(p, "^\w+").Value.ToUpperInvariant(), r = ""
                       k += 1
                       If w = "DECLARE" Then
                           decls.Append(Regex.Replace(vars(p), "^DECLARE\s+(""@\w+"")\s+(AS\s+)?", "$1 ", RegexOptions.IgnoreCase) & ";" & nl)
                       ElseIf w = "BEGIN" Then
                           Do While k < parts.Count AndAlso Not parts(k).Equals("END", StringComparison.OrdinalIgnoreCase)
                               r &= stmt()
                           Loop
                           k += 1
                       ElseIf w = "IF" Then
                           r = "IF " & vars(p.Substring(2).Trim()) & " THEN" & nl & stmt() & "END IF;" & nl
                       ElseIf w = "SET" Then
                           r = Regex.Replace(vars(p), "^SET\s+(""@\w+"")\s*=", "$1 :=", RegexOptions.IgnoreCase) & ";" & nl
                       ElseIf w = "SELECT" AndAlso Regex.IsMatch(p, "^SELECT\s+@\w+\s*=", RegexOptions.IgnoreCase) Then
                           ' SELECT @a = x, @b = y [FROM ...] -> SELECT x, y INTO "@a", "@b" [FROM ...]
                           Dim list = p.Substring(6), from = outside(list, "\bFROM\b"), into As New List(Of String), values As New List(Of String), e = 0
                           If from.Count > 0 Then list = list.Substring(0, from(0).Index)
                           For Each item In Args(list & ")", 0, e)
                               Dim a = Regex.Match(item, "^(@\w+)\s*=(.*)$", RegexOptions.Singleline)
                               into.Add(vars(a.Groups(1).Value))
                               values.Add(vars(a.Groups(2).Value.Trim()))
                           Next
                           r = "SELECT " & String.Join(", ", values) & " INTO " & String.Join(", ", into) & " " & vars(p.Substring(6 + list.Length)) & ";" & nl
                       Else
                           r = vars(p) & ";" & nl
                       End If
                       Return r
                   End Function
            Dim code As New StringBuilder()
            Do While k < parts.Count
                code.Append(stmt())
            Loop
            Dim name = m.Groups(1).Value, ev = m.Groups(4).Value.ToUpperInvariant()
            Dim rows = If(ev = "INSERT", "NEW TABLE AS inserted", If(ev = "DELETE", "OLD TABLE AS deleted", "NEW TABLE AS inserted OLD TABLE AS deleted"))
            Return "CREATE FUNCTION " & name & "() RETURNS trigger LANGUAGE plpgsql AS $tsql$" & nl & "DECLARE" & nl & decls.ToString() & "BEGIN" & nl & code.ToString() &
                   "RETURN NULL;" & nl & "END $tsql$;" & nl & "CREATE TRIGGER " & Regex.Replace(name, "^.*\.", "") & " AFTER " & ev & " ON " & m.Groups(2).Value &
                   " REFERENCING " & rows & " FOR EACH STATEMENT EXECUTE FUNCTION " & name & "()"
        End Function

        ' SQL Server reads '' as 1900-01-01, a time alone as that time on 1900-01-01 and hh:mm:ss:mmm (a colon
        ' before the milliseconds) as hh:mm:ss.mmm where it meets a datetime; PostgreSQL takes none of them.
        ' Such a literal (of lits, set aside in s) becomes that whole datetime in
        ' col = '...' (<>, <, >, <=, >= too) and as the value of col in INSERT INTO t [(cols)] VALUES (...) or
        ' SELECT ..., where col is a datetime column of a table that s names; '' meeting a whole-number column
        ' (listed as #col) is 0 there, as is '' AS col in a UNION for such a column or a bit one (?col).
        Private Shared Sub Dated(s As String, lits As List(Of String), dates As Dictionary(Of String, List(Of String)))
            Dim fix = Sub(v As String, whole As Boolean)
                          Dim m = Regex.Match(v, "^\s*\x01(\d+)\x02\s*$")
                          If Not m.Success Then Return
                          Dim k = CInt(m.Groups(1).Value)
                          lits(k) = Regex.Replace(lits(k), "(\d:\d{2}:\d{2}):(\d{1,3})(?=\s*([AP]M\s*)?'$)", Function(x) x.Groups(1).Value & "." & x.Groups(2).Value.PadLeft(3, "0"c), RegexOptions.IgnoreCase)
                          Dim t = Regex.Match(lits(k), "^'(\s*\d{1,2}:\d{2}(:\d{2}(\.\d+)?)?(\s*[AP]M)?\s*)?'$", RegexOptions.IgnoreCase)
                          If whole Then
                              If lits(k) = "''" Then lits(k) = "0"
                          ElseIf t.Success Then
                              lits(k) = ("'1900-01-01 " & t.Groups(1).Value.Trim()).Trim() & "'"
                          End If
                      End Sub
            Dim cols As New HashSet(Of String), c As List(Of String) = Nothing
            For Each w As Match In Regex.Matches(s, "\w+")
                If dates.TryGetValue(w.Value.ToLowerInvariant(), c) Then cols.UnionWith(c)
            Next
            For Each m As Match In Regex.Matches(s, "(\w+)""?\s*(=|<>|!=|<=|>=|<|>)\s*(\x01\d+\x02)")
                Dim col = m.Groups(1).Value.ToLowerInvariant()
                If cols.Contains(col) OrElse cols.Contains("#" & col) Then fix(m.Groups(3).Value, cols.Contains("#" & col))
            Next
            ' '' AS col in a UNION, col a bit or whole-number column: the union takes the column's type, where '' is 0
            If Regex.IsMatch(s, "\bUNION\b", Opt) Then
                For Each m As Match In Regex.Matches(s, "(\x01\d+\x02)\s+AS\s+""?(\w+)", Opt)
                    Dim col = m.Groups(2).Value.ToLowerInvariant(), k = CInt(m.Groups(1).Value.Trim(ChrW(1), ChrW(2)))
                    If lits(k) = "''" AndAlso (cols.Contains("?" & col) OrElse cols.Contains("#" & col)) Then lits(k) = If(cols.Contains("?" & col), "false", "0")
                Next
            End If
            For Each m As Match In Regex.Matches(s, "\bINSERT\s+INTO\s+([\w""]+\.)*""?(\w+)""?\s*(\(([^()]*)\))?\s*(VALUES\s*\(|SELECT\b)", Opt)
                If Not dates.TryGetValue(m.Groups(2).Value.ToLowerInvariant(), c) Then Continue For
                Dim e As Integer, vals = Args(s, m.Index + m.Length, e)
                Dim names = If(m.Groups(3).Success, New List(Of String)(m.Groups(4).Value.Split(","c)).ConvertAll(Function(x) x.Trim().Trim(""""c).ToLowerInvariant()), c)
                For i = 0 To Math.Min(names.Count, vals.Count) - 1
                    Dim col = names(i).TrimStart("#"c)
                    If col <> "" AndAlso (c.Contains(col) OrElse c.Contains("#" & col)) Then fix(vals(i), c.Contains("#" & col))
                Next
            Next
        End Sub

        ' table -> its columns in order, a datetime column by name, a whole-number one as #name, a bit one as ?name and any other as
        ' "" (for Dated), read from
        ' the catalog views of tsql.sql when first needed, again after a CREATE or ALTER TABLE
        Private Shared ReadOnly datetimes As New Dictionary(Of String, Dictionary(Of String, List(Of String)))
        Private Shared Function Dates(conn As NpgsqlConnection) As Dictionary(Of String, List(Of String))
            Dim key = conn.Host & ":" & conn.Port & "/" & conn.Database, d As Dictionary(Of String, List(Of String)) = Nothing
            SyncLock datetimes
                If datetimes.TryGetValue(key, d) Then Return d
            End SyncLock
            d = New Dictionary(Of String, List(Of String))
            Try
                Using c As New NpgsqlCommand("SELECT lower(o.name)::text, CASE WHEN c.xtype = 61 THEN lower(c.name)::text WHEN c.xtype IN (48, 52, 56, 127) THEN '#' || lower(c.name) WHEN c.xtype = 104 THEN '?' || lower(c.name) ELSE '' END FROM sys.sysobjects o JOIN sys.syscolumns c ON c.id = o.id ORDER BY o.id, c.colid", conn), r = c.ExecuteReader()
                    Do While r.Read()
                        If Not d.ContainsKey(r.GetString(0)) Then d(r.GetString(0)) = New List(Of String)
                        d(r.GetString(0)).Add(r.GetString(1))
                    Loop
                End Using
            Catch ex As PostgresException
                Return d
            End Try
            SyncLock datetimes
                datetimes(key) = d
            End SyncLock
            Return d
        End Function

        ' Result column names. PostgreSQL gives them in lower case, SQL Server as the statement spells them
        ' (an alias or column in the select list), else as the table's DDL did. The DDL spellings are kept in
        ' sys.tsql_columns (tbl, col, spelling), which Command() writes when CREATE TABLE, ALTER TABLE ...
        ' ADD or CREATE VIEW passes, and reads once per database into spellings: table -> column -> spelling
        ' (in lower case; under "" each column's first spelling in any table).
        Private Shared ReadOnly spellings As New Dictionary(Of String, Dictionary(Of String, Dictionary(Of String, String)))
        Private Const Stmts As String = " SELECT INSERT UPDATE DELETE CREATE ALTER DROP EXEC EXECUTE IF SET USE GO PRINT DECLARE RETURN "
        Private Const Ends As String = " FROM INTO WHERE UNION EXCEPT INTERSECT ORDER GROUP HAVING OPTION FOR" & Stmts

        ' the names SQL Server gives the result columns of T-SQL text sql that PostgreSQL named pg
        Public Shared Function Names(conn As NpgsqlConnection, sql As String, pg As String()) As String()
            Dim t = Tokens(sql), d = Columns(conn, False), k = t.FindIndex(Function(x) x.Equals("SELECT", StringComparison.OrdinalIgnoreCase))
            Dim named = t.ConvertAll(AddressOf Name), sel = If(k < 0, New List(Of String), Items(t, k + 1, Ends).ConvertAll(AddressOf Output))
            Dim star = sel.IndexOf("*"), tail = sel.Count - 1 - sel.LastIndexOf("*"), r(pg.Length - 1) As String
            For i = 0 To pg.Length - 1
                Dim p = pg(i).ToLowerInvariant(), j = If(star < 0 OrElse i < star, i, If(pg.Length - i <= tail, sel.Count - pg.Length + i, -1))
                If j >= 0 AndAlso j < sel.Count AndAlso String.Equals(sel(j), p, StringComparison.OrdinalIgnoreCase) Then r(i) = sel(j)
                For Each x In named
                    If r(i) Is Nothing AndAlso x IsNot Nothing AndAlso d.ContainsKey(x.ToLowerInvariant()) Then d(x.ToLowerInvariant()).TryGetValue(p, r(i))
                Next
                If r(i) Is Nothing Then r(i) = named.Find(Function(x) String.Equals(x, p, StringComparison.OrdinalIgnoreCase))
                If r(i) Is Nothing AndAlso Not d("").TryGetValue(p, r(i)) Then r(i) = pg(i)
            Next
            Return r
        End Function

        ' the spellings of conn's database, read from sys.tsql_columns the first time (load: conn is free)
        Private Shared Function Columns(conn As NpgsqlConnection, load As Boolean) As Dictionary(Of String, Dictionary(Of String, String))
            Dim key = conn.Host & ":" & conn.Port & "/" & conn.Database, d As Dictionary(Of String, Dictionary(Of String, String)) = Nothing
            SyncLock spellings
                If spellings.TryGetValue(key, d) Then Return d
            End SyncLock
            d = New Dictionary(Of String, Dictionary(Of String, String)) From {{"", New Dictionary(Of String, String)}}
            If Not load Then Return d
            Try
                Using c As New NpgsqlCommand("SELECT tbl, col, spelling FROM sys.tsql_columns ORDER BY tbl, col", conn), r = c.ExecuteReader()
                    Do While r.Read()
                        Add(d, r.GetString(0), r.GetString(1), r.GetString(2))
                    Loop
                End Using
            Catch ex As PostgresException
            End Try
            SyncLock spellings
                spellings(key) = d
            End SyncLock
            Return d
        End Function

        Private Shared Sub Add(d As Dictionary(Of String, Dictionary(Of String, String)), table As String, col As String, spelling As String)
            If Not d.ContainsKey(table) Then d(table) = New Dictionary(Of String, String)
            d(table)(col) = spelling
            If Not d("").ContainsKey(col) Then d("")(col) = spelling
        End Sub

        ' keeps the spellings cols ({table, column}) in sys.tsql_columns and in spellings
        Private Shared Sub Record(conn As NpgsqlConnection, cols As List(Of String()))
            Dim seen As New Dictionary(Of String, String())
            For Each c In cols
                seen(c(0).ToLowerInvariant() & ControlChars.Tab & c(1).ToLowerInvariant()) = {c(0).ToLowerInvariant(), c(1).ToLowerInvariant(), If(c(1) = "", c(0), c(1))}
            Next
            If seen.Count = 0 Then Return
            Dim d = Columns(conn, True), v As New List(Of String())(seen.Values)
            Try
                Using c As New NpgsqlCommand("INSERT INTO sys.tsql_columns SELECT * FROM unnest(@p1::text[], @p2::text[], @p3::text[]) ON CONFLICT (tbl, col) DO UPDATE SET spelling = excluded.spelling", conn)
                    For i = 0 To 2
                        Dim n = i
                        c.Parameters.AddWithValue("p" & (n + 1), v.ConvertAll(Function(x) x(n)).ToArray())
                    Next
                    c.ExecuteNonQuery()
                End Using
                v.ForEach(Sub(x) Add(d, x(0), x(1), x(2)))
            Catch ex As PostgresException
            End Try
        End Sub

        ' {table, column} of the columns that a CREATE TABLE, ALTER TABLE ... ADD or CREATE VIEW in t names,
        ' and {table, ""} for the spelling of the table itself (sysobjects gives it)
        Private Shared Function Declared(t As List(Of String)) As List(Of String())
            Dim r As New List(Of String())
            For k = 0 To t.Count - 4
                Dim verb = t(k).ToUpperInvariant(), what = t(k + 1).ToUpperInvariant(), j = k + 2
                If (verb <> "CREATE" AndAlso verb <> "ALTER") OrElse (what <> "TABLE" AndAlso what <> "VIEW" AndAlso what <> "PROC" AndAlso what <> "PROCEDURE") Then Continue For
                Do While j + 2 < t.Count AndAlso t(j + 1) = "."
                    j += 2
                Loop
                Dim table = Name(t(j)), cols As New List(Of String)
                If table Is Nothing OrElse table.StartsWith("#") OrElse j + 2 >= t.Count Then Continue For
                Dim nx = t(j + 1).ToUpperInvariant()
                Dim sel = t.FindIndex(j, Function(x) x.Equals("AS", StringComparison.OrdinalIgnoreCase))
                If what = "VIEW" AndAlso nx = "AS" AndAlso t(j + 2).ToUpperInvariant() = "SELECT" Then
                    cols = Items(t, j + 3, Ends).ConvertAll(AddressOf Output)
                ElseIf what.StartsWith("PROC") AndAlso sel > 0 AndAlso sel + 1 < t.Count AndAlso t(sel + 1).ToUpperInvariant() = "SELECT" Then
                    cols = Items(t, sel + 2, Ends).ConvertAll(AddressOf Output)
                ElseIf what = "TABLE" AndAlso ((verb = "CREATE" AndAlso nx = "(") OrElse (verb = "ALTER" AndAlso nx = "ADD")) Then
                    cols = Items(t, j + 2, If(verb = "CREATE", "", Stmts)).ConvertAll(Function(c) If(c.Count = 0 OrElse " CONSTRAINT PRIMARY UNIQUE FOREIGN CHECK INDEX ".Contains(" " & c(0).ToUpperInvariant() & " "), Nothing, Name(c(0))))
                End If
                For Each c In cols
                    If c IsNot Nothing AndAlso c <> "*" Then r.Add({table, c})
                Next
                If cols.Count > 0 Then r.Add({table, ""})
            Next
            Return r
        End Function

        ' T-SQL's tokens without its comments: 'text', [name], "name", words and single marks
        Private Shared Function Tokens(sql As String) As List(Of String)
            Dim r As New List(Of String)
            For Each m As Match In Regex.Matches(sql, "'(?:[^']|'')*'|""(?:[^""]|"""")*""|\[(?:[^\]]|\]\])*\]|--[^\n]*|/\*.*?(?:\*/|$)|[\w@#$]+|\S", RegexOptions.Singleline)
                If Not m.Value.StartsWith("--") AndAlso Not m.Value.StartsWith("/*") Then r.Add(m.Value)
            Next
            Return r
        End Function

        ' the name a token gives, Nothing if it gives none
        Private Shared Function Name(t As String) As String
            If t.Length > 1 AndAlso t(0) = "["c Then Return t.Substring(1, t.Length - 2).Replace("]]", "]")
            If t.Length > 1 AndAlso t(0) = """"c Then Return t.Substring(1, t.Length - 2).Replace("""""", """")
            Return If(Regex.IsMatch(t, "^[A-Za-z_#][\w@#$]*$"), t, Nothing)
        End Function

        ' the name a select-list item gives its column: its last name (alias or column), or * for all of a table's
        Private Shared Function Output(item As List(Of String)) As String
            If item.Count = 0 Then Return Nothing
            If item.Count > 2 AndAlso item(1) = "=" Then Return Name(item(0))
            If item.Count > 2 AndAlso item(item.Count - 1)(0) = "'"c AndAlso item(item.Count - 2).Equals("AS", StringComparison.OrdinalIgnoreCase) Then Return item(item.Count - 1).Substring(1, item(item.Count - 1).Length - 2).Replace("''", "'")
            Return If(item(item.Count - 1) = "*", "*", Name(item(item.Count - 1)))
        End Function

        ' the comma-separated items of tokens from k on, up to the ")" that closes them, ";" or a word of ends
        Private Shared Function Items(t As List(Of String), k As Integer, ends As String) As List(Of List(Of String))
            Dim r As New List(Of List(Of String)) From {New List(Of String)}
            Dim depth = 0
            For i = k To t.Count - 1
                Dim x = t(i)
                If x = "(" Then depth += 1
                If x = ")" Then depth -= 1
                If depth < 0 OrElse (depth = 0 AndAlso (x = ";" OrElse ends.Contains(" " & x.ToUpperInvariant() & " "))) Then Exit For
                If depth = 0 AndAlso x = "," Then r.Add(New List(Of String)) Else r(r.Count - 1).Add(x)
            Next
            Return r
        End Function

        ' [name]: as it is where PostgreSQL takes it bare (it folds it to lower case), else quoted in lower case
        Private Shared Function Ident(name As String) As String
            If Regex.IsMatch(name, "^[A-Za-z_][A-Za-z0-9_]*$") AndAlso Not Reserved.Contains(" " & name.ToLowerInvariant() & " ") Then Return name
            Return """" & name.ToLowerInvariant().Replace("""", """""") & """"
        End Function

        ' the arguments of a call whose "(" ends at start; e is set to its ")"
        Private Shared Function Args(s As String, start As Integer, ByRef e As Integer) As List(Of String)
            Dim r As New List(Of String), depth = 0, from = start
            e = start
            Do While e < s.Length
                Dim c = s(e)
                If c = "("c Then
                    depth += 1
                ElseIf c = ")"c AndAlso depth > 0 Then
                    depth -= 1
                ElseIf (c = ")"c OrElse c = ","c) AndAlso depth = 0 Then
                    r.Add(s.Substring(from, e - from).Trim())
                    from = e + 1
                    If c = ")"c Then Exit Do
                End If
                e += 1
            Loop
            Return r
        End Function
    End Class

End Namespace
