-- 073 Financiero: the posting of the permanent inventory (039's screens CIContaMovtos and
-- CIContaOFControl through the accounting simulation): the stock movements to post
-- (PrcContabilizacionMovtoStocks, PrcAddApuntesMovtoStocks, which writes back their state through
-- the entity Stock) and the work order operations whose work in progress is posted
-- (PrcContabilizacionOFControl), with the quantities each posting adds to them.
ALTER TABLE "tbOrdenRuta" ADD COLUMN IF NOT EXISTS "QContabilizadaNIIF" double precision DEFAULT 0;
ALTER TABLE "tbOrdenRuta" ADD COLUMN IF NOT EXISTS "QContabilizadaTrib" double precision DEFAULT 0;
-- The external operation's cost in currency A (081 OrdenRuta sets it from the supplier's route price).
ALTER TABLE "tbOrdenRuta" ADD COLUMN IF NOT EXISTS "CosteOperacionEA" double precision;
ALTER TABLE "tbOFControlEstructura" ADD COLUMN IF NOT EXISTS "QContabilizadaNIIF" double precision DEFAULT 0;
ALTER TABLE "tbOFControlEstructura" ADD COLUMN IF NOT EXISTS "QContabilizadaTrib" double precision DEFAULT 0;

-- A movement with its type's code and class (enumtpmTipoMovimiento), the running stock of the
-- article in the warehouse (Acumulado, in date and line order), its amounts (quantity by price), the
-- stock account of the article's family and the production report line it came from; the other
-- accounts are left to the posting templates.
CREATE OR REPLACE VIEW "vNegEnlaceContableMovimientos" AS
    SELECT h."IDLineaMovimiento", h."IDMovimiento", h."FechaDocumento", h."IDTipoMovimiento", t."CodTipoMovimiento",
           t."ClaseMovimiento", h."IDArticulo", h."IDAlmacen", h."Documento", h."IDDocumento", h."IDObra",
           h."Cantidad", h."PrecioA", h."PrecioB",
           SUM(coalesce(h."Cantidad", 0)) OVER (PARTITION BY h."IDArticulo", h."IDAlmacen" ORDER BY h."FechaDocumento", h."IDLineaMovimiento") AS "Acumulado",
           coalesce(h."Cantidad", 0) * coalesce(h."PrecioA", 0) AS "ImporteA", coalesce(h."Cantidad", 0) * coalesce(h."PrecioB", 0) AS "ImporteB",
           h."Contabilizado", h."QPdteContabilizarNIIF", h."QPdteContabilizarTrib",
           (SELECT min(e."IDOFControlEstructura") FROM "tbOFControlEstructura" e WHERE e."IDLineaMovimiento" = h."IDLineaMovimiento") AS "IDOFControlEstructura",
           f."CCStocks", CAST(NULL AS varchar(25)) AS "IDCContable", CAST(NULL AS varchar(25)) AS "IDCContableI",
           CAST(NULL AS varchar(25)) AS "IDCContableG"
      FROM "tbHistoricoMovimiento" h
      LEFT JOIN "tbMaestroTipoMovimiento" t ON t."IDTipoMovimiento" = h."IDTipoMovimiento"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = h."IDArticulo"
      LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = a."IDTipo" AND f."IDFamilia" = a."IDFamilia";

-- An order's operation with its order, article, account (Cuenta), the good quantity still to post in
-- each accounting, its times and its centre's rates (the internal cost) and its external cost.
CREATE OR REPLACE VIEW "vNegEnlaceContableOFControl" AS
    SELECT r."IDOrdenRuta", r."IDOrden", o."NOrden", o."IDArticulo", r."IDOperacion", r."IDCentro", r."TipoOperacion",
           r."IDCContable" AS "Cuenta",
           coalesce(r."QBuena", 0) - coalesce(r."QContabilizadaNIIF", 0) AS "QContabilizarNIIF",
           coalesce(r."QBuena", 0) - coalesce(r."QContabilizadaTrib", 0) AS "QContabilizarTrib",
           r."TiempoPrep", r."UdTiempoPrep", r."TiempoEjecUnit", r."UdTiempoEjec", r."FactorHombre",
           c."TasaPreparacionA", c."TasaEjecucionA", c."TasaManoObraA", r."CosteOperacionEA"
      FROM "tbOrdenRuta" r
      JOIN "tbOrdenFabricacion" o ON o."IDOrden" = r."IDOrden"
      LEFT JOIN "tbMaestroCentro" c ON c."IDCentro" = r."IDCentro";

-- A closed order's posting (045 MCIERREOF "Cierre de OF", 081 ProcesoOF.ContabilizacionOFCierre;
-- PrcContabilizacionOFCierre): the order and its article, the fiscal year of its closing date, the
-- stock account of its article's family (Cuenta) and what its closing costs (ImpApunteA: the
-- material, operation, outsourcing and sundry costs the closing stores on it).
CREATE OR REPLACE VIEW "vNegEnlaceContableOFCierre" AS
    SELECT o."IDOrden", o."NOrden", o."IDArticulo", e."IDEjercicio", o."FechaFinReal", f."CCStocks" AS "Cuenta",
           coalesce(o."CosteMatA", 0) + coalesce(o."CosteOpeA", 0) + coalesce(o."CosteExtA", 0) + coalesce(o."CosteVarA", 0) AS "ImpApunteA"
      FROM "tbOrdenFabricacion" o
      JOIN "tbMaestroEjercicio" e ON CAST(o."FechaFinReal" AS date) BETWEEN e."FechaDesde" AND e."FechaHasta"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo"
      LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = a."IDTipo" AND f."IDFamilia" = a."IDFamilia";
