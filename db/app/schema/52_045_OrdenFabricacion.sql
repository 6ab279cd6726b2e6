-- 045 OrdenFabricacion: the complete order report (MntCtlProdOFCompleta) and the structure control
-- query (CIOFCtrlEstructura). The order's material lines keep the quantity to discount the report
-- computes (QDescontar, QDescontar2). (After 51_045 and 50_099, which gives the articles QEmbalaje.)
ALTER TABLE "tbOrdenEstructura" ADD COLUMN IF NOT EXISTS "QDescontar" double precision DEFAULT 0;
ALTER TABLE "tbOrdenEstructura" ADD COLUMN IF NOT EXISTS "QDescontar2" double precision DEFAULT 0;

-- The complete order report: the order with its article, warehouse and the article's stock there.
CREATE OR REPLACE VIEW "frmMntCtlProdOFCompleta" AS
SELECT o.*, a."DescArticulo", m."DescAlmacen", a."GestionStockPorLotes", a."NSerieObligatorio",
       coalesce(aa."StockFisico", 0) AS "StockFisico",
       CASE WHEN coalesce(o."QFabricar", 0) > coalesce(o."QFabricada", 0)
            THEN coalesce(o."QFabricar", 0) - coalesce(o."QFabricada", 0) ELSE 0 END AS "QPendiente"
  FROM "tbOrdenFabricacion" o
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo"
  LEFT JOIN "tbMaestroAlmacen" m ON m."IDAlmacen" = o."IDAlmacen"
  LEFT JOIN "tbArticuloAlmacen" aa ON aa."IDArticulo" = o."IDArticulo" AND aa."IDAlmacen" = o."IDAlmacen";

-- Its materials: the order's component lines with what their component needs to leave stock.
CREATE OR REPLACE VIEW "vFrmOrdenFabricacionListaMaterialesNoDescontados" AS
SELECT e."IDOrdenEstructura", e."IDOrden", e."NOrden", e."IDComponente", c."DescArticulo" AS "DescComponente",
       e."IDAlmacen", e."Cantidad", coalesce(e."Merma", 0) AS "Merma", e."QNecesaria", e."QConsumida",
       coalesce(e."QDescontar", 0) AS "QDescontar", coalesce(e."QDescontar2", 0) AS "QDescontar2",
       coalesce(e."NoDescontar", false) AS "NoDescontar", coalesce(c."GestionStockPorLotes", false) AS "GestionStockPorLotes",
       coalesce(c."NSerieObligatorio", false) AS "NSerieObligatorio", c."IDUDInterna2" AS "IDUdInterna2",
       CAST(NULL AS varchar(25)) AS "Lote", CAST(NULL AS varchar(25)) AS "Ubicacion",
       coalesce(aa."StockFisico", 0) AS "StockFisico"
  FROM "tbOrdenEstructura" e
  LEFT JOIN "tbMaestroArticulo" c ON c."IDArticulo" = e."IDComponente"
  LEFT JOIN "tbArticuloAlmacen" aa ON aa."IDArticulo" = e."IDComponente" AND aa."IDAlmacen" = e."IDAlmacen";

-- The pieces a box of the order's article holds (the labels of its reports).
CREATE OR REPLACE VIEW "vRptCantidadEtiquetasEmpaquetado" AS
SELECT o."IDOrden", o."NOrden", o."IDArticulo", coalesce(a."QEmbalaje", 0) AS "QEmbalaje"
  FROM "tbOrdenFabricacion" o
  JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo";

-- The structure control: each line of the reports' structure (tbOFControlEstructura) with its
-- report's order, operator and date, its component's stock management and stock in its warehouse.
CREATE OR REPLACE VIEW "vCTLCIOFControlEstructura" AS
SELECT ce."IDOFControlEstructura", ce."IDOFControl", ce."IDOrdenEstructura", ce."IDComponente",
       c."DescArticulo" AS "DescComponente", ce."IDAlmacen", ce."QMovimiento", ce."QMovimiento2",
       ce."IDMovimiento", ce."IDLineaMovimiento", p."IDOrden", p."NOrden", p."IDOrdenRuta", p."IDOperario",
       p."FechaInicio", o."IDArticulo", coalesce(c."GestionStock", false) AS "GestionStock",
       coalesce(c."GestionStockPorLotes", false) AS "GestionStockPorLotes",
       coalesce(c."NSerieObligatorio", false) AS "NSerieObligatorio", false AS "StockNegativo",
       c."IDUDInterna" AS "IDUdInterna", c."IDUDInterna2" AS "IDUdInterna2",
       coalesce(aa."StockFisico", 0) AS "StockFisico", CAST(0 AS double precision) AS "StockFisico2"
  FROM "tbOFControlEstructura" ce
  JOIN "tbOFControl" p ON p."IDOFControl" = ce."IDOFControl"
  LEFT JOIN "tbOrdenFabricacion" o ON o."IDOrden" = p."IDOrden"
  LEFT JOIN "tbMaestroArticulo" c ON c."IDArticulo" = ce."IDComponente"
  LEFT JOIN "tbArticuloAlmacen" aa ON aa."IDArticulo" = ce."IDComponente" AND aa."IDAlmacen" = ce."IDAlmacen";

-- The movement types a report may consume its materials with (the report's type list).
ALTER TABLE "tbMaestroTipoMovimiento" ADD COLUMN IF NOT EXISTS "Consumo" boolean DEFAULT false;
