-- School database for PostgreSQL 15, in place of the SQL Server database the code was written for.
-- Files load in name order: functions, tables, views, generated procedures, hand-written procedures,
-- reports, seed. Names are unquoted and lower case; text is citext where SQL Server compared it
-- without regard to case.
--
-- A procedure the code calls is a function of the same name in the same schema:
--   * rows come back as its result set;
--   * parameters keep the callers' names without the @, in the callers' order, and default to NULL;
--     string parameters are text (compared as citext inside);
--   * a function whose one output is named rowcount reports that number as the rows affected
--     (UpdateDataSet needs a real count for the generated _UPDATE procedures).

CREATE EXTENSION IF NOT EXISTS citext;

CREATE SCHEMA velveria;
CREATE SCHEMA myfinance;
CREATE SCHEMA ilibrary;
CREATE SCHEMA myaccount;
CREATE SCHEMA pupil;
CREATE SCHEMA ischool;

-- SQL Server built-ins that the code's SQL uses.
CREATE FUNCTION public.isnull(anycompatible, anycompatible) RETURNS anycompatible
LANGUAGE sql IMMUTABLE AS 'SELECT coalesce($1, $2)';

CREATE FUNCTION public.getdate() RETURNS timestamp
LANGUAGE sql STABLE AS 'SELECT localtimestamp';

-- len() ignores trailing blanks.
CREATE FUNCTION public.len(text) RETURNS integer
LANGUAGE sql IMMUTABLE AS 'SELECT length(rtrim($1))';
