-- Helpers for the SqlServer stand-in (stands in for Microsoft SQL Server): what the T-SQL the program
-- sends needs in PostgreSQL beyond the text translation. Run by the stand-in on every start; safe to repeat.
CREATE EXTENSION IF NOT EXISTS citext;

-- T-SQL's + joins text: 'a' + 'b', PartyCode + ' - ' + PartyName.
CREATE OR REPLACE FUNCTION tsql_concat(citext, citext) RETURNS citext
  LANGUAGE sql IMMUTABLE STRICT AS 'SELECT ($1::text || $2::text)::citext';
DO $$ BEGIN
  CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);
EXCEPTION WHEN duplicate_function OR duplicate_object THEN NULL; END $$;
DO $$ BEGIN
  CREATE OPERATOR + (LEFTARG = citext, RIGHTARG = citext, FUNCTION = tsql_concat);
EXCEPTION WHEN duplicate_function OR duplicate_object THEN NULL; END $$;

-- IsNumeric(x): 1 when the text reads as a number.
CREATE OR REPLACE FUNCTION isnumeric(text) RETURNS integer
  LANGUAGE sql IMMUTABLE AS $f$ SELECT CASE WHEN $1 ~ '^\s*[-+]?([0-9]+\.?[0-9]*|\.[0-9]+)\s*$' THEN 1 ELSE 0 END $f$;
CREATE OR REPLACE FUNCTION isnumeric(numeric) RETURNS integer
  LANGUAGE sql IMMUTABLE AS 'SELECT 1';
