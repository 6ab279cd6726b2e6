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
