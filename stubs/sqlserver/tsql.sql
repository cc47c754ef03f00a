-- Part of the SQL Server stand-in (with stubs/OleDb/SqlServerText.vb): the T-SQL functions, the
-- string "+" operator and the datetime type that the program's SQL uses and PostgreSQL lacks.
-- db/setup.sh loads this file into each database; it can be loaded again.

-- SQL Server's datetime (milliseconds; 3.33 ms steps there).
DO $$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_type WHERE typname = 'datetime' AND typnamespace = 'public'::regnamespace) THEN
    CREATE DOMAIN public.datetime AS timestamp(3);
  END IF;
END $$;

-- 'a' + 'b': string concatenation (Null when either side is Null, as on SQL Server).
DO $$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = '+' AND oprleft = 'text'::regtype AND oprright = 'text'::regtype) THEN
    CREATE OPERATOR public.+ (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);
  END IF;
END $$;

-- The server's current local date and time.
CREATE OR REPLACE FUNCTION getdate() RETURNS timestamp
  LANGUAGE sql STABLE AS $$ SELECT localtimestamp(3) $$;

-- Position (from 1) of the first occurrence of find in text, 0 when absent; without regard to
-- case, as SQL Server's default collation compares.
CREATE OR REPLACE FUNCTION charindex(find text, txt text) RETURNS integer
  LANGUAGE sql IMMUTABLE AS $$ SELECT position(lower(find) in lower(txt)) $$;

CREATE OR REPLACE FUNCTION year(d timestamp) RETURNS integer
  LANGUAGE sql IMMUTABLE AS $$ SELECT extract(year from d)::integer $$;

CREATE OR REPLACE FUNCTION month(d timestamp) RETURNS integer
  LANGUAGE sql IMMUTABLE AS $$ SELECT extract(month from d)::integer $$;

CREATE OR REPLACE FUNCTION day(d timestamp) RETURNS integer
  LANGUAGE sql IMMUTABLE AS $$ SELECT extract(day from d)::integer $$;

-- STR(number [, length [, decimals]]): right-aligned in length (10) characters, rounded to
-- decimals (0); asterisks when it does not fit.
CREATE OR REPLACE FUNCTION str(n double precision, len integer DEFAULT 10, decimals integer DEFAULT 0) RETURNS varchar
  LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE WHEN length(s) > len THEN repeat('*', len) ELSE lpad(s, len) END
    FROM (SELECT round(n::numeric, decimals)::text AS s) x $$;

-- ROUND of a float (PostgreSQL has it only for numeric, and without places for float).
CREATE OR REPLACE FUNCTION round(n double precision, places integer) RETURNS double precision
  LANGUAGE sql IMMUTABLE AS $$ SELECT round(n::numeric, places)::double precision $$;

-- DATEADD(part, number, date); SqlServerText.vb quotes the part.
CREATE OR REPLACE FUNCTION dateadd(part text, n integer, d timestamp) RETURNS timestamp
  LANGUAGE sql IMMUTABLE AS $$
    SELECT d + n * CASE lower(part)
      WHEN 'year' THEN interval '1 year' WHEN 'yy' THEN interval '1 year' WHEN 'yyyy' THEN interval '1 year'
      WHEN 'quarter' THEN interval '3 months' WHEN 'qq' THEN interval '3 months' WHEN 'q' THEN interval '3 months'
      WHEN 'month' THEN interval '1 month' WHEN 'mm' THEN interval '1 month' WHEN 'm' THEN interval '1 month'
      WHEN 'week' THEN interval '1 week' WHEN 'wk' THEN interval '1 week' WHEN 'ww' THEN interval '1 week'
      WHEN 'hour' THEN interval '1 hour' WHEN 'hh' THEN interval '1 hour'
      WHEN 'minute' THEN interval '1 minute' WHEN 'mi' THEN interval '1 minute' WHEN 'n' THEN interval '1 minute'
      WHEN 'second' THEN interval '1 second' WHEN 'ss' THEN interval '1 second' WHEN 's' THEN interval '1 second'
      ELSE interval '1 day' END $$;

-- CAST(x AS datetime), which SqlServerText.vb writes as tsql_datetime(x): SQL Server reads a
-- date whose parts have spaces around them ("      2026-         3-1", as STR() makes them).
CREATE OR REPLACE FUNCTION tsql_datetime(s text) RETURNS datetime
  LANGUAGE sql STABLE AS $$ SELECT regexp_replace(btrim(s), '\s*([-/.:])\s*', '\1', 'g')::timestamp::datetime $$;

CREATE OR REPLACE FUNCTION tsql_datetime(d timestamp) RETURNS datetime
  LANGUAGE sql IMMUTABLE AS $$ SELECT d::datetime $$;
