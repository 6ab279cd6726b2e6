-- 065 BodegaModelos: the wine colours (005's tbBdgColorVino) under the name the declaration lines'
-- rule reads them by (BdgDeclaracionLineaRegEntradasSalidasVino's article: its colour's description).
CREATE OR REPLACE VIEW "tbBdgMaestroColorVino" AS
    SELECT c.* FROM "tbBdgColorVino" c;
