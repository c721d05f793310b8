-- Stand-in for Microsoft SQL Server used by calvaTix on machines where SQL Server cannot run.
-- compat.sql: the T-SQL functions and operators that the stand-in's rewriting calls, applied to the
-- fresh database before db/*.sql. Functions are named tsql_* where T-SQL's name clashes with PostgreSQL.

-- string + string (T-SQL concatenation); citext stays citext so comparisons stay case-insensitive
CREATE FUNCTION tsql_concat(citext, citext) RETURNS citext LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT ($1::text || $2::text)::citext $$;
CREATE FUNCTION tsql_concat(text, text) RETURNS text LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT $1 || $2 $$;
CREATE OPERATOR + (LEFTARG = citext, RIGHTARG = citext, FUNCTION = tsql_concat);
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = tsql_concat);
-- datetime + n / datetime - n (days)
CREATE FUNCTION tsql_adddays(timestamp, numeric) RETURNS timestamp LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT $1 + $2 * interval '1 day' $$;
CREATE FUNCTION tsql_subdays(timestamp, numeric) RETURNS timestamp LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT $1 - $2 * interval '1 day' $$;
CREATE OPERATOR + (LEFTARG = timestamp, RIGHTARG = numeric, FUNCTION = tsql_adddays);
CREATE OPERATOR - (LEFTARG = timestamp, RIGHTARG = numeric, FUNCTION = tsql_subdays);

-- bit columns are boolean: let them meet 0 and 1 as SQL Server's bit does
UPDATE pg_cast SET castcontext = 'a' WHERE castsource = 'integer'::regtype AND casttarget = 'boolean'::regtype;
UPDATE pg_cast SET castcontext = 'a' WHERE castsource = 'boolean'::regtype AND casttarget = 'integer'::regtype;
CREATE FUNCTION tsql_booleq(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT $1 = ($2 <> 0) $$;
CREATE FUNCTION tsql_boolne(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT $1 <> ($2 <> 0) $$;
CREATE FUNCTION tsql_intbooleq(integer, boolean) RETURNS boolean LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT ($1 <> 0) = $2 $$;
CREATE FUNCTION tsql_intboolne(integer, boolean) RETURNS boolean LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT ($1 <> 0) <> $2 $$;
CREATE OPERATOR = (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql_booleq);
CREATE OPERATOR <> (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = tsql_boolne);
CREATE OPERATOR = (LEFTARG = integer, RIGHTARG = boolean, FUNCTION = tsql_intbooleq);
CREATE OPERATOR <> (LEFTARG = integer, RIGHTARG = boolean, FUNCTION = tsql_intboolne);

-- text functions that keep citext (so that rtrim(col) = 'x' stays case-insensitive)
CREATE FUNCTION rtrim(citext) RETURNS citext LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT rtrim($1::text)::citext $$;
CREATE FUNCTION ltrim(citext) RETURNS citext LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT ltrim($1::text)::citext $$;
CREATE FUNCTION "left"(citext, integer) RETURNS citext LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT left($1::text, $2)::citext $$;
CREATE FUNCTION "right"(citext, integer) RETURNS citext LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT right($1::text, $2)::citext $$;
CREATE FUNCTION "substring"(citext, integer, integer) RETURNS citext LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT substr($1::text, greatest($2, 1), greatest($3 + least($2, 1) - 1, 0))::citext $$;
CREATE FUNCTION replace(citext, text, text) RETURNS citext LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT replace($1::text, $2, $3)::citext $$;
CREATE FUNCTION substr(citext, integer, integer) RETURNS citext LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT substr($1::text, $2, $3)::citext $$;
CREATE FUNCTION rtrim(numeric) RETURNS text LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT $1::text $$;
CREATE FUNCTION ltrim(numeric) RETURNS text LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT $1::text $$;

CREATE FUNCTION tsql_len(text) RETURNS integer LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT length(rtrim($1)) $$;
CREATE FUNCTION tsql_len(numeric) RETURNS integer LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT length($1::text) $$;
CREATE FUNCTION tsql_len(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT 19 $$;
CREATE FUNCTION tsql_charindex(text, text) RETURNS integer LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT strpos(lower($2), lower($1)) $$;
CREATE FUNCTION tsql_charindex(text, text, integer) RETURNS integer LANGUAGE sql IMMUTABLE STRICT AS $$
  SELECT CASE WHEN strpos(lower(substr($2, greatest($3, 1))), lower($1)) = 0 THEN 0 ELSE strpos(lower(substr($2, greatest($3, 1))), lower($1)) + greatest($3, 1) - 1 END $$;
CREATE FUNCTION tsql_patindex(text, text) RETURNS integer LANGUAGE sql IMMUTABLE STRICT AS $$
  SELECT coalesce((SELECT min(i) FROM generate_series(1, greatest(length($2), 1)) i WHERE substr($2, i) ILIKE ltrim($1, '%')), 0) $$;
CREATE FUNCTION tsql_space(integer) RETURNS text LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT repeat(' ', $1) $$;
CREATE FUNCTION tsql_stuff(text, integer, integer, text) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT overlay($1 placing coalesce($4, '') from $2 for $3) $$;
CREATE FUNCTION tsql_str(double precision, integer DEFAULT 10, integer DEFAULT 0) RETURNS text LANGUAGE sql IMMUTABLE STRICT AS $$
  SELECT lpad(round($1::numeric, $3)::text, $2) $$;
CREATE FUNCTION tsql_isnumeric(text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE WHEN $1 ~ '^\s*[-+]?(\d+\.?\d*|\.\d+)([eE][-+]?\d+)?\s*$' THEN 1 ELSE 0 END $$;
CREATE FUNCTION tsql_isnumeric(numeric) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN $1 IS NULL THEN 0 ELSE 1 END $$;
CREATE FUNCTION tsql_isdate(text) RETURNS integer LANGUAGE plpgsql IMMUTABLE AS $$
BEGIN
  IF $1 IS NULL THEN RETURN 0; END IF;
  PERFORM $1::timestamp;
  RETURN 1;
EXCEPTION WHEN others THEN RETURN 0;
END $$;
CREATE FUNCTION tsql_iif(boolean, anycompatible, anycompatible) RETURNS anycompatible LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN $1 THEN $2 ELSE $3 END $$;
CREATE FUNCTION tsql_square(double precision) RETURNS double precision LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT $1 * $1 $$;
CREATE FUNCTION tsql_round(numeric, integer) RETURNS numeric LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT round($1, $2) $$;
CREATE FUNCTION tsql_round(numeric, integer, integer) RETURNS numeric LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT CASE WHEN $3 = 0 THEN round($1, $2) ELSE trunc($1, $2) END $$;
CREATE FUNCTION tsql_round(double precision, integer) RETURNS double precision LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT round($1::numeric, $2)::double precision $$;
CREATE FUNCTION tsql_user() RETURNS text LANGUAGE sql STABLE AS $$ SELECT 'dbo'::text $$;
CREATE FUNCTION tsql_host() RETURNS text LANGUAGE sql STABLE AS $$ SELECT 'localhost'::text $$;

-- dates
CREATE FUNCTION tsql_getdate() RETURNS timestamp LANGUAGE sql STABLE AS $$ SELECT date_trunc('milliseconds', clock_timestamp()::timestamp) $$;
CREATE FUNCTION tsql_getutcdate() RETURNS timestamp LANGUAGE sql STABLE AS $$ SELECT date_trunc('milliseconds', clock_timestamp() AT TIME ZONE 'UTC') $$;
CREATE FUNCTION tsql_year(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT extract(year FROM $1)::int $$;
CREATE FUNCTION tsql_month(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT extract(month FROM $1)::int $$;
CREATE FUNCTION tsql_day(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT extract(day FROM $1)::int $$;
CREATE FUNCTION tsql_eomonth(timestamp) RETURNS date LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT (date_trunc('month', $1) + interval '1 month' - interval '1 day')::date $$;
CREATE FUNCTION tsql_dateadd(text, numeric, timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE STRICT AS $$
  SELECT CASE lower($1)
    WHEN 'year' THEN $3 + trunc($2)::int * interval '1 year'
    WHEN 'quarter' THEN $3 + trunc($2)::int * interval '3 month'
    WHEN 'month' THEN $3 + trunc($2)::int * interval '1 month'
    WHEN 'week' THEN $3 + trunc($2)::int * interval '7 day'
    WHEN 'hour' THEN $3 + trunc($2)::int * interval '1 hour'
    WHEN 'minute' THEN $3 + trunc($2)::int * interval '1 minute'
    WHEN 'second' THEN $3 + trunc($2)::int * interval '1 second'
    WHEN 'millisecond' THEN $3 + trunc($2)::int * interval '1 millisecond'
    ELSE $3 + trunc($2)::int * interval '1 day' END $$;
CREATE FUNCTION tsql_datediff(text, timestamp, timestamp) RETURNS integer LANGUAGE sql IMMUTABLE STRICT AS $$
  SELECT CASE lower($1)
    WHEN 'year' THEN extract(year FROM $3)::int - extract(year FROM $2)::int
    WHEN 'quarter' THEN (extract(year FROM $3)::int - extract(year FROM $2)::int) * 4 + extract(quarter FROM $3)::int - extract(quarter FROM $2)::int
    WHEN 'month' THEN (extract(year FROM $3)::int - extract(year FROM $2)::int) * 12 + extract(month FROM $3)::int - extract(month FROM $2)::int
    WHEN 'week' THEN ((date_trunc('week', $3 + interval '1 day')::date - date_trunc('week', $2 + interval '1 day')::date) / 7)
    WHEN 'hour' THEN floor(extract(epoch FROM date_trunc('hour', $3) - date_trunc('hour', $2)) / 3600)::int
    WHEN 'minute' THEN floor(extract(epoch FROM date_trunc('minute', $3) - date_trunc('minute', $2)) / 60)::int
    WHEN 'second' THEN floor(extract(epoch FROM date_trunc('second', $3) - date_trunc('second', $2)))::int
    WHEN 'millisecond' THEN floor(extract(epoch FROM $3 - $2) * 1000)::int
    ELSE ($3::date - $2::date) END $$;
CREATE FUNCTION tsql_datepart(text, timestamp) RETURNS integer LANGUAGE sql IMMUTABLE STRICT AS $$
  SELECT CASE lower($1)
    WHEN 'weekday' THEN extract(dow FROM $2)::int + 1
    WHEN 'dayofyear' THEN extract(doy FROM $2)::int
    WHEN 'millisecond' THEN (extract(milliseconds FROM $2)::int % 1000)
    WHEN 'second' THEN floor(extract(second FROM $2))::int
    ELSE date_part(lower($1), $2)::int END $$;
CREATE FUNCTION tsql_datename(text, timestamp) RETURNS text LANGUAGE sql IMMUTABLE STRICT AS $$
  SELECT CASE lower($1)
    WHEN 'month' THEN trim(to_char($2, 'TMMonth'))
    WHEN 'weekday' THEN trim(to_char($2, 'TMDay'))
    ELSE tsql_datepart($1, $2)::text END $$;

-- CONVERT(varchar, date, style)
CREATE FUNCTION tsql_fmt(timestamp, integer) RETURNS text LANGUAGE sql IMMUTABLE STRICT AS $$
  SELECT CASE $2
    WHEN 1 THEN to_char($1, 'MM/DD/YY') WHEN 101 THEN to_char($1, 'MM/DD/YYYY')
    WHEN 2 THEN to_char($1, 'YY.MM.DD') WHEN 102 THEN to_char($1, 'YYYY.MM.DD')
    WHEN 3 THEN to_char($1, 'DD/MM/YY') WHEN 103 THEN to_char($1, 'DD/MM/YYYY')
    WHEN 4 THEN to_char($1, 'DD.MM.YY') WHEN 104 THEN to_char($1, 'DD.MM.YYYY')
    WHEN 5 THEN to_char($1, 'DD-MM-YY') WHEN 105 THEN to_char($1, 'DD-MM-YYYY')
    WHEN 6 THEN to_char($1, 'DD Mon YY') WHEN 106 THEN to_char($1, 'DD Mon YYYY')
    WHEN 7 THEN to_char($1, 'Mon DD, YY') WHEN 107 THEN to_char($1, 'Mon DD, YYYY')
    WHEN 8 THEN to_char($1, 'HH24:MI:SS') WHEN 108 THEN to_char($1, 'HH24:MI:SS')
    WHEN 10 THEN to_char($1, 'MM-DD-YY') WHEN 110 THEN to_char($1, 'MM-DD-YYYY')
    WHEN 11 THEN to_char($1, 'YY/MM/DD') WHEN 111 THEN to_char($1, 'YYYY/MM/DD')
    WHEN 12 THEN to_char($1, 'YYMMDD') WHEN 112 THEN to_char($1, 'YYYYMMDD')
    WHEN 14 THEN to_char($1, 'HH24:MI:SS:MS') WHEN 114 THEN to_char($1, 'HH24:MI:SS:MS')
    WHEN 20 THEN to_char($1, 'YYYY-MM-DD HH24:MI:SS') WHEN 120 THEN to_char($1, 'YYYY-MM-DD HH24:MI:SS')
    WHEN 21 THEN to_char($1, 'YYYY-MM-DD HH24:MI:SS.MS') WHEN 121 THEN to_char($1, 'YYYY-MM-DD HH24:MI:SS.MS')
    WHEN 23 THEN to_char($1, 'YYYY-MM-DD')
    WHEN 126 THEN to_char($1, 'YYYY-MM-DD"T"HH24:MI:SS.MS')
    WHEN 127 THEN to_char($1, 'YYYY-MM-DD"T"HH24:MI:SS.MS')
    ELSE to_char($1, 'Mon DD YYYY HH12:MIAM') END $$;
CREATE FUNCTION tsql_fmt(date, integer) RETURNS text LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT tsql_fmt($1::timestamp, $2) $$;
CREATE FUNCTION tsql_fmt(numeric, integer) RETURNS text LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT $1::text $$;
CREATE FUNCTION tsql_fmt(text, integer) RETURNS text LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT $1 $$;
-- CONVERT(datetime, text, style)
CREATE FUNCTION tsql_todate(text, integer) RETURNS timestamp LANGUAGE sql IMMUTABLE STRICT AS $$
  SELECT CASE
    WHEN $2 IN (3, 103, 4, 104, 5, 105) THEN to_timestamp($1, 'DD/MM/YYYY HH24:MI:SS')::timestamp
    WHEN $2 IN (1, 101, 10, 110) THEN to_timestamp($1, 'MM/DD/YYYY HH24:MI:SS')::timestamp
    WHEN $2 IN (12, 112) THEN to_timestamp($1, 'YYYYMMDD')::timestamp
    ELSE $1::timestamp END $$;
CREATE FUNCTION tsql_todate(timestamp, integer) RETURNS timestamp LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT $1 $$;

-- the last value a sequence gave this connection (@@IDENTITY, SCOPE_IDENTITY())
CREATE FUNCTION tsql_lastval() RETURNS bigint LANGUAGE plpgsql VOLATILE AS $$
BEGIN
  RETURN lastval();
EXCEPTION WHEN others THEN RETURN NULL;
END $$;
CREATE FUNCTION tsql_ident_current(text) RETURNS numeric LANGUAGE plpgsql VOLATILE AS $$
DECLARE s text; v numeric;
BEGIN
  SELECT pg_get_serial_sequence(c.oid::regclass::text, a.attname) INTO s
    FROM pg_class c JOIN pg_attribute a ON a.attrelid = c.oid
   WHERE c.oid = lower($1)::regclass AND pg_get_serial_sequence(c.oid::regclass::text, a.attname) IS NOT NULL LIMIT 1;
  IF s IS NULL THEN RETURN NULL; END IF;
  EXECUTE 'SELECT last_value FROM ' || s INTO v;
  RETURN v;
END $$;

-- money: SQL Server's 4 decimals; the stand-in takes text such as '35,000.00' (and '' as 0) into it as SQL Server does
CREATE DOMAIN tsql_money AS numeric(19,4);

-- a text column compared with a number: SQL Server converts the text to the number
CREATE FUNCTION tsql_txteqnum(citext, numeric) RETURNS boolean LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT trim($1::text)::numeric = $2 $$;
CREATE FUNCTION tsql_txtnenum(citext, numeric) RETURNS boolean LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT trim($1::text)::numeric <> $2 $$;
CREATE FUNCTION tsql_numeqtxt(numeric, citext) RETURNS boolean LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT $1 = trim($2::text)::numeric $$;
CREATE FUNCTION tsql_numnetxt(numeric, citext) RETURNS boolean LANGUAGE sql IMMUTABLE STRICT AS $$ SELECT $1 <> trim($2::text)::numeric $$;
CREATE OPERATOR = (LEFTARG = citext, RIGHTARG = numeric, FUNCTION = tsql_txteqnum);
CREATE OPERATOR <> (LEFTARG = citext, RIGHTARG = numeric, FUNCTION = tsql_txtnenum);
CREATE OPERATOR = (LEFTARG = numeric, RIGHTARG = citext, FUNCTION = tsql_numeqtxt);
CREATE OPERATOR <> (LEFTARG = numeric, RIGHTARG = citext, FUNCTION = tsql_numnetxt);

-- SQL Server compares strings without their trailing blanks ('A ' = 'a'): citext's comparisons, its sort order and its
-- hash (in step, for keys, DISTINCT and joins) take the values without them; tsql_citext_* are citext's own functions
CREATE FUNCTION tsql_citext_eq(citext, citext) RETURNS boolean LANGUAGE c IMMUTABLE STRICT PARALLEL SAFE AS '$libdir/citext', 'citext_eq';
CREATE OR REPLACE FUNCTION citext_eq(citext, citext) RETURNS boolean LANGUAGE plpgsql IMMUTABLE STRICT PARALLEL SAFE AS $$ BEGIN RETURN tsql_citext_eq(rtrim($1::text)::citext, rtrim($2::text)::citext); END $$;
CREATE FUNCTION tsql_citext_ne(citext, citext) RETURNS boolean LANGUAGE c IMMUTABLE STRICT PARALLEL SAFE AS '$libdir/citext', 'citext_ne';
CREATE OR REPLACE FUNCTION citext_ne(citext, citext) RETURNS boolean LANGUAGE plpgsql IMMUTABLE STRICT PARALLEL SAFE AS $$ BEGIN RETURN tsql_citext_ne(rtrim($1::text)::citext, rtrim($2::text)::citext); END $$;
CREATE FUNCTION tsql_citext_lt(citext, citext) RETURNS boolean LANGUAGE c IMMUTABLE STRICT PARALLEL SAFE AS '$libdir/citext', 'citext_lt';
CREATE OR REPLACE FUNCTION citext_lt(citext, citext) RETURNS boolean LANGUAGE plpgsql IMMUTABLE STRICT PARALLEL SAFE AS $$ BEGIN RETURN tsql_citext_lt(rtrim($1::text)::citext, rtrim($2::text)::citext); END $$;
CREATE FUNCTION tsql_citext_le(citext, citext) RETURNS boolean LANGUAGE c IMMUTABLE STRICT PARALLEL SAFE AS '$libdir/citext', 'citext_le';
CREATE OR REPLACE FUNCTION citext_le(citext, citext) RETURNS boolean LANGUAGE plpgsql IMMUTABLE STRICT PARALLEL SAFE AS $$ BEGIN RETURN tsql_citext_le(rtrim($1::text)::citext, rtrim($2::text)::citext); END $$;
CREATE FUNCTION tsql_citext_gt(citext, citext) RETURNS boolean LANGUAGE c IMMUTABLE STRICT PARALLEL SAFE AS '$libdir/citext', 'citext_gt';
CREATE OR REPLACE FUNCTION citext_gt(citext, citext) RETURNS boolean LANGUAGE plpgsql IMMUTABLE STRICT PARALLEL SAFE AS $$ BEGIN RETURN tsql_citext_gt(rtrim($1::text)::citext, rtrim($2::text)::citext); END $$;
CREATE FUNCTION tsql_citext_ge(citext, citext) RETURNS boolean LANGUAGE c IMMUTABLE STRICT PARALLEL SAFE AS '$libdir/citext', 'citext_ge';
CREATE OR REPLACE FUNCTION citext_ge(citext, citext) RETURNS boolean LANGUAGE plpgsql IMMUTABLE STRICT PARALLEL SAFE AS $$ BEGIN RETURN tsql_citext_ge(rtrim($1::text)::citext, rtrim($2::text)::citext); END $$;
CREATE FUNCTION tsql_citext_cmp(citext, citext) RETURNS integer LANGUAGE c IMMUTABLE STRICT PARALLEL SAFE AS '$libdir/citext', 'citext_cmp';
CREATE OR REPLACE FUNCTION citext_cmp(citext, citext) RETURNS integer LANGUAGE plpgsql IMMUTABLE STRICT PARALLEL SAFE AS $$ BEGIN RETURN tsql_citext_cmp(rtrim($1::text)::citext, rtrim($2::text)::citext); END $$;
CREATE FUNCTION tsql_citext_hash(citext) RETURNS integer LANGUAGE c IMMUTABLE STRICT PARALLEL SAFE AS '$libdir/citext', 'citext_hash';
CREATE OR REPLACE FUNCTION citext_hash(citext) RETURNS integer LANGUAGE plpgsql IMMUTABLE STRICT PARALLEL SAFE AS $$ BEGIN RETURN tsql_citext_hash(rtrim($1::text)::citext); END $$;
CREATE FUNCTION tsql_citext_hash_extended(citext, bigint) RETURNS bigint LANGUAGE c IMMUTABLE STRICT PARALLEL SAFE AS '$libdir/citext', 'citext_hash_extended';
CREATE OR REPLACE FUNCTION citext_hash_extended(citext, bigint) RETURNS bigint LANGUAGE plpgsql IMMUTABLE STRICT PARALLEL SAFE AS $$ BEGIN RETURN tsql_citext_hash_extended(rtrim($1::text)::citext, $2); END $$;
