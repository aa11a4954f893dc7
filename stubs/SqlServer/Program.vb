' This program stands in for SQL Server for MelneRen's runs and tests. SQL Server cannot be had
' on this machine, so it listens on 127.0.0.1, speaks as much TDS as System.Data.SqlClient needs
' (Tds.vb), translates each T-SQL statement for PostgreSQL (Translator.vb) and hands it to
' PostgreSQL through Npgsql. Every answer comes from PostgreSQL.
'
' At start it drops and recreates the PostgreSQL database, runs src/Database/*.sql and then the
' *.sql of this folder (sample data) through the same translator, prints a ready line and serves.
'
' Settings: port from the first argument (or "--port N") or MELNEREN_SQL_PORT, else 1433;
' PostgreSQL from MELNEREN_PG (an Npgsql connection string without Database), else
' Host=127.0.0.1;Port=5432;Username=postgres;Password=postgres. The database is valdalor.

Imports System.Net
Imports System.Net.Sockets

Module Program

    Public PgConnectionString As String

    Function Main(args As String()) As Integer
        Dim port = 1433
        Dim portText = Environment.GetEnvironmentVariable("MELNEREN_SQL_PORT")
        For i = 0 To args.Length - 1
            If args(i) = "--port" AndAlso i + 1 < args.Length Then portText = args(i + 1)
            If Integer.TryParse(args(i), Nothing) Then portText = args(i)
        Next
        If Not String.IsNullOrEmpty(portText) Then port = Integer.Parse(portText)

        Dim pgBase = Environment.GetEnvironmentVariable("MELNEREN_PG")
        If String.IsNullOrEmpty(pgBase) Then pgBase = "Host=127.0.0.1;Port=5432;Username=postgres;Password=postgres"
        Dim dbName = "valdalor"

        Try
            BuildDatabase(pgBase, dbName, ScriptFolders())
        Catch ex As Exception
            Console.Error.WriteLine("Could not build the database: " & ex.Message)
            Return 1
        End Try

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        Try
            listener.Start()
        Catch ex As SocketException
            Console.Error.WriteLine("Cannot listen on 127.0.0.1:" & port & ": " & ex.Message)
            Return 1
        End Try
        Console.WriteLine("SQL Server stand-in ready on 127.0.0.1:" & port & " (PostgreSQL database " & dbName & ")")
        Do
            Dim client = listener.AcceptTcpClient()
            Dim session As New TdsSession(client)
            Dim t As New Thread(AddressOf session.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Function

    ' src/Database, then this folder, both found from the repository root above the program.
    Private Function ScriptFolders() As List(Of String)
        Dim dir = New DirectoryInfo(AppContext.BaseDirectory)
        While dir IsNot Nothing AndAlso Not File.Exists(Path.Combine(dir.FullName, "stubs", "SqlServer", "SqlServer.vbproj"))
            dir = dir.Parent
        End While
        If dir Is Nothing Then dir = New DirectoryInfo(Directory.GetCurrentDirectory())
        Return New List(Of String) From {Path.Combine(dir.FullName, "src", "Database"), Path.Combine(dir.FullName, "stubs", "SqlServer")}
    End Function

    ' Helpers that the translated statements call (see Translator.vb).
    Private ReadOnly Prelude As String() = {
        "CREATE COLLATION ci (provider = icu, locale = 'und-u-ks-level2', deterministic = false)",
        "UPDATE pg_cast SET castcontext = 'a' WHERE castsource = 'integer'::regtype AND casttarget = 'boolean'::regtype",
        "CREATE FUNCTION getdate() RETURNS timestamp(3) LANGUAGE sql STABLE AS 'SELECT localtimestamp(3)'",
        "CREATE FUNCTION tsql_concat(text, text) RETURNS text LANGUAGE sql IMMUTABLE STRICT AS 'SELECT $1 || $2'",
        "CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = tsql_concat)",
        "CREATE FUNCTION tsql_add_days(timestamp, integer) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT $1 + $2 * interval ''1 day'''",
        "CREATE OPERATOR + (LEFTARG = timestamp, RIGHTARG = integer, FUNCTION = tsql_add_days)",
        "CREATE FUNCTION tsql_sub_days(timestamp, integer) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT $1 - $2 * interval ''1 day'''",
        "CREATE OPERATOR - (LEFTARG = timestamp, RIGHTARG = integer, FUNCTION = tsql_sub_days)",
        "CREATE FUNCTION datediff(part text, a timestamp, b timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT (CASE part " &
            "WHEN 'year' THEN date_part('year', b) - date_part('year', a) " &
            "WHEN 'quarter' THEN (date_part('year', b) - date_part('year', a)) * 4 + date_part('quarter', b) - date_part('quarter', a) " &
            "WHEN 'month' THEN (date_part('year', b) - date_part('year', a)) * 12 + date_part('month', b) - date_part('month', a) " &
            "WHEN 'week' THEN (date_trunc('week', b + interval '1 day')::date - date_trunc('week', a + interval '1 day')::date) / 7 " &
            "WHEN 'day' THEN b::date - a::date " &
            "ELSE round(extract(epoch FROM date_trunc(part, b) - date_trunc(part, a)) * " &
            "CASE part WHEN 'hour' THEN 1 / 3600.0 WHEN 'minute' THEN 1 / 60.0 WHEN 'second' THEN 1 ELSE 1000 END) END)::integer $$",
        "CREATE FUNCTION dateadd(part text, n double precision, x timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$ SELECT CASE part " &
            "WHEN 'quarter' THEN x + trunc(n) * interval '3 months' ELSE x + trunc(n) * ('1 ' || part)::interval END $$",
        "CREATE FUNCTION tsql_varchar(x timestamp, n integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT left(to_char(x, 'Mon') || ' ' || " &
            "lpad(extract(day FROM x)::integer::text, 2) || ' ' || to_char(x, 'YYYY') || ' ' || lpad(to_char(x, 'FMHH12'), 2) || ':' || to_char(x, 'MIAM'), n) $$",
        "CREATE FUNCTION tsql_varchar(x text, n integer) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT left(x, n)'",
        "CREATE FUNCTION tsql_varchar(x anyelement, n integer) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT left(x::text, n)'",
        "CREATE PROCEDURE tsql_identity_sync(tbl text) LANGUAGE plpgsql AS $$ DECLARE c record; m bigint; BEGIN " &
            "FOR c IN SELECT table_name, column_name FROM information_schema.columns WHERE table_schema = 'public' AND is_identity = 'YES' " &
            "AND (tbl IS NULL OR table_name = lower(tbl)) LOOP " &
            "EXECUTE format('SELECT max(%I) FROM %I', c.column_name, c.table_name) INTO m; " &
            "IF m IS NOT NULL THEN PERFORM setval(pg_get_serial_sequence(quote_ident(c.table_name), c.column_name), m); END IF; " &
            "END LOOP; END $$"
    }

    Private Sub Exec(c As NpgsqlConnection, sql As String)
        Using cmd As New NpgsqlCommand(sql, c)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub BuildDatabase(pgBase As String, dbName As String, folders As List(Of String))
        Using c As New NpgsqlConnection(pgBase & ";Database=postgres;Pooling=false")
            c.Open()
            ' The database is dropped and rebuilt from the scripts on every start, so rows written
            ' in an earlier run are gone; a SQL Server database keeps them.
            Exec(c, "DROP DATABASE IF EXISTS " & dbName & " WITH (FORCE)")
            Exec(c, "CREATE DATABASE " & dbName & " TEMPLATE template0 ENCODING 'UTF8'")
            Exec(c, "ALTER DATABASE " & dbName & " SET datestyle = 'ISO, MDY'")
            Exec(c, "ALTER DATABASE " & dbName & " SET timezone = '" & TimeZoneInfo.Local.Id.Replace("'", "") & "'")
        End Using
        PgConnectionString = pgBase & ";Database=" & dbName
        Using c As New NpgsqlConnection(PgConnectionString)
            c.Open()
            For Each s In Prelude
                Exec(c, s)
            Next
            Dim runner As New SqlRunner(c)
            Dim failed = 0
            For Each folder In folders
                If Not Directory.Exists(folder) Then
                    Console.WriteLine("(no folder " & folder & ")")
                    Continue For
                End If
                For Each file In Directory.GetFiles(folder, "*.sql").OrderBy(Function(f) Path.GetFileName(f), StringComparer.Ordinal)
                    ' A GO line that carries a repeat count, which sqlcmd accepts, does not match
                    ' this pattern, so it stays inside the batch.
                    Dim batches = Regex.Split(IO.File.ReadAllText(file), "^[ \t]*GO[ \t]*\r?$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                    Dim errors = 0
                    For Each batch In batches
                        runner.Run(Nothing, batch, New Dictionary(Of String, TdsParam)(StringComparer.OrdinalIgnoreCase), False,
                                   Sub(stmt, message)
                                       errors += 1
                                       Console.WriteLine("  " & Path.GetFileName(file) & ": " & message & vbLf & "    in: " & stmt.Trim())
                                   End Sub)
                    Next
                    Console.WriteLine("loaded " & file & If(errors > 0, " (" & errors & " statements failed)", ""))
                    failed += errors
                Next
            Next
            ' Inserting explicit identity values does not move PostgreSQL's identity sequences,
            ' while SQL Server's IDENTITY_INSERT does; each sequence is set to its column's
            ' maximum so that later inserts do not collide.
            Exec(c, "CALL tsql_identity_sync(NULL)")
            If failed > 0 Then Console.WriteLine(failed & " script statements failed")
        End Using
    End Sub

End Module
