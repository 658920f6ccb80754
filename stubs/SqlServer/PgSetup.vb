' A stand-in for SQL Server, written for GalroNex: what PostgreSQL lacks of T-SQL, created by the
' stand-in in schema tsql (functions, operators, the case-insensitive collation, system views).
Imports Npgsql

Module PgSetup
    ''' <summary>Creates the PostgreSQL database if it is missing and (re)creates the tsql schema.</summary>
    Sub Ensure()
        Dim admin As New NpgsqlConnectionStringBuilder(Program.PgConnectionString) With {.Database = "postgres", .Pooling = False}
        Using c As New NpgsqlConnection(admin.ToString())
            c.Open()
            Using cmd As New NpgsqlCommand("SELECT count(*) FROM pg_database WHERE datname = @d", c)
                cmd.Parameters.AddWithValue("d", Program.PgDatabase)
                If CLng(cmd.ExecuteScalar()) = 0 Then
                    Using create As New NpgsqlCommand("CREATE DATABASE """ & Program.PgDatabase.Replace("""", """""") &
                        """ TEMPLATE template0 ENCODING 'UTF8' LOCALE 'C.UTF-8' LOCALE_PROVIDER icu ICU_LOCALE 'tr-TR'", c)
                        create.ExecuteNonQuery()
                    End Using
                End If
            End Using
        End Using
        Using c As New NpgsqlConnection(Program.PgConnectionString)
            c.Open()
            Using cmd As New NpgsqlCommand("SELECT pg_advisory_lock(1433)", c) : cmd.ExecuteNonQuery() : End Using
            Try
                For Each part In Script().Split({vbLf & "--" & vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    Using cmd As New NpgsqlCommand(part, c) : cmd.ExecuteNonQuery() : End Using
                Next
            Finally
                Using cmd As New NpgsqlCommand("SELECT pg_advisory_unlock(1433)", c) : cmd.ExecuteNonQuery() : End Using
            End Try
        End Using
    End Sub

    ''' <summary>An operator made once (CREATE OPERATOR has no OR REPLACE).</summary>
    Private Function Op(name As String, left As String, right As String, fn As String) As String
        Return "DO $$ BEGIN CREATE OPERATOR tsql." & name & " (LEFTARG = " & left & ", RIGHTARG = " & right & ", FUNCTION = " & fn &
               "); EXCEPTION WHEN duplicate_function OR duplicate_object THEN NULL; END $$;" & vbLf
    End Function

    ''' <summary>
    ''' USER_NAME() here always gives dbo, whoever is connected, while SQL Server gives the name of
    ''' the current database user. DATENAME spells months and weekdays in Turkish only when
    ''' tsql.language is Türkçe, and in English for every other language, where SQL Server follows
    ''' each language it knows.
    ''' </summary>
    Private Function Script() As String
        ' ISNUMERIC here returns 1 only for plain decimal or exponent numbers with at least one
        ' digit, so '+', '-', '.' or '$' alone give 0, while SQL Server returns 1 for each of
        ' them.
        Dim sb As New StringBuilder
        ' STR pads with lpad, which cuts a result longer than the length down to its first
        ' characters, so STR(123456789012, 10) gives 1234567890, where SQL Server fills the field
        ' with asterisks. GETDATE keeps whole milliseconds, while the SQL Server datetime type
        ' rounds to steps of .000, .003 and .007 seconds. CONVERT styles 13 and 113 are read here
        ' as day/month/year digits, while SQL Server uses those styles for a day, a month name and
        ' a year.
        sb.Append("
CREATE SCHEMA IF NOT EXISTS tsql;
CREATE SCHEMA IF NOT EXISTS master;
CREATE TABLE IF NOT EXISTS tsql.databases (name text PRIMARY KEY, schema_name text NOT NULL UNIQUE);
INSERT INTO tsql.databases VALUES ('master', 'master') ON CONFLICT DO NOTHING;
CREATE TABLE IF NOT EXISTS tsql.procs (schema_name text, name text, body text NOT NULL, PRIMARY KEY (schema_name, name));
DO $$ BEGIN CREATE COLLATION tsql.ci (provider = icu, locale = 'tr-TR-u-ks-level2', deterministic = false);
EXCEPTION WHEN duplicate_object THEN NULL; END $$;
-- T-SQL stores 1, 0 and 255 in bit columns: integer to boolean is allowed on assignment.
UPDATE pg_cast SET castcontext = 'a' WHERE castsource = 'integer'::regtype AND casttarget = 'boolean'::regtype;
CREATE OR REPLACE VIEW tsql.sysdatabases AS
  SELECT name::bpchar COLLATE tsql.ci AS name FROM (SELECT name FROM tsql.databases
  UNION ALL SELECT unnest(ARRAY['model', 'msdb', 'tempdb'])) d;
CREATE OR REPLACE VIEW tsql.sysobjects AS
  SELECT coalesce(obj_description(c.oid, 'pg_class'), c.relname)::bpchar COLLATE tsql.ci AS name, c.oid::int AS id,
         (CASE c.relkind WHEN 'v' THEN 'V' ELSE 'U' END)::bpchar COLLATE tsql.ci AS xtype
  FROM pg_class c WHERE c.relnamespace = current_schema()::regnamespace AND c.relkind IN ('r', 'v', 'p');

CREATE OR REPLACE FUNCTION tsql.like(text, text) RETURNS boolean LANGUAGE sql IMMUTABLE PARALLEL SAFE AS
  $f$ SELECT pg_catalog.lower($1 COLLATE ""tr-x-icu"") OPERATOR(pg_catalog.~~) pg_catalog.lower($2 COLLATE ""tr-x-icu"") $f$;
CREATE OR REPLACE FUNCTION tsql.like(numeric, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $f$ SELECT tsql.like($1::text, $2) $f$;
CREATE OR REPLACE FUNCTION tsql.like(bpchar, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $f$ SELECT tsql.like($1::text, $2) $f$;
CREATE OR REPLACE FUNCTION tsql.notlike(bpchar, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $f$ SELECT NOT tsql.like($1::text, $2) $f$;
CREATE OR REPLACE FUNCTION tsql.notlike(text, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $f$ SELECT NOT tsql.like($1, $2) $f$;
CREATE OR REPLACE FUNCTION tsql.notlike(numeric, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $f$ SELECT NOT tsql.like($1::text, $2) $f$;
CREATE OR REPLACE FUNCTION tsql.plus_text(text, text) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 || $2 $f$;
CREATE OR REPLACE FUNCTION tsql.adddays(timestamp, numeric) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 + $2 * interval '1 day' $f$;
CREATE OR REPLACE FUNCTION tsql.adddays(timestamp, integer) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 + $2 * interval '1 day' $f$;
CREATE OR REPLACE FUNCTION tsql.subdays(timestamp, integer) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 - $2 * interval '1 day' $f$;
CREATE OR REPLACE FUNCTION tsql.subdays(timestamp, numeric) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 - $2 * interval '1 day' $f$;
CREATE OR REPLACE FUNCTION tsql.isnull(anycompatible, anycompatible) RETURNS anycompatible LANGUAGE sql IMMUTABLE AS $f$ SELECT coalesce($1, $2) $f$;
CREATE OR REPLACE FUNCTION tsql.isnull(text, text) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT coalesce($1, $2) $f$;
CREATE OR REPLACE FUNCTION tsql.isnull(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS $f$ SELECT coalesce($1, $2 <> 0) $f$;
CREATE OR REPLACE FUNCTION tsql.getdate() RETURNS timestamp(3) LANGUAGE sql VOLATILE AS $f$ SELECT clock_timestamp()::timestamp(3) $f$;
CREATE OR REPLACE FUNCTION tsql.len(text) RETURNS integer LANGUAGE sql IMMUTABLE AS $f$ SELECT length(rtrim($1)) $f$;
CREATE OR REPLACE FUNCTION tsql.len(numeric) RETURNS integer LANGUAGE sql IMMUTABLE AS $f$ SELECT length($1::text) $f$;
CREATE OR REPLACE FUNCTION tsql.charindex(text, text) RETURNS integer LANGUAGE sql IMMUTABLE AS
  $f$ SELECT strpos(lower($2 COLLATE ""tr-x-icu""), lower($1 COLLATE ""tr-x-icu"")) $f$;
CREATE OR REPLACE FUNCTION tsql.charindex(text, text, integer) RETURNS integer LANGUAGE sql IMMUTABLE AS
  $f$ SELECT CASE WHEN p = 0 THEN 0 ELSE p + greatest($3, 1) - 1 END
      FROM (SELECT tsql.charindex($1, substr($2, greatest($3, 1))) AS p) x $f$;
CREATE OR REPLACE FUNCTION tsql.year(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $f$ SELECT extract(year FROM $1)::int $f$;
CREATE OR REPLACE FUNCTION tsql.month(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $f$ SELECT extract(month FROM $1)::int $f$;
CREATE OR REPLACE FUNCTION tsql.day(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $f$ SELECT extract(day FROM $1)::int $f$;
CREATE OR REPLACE FUNCTION tsql.space(integer) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT repeat(' ', $1) $f$;
CREATE OR REPLACE FUNCTION tsql.replicate(text, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT repeat($1, $2) $f$;
CREATE OR REPLACE FUNCTION tsql.left(text, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT pg_catalog.left($1, greatest($2, 0)) $f$;
CREATE OR REPLACE FUNCTION tsql.left(numeric, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT pg_catalog.left($1::text, greatest($2, 0)) $f$;
CREATE OR REPLACE FUNCTION tsql.right(text, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT pg_catalog.right($1, greatest($2, 0)) $f$;
CREATE OR REPLACE FUNCTION tsql.right(numeric, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT pg_catalog.right($1::text, greatest($2, 0)) $f$;
CREATE OR REPLACE FUNCTION tsql.isnumeric(text) RETURNS integer LANGUAGE sql IMMUTABLE AS
  $f$ SELECT CASE WHEN $1 ~ '^\s*[-+]?([0-9]+\.?[0-9]*|\.[0-9]+)([eE][-+]?[0-9]+)?\s*$' THEN 1 ELSE 0 END $f$;
CREATE OR REPLACE FUNCTION tsql.round(numeric, integer) RETURNS numeric LANGUAGE sql IMMUTABLE AS $f$ SELECT pg_catalog.round($1, $2) $f$;
CREATE OR REPLACE FUNCTION tsql.round(integer, integer) RETURNS integer LANGUAGE sql IMMUTABLE AS $f$ SELECT pg_catalog.round($1::numeric, $2)::int $f$;
CREATE OR REPLACE FUNCTION tsql.round(double precision, integer) RETURNS double precision LANGUAGE sql IMMUTABLE AS $f$ SELECT pg_catalog.round($1::numeric, $2)::float8 $f$;
CREATE OR REPLACE FUNCTION tsql.round(numeric, integer, integer) RETURNS numeric LANGUAGE sql IMMUTABLE AS
  $f$ SELECT CASE WHEN $3 <> 0 THEN trunc($1, $2) ELSE pg_catalog.round($1, $2) END $f$;
CREATE OR REPLACE FUNCTION tsql.str(numeric, integer DEFAULT 10, integer DEFAULT 0) RETURNS text LANGUAGE sql IMMUTABLE AS
  $f$ SELECT lpad(pg_catalog.round($1, $3)::text, $2) $f$;
CREATE OR REPLACE FUNCTION tsql.object_id(text) RETURNS integer LANGUAGE sql STABLE AS
  $f$ SELECT to_regclass(quote_ident(lower(regexp_replace($1, '^(\[?dbo\]?\.)', '', 'i'))))::oid::int $f$;
CREATE OR REPLACE FUNCTION tsql.db_name() RETURNS text LANGUAGE sql STABLE AS
  $f$ SELECT name FROM tsql.databases WHERE schema_name = current_schema() $f$;
CREATE OR REPLACE FUNCTION tsql.user_name() RETURNS text LANGUAGE sql STABLE AS $f$ SELECT 'dbo'::text $f$;
CREATE OR REPLACE FUNCTION tsql.identity() RETURNS numeric(38,0) LANGUAGE plpgsql VOLATILE AS
  $f$ BEGIN RETURN lastval(); EXCEPTION WHEN others THEN RETURN NULL; END $f$;
CREATE OR REPLACE FUNCTION tsql.count_inc(integer, anyelement) RETURNS integer LANGUAGE sql IMMUTABLE STRICT AS $f$ SELECT $1 + 1 $f$;
CREATE OR REPLACE AGGREGATE tsql.count(*) (SFUNC = int4inc, STYPE = integer, INITCOND = '0');
CREATE OR REPLACE AGGREGATE tsql.count(anyelement) (SFUNC = tsql.count_inc, STYPE = integer, INITCOND = '0');

-- Conversions as CAST and CONVERT make them: '' is 0 for numbers and 1900-01-01 for dates, bits read 1 and 0.
CREATE OR REPLACE FUNCTION tsql.num(text) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT CASE WHEN btrim($1) = '' THEN '0' ELSE btrim($1) END $f$;
CREATE OR REPLACE FUNCTION tsql.num(numeric) RETURNS numeric LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 $f$;
CREATE OR REPLACE FUNCTION tsql.num(integer) RETURNS integer LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 $f$;
CREATE OR REPLACE FUNCTION tsql.num(bigint) RETURNS bigint LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 $f$;
CREATE OR REPLACE FUNCTION tsql.num(double precision) RETURNS double precision LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 $f$;
CREATE OR REPLACE FUNCTION tsql.num(boolean) RETURNS integer LANGUAGE sql IMMUTABLE AS $f$ SELECT $1::int $f$;
CREATE OR REPLACE FUNCTION tsql.dt(text) RETURNS timestamp LANGUAGE sql STABLE AS
  $f$ SELECT CASE WHEN btrim($1) = '' THEN timestamp '1900-01-01' ELSE $1::timestamp END $f$;
CREATE OR REPLACE FUNCTION tsql.dt(timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 $f$;
CREATE OR REPLACE FUNCTION tsql.dt(numeric) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $f$ SELECT timestamp '1900-01-01' + $1 * interval '1 day' $f$;
CREATE OR REPLACE FUNCTION tsql.todate(text, integer) RETURNS timestamp LANGUAGE sql STABLE AS
  $f$ SELECT CASE WHEN btrim($1) = '' THEN timestamp '1900-01-01'
      WHEN $2 % 100 IN (3, 4, 5, 13) THEN to_timestamp(translate(substr($1, 1, 10), '.-', '//'), 'DD/MM/YYYY')::timestamp
           + coalesce(nullif(btrim(substr($1, 11)), '')::time, time '00:00')
      WHEN $2 % 100 IN (1, 10) THEN to_timestamp(translate(substr($1, 1, 10), '.-', '//'), 'MM/DD/YYYY')::timestamp
           + coalesce(nullif(btrim(substr($1, 11)), '')::time, time '00:00')
      WHEN $2 % 100 = 12 THEN to_timestamp($1, 'YYYYMMDD')::timestamp
      ELSE $1::timestamp END $f$;
CREATE OR REPLACE FUNCTION tsql.tostr(text) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 $f$;
CREATE OR REPLACE FUNCTION tsql.tostr(text, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 $f$;
CREATE OR REPLACE FUNCTION tsql.tostr(numeric) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT $1::text $f$;
CREATE OR REPLACE FUNCTION tsql.tostr(numeric, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT $1::text $f$;
CREATE OR REPLACE FUNCTION tsql.tostr(integer) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT $1::text $f$;
CREATE OR REPLACE FUNCTION tsql.tostr(bigint) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT $1::text $f$;
CREATE OR REPLACE FUNCTION tsql.tostr(double precision) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT $1::text $f$;
CREATE OR REPLACE FUNCTION tsql.tostr(boolean) RETURNS text LANGUAGE sql IMMUTABLE AS $f$ SELECT CASE WHEN $1 THEN '1' ELSE '0' END $f$;
CREATE OR REPLACE FUNCTION tsql.tostr(timestamp) RETURNS text LANGUAGE sql IMMUTABLE AS
  $f$ SELECT to_char($1, 'Mon ') || lpad(extract(day FROM $1)::text, 2) || to_char($1, ' YYYY ')
      || lpad(to_char($1, 'FMHH12'), 2) || to_char($1, ':MIAM') $f$;
CREATE OR REPLACE FUNCTION tsql.tostr(timestamp, integer) RETURNS text LANGUAGE sql IMMUTABLE AS
  $f$ SELECT CASE $2 WHEN 103 THEN to_char($1, 'DD/MM/YYYY') WHEN 3 THEN to_char($1, 'DD/MM/YY')
      WHEN 104 THEN to_char($1, 'DD.MM.YYYY') WHEN 4 THEN to_char($1, 'DD.MM.YY') WHEN 105 THEN to_char($1, 'DD-MM-YYYY')
      WHEN 101 THEN to_char($1, 'MM/DD/YYYY') WHEN 1 THEN to_char($1, 'MM/DD/YY') WHEN 102 THEN to_char($1, 'YYYY.MM.DD')
      WHEN 111 THEN to_char($1, 'YYYY/MM/DD') WHEN 112 THEN to_char($1, 'YYYYMMDD') WHEN 108 THEN to_char($1, 'HH24:MI:SS')
      WHEN 120 THEN to_char($1, 'YYYY-MM-DD HH24:MI:SS') WHEN 121 THEN to_char($1, 'YYYY-MM-DD HH24:MI:SS.MS')
      WHEN 23 THEN to_char($1, 'YYYY-MM-DD') WHEN 126 THEN to_char($1, 'YYYY-MM-DD""T""HH24:MI:SS.MS')
      ELSE tsql.tostr($1) END $f$;

-- Dates: DATEADD, DATEDIFF (boundaries crossed), DATEPART and DATENAME (SET LANGUAGE and SET DATEFIRST).
CREATE OR REPLACE FUNCTION tsql.dateadd(text, numeric, timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE AS
  $f$ SELECT $3 + trunc($2)::int * CASE $1 WHEN 'year' THEN interval '1 year' WHEN 'quarter' THEN interval '3 months'
      WHEN 'month' THEN interval '1 month' WHEN 'week' THEN interval '7 days' WHEN 'hour' THEN interval '1 hour'
      WHEN 'minute' THEN interval '1 minute' WHEN 'second' THEN interval '1 second'
      WHEN 'millisecond' THEN interval '1 millisecond' ELSE interval '1 day' END $f$;
CREATE OR REPLACE FUNCTION tsql.datediff(text, timestamp, timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS
  $f$ SELECT (CASE $1
      WHEN 'year' THEN extract(year FROM $3) - extract(year FROM $2)
      WHEN 'quarter' THEN (extract(year FROM $3) - extract(year FROM $2)) * 4 + extract(quarter FROM $3) - extract(quarter FROM $2)
      WHEN 'month' THEN (extract(year FROM $3) - extract(year FROM $2)) * 12 + extract(month FROM $3) - extract(month FROM $2)
      WHEN 'week' THEN ((date_trunc('day', $3)::date - extract(dow FROM $3)::int) - (date_trunc('day', $2)::date - extract(dow FROM $2)::int)) / 7
      WHEN 'hour' THEN extract(epoch FROM date_trunc('hour', $3) - date_trunc('hour', $2)) / 3600
      WHEN 'minute' THEN extract(epoch FROM date_trunc('minute', $3) - date_trunc('minute', $2)) / 60
      WHEN 'second' THEN extract(epoch FROM date_trunc('second', $3) - date_trunc('second', $2))
      WHEN 'millisecond' THEN extract(epoch FROM $3 - $2) * 1000
      ELSE $3::date - $2::date END)::int $f$;
CREATE OR REPLACE FUNCTION tsql.datepart(text, timestamp) RETURNS integer LANGUAGE sql STABLE AS
  $f$ SELECT (CASE $1 WHEN 'weekday' THEN
        (extract(dow FROM $2)::int - coalesce(nullif(current_setting('tsql.datefirst', true), ''), '7')::int + 14) % 7 + 1
      WHEN 'dayofyear' THEN extract(doy FROM $2) WHEN 'millisecond' THEN extract(milliseconds FROM $2)::int % 1000
      WHEN 'second' THEN floor(extract(second FROM $2)) ELSE date_part($1, $2) END)::int $f$;
CREATE OR REPLACE FUNCTION tsql.datename(text, timestamp) RETURNS text LANGUAGE sql STABLE AS
  $f$ SELECT CASE WHEN $1 = 'month' THEN (CASE WHEN current_setting('tsql.language', true) = 'Türkçe'
        THEN (ARRAY['Ocak','Şubat','Mart','Nisan','Mayıs','Haziran','Temmuz','Ağustos','Eylül','Ekim','Kasım','Aralık'])
        ELSE (ARRAY['January','February','March','April','May','June','July','August','September','October','November','December'])
        END)[extract(month FROM $2)::int]
      WHEN $1 = 'weekday' THEN (CASE WHEN current_setting('tsql.language', true) = 'Türkçe'
        THEN (ARRAY['Pazar','Pazartesi','Salı','Çarşamba','Perşembe','Cuma','Cumartesi'])
        ELSE (ARRAY['Sunday','Monday','Tuesday','Wednesday','Thursday','Friday','Saturday']) END)[extract(dow FROM $2)::int + 1]
      ELSE tsql.datepart($1, $2)::text END $f$;
--
")
        ' These LIKE operators lower-case both sides and use PostgreSQL's ~~, which knows only %
        ' and _. A bracket class such as [a-c] or [^0-9] therefore matches itself literally, where
        ' T-SQL LIKE reads it as a set of characters. A backslash also escapes the next character
        ' here, which T-SQL does only when ESCAPE names it.
        For Each o In {"~~", "!~~"}
            Dim fn = If(o = "~~", "tsql.like", "tsql.notlike")
            sb.Append(Op(o, "text", "text", fn)).Append(Op(o, "bpchar", "text", fn)).Append(Op(o, "numeric", "text", fn))
        Next
        sb.Append(Op("+", "text", "text", "tsql.plus_text"))
        sb.Append(Op("+", "timestamp", "numeric", "tsql.adddays")).Append(Op("-", "timestamp", "numeric", "tsql.subdays"))
        sb.Append(Op("+", "timestamp", "integer", "tsql.adddays")).Append(Op("-", "timestamp", "integer", "tsql.subdays"))
        ' Comparisons T-SQL makes by converting: bit with numbers, strings with numbers.
        Dim names = {"eq", "ne", "lt", "gt", "le", "ge"}
        Dim ops = {"=", "<>", "<", ">", "<=", ">="}
        ' A number compared with a string is compared as numeric here, so 1 = '1.5' is simply
        ' false, while SQL Server converts the string to int and fails with a conversion error.
        Dim pairs = {({"boolean", "integer", "$1::int", "($2 <> 0)::int"}), ({"integer", "boolean", "($1 <> 0)::int", "$2::int"}),
                     ({"integer", "text", "$1::numeric", "tsql.num($2)::numeric"}), ({"text", "integer", "tsql.num($1)::numeric", "$2::numeric"}),
                     ({"numeric", "text", "$1", "tsql.num($2)::numeric"}), ({"text", "numeric", "tsql.num($1)::numeric", "$2"})}
        For Each p In pairs
            For k = 0 To 5
                Dim fn = "tsql.cmp_" & names(k) & "_" & p(0).Substring(0, 3) & "_" & p(1).Substring(0, 3)
                sb.Append("CREATE OR REPLACE FUNCTION " & fn & "(" & p(0) & ", " & p(1) & ") RETURNS boolean LANGUAGE sql IMMUTABLE AS $f$ SELECT " &
                          p(2) & " OPERATOR(pg_catalog." & ops(k) & ") " & p(3) & " $f$;" & vbLf)
                sb.Append(Op(ops(k), p(0), p(1), fn))
            Next
        Next
        Return sb.ToString()
    End Function
End Module
