-- 004 MntoCopiaRutaEstructura: the operations of an item's route type, which its route grid shows
-- (read-only) when the type's node is chosen; the same columns as the item's routes.
CREATE OR REPLACE VIEW "vFrmArticuloRutaGeneral" AS
SELECT * FROM "vFrmArticuloRuta";

-- The date from which an item's route is in force ("Nueva ruta", frmAddRuta).
ALTER TABLE "tbArticuloRuta" ADD COLUMN IF NOT EXISTS "FechaVigencia" timestamp;
