' Stand-in for Microsoft SQL Server: entry point. "SqlServer" listens for TDS on 127.0.0.1:1433;
' "SqlServer --load file.sql ..." runs T-SQL scripts (GO-separated, catalog from a USE line or the file name) through the same code.
Imports System.Net
Imports System.Net.Sockets
Imports Npgsql

Public Module Program
    ' getdate() is the host's local time, as on SQL Server, so the session keeps this machine's time zone.
    Public PgConn As String = If(Environment.GetEnvironmentVariable("TDS_PG"), "Host=127.0.0.1;Port=5433;Username=postgres;Database=sqlserver;Timezone=" & TimeZoneInfo.Local.Id & ";Options=-c DateStyle=ISO,DMY")
    ' lower-case name -> spelling from the CREATE TABLE scripts (kept in public.tds_names)
    Public Names As New Dictionary(Of String, String)

    ' Compatibility objects for the T-SQL that PostgreSQL takes after the rewrite.
    Private ReadOnly Compat As String() = {
        "CREATE EXTENSION IF NOT EXISTS citext SCHEMA public",
        "CREATE SCHEMA IF NOT EXISTS pos_admin", "CREATE SCHEMA IF NOT EXISTS pos_admin_report", "CREATE SCHEMA IF NOT EXISTS printserver",
        "CREATE TABLE IF NOT EXISTS public.tds_names (lname text PRIMARY KEY, name text)",
        "CREATE OR REPLACE FUNCTION public.getdate() RETURNS timestamp LANGUAGE sql STABLE AS 'SELECT localtimestamp(3)'",
        "CREATE OR REPLACE FUNCTION public.isnull(anycompatible, anycompatible) RETURNS anycompatible LANGUAGE sql IMMUTABLE AS 'SELECT coalesce($1,$2)'",
        "CREATE OR REPLACE FUNCTION public.len(text) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT length(rtrim($1))'",
        "CREATE OR REPLACE FUNCTION public.year(timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT extract(year from $1)::int'",
        "CREATE OR REPLACE FUNCTION public.month(timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT extract(month from $1)::int'",
        "CREATE OR REPLACE FUNCTION public.day(timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT extract(day from $1)::int'",
        "CREATE OR REPLACE FUNCTION public.tsql_convert(timestamp, int) RETURNS text LANGUAGE sql IMMUTABLE AS $$SELECT to_char($1, CASE $2 WHEN 112 THEN 'YYYYMMDD' WHEN 103 THEN 'DD/MM/YYYY' WHEN 108 THEN 'HH24:MI:SS' WHEN 111 THEN 'YYYY/MM/DD' WHEN 101 THEN 'MM/DD/YYYY' WHEN 23 THEN 'YYYY-MM-DD' ELSE 'YYYY-MM-DD HH24:MI:SS' END)$$",
        "CREATE OR REPLACE FUNCTION public.tsql_convert(text, int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT $1'",
        "CREATE OR REPLACE FUNCTION public.tsql_convert(numeric, int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT $1::text'",
        "CREATE OR REPLACE FUNCTION public.tsql_todate(text, int) RETURNS timestamp LANGUAGE sql STABLE AS $$SELECT CASE $2 WHEN 103 THEN to_timestamp($1, 'DD/MM/YYYY HH24:MI:SS')::timestamp WHEN 112 THEN to_timestamp($1, 'YYYYMMDD')::timestamp ELSE $1::timestamp END$$",
        "CREATE OR REPLACE FUNCTION public.tsql_todate(timestamp, int) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT $1'",
        "CREATE OR REPLACE FUNCTION public.tsql_part(text) RETURNS text LANGUAGE sql IMMUTABLE AS $$SELECT CASE lower($1) WHEN 'yy' THEN 'year' WHEN 'yyyy' THEN 'year' WHEN 'mm' THEN 'month' WHEN 'm' THEN 'month' WHEN 'dd' THEN 'day' WHEN 'd' THEN 'day' WHEN 'dy' THEN 'doy' WHEN 'dayofyear' THEN 'doy' WHEN 'hh' THEN 'hour' WHEN 'mi' THEN 'minute' WHEN 'n' THEN 'minute' WHEN 'ss' THEN 'second' WHEN 's' THEN 'second' WHEN 'ms' THEN 'millisecond' WHEN 'wk' THEN 'week' WHEN 'ww' THEN 'week' WHEN 'dw' THEN 'dow' WHEN 'weekday' THEN 'dow' WHEN 'qq' THEN 'quarter' WHEN 'q' THEN 'quarter' ELSE lower($1) END$$",
        "CREATE OR REPLACE FUNCTION public.dateadd(text, numeric, timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$SELECT $3 + ($2::text || ' ' || replace(public.tsql_part($1), 'doy', 'day'))::interval$$",
        "CREATE OR REPLACE FUNCTION public.datepart(text, timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS $$SELECT CASE public.tsql_part($1) WHEN 'dow' THEN extract(dow from $2)::int + 1 ELSE date_part(public.tsql_part($1), $2)::int END$$",
        "CREATE OR REPLACE FUNCTION public.datediff(text, timestamp, timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS $$SELECT CASE public.tsql_part($1) WHEN 'year' THEN extract(year from $3) - extract(year from $2) WHEN 'month' THEN (extract(year from $3) - extract(year from $2)) * 12 + extract(month from $3) - extract(month from $2) WHEN 'day' THEN $3::date - $2::date WHEN 'hour' THEN extract(epoch from date_trunc('hour', $3) - date_trunc('hour', $2)) / 3600 WHEN 'minute' THEN extract(epoch from date_trunc('minute', $3) - date_trunc('minute', $2)) / 60 ELSE extract(epoch from date_trunc('second', $3) - date_trunc('second', $2)) END::int$$",
        "CREATE OR REPLACE FUNCTION public.tsql_concat(text, text) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT $1 || $2'",
        "CREATE OR REPLACE FUNCTION public.tsql_concat(citext, citext) RETURNS citext LANGUAGE sql IMMUTABLE AS 'SELECT ($1::text || $2::text)::citext'",
        "CREATE OR REPLACE FUNCTION public.tsql_add(text, int) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT $1::int + $2'",
        "CREATE OR REPLACE FUNCTION public.tsql_like(int, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::text LIKE $2'",
        "CREATE OR REPLACE FUNCTION public.tsql_notlike(int, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::text NOT LIKE $2'",
        "UPDATE pg_cast SET castcontext = 'a' WHERE castsource = 'int4'::regtype AND casttarget = 'bool'::regtype",
        "CREATE OPERATOR public.+ (LEFTARG = text, RIGHTARG = text, FUNCTION = public.tsql_concat)",
        "CREATE OPERATOR public.+ (LEFTARG = citext, RIGHTARG = citext, FUNCTION = public.tsql_concat)",
        "CREATE OPERATOR public.+ (LEFTARG = text, RIGHTARG = int, FUNCTION = public.tsql_add)",
        "CREATE OPERATOR public.~~ (LEFTARG = int, RIGHTARG = text, FUNCTION = public.tsql_like)",
        "CREATE OPERATOR public.!~~ (LEFTARG = int, RIGHTARG = text, FUNCTION = public.tsql_notlike)"}

    ''' <summary>
    ''' Two functions made here behave differently from SQL Server. With week or quarter, datediff
    ''' returns the difference in whole seconds here, while SQL Server counts the week or quarter
    ''' boundaries crossed. getdate keeps whole milliseconds here, while SQL Server's datetime
    ''' rounds to steps of .000, .003 or .007 seconds.
    ''' </summary>
    Public Function Setup() As NpgsqlConnection
        Dim c As New NpgsqlConnection(PgConn)
        c.Open()
        Dim all As New List(Of String)(Compat)
        ' text compared with a number compares numerically, as SQL Server converts the text ('' is 0)
        all.Add("CREATE OR REPLACE FUNCTION public.tsql_num(citext) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$SELECT CASE WHEN trim($1::text) = '' THEN 0 ELSE $1::text::numeric END$$")
        For Each op In {"=:eq", "<>:ne", "<:lt", ">:gt", "<=:le", ">=:ge"}
            Dim o = op.Split(":"c)
            all.Add("CREATE OR REPLACE FUNCTION public.tsql_" & o(1) & "(citext, numeric) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT public.tsql_num($1) " & o(0) & " $2'")
            all.Add("CREATE OR REPLACE FUNCTION public.tsql_" & o(1) & "(numeric, citext) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 " & o(0) & " public.tsql_num($2)'")
            all.Add("CREATE OPERATOR public." & o(0) & " (LEFTARG = citext, RIGHTARG = numeric, FUNCTION = public.tsql_" & o(1) & ")")
            all.Add("CREATE OPERATOR public." & o(0) & " (LEFTARG = numeric, RIGHTARG = citext, FUNCTION = public.tsql_" & o(1) & ")")
        Next
        For Each s In all
            Try
                Using cmd As New NpgsqlCommand(s, c) : cmd.ExecuteNonQuery() : End Using
            Catch ex As PostgresException When ex.SqlState = "42723" OrElse ex.SqlState = "42710" OrElse ex.SqlState = "23505"
            End Try
        Next
        LoadNames(c)
        Return c
    End Function

    Public Sub LoadNames(c As NpgsqlConnection)
        Using cmd As New NpgsqlCommand("SELECT lname, name FROM public.tds_names", c), r = cmd.ExecuteReader()
            SyncLock Names
                While r.Read() : Names(r.GetString(0)) = r.GetString(1) : End While
            End SyncLock
        End Using
    End Sub

    Function Main(args As String()) As Integer
        Setup().Dispose()
        If args.Length > 0 AndAlso args(0) = "--load" Then
            Dim bad = 0
            For Each f In args.Skip(1)
                Dim script = IO.File.ReadAllText(f)
                Dim cat = IO.Path.GetFileNameWithoutExtension(f).ToLowerInvariant()
                cat = If(Catalogs.Where(Function(c) cat.StartsWith(c)).OrderByDescending(Function(c) c.Length).FirstOrDefault(), cat)
                Dim s As New Session(Nothing) With {.Cli = True}
                s.Open(cat)
                ' Only a line holding GO alone, with an optional semicolon, splits batches. A GO
                ' followed by a repeat count stays inside the batch text, whereas sqlcmd runs the
                ' batch that many times.
                For Each batch In Text.RegularExpressions.Regex.Split(script, "^\s*GO\s*;?\s*$", Text.RegularExpressions.RegexOptions.Multiline Or Text.RegularExpressions.RegexOptions.IgnoreCase)
                    If batch.Trim() <> "" Then s.RunBatch(batch, Nothing)
                Next
                bad += s.Errors
                Console.WriteLine(f & ": " & s.Errors & " error(s)")
            Next
            Return If(bad > 0, 1, 0)
        End If
        Dim l As New TcpListener(IPAddress.Parse(If(Environment.GetEnvironmentVariable("TDS_ADDR"), "127.0.0.1")), 1433)
        l.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:1433")
        While True
            Dim s As New Session(l.AcceptTcpClient())
            Dim th As New Threading.Thread(AddressOf s.Run) With {.IsBackground = True}
            th.Start()
        End While
        Return 0
    End Function
End Module
