-- 044 Obras: what the projects screen (MntoObras, MGEO) binds to. The project with its header; its
-- works (all of them, and by level: the screen filters them); each line of a work (planned and
-- control materials, labour, centres, expenses and sundries, measurements, workers, progress,
-- milestones, tasks) with its work's code, description and planned quantity; the project's
-- workers; the cost projects of a project with their totals; the analytic splits; and the
-- milestones invoiced of a project.
-- The project with the percentage of its VAT type.
CREATE OR REPLACE VIEW "vFrmMntoObras" AS
  SELECT c.*, i."Factor"
    FROM "tbObraCabecera" c
    LEFT JOIN "tbMaestroTipoIva" i ON i."IDTipoIva" = c."IDTipoIva";

-- A work's card also keeps its planned end, the quantity planned by its manager, its cost type, the
-- overlap with the work before it, its increment (and the increment work type) and whether its
-- resources are planned by tasks; the works show the code of the budget work they come from.
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "FechaFinPrev" timestamp;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "QPrevResponsable" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "TipoCosteDI" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Solape" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Incremento" double precision;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDTipoTrabajoIncremento" varchar(25);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "PlanificarRecursosPorTareas" boolean;

CREATE OR REPLACE VIEW "vFrmObraTrabajos" AS
  SELECT t.*, p."CodTrabajo" AS "CodTrabajoPresup"
    FROM "tbObraTrabajo" t
    LEFT JOIN "tbObraTrabajoPresup" p ON p."IDTrabajoPresup" = t."IDTrabajoPresup";

CREATE OR REPLACE VIEW "vFrmObraTrabajosMultinivel" AS
  SELECT t.*, p."CodTrabajo" AS "CodTrabajoPresup"
    FROM "tbObraTrabajo" t
    LEFT JOIN "tbObraTrabajoPresup" p ON p."IDTrabajoPresup" = t."IDTrabajoPresup";

-- the planned materials
CREATE OR REPLACE VIEW "vFrmObraMateriales" AS
  SELECT l.*, tr."DescTrabajo"
    FROM "tbObraMaterial" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo";

-- the planned labour
CREATE OR REPLACE VIEW "vFrmObraMOD" AS
  SELECT l.*, tr."DescTrabajo"
    FROM "tbObraMOD" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo";

-- the planned resource centres
CREATE OR REPLACE VIEW "vFrmObraCentro" AS
  SELECT l.*, tr."DescTrabajo"
    FROM "tbObraCentro" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo";

-- the planned expenses
CREATE OR REPLACE VIEW "vFrmObraGastos" AS
  SELECT l.*, tr."DescTrabajo"
    FROM "tbObraGasto" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo";

-- the planned sundries
CREATE OR REPLACE VIEW "vFrmObraVarios" AS
  SELECT l.*, tr."DescTrabajo"
    FROM "tbObraVarios" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo";

-- the planned measurements
CREATE OR REPLACE VIEW "vFrmObraMedicion" AS
  SELECT l.*, tr."CodTrabajo", tr."DescTrabajo", tr."QPrev" AS "QPrevTrabajo"
    FROM "tbObraMedicion" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo";

-- the materials used, with the purchase note and invoice they came on
CREATE OR REPLACE VIEW "vFrmObraMaterialControl" AS
  SELECT l.*, tr."QPrev" AS "QPrevTrabajo", al."IDAlbaran",
         (SELECT max(fl."IDFactura") FROM "tbFacturaCompraLinea" fl WHERE fl."IDLineaAlbaran" = l."IDLineaAlbaran") AS "IDFactura"
    FROM "tbObraMaterialControl" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo"
    LEFT JOIN "tbAlbaranCompraLinea" al ON al."IDLineaAlbaran" = l."IDLineaAlbaran";

-- the labour booked
CREATE OR REPLACE VIEW "vFrmObraMODControl" AS
  SELECT l.*, tr."QPrev" AS "QPrevTrabajo"
    FROM "tbObraMODControl" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo";

-- the resource centres used
CREATE OR REPLACE VIEW "vFrmObraCentroControl" AS
  SELECT l.*, tr."QPrev" AS "QPrevTrabajo"
    FROM "tbObraCentroControl" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo";

-- the expenses incurred, with the purchase note and invoice they came on
CREATE OR REPLACE VIEW "vFrmObraGastoControl" AS
  SELECT l.*, tr."QPrev" AS "QPrevTrabajo", al."IDAlbaran",
         (SELECT max(fl."IDFactura") FROM "tbFacturaCompraLinea" fl WHERE fl."IDLineaAlbaran" = l."IDLineaAlbaran") AS "IDFactura"
    FROM "tbObraGastoControl" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo"
    LEFT JOIN "tbAlbaranCompraLinea" al ON al."IDLineaAlbaran" = l."IDLineaAlbaran";

-- the sundries incurred, with the purchase note and invoice they came on
CREATE OR REPLACE VIEW "vFrmObraVariosControl" AS
  SELECT l.*, tr."QPrev" AS "QPrevTrabajo", al."IDAlbaran",
         (SELECT max(fl."IDFactura") FROM "tbFacturaCompraLinea" fl WHERE fl."IDLineaAlbaran" = l."IDLineaAlbaran") AS "IDFactura"
    FROM "tbObraVariosControl" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo"
    LEFT JOIN "tbAlbaranCompraLinea" al ON al."IDLineaAlbaran" = l."IDLineaAlbaran";

-- the workers of the works
CREATE OR REPLACE VIEW "vFrmObrasTrabajoOperario" AS
  SELECT l.*, tr."CodTrabajo", tr."DescTrabajo", tr."QPrev" AS "QPrevTrabajo"
    FROM "tbObraTrabajoOperario" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo";

-- the works' progress
CREATE OR REPLACE VIEW "vFrmObraTrabajoAvance" AS
  SELECT l.*, tr."IDObra", tr."CodTrabajo", tr."DescTrabajo"
    FROM "tbObraTrabajoAvance" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo";

-- the works' billing milestones, their VAT and total also in the customer's currency
-- (ImpIvaA, ImpTotalA by ImpVencimiento to ImpVencimientoA)
CREATE OR REPLACE VIEW "vFrmObraTrabajoFacturacion" AS
  SELECT l.*, tr."CodTrabajo", tr."QPrev" AS "QPrevTrabajo",
         coalesce(l."ImpIvaA" * l."ImpVencimiento" / nullif(l."ImpVencimientoA", 0), 0) AS "ImpIva",
         coalesce(l."ImpTotalA" * l."ImpVencimiento" / nullif(l."ImpVencimientoA", 0), 0) AS "ImpTotal"
    FROM "tbObraTrabajoFacturacion" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo";

-- the works' tasks
CREATE OR REPLACE VIEW "vFrmObraTareas" AS
  SELECT l.*, tr."CodTrabajo", tr."DescTrabajo", tr."QPrev" AS "QPrevTrabajo"
    FROM "tbObraTarea" l
    LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo";

CREATE OR REPLACE VIEW "vFrmObraOperario" AS
  SELECT l.* FROM "tbObraOperario" l;

CREATE OR REPLACE VIEW "vMntoObrasCosteObras" AS
  SELECT o."IDObraCoste", o."IDObra", o."IDObraHija", h."NObra" AS "NObraHija",
         COALESCE(h."ImpPrevA", 0) AS "TotalPrevA", COALESCE(h."ImpPrevVentaA", 0) AS "TotalPrevVentaA",
         COALESCE(h."ImpRealA", 0) AS "TotalRealA", COALESCE(h."ImpFactA", 0) AS "TotalFactA",
         COALESCE(o."Porcentaje", 0) AS "Porcentaje", o."PorcImputado"
    FROM "tbObraCoste" o
    JOIN "tbObraCabecera" h ON h."IDObra" = o."IDObraHija";

CREATE OR REPLACE VIEW "vFrmObraAnalitica" AS
  SELECT a.* FROM "tbObraAnalitica" a;

CREATE OR REPLACE VIEW "vFrmObraTrabajoAnalitica" AS
  SELECT a.* FROM "tbObraTrabajoAnalitica" a;

CREATE OR REPLACE VIEW "vFrmMntoObrasTotalVencimientosFacturados" AS
  SELECT f."IDObra", SUM(COALESCE(f."ImpVencimientoA", 0)) AS "ImpVencimientoA"
    FROM "tbObraTrabajoFacturacion" f
   WHERE f."Facturado" = true
   GROUP BY f."IDObra";

-- The planned amounts of a project's works (by kind of line, and the work's own), and whether each
-- work is a direct or an indirect cost: the header's economic breakdown.
CREATE OR REPLACE VIEW "VFrmMntoObrasDesgloseImporte" AS
  SELECT t."IDObra", t."IDTrabajo", COALESCE(t."TipoCosteDI", 0) AS "TipoCosteDI",
         COALESCE(t."ImpPrevQMatA", 0) AS "ImpPrevQMatA", COALESCE(t."ImpPrevQMatVentaA", 0) AS "ImpPrevQMatVentaA",
         COALESCE(t."ImpPrevQModA", 0) AS "ImpPrevQModA", COALESCE(t."ImpPrevQModVentaA", 0) AS "ImpPrevQModVentaA",
         COALESCE(t."ImpPrevQCentrosA", 0) AS "ImpPrevQCentrosA", COALESCE(t."ImpPrevQCentrosVentaA", 0) AS "ImpPrevQCentroVentaA",
         COALESCE(t."ImpPrevQGastosA", 0) AS "ImpPrevQGastosA", COALESCE(t."ImpPrevQGastosVentaA", 0) AS "ImpPrevQGastoVentaA",
         COALESCE(t."ImpPrevQVariosA", 0) AS "ImpPrevQVariosA", COALESCE(t."ImpPrevQVariosVentaA", 0) AS "ImpPrevQVariosVentaA",
         COALESCE(t."ImpPrevQTrabajoA", 0) AS "ImpPrevQTrabajoA", COALESCE(t."ImpPrevQTrabajoVentaA", 0) AS "ImpPrevQTrabajoVentaA",
         SUM(CASE WHEN t."TipoFactAlquiler" IS NOT NULL THEN COALESCE(t."ImpPrevQMatA", 0) ELSE 0 END) OVER w AS "TotalMaterialAlquiler",
         SUM(CASE WHEN t."TipoFactAlquiler" IS NOT NULL THEN COALESCE(t."ImpPrevQMatVentaA", 0) ELSE 0 END) OVER w AS "TotalMaterialAlquilerPrev",
         SUM(COALESCE(t."ImpRealMatA", 0)) OVER w AS "ImpRealMatA",
         SUM(COALESCE(t."ImpRealModA", 0)) OVER w AS "ImpRealModA",
         SUM(COALESCE(t."ImpRealCentrosA", 0)) OVER w AS "ImpRealCentroA",
         SUM(COALESCE(t."ImpRealGastosA", 0)) OVER w AS "ImpRealGastoA",
         SUM(COALESCE(t."ImpRealVariosA", 0)) OVER w AS "ImpRealVariosA",
         SUM(COALESCE(t."ImpFactMatA", 0)) OVER w AS "ImpFactMatA",
         SUM(COALESCE(t."ImpFactModA", 0)) OVER w AS "ImpFactModA",
         SUM(COALESCE(t."ImpFactCentrosA", 0)) OVER w AS "ImpFactCentroA",
         SUM(COALESCE(t."ImpFactGastosA", 0)) OVER w AS "ImpFactGastoA",
         SUM(COALESCE(t."ImpFactVariosA", 0)) OVER w AS "ImpFactVariosA"
    FROM "tbObraTrabajo" t
  WINDOW w AS (PARTITION BY t."IDObra");

-- The project's certifications: a production one is not billed to the customer.
CREATE OR REPLACE VIEW "vFrmObraCertificacion" AS
  SELECT c.*, CASE WHEN c."TipoCertificacion" = 2 THEN 0 ELSE 1 END AS "Facturable"
    FROM "tbObraCertificacion" c;
