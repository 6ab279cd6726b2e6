-- 038 Intrastat: the declaration (number and year) the Intrastat screens give the sales and purchase
-- invoices, the article's statistical heading (the goods' code the declaration groups by), and the
-- views of the intra-EU movements: one row per invoice line whose customer or supplier is of another
-- EU country (tbMaestroPais: CEE and Extranjero), with the invoice's year and month, and per
-- declaration the totals by country and statistical heading (the summarized files).
-- Named 54_ because the invoice lines' IDAlbaran comes from 53_019 (sales) and 53_215 (purchases).
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "NDeclaracionIntrastat" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "AñoDeclaracionIntrastat" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "NDeclaracionIntrastat" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "AñoDeclaracionIntrastat" integer;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDPartidaEstadistica" varchar(10);

CREATE VIEW "VCtlCIIntrastatVenta" AS
    SELECT l."IDLineaFactura" AS "ID", c."IDFactura", c."NFactura", c."FechaFactura",
           CAST(EXTRACT(YEAR FROM c."FechaFactura") AS integer) AS "Año",
           CAST(EXTRACT(MONTH FROM c."FechaFactura") AS integer) AS "Mes",
           c."IDCliente", t."DescCliente", t."IDPais", p."CodigoISO", l."IDAlbaran",
           l."IDArticulo", l."DescArticulo", a."IDPartidaEstadistica", l."Cantidad",
           l."Cantidad" * COALESCE(a."PesoNeto", 0) AS "PesoNeto", l."ImporteA",
           c."NDeclaracionIntrastat", c."AñoDeclaracionIntrastat"
      FROM "tbFacturaVentaCabecera" c
      JOIN "tbFacturaVentaLinea" l ON l."IDFactura" = c."IDFactura"
      JOIN "tbMaestroCliente" t ON t."IDCliente" = c."IDCliente"
      JOIN "tbMaestroPais" p ON p."IDPais" = t."IDPais"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
     WHERE p."CEE" = true AND p."Extranjero" = true;

CREATE VIEW "VCtlCIIntrastatCompra" AS
    SELECT l."IDLineaFactura" AS "ID", c."IDFactura", c."NFactura", c."FechaFactura",
           CAST(EXTRACT(YEAR FROM c."FechaFactura") AS integer) AS "Año",
           CAST(EXTRACT(MONTH FROM c."FechaFactura") AS integer) AS "Mes",
           c."IDProveedor", t."DescProveedor", t."IDPais", p."CodigoISO", l."IDAlbaran",
           l."IDArticulo", l."DescArticulo", a."IDPartidaEstadistica", l."Cantidad",
           l."Cantidad" * COALESCE(a."PesoNeto", 0) AS "PesoNeto", l."ImporteA",
           c."NDeclaracionIntrastat", c."AñoDeclaracionIntrastat"
      FROM "tbFacturaCompraCabecera" c
      JOIN "tbFacturaCompraLinea" l ON l."IDFactura" = c."IDFactura"
      JOIN "tbMaestroProveedor" t ON t."IDProveedor" = c."IDProveedor"
      JOIN "tbMaestroPais" p ON p."IDPais" = t."IDPais"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
     WHERE p."CEE" = true AND p."Extranjero" = true;

CREATE VIEW "vIntrastatVentaResumen" AS
    SELECT "AñoDeclaracionIntrastat", "NDeclaracionIntrastat", "IDPais", "CodigoISO", "IDPartidaEstadistica",
           SUM("Cantidad") AS "Cantidad", SUM("PesoNeto") AS "PesoNeto", SUM("ImporteA") AS "ImporteA"
      FROM "VCtlCIIntrastatVenta"
     WHERE "NDeclaracionIntrastat" IS NOT NULL
     GROUP BY "AñoDeclaracionIntrastat", "NDeclaracionIntrastat", "IDPais", "CodigoISO", "IDPartidaEstadistica";

CREATE VIEW "vIntrastatCompraResumen" AS
    SELECT "AñoDeclaracionIntrastat", "NDeclaracionIntrastat", "IDPais", "CodigoISO", "IDPartidaEstadistica",
           SUM("Cantidad") AS "Cantidad", SUM("PesoNeto") AS "PesoNeto", SUM("ImporteA") AS "ImporteA"
      FROM "VCtlCIIntrastatCompra"
     WHERE "NDeclaracionIntrastat" IS NOT NULL
     GROUP BY "AñoDeclaracionIntrastat", "NDeclaracionIntrastat", "IDPais", "CodigoISO", "IDPartidaEstadistica";
