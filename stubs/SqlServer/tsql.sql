-- Stand-in for Microsoft SQL Server: the T-SQL functions, operators, types and views that the program's
-- statements use, given to PostgreSQL 15. start-db.sh loads it into template1 (so every database made
-- later, also by CREATE DATABASE, has it) and into every database already there. It can be loaded again.
-- What no function can do (TOP n, [names], @@IDENTITY, ...) is rewritten by SqlServer.vb instead.
-- Everything lives in schema dbo; the search path is dbo, public, pg_catalog (so dbo.money wins).
CREATE SCHEMA IF NOT EXISTS dbo;
CREATE SCHEMA IF NOT EXISTS sys;
SET search_path = dbo, public, pg_catalog;
-- Text compares as in SQL Server's default collation: without regard to case.
CREATE EXTENSION IF NOT EXISTS citext SCHEMA dbo;

-- runs a CREATE that has no IF NOT EXISTS form, once
CREATE OR REPLACE FUNCTION tsql_once(stmt text) RETURNS void LANGUAGE plpgsql AS $$
BEGIN
  EXECUTE stmt;
EXCEPTION WHEN duplicate_object OR duplicate_function THEN NULL;
END $$;

-- types (nvarchar, nchar, ntext, varchar(max), varbinary and bit are rewritten, as a domain takes no length)
SELECT tsql_once('CREATE DOMAIN datetime AS timestamp(3)');
SELECT tsql_once('CREATE DOMAIN datetime2 AS timestamp');
SELECT tsql_once('CREATE DOMAIN smalldatetime AS timestamp(0)');
SELECT tsql_once('CREATE DOMAIN money AS numeric(19,4)');
SELECT tsql_once('CREATE DOMAIN smallmoney AS numeric(10,4)');
SELECT tsql_once('CREATE DOMAIN image AS bytea');
SELECT tsql_once('CREATE DOMAIN tinyint AS smallint');
SELECT tsql_once('CREATE DOMAIN uniqueidentifier AS uuid');
SELECT tsql_once('CREATE DOMAIN sysname AS citext');

-- bit: stored as boolean; takes 1/0 as well as 'True'/'False', and compares with 1/0
UPDATE pg_cast SET castcontext = 'a'
 WHERE (castsource, casttarget) IN (('integer'::regtype, 'boolean'::regtype), ('boolean'::regtype, 'integer'::regtype));
CREATE OR REPLACE FUNCTION tsql_booleq(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 = ($2 <> 0)';
CREATE OR REPLACE FUNCTION tsql_boolne(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 <> ($2 <> 0)';
CREATE OR REPLACE FUNCTION tsql_inteq(integer, boolean) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $2 = ($1 <> 0)';
CREATE OR REPLACE FUNCTION tsql_intne(integer, boolean) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $2 <> ($1 <> 0)';
SELECT tsql_once('CREATE OPERATOR dbo.= (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql_booleq)');
SELECT tsql_once('CREATE OPERATOR dbo.<> (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql_boolne)');
SELECT tsql_once('CREATE OPERATOR dbo.= (LEFTARG = integer, RIGHTARG = boolean, FUNCTION = tsql_inteq)');
SELECT tsql_once('CREATE OPERATOR dbo.<> (LEFTARG = integer, RIGHTARG = boolean, FUNCTION = tsql_intne)');

-- text and whole numbers compare and match (LIKE) as text, where SQL Server converts one to the other
CREATE OR REPLACE FUNCTION tsql_texteq(text, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 = $2::text';
CREATE OR REPLACE FUNCTION tsql_textne(text, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 <> $2::text';
CREATE OR REPLACE FUNCTION tsql_inttexteq(integer, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::text = $2';
CREATE OR REPLACE FUNCTION tsql_inttextne(integer, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::text <> $2';
CREATE OR REPLACE FUNCTION tsql_intlike(integer, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::text LIKE $2';
CREATE OR REPLACE FUNCTION tsql_intnotlike(integer, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::text NOT LIKE $2';
SELECT tsql_once('CREATE OPERATOR dbo.= (LEFTARG = text, RIGHTARG = integer, FUNCTION = tsql_texteq)');
SELECT tsql_once('CREATE OPERATOR dbo.<> (LEFTARG = text, RIGHTARG = integer, FUNCTION = tsql_textne)');
SELECT tsql_once('CREATE OPERATOR dbo.= (LEFTARG = integer, RIGHTARG = text, FUNCTION = tsql_inttexteq)');
SELECT tsql_once('CREATE OPERATOR dbo.<> (LEFTARG = integer, RIGHTARG = text, FUNCTION = tsql_inttextne)');
SELECT tsql_once('CREATE OPERATOR dbo.~~ (LEFTARG = integer, RIGHTARG = text, FUNCTION = tsql_intlike)');
SELECT tsql_once('CREATE OPERATOR dbo.!~~ (LEFTARG = integer, RIGHTARG = text, FUNCTION = tsql_intnotlike)');

-- text goes into a number column as SQL Server converts it (also a ? value, which DISTINCT or UNION makes text)
DO $$ DECLARE s text; t text; BEGIN
  FOREACH s IN ARRAY ARRAY['text', 'varchar', 'bpchar', 'citext'] LOOP
    FOREACH t IN ARRAY ARRAY['smallint', 'integer', 'bigint', 'real', 'double precision', 'numeric'] LOOP
      PERFORM tsql_once(format('CREATE CAST (%s AS %s) WITH INOUT AS ASSIGNMENT', s, t));
    END LOOP;
  END LOOP;
END $$;

-- + joins strings; a date plus or minus a number moves it by days
CREATE OR REPLACE FUNCTION tsql_dateadd_days(timestamp, numeric) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT $1 + $2 * interval ''1 day''';
CREATE OR REPLACE FUNCTION tsql_datesub_days(timestamp, numeric) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT $1 - $2 * interval ''1 day''';
SELECT tsql_once('CREATE OPERATOR dbo.+ (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat)');
SELECT tsql_once('CREATE OPERATOR dbo.+ (LEFTARG = timestamp, RIGHTARG = numeric, FUNCTION = tsql_dateadd_days)');
SELECT tsql_once('CREATE OPERATOR dbo.- (LEFTARG = timestamp, RIGHTARG = numeric, FUNCTION = tsql_datesub_days)');

-- a date as a number of days since 1900-01-01 (CONVERT(FLOAT, GETDATE()) and back)
CREATE OR REPLACE FUNCTION tsql_datetofloat(timestamp) RETURNS double precision LANGUAGE sql IMMUTABLE
  AS 'SELECT extract(epoch FROM $1 - timestamp ''1900-01-01'') / 86400';
CREATE OR REPLACE FUNCTION tsql_floattodate(double precision) RETURNS timestamp LANGUAGE sql IMMUTABLE
  AS 'SELECT timestamp ''1900-01-01'' + $1 * interval ''1 day''';
SELECT tsql_once('CREATE CAST (timestamp AS double precision) WITH FUNCTION tsql_datetofloat(timestamp)');
SELECT tsql_once('CREATE CAST (double precision AS timestamp) WITH FUNCTION tsql_floattodate(double precision)');

-- a string as a datetime, read as SQL Server reads it: '' is 1900-01-01 and a time alone is that time on
-- 1900-01-01 (PostgreSQL takes neither). A datetime compares with a string (CONVERT(varchar, GETDATE(), 101))
-- as with that datetime; a difference of datetimes (an interval here, a datetime from 1900-01-01 there)
-- compares with a number of days.
CREATE OR REPLACE FUNCTION tsql_datetime(s text) RETURNS timestamp LANGUAGE sql STABLE AS $$
  SELECT CASE WHEN trim(s) = '' THEN timestamp '1900-01-01'
    WHEN s ~ '^\s*\d{1,2}:\d{2}' THEN timestamp '1900-01-01' + s::time ELSE s::timestamp END $$;
CREATE OR REPLACE FUNCTION tsql_datege(timestamp, text) RETURNS boolean LANGUAGE sql STABLE AS 'SELECT $1 >= tsql_datetime($2)';
CREATE OR REPLACE FUNCTION tsql_datelt(timestamp, text) RETURNS boolean LANGUAGE sql STABLE AS 'SELECT $1 < tsql_datetime($2)';
CREATE OR REPLACE FUNCTION tsql_daysle(interval, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 <= $2 * interval ''1 day''';
CREATE OR REPLACE FUNCTION tsql_daysgt(interval, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 > $2 * interval ''1 day''';
SELECT tsql_once('CREATE OPERATOR dbo.>= (LEFTARG = timestamp, RIGHTARG = text, FUNCTION = tsql_datege)');
SELECT tsql_once('CREATE OPERATOR dbo.< (LEFTARG = timestamp, RIGHTARG = text, FUNCTION = tsql_datelt)');
SELECT tsql_once('CREATE OPERATOR dbo.<= (LEFTARG = interval, RIGHTARG = integer, FUNCTION = tsql_daysle)');
SELECT tsql_once('CREATE OPERATOR dbo.> (LEFTARG = interval, RIGHTARG = integer, FUNCTION = tsql_daysgt)');

-- functions
CREATE OR REPLACE FUNCTION getdate() RETURNS timestamp LANGUAGE sql STABLE AS 'SELECT localtimestamp(3)';
CREATE OR REPLACE FUNCTION isnull(anycompatible, anycompatible) RETURNS anycompatible LANGUAGE sql IMMUTABLE AS 'SELECT coalesce($1, $2)';
CREATE OR REPLACE FUNCTION isnull(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT coalesce($1, $2 <> 0)';
CREATE OR REPLACE FUNCTION isnull(boolean, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT coalesce($1, $2::boolean)';
CREATE OR REPLACE FUNCTION isnull(timestamp, text) RETURNS timestamp LANGUAGE sql STABLE AS 'SELECT coalesce($1, tsql_datetime($2))';
CREATE OR REPLACE FUNCTION isnull(citext, integer) RETURNS citext LANGUAGE sql IMMUTABLE AS 'SELECT coalesce($1, $2::text::citext)';
CREATE OR REPLACE FUNCTION isnull(citext, text) RETURNS citext LANGUAGE sql IMMUTABLE AS 'SELECT coalesce($1, $2::citext)';
CREATE OR REPLACE FUNCTION isnull(integer, text) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT coalesce($1, nullif(trim($2), '''')::integer, 0)';
CREATE OR REPLACE FUNCTION len(text) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT length(rtrim($1))';
CREATE OR REPLACE FUNCTION round(double precision, integer) RETURNS double precision LANGUAGE sql IMMUTABLE AS 'SELECT round($1::numeric, $2)::double precision';
CREATE OR REPLACE FUNCTION year(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(year FROM $1)::integer';
CREATE OR REPLACE FUNCTION month(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(month FROM $1)::integer';
CREATE OR REPLACE FUNCTION day(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT extract(day FROM $1)::integer';

-- date parts: SqlServer.vb puts the part name in quotes (DATEDIFF(day, a, b) -> datediff('day', a, b))
CREATE OR REPLACE FUNCTION tsql_unit(u text) RETURNS text LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE lower(u) WHEN 'yy' THEN 'year' WHEN 'yyyy' THEN 'year' WHEN 'qq' THEN 'quarter' WHEN 'q' THEN 'quarter'
    WHEN 'mm' THEN 'month' WHEN 'm' THEN 'month' WHEN 'dy' THEN 'dayofyear' WHEN 'y' THEN 'dayofyear'
    WHEN 'dd' THEN 'day' WHEN 'd' THEN 'day' WHEN 'wk' THEN 'week' WHEN 'ww' THEN 'week'
    WHEN 'dw' THEN 'weekday' WHEN 'w' THEN 'weekday' WHEN 'hh' THEN 'hour' WHEN 'mi' THEN 'minute'
    WHEN 'n' THEN 'minute' WHEN 'ss' THEN 'second' WHEN 's' THEN 'second' WHEN 'ms' THEN 'millisecond'
    ELSE lower(u) END $$;
-- DATEDIFF counts the boundaries crossed; weeks start on Sunday (1899-12-31 was one)
CREATE OR REPLACE FUNCTION datediff(unit text, a timestamp, b timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$
  SELECT (CASE tsql_unit(unit)
    WHEN 'year' THEN extract(year FROM b) - extract(year FROM a)
    WHEN 'quarter' THEN extract(year FROM b) * 4 + extract(quarter FROM b) - extract(year FROM a) * 4 - extract(quarter FROM a)
    WHEN 'month' THEN extract(year FROM b) * 12 + extract(month FROM b) - extract(year FROM a) * 12 - extract(month FROM a)
    WHEN 'week' THEN floor((b::date - date '1899-12-31') / 7.0) - floor((a::date - date '1899-12-31') / 7.0)
    WHEN 'hour' THEN extract(epoch FROM date_trunc('hour', b) - date_trunc('hour', a)) / 3600
    WHEN 'minute' THEN extract(epoch FROM date_trunc('minute', b) - date_trunc('minute', a)) / 60
    WHEN 'second' THEN extract(epoch FROM date_trunc('second', b) - date_trunc('second', a))
    WHEN 'millisecond' THEN floor(extract(epoch FROM b - a) * 1000)
    ELSE b::date - a::date END)::integer $$;
CREATE OR REPLACE FUNCTION dateadd(unit text, n integer, d timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE tsql_unit(unit)
    WHEN 'year' THEN d + make_interval(years => n) WHEN 'quarter' THEN d + make_interval(months => 3 * n)
    WHEN 'month' THEN d + make_interval(months => n) WHEN 'week' THEN d + make_interval(weeks => n)
    WHEN 'hour' THEN d + make_interval(hours => n) WHEN 'minute' THEN d + make_interval(mins => n)
    WHEN 'second' THEN d + make_interval(secs => n) WHEN 'millisecond' THEN d + make_interval(secs => n / 1000.0)
    ELSE d + make_interval(days => n) END $$;
-- weekday 1 = Sunday, week 1 = the week of 1 January (us_english)
CREATE OR REPLACE FUNCTION datepart(unit text, d timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$
  SELECT (CASE tsql_unit(unit)
    WHEN 'year' THEN extract(year FROM d) WHEN 'quarter' THEN extract(quarter FROM d)
    WHEN 'month' THEN extract(month FROM d) WHEN 'dayofyear' THEN extract(doy FROM d)
    WHEN 'week' THEN floor((extract(doy FROM d) - 1 + extract(dow FROM date_trunc('year', d))) / 7) + 1
    WHEN 'weekday' THEN extract(dow FROM d) + 1 WHEN 'hour' THEN extract(hour FROM d)
    WHEN 'minute' THEN extract(minute FROM d) WHEN 'second' THEN floor(extract(second FROM d))
    WHEN 'millisecond' THEN floor(extract(milliseconds FROM d)) % 1000
    ELSE extract(day FROM d) END)::integer $$;
CREATE OR REPLACE FUNCTION datename(unit text, d timestamp) RETURNS text LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE tsql_unit(unit) WHEN 'month' THEN to_char(d, 'FMMonth') WHEN 'weekday' THEN to_char(d, 'FMDay')
    ELSE datepart(unit, d)::text END $$;
-- (of a date written as a string, which SQL Server reads as a datetime there)
CREATE OR REPLACE FUNCTION datename(unit text, d text) RETURNS text LANGUAGE sql STABLE AS 'SELECT datename(unit, tsql_datetime(d))';
-- the styles of CONVERT(type, date, style) (SqlServer.vb makes it CAST(tsql_style(date, style) AS type))
CREATE OR REPLACE FUNCTION tsql_style(d timestamp, style integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE style
    WHEN 1 THEN to_char(d, 'MM/DD/YY') WHEN 101 THEN to_char(d, 'MM/DD/YYYY')
    WHEN 3 THEN to_char(d, 'DD/MM/YY') WHEN 103 THEN to_char(d, 'DD/MM/YYYY')
    WHEN 6 THEN to_char(d, 'DD Mon YY') WHEN 106 THEN to_char(d, 'DD Mon YYYY')
    WHEN 8 THEN to_char(d, 'HH24:MI:SS') WHEN 108 THEN to_char(d, 'HH24:MI:SS')
    WHEN 112 THEN to_char(d, 'YYYYMMDD') WHEN 120 THEN to_char(d, 'YYYY-MM-DD HH24:MI:SS')
    ELSE to_char(d, 'Mon ') || lpad(extract(day FROM d)::text, 2) || to_char(d, ' YYYY ')
      || lpad(to_char(d, 'FMHH12:MI'), 5) || to_char(d, 'AM') END $$;

-- CREATE PROCEDURE name @a type, ... AS SELECT ...: SqlServer.vb hands on the name, the parameters' types and
-- the SELECT with @a as $1, ...; the procedure becomes a function name(type, ...) returning that SELECT's rows,
-- whose columns are read from the SELECT made a view with each parameter a typed NULL. EXEC name x, y (and a
-- batch of the name alone) runs as SELECT * FROM name(x, y).
CREATE OR REPLACE FUNCTION tsql_procedure(name text, types text[], body text) RETURNS void LANGUAGE plpgsql AS $$
DECLARE v text := body; cols text; args text := array_to_string(types, ', ');
BEGIN
  FOR i IN REVERSE coalesce(array_length(types, 1), 0) .. 1 LOOP
    v := regexp_replace(v, '\$' || i || '(?![0-9])', '(NULL::' || types[i] || ')', 'g');
  END LOOP;
  EXECUTE 'CREATE TEMP VIEW tsql_procedure_rows AS ' || v;
  SELECT string_agg(quote_ident(attname) || ' ' || format_type(atttypid, atttypmod), ', ' ORDER BY attnum) INTO cols
    FROM pg_attribute WHERE attrelid = 'pg_temp.tsql_procedure_rows'::regclass AND attnum > 0;
  DROP VIEW pg_temp.tsql_procedure_rows;
  EXECUTE 'DROP FUNCTION IF EXISTS ' || name || '(' || args || ')';
  EXECUTE 'CREATE FUNCTION ' || name || '(' || args || ') RETURNS TABLE (' || cols || ') LANGUAGE sql STABLE AS ' || quote_literal(body);
END $$;

-- the spelling that CREATE TABLE, ALTER TABLE ... ADD or CREATE VIEW gave each column, and under col '' the
-- table (PostgreSQL keeps names in lower case): SqlServer.vb writes it, and names result columns as SQL
-- Server would by it
CREATE TABLE IF NOT EXISTS sys.tsql_columns (tbl text, col text, spelling text NOT NULL, PRIMARY KEY (tbl, col));
GRANT USAGE ON SCHEMA sys TO PUBLIC;
GRANT SELECT, INSERT, UPDATE ON sys.tsql_columns TO PUBLIC;

-- @@IDENTITY, @@LANGID, @@LANGUAGE (SqlServer.vb turns @@NAME into tsql_name())
CREATE OR REPLACE FUNCTION tsql_identity() RETURNS numeric LANGUAGE plpgsql VOLATILE AS $$
BEGIN
  RETURN lastval();
EXCEPTION WHEN object_not_in_prerequisite_state THEN RETURN NULL;
END $$;
CREATE OR REPLACE FUNCTION tsql_langid() RETURNS smallint LANGUAGE sql IMMUTABLE AS 'SELECT 0::smallint';
CREATE OR REPLACE FUNCTION tsql_language() RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT ''us_english''::text';

-- the server: an Express edition, whose logins are the roles
CREATE OR REPLACE FUNCTION serverproperty(prop text) RETURNS text LANGUAGE sql STABLE AS $$
  SELECT CASE lower(prop) WHEN 'edition' THEN 'Express Edition' WHEN 'productversion' THEN current_setting('server_version')
    WHEN 'machinename' THEN 'localhost' WHEN 'servername' THEN 'localhost' END $$;
CREATE OR REPLACE FUNCTION is_srvrolemember(role text, login text DEFAULT current_user) RETURNS integer LANGUAGE sql STABLE AS $$
  SELECT CASE WHEN r.rolsuper OR (lower(role) = 'dbcreator' AND r.rolcreatedb)
    OR (lower(role) = 'securityadmin' AND r.rolcreaterole) THEN 1 ELSE 0 END
  FROM pg_roles r WHERE lower(r.rolname) = lower(login) $$;
-- a login is a role that logs in (SqlServer.vb: CREATE LOGIN [name] WITH PASSWORD = 'p' -> CREATE ROLE "name" LOGIN
-- PASSWORD 'p', ALTER LOGIN -> ALTER ROLE); db_datareader reads and db_datawriter writes the tables of every database
-- (also those made later: template1 holds the default privileges). The scripts' first user ADMIN has its login.
SELECT tsql_once('CREATE ROLE db_datareader');
SELECT tsql_once('CREATE ROLE db_datawriter');
SELECT tsql_once('CREATE ROLE "ADMIN" LOGIN PASSWORD ''admin'' IN ROLE db_datareader, db_datawriter');
GRANT USAGE ON SCHEMA dbo, public TO db_datareader, db_datawriter;
GRANT SELECT ON ALL TABLES IN SCHEMA dbo, public TO db_datareader;
GRANT INSERT, UPDATE, DELETE ON ALL TABLES IN SCHEMA dbo, public TO db_datawriter;
ALTER DEFAULT PRIVILEGES IN SCHEMA dbo, public GRANT SELECT ON TABLES TO db_datareader;
ALTER DEFAULT PRIVILEGES IN SCHEMA dbo, public GRANT INSERT, UPDATE, DELETE ON TABLES TO db_datawriter;
CREATE OR REPLACE FUNCTION sp_grantdbaccess(loginame text, name_in_db text DEFAULT NULL) RETURNS integer LANGUAGE plpgsql AS $$
BEGIN EXECUTE format('GRANT CONNECT ON DATABASE %I TO %I', current_database(), loginame); RETURN 0; END $$;
CREATE OR REPLACE FUNCTION sp_addrolemember(rolename text, membername text) RETURNS integer LANGUAGE plpgsql AS $$
BEGIN EXECUTE format('GRANT %I TO %I', rolename, membername); RETURN 0; END $$;
CREATE OR REPLACE VIEW sys.databases AS
  SELECT datname::citext AS name, oid::integer AS database_id FROM pg_database WHERE NOT datistemplate;

-- the catalogs the program reads: its tables and views (sysobjects, xtype U or V), their columns in order
-- (syscolumns, xtype the type's id in sys.types, which names the types of the program's tables) and the
-- columns of each primary key (sysindexkeys, as indid 1: the clustered index SQL Server gives a primary key).
-- object_id(name) finds a table's id; dbo.sysobjects and dbo.syscolumns answer the names without sys.
CREATE OR REPLACE VIEW sys.types AS
  SELECT name::sysname AS name, id::smallint AS system_type_id, pg::name AS tsql_pgtype
  FROM (VALUES ('bit', 104, 'bool'), ('int', 56, 'int4'), ('bigint', 127, 'int8'), ('float', 62, 'float8'),
    ('datetime', 61, 'datetime'), ('image', 34, 'image'), ('nvarchar', 231, 'citext')) v(name, id, pg);
CREATE OR REPLACE VIEW sys.sysobjects AS
  SELECT coalesce(s.spelling, c.relname)::sysname AS name, c.oid::integer AS id, (CASE c.relkind WHEN 'v' THEN 'V' ELSE 'U' END)::citext AS xtype
  FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace LEFT JOIN sys.tsql_columns s ON s.tbl = c.relname AND s.col = ''
  WHERE c.relkind IN ('r', 'p', 'v') AND n.nspname IN ('dbo', 'public');
CREATE OR REPLACE VIEW sys.syscolumns AS
  SELECT coalesce(s.spelling, a.attname)::sysname AS name, o.id, a.attnum AS colid, t.system_type_id AS xtype
  FROM sys.sysobjects o JOIN pg_attribute a ON a.attrelid = o.id::oid AND a.attnum > 0 AND NOT a.attisdropped
  JOIN pg_type y ON y.oid = a.atttypid LEFT JOIN sys.types t ON t.tsql_pgtype = y.typname
  LEFT JOIN sys.tsql_columns s ON s.tbl = lower(o.name) AND s.col = a.attname;
CREATE OR REPLACE VIEW sys.sysindexkeys AS
  SELECT i.indrelid::integer AS id, 1::smallint AS indid, k.colid::smallint AS colid, k.keyno::smallint AS keyno
  FROM pg_index i JOIN sys.sysobjects o ON o.id = i.indrelid::integer, unnest(i.indkey) WITH ORDINALITY k(colid, keyno)
  WHERE i.indisprimary;
CREATE OR REPLACE FUNCTION object_id(name text) RETURNS integer LANGUAGE sql STABLE AS 'SELECT to_regclass(name)::oid::integer';
CREATE OR REPLACE VIEW dbo.sysobjects AS SELECT * FROM sys.sysobjects;
CREATE OR REPLACE VIEW dbo.syscolumns AS SELECT * FROM sys.syscolumns;
GRANT SELECT ON sys.types, sys.sysobjects, sys.syscolumns, sys.sysindexkeys TO PUBLIC;
-- INFORMATION_SCHEMA.TABLES as SQL Server gives it: the program's tables and views, named as their DDL spelt them
-- and compared without regard to case (SqlServer.vb reads INFORMATION_SCHEMA.TABLES from this view)
CREATE OR REPLACE VIEW sys.information_schema_tables AS
  SELECT current_database()::sysname AS table_catalog, 'dbo'::sysname AS table_schema, name AS table_name,
    (CASE xtype WHEN 'V' THEN 'VIEW' ELSE 'BASE TABLE' END)::citext AS table_type
  FROM sys.sysobjects;
GRANT SELECT ON sys.information_schema_tables TO PUBLIC;
