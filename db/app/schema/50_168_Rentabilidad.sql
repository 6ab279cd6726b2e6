-- 168 Rentabilidad: the profitability allocations (PartidaImputacion) of the lines of sales and
-- purchase invoices to customers and articles, the views it reads its sources from and the views
-- that sum income and expense per customer and per article (PartidaImputacion.GetRentabilidad).
-- TipoOrigen is PartidaOrigen (0 purchase invoice, 1 sales invoice, 2 journal, 3 work reports,
-- 4 expenses), TipoPartida is TipoPartida (0 customer, 1 article), IG 'I' income or 'G' expense.

CREATE TABLE "tbPartidaImputacion" (
    "IDPartidaImputacion" integer NOT NULL PRIMARY KEY,
    "TipoPartida" integer,
    "IDPartida" varchar(25),
    "Fecha" timestamp,
    "TipoOrigen" integer,
    "IDOrigen" integer,
    "IG" varchar(1),
    "Importe" double precision DEFAULT 0,
    "Porcentaje" double precision DEFAULT 0,
    "ImporteLinea" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The masters profitability groups customers and articles by (zone, market, family), where no
-- other part declares them yet.
CREATE TABLE IF NOT EXISTS "tbMaestroZona" (
    "IDZona" varchar(10) NOT NULL PRIMARY KEY,
    "DescZona" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMaestroMercado" (
    "IDMercado" varchar(10) NOT NULL PRIMARY KEY,
    "DescMercado" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMaestroFamilia" (
    "IDTipo" varchar(10) NOT NULL,
    "IDFamilia" varchar(10) NOT NULL,
    "DescFamilia" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipo", "IDFamilia")
);

ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDZona" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDMercado" varchar(10);
-- The taxable base of an invoice in currency A (the allocation proposal shares it out).
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "BaseImponibleA" double precision DEFAULT 0;
-- The unit cost (A) of what a sales invoice line sold.
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "PrecioCosteA" double precision DEFAULT 0;

-- Sales invoice lines as allocation sources: the line (IDOrigen), its date, customer and article,
-- its amount and its cost (the line's unit cost, else the article's standard price, times the
-- quantity); Imputada when the line already has allocations.
CREATE OR REPLACE VIEW "vPartidaFacturaVenta" AS
    SELECT l."IDLineaFactura" AS "IDOrigen", c."IDFactura", c."NFactura", c."FechaFactura" AS "Fecha",
           c."IDCliente", cl."DescCliente" AS "Descripcion", l."IDArticulo", l."DescArticulo", l."Cantidad",
           l."ImporteA",
           l."Cantidad" * COALESCE(NULLIF(l."PrecioCosteA", 0), a."PrecioEstandarA", 0) AS "ImporteCoste",
           EXISTS (SELECT 1 FROM "tbPartidaImputacion" p
                    WHERE p."TipoOrigen" = 1 AND p."IDOrigen" = l."IDLineaFactura") AS "Imputada"
      FROM "tbFacturaVentaLinea" l
      JOIN "tbFacturaVentaCabecera" c ON c."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";

-- Purchase invoice lines as allocation sources.
CREATE OR REPLACE VIEW "vPartidaFacturaCompra" AS
    SELECT l."IDLineaFactura" AS "IDOrigen", c."IDFactura", c."NFactura", c."FechaFactura" AS "Fecha",
           c."IDProveedor", p."DescProveedor" AS "Descripcion", l."IDArticulo", l."DescArticulo", l."Cantidad",
           l."ImporteA",
           EXISTS (SELECT 1 FROM "tbPartidaImputacion" pi
                    WHERE pi."TipoOrigen" = 0 AND pi."IDOrigen" = l."IDLineaFactura") AS "Imputada"
      FROM "tbFacturaCompraLinea" l
      JOIN "tbFacturaCompraCabecera" c ON c."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor";

-- The customer's legal representative (016 Clientes declares it too, later).
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "NIFRepresentanteLegal" varchar(25);

-- Allocations to customers, with the customer's zone, market and country, and the people the
-- profitability query classifies customers by (RentabilidadClasif): its account manager
-- (GestorComercial: the customer's own representative for any article, the one with the largest
-- share), its legal representative (RepresentanteLegal: the NIF of tbMaestroCliente) and the
-- representative of its zone (RepresentanteEcr: the zone's representative for any type and family).
CREATE OR REPLACE VIEW "vRentabilidadPorCliente" AS
    SELECT pi."IDPartidaImputacion", pi."Fecha", pi."TipoOrigen", pi."IDOrigen", pi."IG", pi."Importe",
           cl."IDCliente", cl."DescCliente", cl."IDZona", z."DescZona", cl."IDMercado", m."DescMercado",
           cl."IDPais", pa."DescPais",
           gc."IDRepresentante" AS "IDGestorComercial", gcr."DescRepresentante" AS "DescGestorComercial",
           cl."NIFRepresentanteLegal",
           zr."IDRepresentante" AS "IDRepresentanteEcr", zrr."DescRepresentante" AS "DescRepresentanteEcr"
      FROM "tbPartidaImputacion" pi
      JOIN "tbMaestroCliente" cl ON cl."IDCliente" = pi."IDPartida"
      LEFT JOIN "tbMaestroZona" z ON z."IDZona" = cl."IDZona"
      LEFT JOIN "tbMaestroMercado" m ON m."IDMercado" = cl."IDMercado"
      LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = cl."IDPais"
      LEFT JOIN LATERAL (SELECT cr."IDRepresentante" FROM "tbClienteRepresentante" cr
                          WHERE cr."IDCliente" = cl."IDCliente" AND COALESCE(cr."IDArticulo", '') = ''
                          ORDER BY cr."Porcentaje" DESC, cr."IDRepresentante" LIMIT 1) gc ON true
      LEFT JOIN "tbMaestroRepresentante" gcr ON gcr."IDRepresentante" = gc."IDRepresentante"
      LEFT JOIN LATERAL (SELECT r."IDRepresentante" FROM "tbZonaRepresentante" r
                          WHERE r."IDZona" = cl."IDZona" AND COALESCE(r."IDTipo", '') = '' AND COALESCE(r."IDFamilia", '') = ''
                          ORDER BY r."Porcentaje" DESC, r."IDRepresentante" LIMIT 1) zr ON true
      LEFT JOIN "tbMaestroRepresentante" zrr ON zrr."IDRepresentante" = zr."IDRepresentante"
     WHERE pi."TipoPartida" = 0;

-- Allocations to articles, with the article's type and family.
CREATE OR REPLACE VIEW "vRentabilidadPorArticulo" AS
    SELECT pi."IDPartidaImputacion", pi."Fecha", pi."TipoOrigen", pi."IDOrigen", pi."IG", pi."Importe",
           a."IDArticulo", a."DescArticulo", a."IDTipo", t."DescTipo", a."IDFamilia", f."DescFamilia"
      FROM "tbPartidaImputacion" pi
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = pi."IDPartida"
      LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = a."IDTipo"
      LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = a."IDTipo" AND f."IDFamilia" = a."IDFamilia"
     WHERE pi."TipoPartida" = 1;

-- Journal lines of the income and expense accounts (groups 6 and 7 of the chart of accounts) as
-- allocation sources: ImporteA signed as the journal keeps it (debit positive: an expense), so
-- AddPartidaImputacion takes a positive one as expense and a negative one as income.
CREATE OR REPLACE VIEW "vPartidaDiario" AS
    SELECT d."IDApunte" AS "IDOrigen", d."IDEjercicio", d."NAsiento", d."FechaApunte" AS "Fecha", d."IDCContable",
           COALESCE(p."DescCContable", d."DescApunte") AS "Descripcion", d."DescApunte", d."ImpApunteA" AS "ImporteA",
           EXISTS (SELECT 1 FROM "tbPartidaImputacion" pi
                    WHERE pi."TipoOrigen" = 2 AND pi."IDOrigen" = d."IDApunte") AS "Imputada"
      FROM "tbDiarioContable" d
      LEFT JOIN "tbPlanContable" p ON p."IDEjercicio" = d."IDEjercicio" AND p."IDCContable" = d."IDCContable"
     WHERE d."IDCContable" LIKE '6%' OR d."IDCContable" LIKE '7%';

-- Work report lines (tbObraMODControl) as allocation sources: their labour cost, the worker and the
-- customer of the work (PartidaOrigen.cnPartesTrabajo, charged as expense).
CREATE OR REPLACE VIEW "vPartidaPartesTrabajo" AS
    SELECT m."IDLineaMODControl" AS "IDOrigen", m."Fecha", m."IDOperario", m."DescOperario", m."IDObra", m."NObra",
           o."IDCliente", COALESCE(cl."DescCliente", m."DescOperario") AS "Descripcion", m."DescTrabajo",
           m."HorasRealMod", COALESCE(m."ImpRealModA", 0) AS "ImporteA",
           EXISTS (SELECT 1 FROM "tbPartidaImputacion" pi
                    WHERE pi."TipoOrigen" = 3 AND pi."IDOrigen" = m."IDLineaMODControl") AS "Imputada"
      FROM "tbObraMODControl" m
      LEFT JOIN "tbObraCabecera" o ON o."IDObra" = m."IDObra"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = o."IDCliente";

-- The worker who incurred an expense of a work and the account it is booked to.
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "IDOperario" varchar(25);
ALTER TABLE "tbObraGastoControl" ADD COLUMN IF NOT EXISTS "IDCContable" varchar(25);

-- Expense lines of works (tbObraGastoControl) as allocation sources (PartidaOrigen.cnGastos,
-- charged as expense): their real amount, worker and account.
CREATE OR REPLACE VIEW "vPartidaGastos" AS
    SELECT g."IDLineaGastoControl" AS "IDOrigen", g."Fecha", g."IDOperario", g."IDCContable", g."IDObra", g."NObra",
           g."IDGasto", COALESCE(g."DescGasto", mg."DescGasto") AS "Descripcion",
           COALESCE(g."ImpRealGastoA", 0) AS "ImporteA",
           EXISTS (SELECT 1 FROM "tbPartidaImputacion" pi
                    WHERE pi."TipoOrigen" = 4 AND pi."IDOrigen" = g."IDLineaGastoControl") AS "Imputada"
      FROM "tbObraGastoControl" g
      LEFT JOIN "tbMaestroGasto" mg ON mg."IDGasto" = g."IDGasto";
