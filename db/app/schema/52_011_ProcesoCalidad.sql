-- 011 Calidad, the quality process control screen (MntoProcesoCalidad) and its dialogs
-- (frmControlPautaProceso, frmVariablesEnsayo): a control of a production order's step is a copy of
-- the step's process guideline lines that carries the control's number and date, the state of each
-- check and the sample really taken; the test variables of a line keep its characteristic and notes.
ALTER TABLE "tbOrdenRutaPauta" ADD COLUMN IF NOT EXISTS "NumControl" integer;
ALTER TABLE "tbOrdenRutaPauta" ADD COLUMN IF NOT EXISTS "FechaControl" timestamp;
ALTER TABLE "tbOrdenRutaPauta" ADD COLUMN IF NOT EXISTS "Estado" integer DEFAULT 0;
ALTER TABLE "tbOrdenRutaPauta" ADD COLUMN IF NOT EXISTS "IDMuestraReal" varchar(25);
ALTER TABLE "tbOrdenRutaPautaVar" ADD COLUMN IF NOT EXISTS "IDCaracteristica" varchar(25);
ALTER TABLE "tbOrdenRutaPautaVar" ADD COLUMN IF NOT EXISTS "Texto" varchar(1000);

-- The process-control lines of a production order's step, whether the characteristic is checked by
-- variables (else by attributes) and how many test values a line holds (Ensayo).
DROP VIEW IF EXISTS "vCTLCIControlPautaProceso";
CREATE VIEW "vCTLCIControlPautaProceso" AS
SELECT p.*, c."DescCaracteristica", COALESCE(c."Variables", false) AS "Variables",
       (SELECT COUNT(*) FROM "tbOrdenRutaPautaVar" v WHERE v."IDLineaPautaOF" = p."IDLineaPautaOF")::integer AS "Ensayo"
  FROM "tbOrdenRutaPauta" p
  LEFT JOIN "tbMaestroCaracteristica" c ON c."IDCaracteristica" = p."IDCaracteristica";

-- The test values of a control line, with the variable's description.
CREATE OR REPLACE VIEW "frmVariablesEnsayos" AS
SELECT v.*, m."DescVariable"
  FROM "tbOrdenRutaPautaVar" v
  LEFT JOIN "tbMaestroVariable" m ON m."IDVariable" = v."IDVariable";

-- The production orders as the process control screen shows them: item, warehouse and its stock,
-- quantities made, rejected, doubtful and pending.
CREATE OR REPLACE VIEW "vMntoProcesoCalidad" AS
SELECT o."IDOrden", o."NOrden", o."IDArticulo", a."DescArticulo", o."IDAlmacen", al."DescAlmacen", o."Estado",
       o."IDRuta", o."Lote", NULL::varchar(25) AS "IDUbicacion", COALESCE(aa."StockFisico", 0) AS "StockFisico",
       o."QFabricar", o."QFabricada", o."QRechazada", o."QDudosa", o."QFabricar" - o."QFabricada" AS "QPendiente"
  FROM "tbOrdenFabricacion" o
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo"
  LEFT JOIN "tbMaestroAlmacen" al ON al."IDAlmacen" = o."IDAlmacen"
  LEFT JOIN "tbArticuloAlmacen" aa ON aa."IDArticulo" = o."IDArticulo" AND aa."IDAlmacen" = o."IDAlmacen";
