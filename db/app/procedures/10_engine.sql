-- Procedures of the application database that the engine calls by name (089 AdminData,
-- 092 SqlAdminData). Same conventions as db/system/procedures.

-- AdminData.DeleteAssistantTable: printing rows of one process.
CREATE OR REPLACE FUNCTION sp_deleteimpresionauxiliar(p_process uuid)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    IF to_regclass('xprintingauxiliartable') IS NOT NULL THEN
        EXECUTE 'DELETE FROM xprintingauxiliartable WHERE idprocess = $1' USING p_process;
    END IF;
END
$$;

-- The autonumeric values the documents key their headers and lines with (089 AdminData.GetAutoNumeric
-- and UpdateAutoNumeric through 092 SqlAdminData: procedures xAutoNumericValue and
-- sxUpdateAutonumerico). One counter per data database, kept in a sequence; each value is given once.

CREATE SEQUENCE IF NOT EXISTS xautonumerico_seq;

-- The next value.
CREATE OR REPLACE FUNCTION xautonumericvalue()
RETURNS integer
LANGUAGE sql AS $$
    SELECT nextval('xautonumerico_seq')::integer
$$;

-- Sets the counter to a value; the next value given is the one after it.
CREATE OR REPLACE FUNCTION sxupdateautonumerico(p_value integer)
RETURNS void
LANGUAGE sql AS $$
    SELECT setval('xautonumerico_seq', p_value)
$$;
