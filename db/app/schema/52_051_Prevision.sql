-- 051 Prevision: the forecasts screen (MntoPrevision) and the generation of a forecast's lines from
-- another forecast or from sales invoices (077 PrevisionLinea.GenerarLineasPrevistas). The header and
-- line tables are 050's (51_050_PlanifProduccion.sql); the lines get the keys of each forecast type
-- (customer, zone, item type/family/subfamily, pack format) and the amounts.
ALTER TABLE "tbPrevisionCabecera" ADD COLUMN IF NOT EXISTS "IDUDMedida" varchar(10);
ALTER TABLE "tbPrevisionLinea" ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25);
ALTER TABLE "tbPrevisionLinea" ADD COLUMN IF NOT EXISTS "IDZona" varchar(10);
ALTER TABLE "tbPrevisionLinea" ADD COLUMN IF NOT EXISTS "IDTipo" varchar(10);
ALTER TABLE "tbPrevisionLinea" ADD COLUMN IF NOT EXISTS "IDFamilia" varchar(10);
ALTER TABLE "tbPrevisionLinea" ADD COLUMN IF NOT EXISTS "IDSubFamilia" varchar(10);
ALTER TABLE "tbPrevisionLinea" ADD COLUMN IF NOT EXISTS "IDFormatoEnvase" varchar(25);
ALTER TABLE "tbPrevisionLinea" ADD COLUMN IF NOT EXISTS "PrecioA" double precision DEFAULT 0;
ALTER TABLE "tbPrevisionLinea" ADD COLUMN IF NOT EXISTS "ImporteA" double precision DEFAULT 0;

-- The lines' grid of the screen, with the descriptions of their keys.
CREATE OR REPLACE VIEW "vCtlMntoPrevisionLineas" AS
    SELECT l.*, a."DescArticulo", c."DescCliente", z."DescZona", t."DescTipo", f."DescFamilia",
           s."DescSubfamilia" AS "DescSubFamilia", CAST(NULL AS varchar(100)) AS "DescFormatoEnvase"
      FROM "tbPrevisionLinea" l
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = l."IDCliente"
      LEFT JOIN "tbMaestroZona" z ON z."IDZona" = l."IDZona"
      LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = l."IDTipo"
      LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = l."IDTipo" AND f."IDFamilia" = l."IDFamilia"
      LEFT JOIN "tbMaestroSubfamilia" s ON s."IDTipo" = l."IDTipo" AND s."IDFamilia" = l."IDFamilia" AND s."IDSubfamilia" = l."IDSubFamilia";

-- Sales invoice lines as forecast lines: the invoice's date, customer and zone, the item's type,
-- family and subfamily, the quantity, price and amount in the company's currency.
CREATE OR REPLACE VIEW "vNegPrevisionOrigenFactura" AS
    SELECT fl."IDFactura", fc."FechaFactura" AS "FechaPrevision", fl."IDArticulo", fc."IDCliente", cl."IDZona",
           a."IDTipo", a."IDFamilia", a."IDSubfamilia" AS "IDSubFamilia", CAST(NULL AS varchar(25)) AS "IDFormatoEnvase",
           fl."Cantidad" AS "QPrevista", fl."Precio" AS "PrecioA", fl."ImporteA"
      FROM "tbFacturaVentaLinea" fl
      JOIN "tbFacturaVentaCabecera" fc ON fc."IDFactura" = fl."IDFactura"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = fc."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = fl."IDArticulo";

-- The forecast lines that enter a user's production planning (079 PlanificacionFabricacion,
-- PRODUCCION_PREVISTA): those of the forecast named in the user's parameters when forecasts are included.
CREATE OR REPLACE VIEW "vPlanifPrevisionFabricacion" AS
    SELECT l."IDLineaPrevision", l."IDPrevision", l."IDArticulo", l."IDAlmacen", l."QPrevista", l."FechaPrevision", p."IDUsuario"
      FROM "tbPrevisionLinea" l
      JOIN "tbPlanifParamFabricacion" p ON p."NumeroPrevision" = l."IDPrevision" AND p."IncluirPrevisionesVenta" = 1
     WHERE l."IDArticulo" IS NOT NULL;

-- The lines of the forecast screen by months (MntoPrevisionCTF), which spreads them over the months of
-- their dates.
CREATE OR REPLACE VIEW "frmMntoPrevisionLineasCTF" AS
    SELECT * FROM "vCtlMntoPrevisionLineas";
