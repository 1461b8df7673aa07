-- Stand-in for Microsoft SQL Server (see README.md): what PostgreSQL needs to answer the T-SQL
-- the program sends. Run by the stand-in at every start; each statement may run again.
CREATE EXTENSION IF NOT EXISTS citext SCHEMA public;
CREATE TABLE IF NOT EXISTS public.tsql_databases (name citext PRIMARY KEY, created timestamp DEFAULT localtimestamp);
CREATE TABLE IF NOT EXISTS public.tsql_names (l text PRIMARY KEY, n text);
CREATE TABLE IF NOT EXISTS public.tsql_procs (name citext PRIMARY KEY, src text);

CREATE OR REPLACE VIEW public.sys_databases AS
  SELECT name::citext AS name, id AS database_id FROM (VALUES ('master', 1), ('tempdb', 2), ('model', 3), ('msdb', 4)) s(name, id)
  UNION ALL SELECT name, (4 + row_number() OVER (ORDER BY created, name))::int FROM public.tsql_databases;
CREATE OR REPLACE VIEW public.sysdatabases AS SELECT name, database_id AS dbid FROM public.sys_databases;

-- '+' joins text as SQL Server does.
DO $$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = '+' AND oprleft = 'text'::regtype AND oprright = 'text'::regtype) THEN
    CREATE OPERATOR public.+ (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);
  END IF;
END $$;

CREATE OR REPLACE FUNCTION public.has_dbaccess(text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT 1 $$;
CREATE OR REPLACE FUNCTION public.len(text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT length(rtrim($1)) $$;
CREATE OR REPLACE FUNCTION public.len(numeric) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT length($1::text) $$;
CREATE OR REPLACE FUNCTION public.charindex(text, text, integer DEFAULT 1) RETURNS integer LANGUAGE sql IMMUTABLE AS
  $$ SELECT CASE WHEN position(lower($1) IN lower(substr($2, greatest($3, 1)))) = 0 THEN 0
                 ELSE position(lower($1) IN lower(substr($2, greatest($3, 1)))) + greatest($3, 1) - 1 END $$;
CREATE OR REPLACE FUNCTION public.isnumeric(text) RETURNS integer LANGUAGE sql IMMUTABLE AS
  $$ SELECT CASE WHEN $1 ~ '^\s*[-+]?(\d+\.?\d*|\.\d+)([eE][-+]?\d+)?\s*$' THEN 1 ELSE 0 END $$;
CREATE OR REPLACE FUNCTION public.isnumeric(numeric) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT 1 $$;
CREATE OR REPLACE FUNCTION public.space(integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT repeat(' ', $1) $$;
CREATE OR REPLACE FUNCTION public.replicate(text, integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT repeat($1, $2) $$;
CREATE OR REPLACE FUNCTION public.round(double precision, integer) RETURNS double precision LANGUAGE sql IMMUTABLE AS $$ SELECT round($1::numeric, $2)::double precision $$;
CREATE OR REPLACE FUNCTION public.round(numeric, integer, integer) RETURNS numeric LANGUAGE sql IMMUTABLE AS
  $$ SELECT CASE WHEN $3 = 0 THEN round($1, $2) ELSE trunc($1, $2) END $$;
CREATE OR REPLACE FUNCTION public.square(double precision) RETURNS double precision LANGUAGE sql IMMUTABLE AS $$ SELECT $1 * $1 $$;

CREATE OR REPLACE FUNCTION public.tsql_unit(text) RETURNS text LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE lower($1) WHEN 'yy' THEN 'year' WHEN 'yyyy' THEN 'year' WHEN 'qq' THEN 'quarter' WHEN 'q' THEN 'quarter'
    WHEN 'mm' THEN 'month' WHEN 'm' THEN 'month' WHEN 'dy' THEN 'doy' WHEN 'y' THEN 'doy' WHEN 'dayofyear' THEN 'doy'
    WHEN 'dd' THEN 'day' WHEN 'd' THEN 'day' WHEN 'wk' THEN 'week' WHEN 'ww' THEN 'week' WHEN 'dw' THEN 'dow' WHEN 'weekday' THEN 'dow'
    WHEN 'hh' THEN 'hour' WHEN 'mi' THEN 'minute' WHEN 'n' THEN 'minute' WHEN 'ss' THEN 'second' WHEN 's' THEN 'second'
    WHEN 'ms' THEN 'milliseconds' WHEN 'millisecond' THEN 'milliseconds' ELSE lower($1) END $$;
CREATE OR REPLACE FUNCTION public.dateadd(text, numeric, timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE public.tsql_unit($1)
    WHEN 'quarter' THEN $3 + make_interval(months => 3 * trunc($2)::int)
    WHEN 'doy' THEN $3 + make_interval(days => trunc($2)::int)
    WHEN 'week' THEN $3 + make_interval(weeks => trunc($2)::int)
    WHEN 'year' THEN $3 + make_interval(years => trunc($2)::int)
    WHEN 'month' THEN $3 + make_interval(months => trunc($2)::int)
    WHEN 'day' THEN $3 + make_interval(days => trunc($2)::int)
    ELSE $3 + ($2::text || ' ' || public.tsql_unit($1))::interval END $$;
-- DATEDIFF counts the unit's boundaries crossed, as SQL Server does.
CREATE OR REPLACE FUNCTION public.datediff(text, timestamp, timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE public.tsql_unit($1)
    WHEN 'year' THEN extract(year FROM $3)::int - extract(year FROM $2)::int
    WHEN 'quarter' THEN (extract(year FROM $3)::int * 4 + extract(quarter FROM $3)::int) - (extract(year FROM $2)::int * 4 + extract(quarter FROM $2)::int)
    WHEN 'month' THEN (extract(year FROM $3)::int * 12 + extract(month FROM $3)::int) - (extract(year FROM $2)::int * 12 + extract(month FROM $2)::int)
    WHEN 'week' THEN ((date_trunc('day', $3)::date - extract(dow FROM $3)::int) - (date_trunc('day', $2)::date - extract(dow FROM $2)::int)) / 7
    WHEN 'hour' THEN (extract(epoch FROM date_trunc('hour', $3) - date_trunc('hour', $2)) / 3600)::int
    WHEN 'minute' THEN (extract(epoch FROM date_trunc('minute', $3) - date_trunc('minute', $2)) / 60)::int
    WHEN 'second' THEN extract(epoch FROM date_trunc('second', $3) - date_trunc('second', $2))::int
    ELSE $3::date - $2::date END $$;
CREATE OR REPLACE FUNCTION public.datepart(text, timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE public.tsql_unit($1) WHEN 'dow' THEN extract(dow FROM $2)::int + 1 ELSE date_part(public.tsql_unit($1), $2)::int END $$;
CREATE OR REPLACE FUNCTION public.datename(text, timestamp) RETURNS text LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE public.tsql_unit($1) WHEN 'month' THEN trim(to_char($2, 'Month')) WHEN 'dow' THEN trim(to_char($2, 'Day'))
    ELSE date_part(public.tsql_unit($1), $2)::int::text END $$;
CREATE OR REPLACE FUNCTION public.year(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT extract(year FROM $1)::int $$;
CREATE OR REPLACE FUNCTION public.month(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT extract(month FROM $1)::int $$;
CREATE OR REPLACE FUNCTION public.day(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT extract(day FROM $1)::int $$;
CREATE OR REPLACE FUNCTION public.eomonth(timestamp) RETURNS date LANGUAGE sql IMMUTABLE AS
  $$ SELECT (date_trunc('month', $1) + interval '1 month' - interval '1 day')::date $$;
-- OBJECT_ID('dbo.Name'): the table, view or function of that name in the current database, else NULL.
CREATE OR REPLACE FUNCTION public.object_id(text, text DEFAULT NULL) RETURNS integer LANGUAGE sql STABLE AS $$
  SELECT coalesce(to_regclass(quote_ident(x))::oid::int, (SELECT min(p.oid)::int FROM pg_proc p WHERE p.proname = x
     AND p.pronamespace = (SELECT oid FROM pg_namespace WHERE nspname = current_schema())))
  FROM (SELECT lower(regexp_replace(regexp_replace($1, '[\[\]]', '', 'g'), '^.*\.', '')) AS x) s $$;

-- Implicit conversions as SQL Server makes them: text met with a number, a bit or a date is read
-- as one ('' as 0); text + text joins.
CREATE OR REPLACE FUNCTION public.tsql_num(citext) RETURNS numeric LANGUAGE sql IMMUTABLE AS
  $$ SELECT CASE WHEN btrim($1::text) = '' THEN 0 ELSE btrim($1::text)::numeric END $$;
CREATE OR REPLACE FUNCTION public.tsql_bool(citext) RETURNS boolean LANGUAGE sql IMMUTABLE AS
  $$ SELECT CASE lower(btrim($1::text)) WHEN 'true' THEN true WHEN 'false' THEN false ELSE public.tsql_num($1) <> 0 END $$;
CREATE OR REPLACE FUNCTION public.tsql_cat(citext, citext) RETURNS citext LANGUAGE sql IMMUTABLE AS $$ SELECT ($1::text || $2::text)::citext $$;
DO $$
DECLARE
  t text; o text; f text; res text; conv text; n int := 0;
BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = '+' AND oprleft = 'citext'::regtype AND oprright = 'citext'::regtype) THEN
    CREATE OPERATOR public.+ (LEFTARG = citext, RIGHTARG = citext, FUNCTION = public.tsql_cat);
  END IF;
  FOREACH t IN ARRAY ARRAY['numeric', 'integer', 'bigint', 'smallint', 'double precision', 'boolean', 'timestamp'] LOOP
    FOREACH o IN ARRAY ARRAY['+', '-', '*', '/', '=', '<>', '<', '>', '<=', '>='] LOOP
      CONTINUE WHEN t IN ('boolean', 'timestamp') AND o IN ('+', '-', '*', '/');
      CONTINUE WHEN t = 'boolean' AND o NOT IN ('=', '<>');
      n := n + 1;
      res := CASE WHEN o IN ('+', '-', '*', '/') THEN CASE WHEN t = 'double precision' THEN t ELSE 'numeric' END ELSE 'boolean' END;
      conv := CASE t WHEN 'boolean' THEN 'public.tsql_bool(%s)' WHEN 'timestamp' THEN 'nullif(btrim(%s::text), '''')::timestamp'
                     WHEN 'double precision' THEN 'public.tsql_num(%s)::double precision' ELSE 'public.tsql_num(%s)' END;
      f := 'tsql_op' || n;
      EXECUTE format('CREATE OR REPLACE FUNCTION public.%s(citext, %s) RETURNS %s LANGUAGE sql IMMUTABLE AS $f$ SELECT %s %s $2 $f$',
                     f || 'l', t, res, format(conv, '$1'), o);
      EXECUTE format('CREATE OR REPLACE FUNCTION public.%s(%s, citext) RETURNS %s LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 %s %s $f$',
                     f || 'r', t, res, o, format(conv, '$2'));
      IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = o AND oprleft = 'citext'::regtype AND oprright = t::regtype) THEN
        EXECUTE format('CREATE OPERATOR public.%s (LEFTARG = citext, RIGHTARG = %s, FUNCTION = public.%s)', o, t, f || 'l');
      END IF;
      IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = o AND oprleft = t::regtype AND oprright = 'citext'::regtype) THEN
        EXECUTE format('CREATE OPERATOR public.%s (LEFTARG = %s, RIGHTARG = citext, FUNCTION = public.%s)', o, t, f || 'r');
      END IF;
    END LOOP;
  END LOOP;
  -- a bit met with a number
  CREATE OR REPLACE FUNCTION public.tsql_booleq(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS $f$ SELECT $1::int = $2 $f$;
  CREATE OR REPLACE FUNCTION public.tsql_boolne(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS $f$ SELECT $1::int <> $2 $f$;
  CREATE OR REPLACE FUNCTION public.tsql_inteqb(integer, boolean) RETURNS boolean LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 = $2::int $f$;
  CREATE OR REPLACE FUNCTION public.tsql_intneb(integer, boolean) RETURNS boolean LANGUAGE sql IMMUTABLE AS $f$ SELECT $1 <> $2::int $f$;
  IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = '=' AND oprleft = 'boolean'::regtype AND oprright = 'integer'::regtype) THEN
    CREATE OPERATOR public.= (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = public.tsql_booleq);
    CREATE OPERATOR public.<> (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = public.tsql_boolne);
    CREATE OPERATOR public.= (LEFTARG = integer, RIGHTARG = boolean, FUNCTION = public.tsql_inteqb);
    CREATE OPERATOR public.<> (LEFTARG = integer, RIGHTARG = boolean, FUNCTION = public.tsql_intneb);
  END IF;
END $$;

-- Dates kept as text are read as dates; numbers are matched with LIKE as text.
CREATE OR REPLACE FUNCTION public.year(citext) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT public.year($1::text::timestamp) $$;
CREATE OR REPLACE FUNCTION public.month(citext) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT public.month($1::text::timestamp) $$;
CREATE OR REPLACE FUNCTION public.day(citext) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT public.day($1::text::timestamp) $$;
CREATE OR REPLACE FUNCTION public.datepart(text, citext) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT public.datepart($1, $2::text::timestamp) $$;
CREATE OR REPLACE FUNCTION public.dateadd(text, numeric, citext) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$ SELECT public.dateadd($1, $2, $3::text::timestamp) $$;
CREATE OR REPLACE FUNCTION public.datediff(text, citext, citext) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT public.datediff($1, $2::text::timestamp, $3::text::timestamp) $$;
CREATE OR REPLACE FUNCTION public.datediff(text, timestamp, citext) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT public.datediff($1, $2, $3::text::timestamp) $$;
CREATE OR REPLACE FUNCTION public.datediff(text, citext, timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT public.datediff($1, $2::text::timestamp, $3) $$;
CREATE OR REPLACE FUNCTION public.tsql_like(numeric, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT $1::text ILIKE $2 $$;
CREATE OR REPLACE FUNCTION public.tsql_notlike(numeric, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT $1::text NOT ILIKE $2 $$;
DO $$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = '~~' AND oprleft = 'numeric'::regtype AND oprright = 'text'::regtype) THEN
    CREATE OPERATOR public.~~ (LEFTARG = numeric, RIGHTARG = text, FUNCTION = public.tsql_like);
    CREATE OPERATOR public.!~~ (LEFTARG = numeric, RIGHTARG = text, FUNCTION = public.tsql_notlike);
  END IF;
END $$;
-- Numbers kept as text, as SQL Server reads them in ROUND/ABS and CONVERT(nvarchar, text, style).
CREATE OR REPLACE FUNCTION public.round(citext, integer) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$ SELECT round(public.tsql_num($1), $2) $$;
CREATE OR REPLACE FUNCTION public.abs(citext) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$ SELECT abs(public.tsql_num($1)) $$;
CREATE OR REPLACE FUNCTION public.to_char(citext, text) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT $1::text $$;
