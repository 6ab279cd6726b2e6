-- 042 ObraPresup: the project budgets screen (MntoObraPresup). Its works carry their cost type,
-- management centre, increment, duration and overlap; the screen's views: the budget with its
-- client, company, project, address and VAT rate (vFrmMntoObraPresup), its works with their parent's code, the
-- accumulated unit amounts and the widths the works tree pads to (vFrmObraPresupTrabajos; the
-- multilevel one adds each work's descendants, Hijos), the lines of expenses, other costs and
-- measurements with their work, and the amounts by work the header's breakdown sums
-- (VFrmMntoObraPresupDesgloseImporte).
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "TipoCosteDI" integer DEFAULT 0;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(25);
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "Incremento" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "DuracionPresup" double precision;
ALTER TABLE "tbObraTrabajoPresup" ADD COLUMN IF NOT EXISTS "Solape" varchar(25);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "FechaValidez" timestamp;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "FechaPeticion" timestamp;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "FechaEmision" timestamp;
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "URLContrato" varchar(500);
ALTER TABLE "tbObraPresupCabecera" ADD COLUMN IF NOT EXISTS "Responsable" varchar(25);
ALTER TABLE "tbObraPresupMedicion" ADD COLUMN IF NOT EXISTS "CodTrabajo" varchar(50);

CREATE OR REPLACE VIEW "vFrmMntoObraPresup" AS
SELECT c.*, o."NObra", cl."DescCliente", cl."CifCliente", cl."TipoDocIdentidad", e."DescEmpresa",
       d."Direccion", d."CodPostal", d."Poblacion", d."Provincia", i."Factor"
  FROM "tbObraPresupCabecera" c
  LEFT JOIN "tbObraCabecera" o ON o."IDObra" = c."IDObra"
  LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
  LEFT JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = c."IDEmpresa"
  LEFT JOIN "tbClienteDireccion" d ON d."IDDireccion" = c."IDDireccion"
  LEFT JOIN "tbMaestroTipoIva" i ON i."IDTipoIva" = c."IDTipoIva";

CREATE OR REPLACE VIEW "vFrmObraPresupTrabajos" AS
SELECT t.*, p."CodTrabajo" AS "CodTrabajoPadre",
       COALESCE(t."ImpPresupTrabajoA", 0) AS "ImpAcumulado", COALESCE(t."ImpPresupTrabajoVentaA", 0) AS "ImpAcumuladoVenta",
       char_length(COALESCE(t."CodTrabajo", '')) AS "NW", char_length(COALESCE(t."DescTrabajo", '')) AS "NL"
  FROM "tbObraTrabajoPresup" t
  LEFT JOIN "tbObraTrabajoPresup" p ON p."IDTrabajoPresup" = t."IDTrabajoPresupPadre";

CREATE OR REPLACE VIEW "VFrmObraPresupTrabajosMultinivel" AS
WITH RECURSIVE d ("IDTrabajoPresup", "IDDescendiente") AS (
    SELECT "IDTrabajoPresupPadre", "IDTrabajoPresup" FROM "tbObraTrabajoPresup" WHERE "IDTrabajoPresupPadre" IS NOT NULL
    UNION ALL
    SELECT d."IDTrabajoPresup", t."IDTrabajoPresup" FROM d JOIN "tbObraTrabajoPresup" t ON t."IDTrabajoPresupPadre" = d."IDDescendiente")
SELECT v.*, (SELECT string_agg(d."IDDescendiente"::text, ',') FROM d WHERE d."IDTrabajoPresup" = v."IDTrabajoPresup") AS "Hijos"
  FROM "vFrmObraPresupTrabajos" v;

CREATE OR REPLACE VIEW "vFrmObraPresupGasto" AS
SELECT g.*, t."DescTrabajo", t."Nivel", t."TipoLinea"
  FROM "tbObraPresupGasto" g LEFT JOIN "tbObraTrabajoPresup" t ON t."IDTrabajoPresup" = g."IDTrabajoPresup";

CREATE OR REPLACE VIEW "vFrmObraPresupVarios" AS
SELECT v.*, t."DescTrabajo", t."Nivel", t."TipoLinea"
  FROM "tbObraPresupVarios" v LEFT JOIN "tbObraTrabajoPresup" t ON t."IDTrabajoPresup" = v."IDTrabajoPresup";

CREATE OR REPLACE VIEW "vFrmObraPresupMedicion" AS
SELECT m.*, t."DescTrabajo", t."Nivel", t."TipoLinea"
  FROM "tbObraPresupMedicion" m LEFT JOIN "tbObraTrabajoPresup" t ON t."IDTrabajoPresup" = m."IDTrabajoPresup";

CREATE OR REPLACE VIEW "VFrmMntoObraPresupDesgloseImporte" AS
SELECT t."IDPresup", t."IDTrabajoPresup", COALESCE(t."TipoCosteDI", 0) AS "TipoCosteDI",
       COALESCE(t."ImpPresupQMatA", 0) AS "ImpPresupQMatA", COALESCE(t."ImpPresupQModA", 0) AS "ImpPresupQModA",
       COALESCE(t."ImpPresupQCentrosA", 0) AS "ImpPresupQCentrosA", COALESCE(t."ImpPresupQGastosA", 0) AS "ImpPresupQGastosA",
       COALESCE(t."ImpPresupQVariosA", 0) AS "ImpPresupQVariosA",
       COALESCE(t."ImpPresupQMatVentaA", 0) AS "ImpPresupQMatVentaA", COALESCE(t."ImpPresupQModVentaA", 0) AS "ImpPresupQModVentaA",
       COALESCE(t."ImpPresupQCentrosVentaA", 0) AS "ImpPresupQCentrosVentaA", COALESCE(t."ImpPresupQGastosVentaA", 0) AS "ImpPresupQGastosVentaA",
       COALESCE(t."ImpPresupQVariosVentaA", 0) AS "ImpPresupQVariosVentaA",
       COALESCE(t."ImpPresupQTrabajoA", 0) AS "ImpPresupQTrabajoA", COALESCE(t."ImpPresupQTrabajoVentaA", 0) AS "ImpPresupQTrabajoVentaA"
  FROM "tbObraTrabajoPresup" t
 WHERE t."IDTrabajoPresupPadre" IS NULL;
-- The budget's terms and totals start at 0 (the screen's breakdown multiplies them).
ALTER TABLE "tbObraPresupCabecera" ALTER COLUMN "GastosGenerales" SET DEFAULT 0;
ALTER TABLE "tbObraPresupCabecera" ALTER COLUMN "BeneficioIndustrial" SET DEFAULT 0;
ALTER TABLE "tbObraPresupCabecera" ALTER COLUMN "CoefBaja" SET DEFAULT 0;
ALTER TABLE "tbObraPresupCabecera" ALTER COLUMN "ImpPresupA" SET DEFAULT 0;
ALTER TABLE "tbObraPresupCabecera" ALTER COLUMN "ImpPresupVentaA" SET DEFAULT 0;
ALTER TABLE "tbObraPresupCabecera" ALTER COLUMN "MargenPresupTrabajo" SET DEFAULT 0;
ALTER TABLE "tbObraPresupCabecera" ALTER COLUMN "Iva" SET DEFAULT 0;
ALTER TABLE "tbObraPresupCabecera" ALTER COLUMN "Total" SET DEFAULT 0;
