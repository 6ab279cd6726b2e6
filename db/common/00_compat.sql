-- Part of the SQL Server stand-in that hands the work to PostgreSQL (see stubs/SqlServerOnPostgres).
-- Loaded first into every database by db/setup.sh. It gives PostgreSQL the few SQL Server built-ins
-- and implicit conversions that the SQL held and composed by the program relies on, so that SQL
-- stays as it is:
--   * bit columns are boolean here, and the program writes them as 1/0 (SqlFilterComposer.FormatValue);
--   * GETDATE(), NEWID(), LEN(), YEAR()... are functions of the same name;
--   * '+' joins strings;
--   * standin.name_case keeps the case in which tables and columns were declared, since PostgreSQL
--     keeps them folded to lower case (db/common/90_fold_names.sql fills it).

CREATE SCHEMA IF NOT EXISTS standin;

CREATE TABLE IF NOT EXISTS standin.name_case (
    lname text PRIMARY KEY,
    name  text NOT NULL
);

-- 1/0 written into a boolean column (insert ... values (1), update ... set Flag = 0).
UPDATE pg_cast SET castcontext = 'a'
 WHERE castsource = 'integer'::regtype AND casttarget = 'boolean'::regtype;

-- boolean compared with 1/0 (where Flag = 1).
CREATE OR REPLACE FUNCTION standin.bool_eq_int(boolean, integer) RETURNS boolean
    LANGUAGE sql IMMUTABLE AS 'SELECT $1 = ($2 <> 0)';
CREATE OR REPLACE FUNCTION standin.bool_ne_int(boolean, integer) RETURNS boolean
    LANGUAGE sql IMMUTABLE AS 'SELECT $1 <> ($2 <> 0)';
CREATE OR REPLACE FUNCTION standin.int_eq_bool(integer, boolean) RETURNS boolean
    LANGUAGE sql IMMUTABLE AS 'SELECT ($1 <> 0) = $2';
CREATE OR REPLACE FUNCTION standin.int_ne_bool(integer, boolean) RETURNS boolean
    LANGUAGE sql IMMUTABLE AS 'SELECT ($1 <> 0) <> $2';

DO $$
BEGIN
    IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = '='
                   AND oprleft = 'boolean'::regtype AND oprright = 'integer'::regtype) THEN
        CREATE OPERATOR public.= (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = standin.bool_eq_int,
                                  COMMUTATOR = =, NEGATOR = <>);
        CREATE OPERATOR public.<> (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = standin.bool_ne_int,
                                   COMMUTATOR = <>, NEGATOR = =);
    END IF;
    IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = '+'
                   AND oprleft = 'text'::regtype AND oprright = 'text'::regtype) THEN
        CREATE OPERATOR public.+ (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);
    END IF;
END
$$;

-- SQL Server built-ins used by the program's SQL.
CREATE OR REPLACE FUNCTION standin.getdate() RETURNS timestamp
    LANGUAGE sql VOLATILE AS 'SELECT localtimestamp';
CREATE OR REPLACE FUNCTION standin.getutcdate() RETURNS timestamp
    LANGUAGE sql VOLATILE AS $$SELECT now() AT TIME ZONE 'UTC'$$;
CREATE OR REPLACE FUNCTION standin.newid() RETURNS uuid
    LANGUAGE sql VOLATILE AS 'SELECT gen_random_uuid()';
CREATE OR REPLACE FUNCTION standin.len(text) RETURNS integer
    LANGUAGE sql IMMUTABLE AS 'SELECT length(rtrim($1))';
CREATE OR REPLACE FUNCTION standin.charindex(text, text) RETURNS integer
    LANGUAGE sql IMMUTABLE AS 'SELECT strpos($2, $1)';
CREATE OR REPLACE FUNCTION standin.round(double precision, integer) RETURNS double precision
    LANGUAGE sql IMMUTABLE AS 'SELECT round($1::numeric, $2)::double precision';
CREATE OR REPLACE FUNCTION standin.year(timestamp) RETURNS integer
    LANGUAGE sql IMMUTABLE AS 'SELECT extract(year FROM $1)::integer';
CREATE OR REPLACE FUNCTION standin.month(timestamp) RETURNS integer
    LANGUAGE sql IMMUTABLE AS 'SELECT extract(month FROM $1)::integer';
CREATE OR REPLACE FUNCTION standin.day(timestamp) RETURNS integer
    LANGUAGE sql IMMUTABLE AS 'SELECT extract(day FROM $1)::integer';
CREATE OR REPLACE FUNCTION standin.scope_identity() RETURNS bigint
    LANGUAGE sql VOLATILE AS 'SELECT lastval()';

-- DATEADD/DATEDIFF/DATEPART: the stand-in passes the date part as a string ('day', 'mm', ...).
CREATE OR REPLACE FUNCTION standin.datepart_unit(text) RETURNS text
    LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE lower($1)
        WHEN 'yy' THEN 'year' WHEN 'yyyy' THEN 'year' WHEN 'year' THEN 'year'
        WHEN 'qq' THEN 'quarter' WHEN 'q' THEN 'quarter' WHEN 'quarter' THEN 'quarter'
        WHEN 'mm' THEN 'month' WHEN 'm' THEN 'month' WHEN 'month' THEN 'month'
        WHEN 'dy' THEN 'doy' WHEN 'y' THEN 'doy' WHEN 'dayofyear' THEN 'doy'
        WHEN 'dd' THEN 'day' WHEN 'd' THEN 'day' WHEN 'day' THEN 'day'
        WHEN 'wk' THEN 'week' WHEN 'ww' THEN 'week' WHEN 'week' THEN 'week'
        WHEN 'dw' THEN 'dow' WHEN 'weekday' THEN 'dow'
        WHEN 'hh' THEN 'hour' WHEN 'hour' THEN 'hour'
        WHEN 'mi' THEN 'minute' WHEN 'n' THEN 'minute' WHEN 'minute' THEN 'minute'
        WHEN 'ss' THEN 'second' WHEN 's' THEN 'second' WHEN 'second' THEN 'second'
        WHEN 'ms' THEN 'milliseconds' WHEN 'millisecond' THEN 'milliseconds'
        ELSE lower($1) END $$;

CREATE OR REPLACE FUNCTION standin.dateadd(text, double precision, timestamp) RETURNS timestamp
    LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE standin.datepart_unit($1)
        WHEN 'quarter' THEN $3 + make_interval(months => 3 * $2::integer)
        WHEN 'doy' THEN $3 + make_interval(days => $2::integer)
        WHEN 'dow' THEN $3 + make_interval(days => $2::integer)
        WHEN 'week' THEN $3 + make_interval(weeks => $2::integer)
        WHEN 'milliseconds' THEN $3 + make_interval(secs => $2 / 1000.0)
        ELSE $3 + ($2::integer || ' ' || standin.datepart_unit($1))::interval END $$;

CREATE OR REPLACE FUNCTION standin.datediff(text, timestamp, timestamp) RETURNS integer
    LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE standin.datepart_unit($1)
        WHEN 'year' THEN extract(year FROM $3)::integer - extract(year FROM $2)::integer
        WHEN 'quarter' THEN (extract(year FROM $3)::integer * 4 + extract(quarter FROM $3)::integer)
                          - (extract(year FROM $2)::integer * 4 + extract(quarter FROM $2)::integer)
        WHEN 'month' THEN (extract(year FROM $3)::integer * 12 + extract(month FROM $3)::integer)
                        - (extract(year FROM $2)::integer * 12 + extract(month FROM $2)::integer)
        WHEN 'week' THEN ($3::date - $2::date) / 7
        WHEN 'hour' THEN (extract(epoch FROM date_trunc('hour', $3) - date_trunc('hour', $2)) / 3600)::integer
        WHEN 'minute' THEN (extract(epoch FROM date_trunc('minute', $3) - date_trunc('minute', $2)) / 60)::integer
        WHEN 'second' THEN extract(epoch FROM date_trunc('second', $3) - date_trunc('second', $2))::integer
        ELSE $3::date - $2::date END $$;

CREATE OR REPLACE FUNCTION standin.datepart(text, timestamp) RETURNS integer
    LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE standin.datepart_unit($1)
        WHEN 'dow' THEN extract(dow FROM $2)::integer + 1
        ELSE date_part(standin.datepart_unit($1), $2)::integer END $$;

-- '' compared with a column (the stand-in writes col = '' as col = standin.empty_as(col)): SQL Server
-- converts the empty string to the column's type, an int or float taking it as 0.
CREATE OR REPLACE FUNCTION standin.empty_as(anyelement) RETURNS anyelement
    LANGUAGE plpgsql IMMUTABLE AS $$
BEGIN
    IF pg_typeof($1) IN ('smallint'::regtype, 'integer'::regtype, 'bigint'::regtype, 'real'::regtype, 'double precision'::regtype) THEN
        RETURN 0;
    END IF;
    RETURN '';
END
$$;
