-- 073 Financiero: the posting of the sales invoices (PrcContabilizacionFV and its entry,
-- PrcCrearAsientoFV, as the till's invoicing runs it: 019 General.ContabilizarFactura from
-- TPVARQUEO, TPVARQUEOV and TPVGV), the posting of the VAT close (PrcContabilizacionCierreIVA from
-- 015 CierreIva) and the compensation of a customer's collections with its supplier's payments
-- (PrcContabilizacionCompensacion from 103 CICompClteProv). The accounts the views leave empty are
-- the posting templates' (db/app/seed/70_073_ContabilizacionFacturas.sql).

-- ------------------------------------------------------------------- the sales invoice posting
-- The date an invoice was posted (PrcAddApuntesFV.ActualizarFacturasCobros).
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "FechaContabilizacion" timestamp;

-- The invoices marked for a run (xNumericCheck under the run's IDProcess): the invoice as the
-- entry's document, dated on its invoice date, in its exercise (and that one's tax exercise),
-- the customer's account and the invoice's amounts in currency A. An invoice already posted
-- (Estado 1) gives Estado 0, which the posting leaves out; any other is to post (1).
CREATE OR REPLACE VIEW "SimulacionContableFV" AS
SELECT k."IdProcess" AS "IDProcess", c."IDFactura" AS "IDDocumento", c."IDFactura", c."NFactura" AS "NDocumento", c."NFactura",
       c."FechaFactura" AS "FechaApunte", c."IDEjercicio", e."IDEjercicioTributario",
       CASE WHEN coalesce(c."Estado", 0) = 1 THEN 0 ELSE 1 END AS "Estado",
       c."IDCliente", cl."DescCliente", c."RazonSocial", cl."CCCliente" AS "Cuenta", cl."CCCliente", c."TipoFactura",
       c."CambioA", c."CambioB", c."ImpTotalA", c."ImpRetencionA", c."ImpRecFinanA",
       coalesce(c."ImpRetencionGarantia", 0) * coalesce(c."CambioA", 1) AS "ImpRetencionGarantiaA",
       c."IDBancoPropio", c."IDObra", o."NObra"
  FROM "xNumericCheck" k
  JOIN "tbFacturaVentaCabecera" c ON c."IDFactura" = k."IdEnlace"
  LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
  LEFT JOIN "tbMaestroEjercicio" e ON e."IDEjercicio" = c."IDEjercicio"
  LEFT JOIN "tbObraCabecera" o ON o."IDObra" = c."IDObra";

-- The sales lines of an invoice (PrcCrearAsientoFV.CuentaVenta): each line's amount in currency A
-- on its sales account, the line's own, else its article's, its family's or its customer's.
CREATE OR REPLACE VIEW "vNegEnlaceContableFVLineas" AS
SELECT l."IDFactura", l."IDLineaFactura", l."IDArticulo", l."DescArticulo", l."IDObra",
       coalesce(l."CContable", a."CCVenta", f."CCVenta", cl."CCVenta") AS "IDCContable", l."ImporteA"
  FROM "tbFacturaVentaLinea" l
  JOIN "tbFacturaVentaCabecera" c ON c."IDFactura" = l."IDFactura"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
  LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = a."IDTipo" AND f."IDFamilia" = a."IDFamilia"
  LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";

-- The VAT of an invoice, one row per VAT type of its taxable bases (CuentaIVA, CuentaRecEqui): the
-- VAT and the equivalence surcharge in currency A, on the type's output VAT account.
CREATE OR REPLACE VIEW "vNegEnlaceContableFVIva" AS
SELECT b."IDFactura", b."IDTipoIva", t."CCRepercutido" AS "IDCContable", b."BaseImponibleA",
       b."ImpIvaA" AS "ImporteIvaA", b."ImpREA" AS "ImporteREA"
  FROM "tbFacturaVentaBaseImponible" b
  LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva";

-- The other taxes of an invoice (CuentaImpuestos), each on its tax's output account.
CREATE OR REPLACE VIEW "vNegEnlaceContableFVImpuesto" AS
SELECT i."IDFactura", i."IDLineaFactura", i."IDImpuesto", m."CCRepercutido" AS "IDCContable", i."ImporteA" AS "ImporteImpuestoA"
  FROM "tbFacturaVentaImpuesto" i
  LEFT JOIN "tbMaestroImpuesto" m ON m."IDImpuesto" = i."IDImpuesto";

-- The analytic split of an invoice's lines (tbFacturaVentaAnalitica), by the line's sales account
-- and side (credit) and its work: what PrcCrearAsientoFV.CrearAnalitica spreads an entry of the
-- same account, side and work over.
CREATE OR REPLACE VIEW "vNegEnlaceContableFVArticuloAnalitico" AS
SELECT l."IDFactura", l."IDLineaFactura", l."IDArticulo", l."IDObra", l."IDCContable", CAST('H' AS varchar(1)) AS "DH",
       an."IDCentroCoste", an."Porcentaje", an."Importe", an."ImporteA", an."ImporteB"
  FROM "vNegEnlaceContableFVLineas" l
  JOIN "tbFacturaVentaAnalitica" an ON an."IDLineaFactura" = l."IDLineaFactura";

-- The mortgage a buyer takes over on an invoice of a promotion (CuentaHipoteca,
-- CuentaHipotecaCliente): the invoice of a unit's due date at the signing (class of due date of
-- type 1, enumcvTipoVencimiento.cvFirma) carries the unit's mortgage, to the mortgage's account
-- (the template's) and from the customer's.
CREATE OR REPLACE VIEW "vNegEnlaceContableFVHipoteca" AS
SELECT v."IDFactura", c."NFactura" AS "NDocumento", c."FechaFactura" AS "FechaApunte", c."TipoFactura",
       CAST(NULL AS varchar(25)) AS "IDCContable", cl."CCCliente", l."ImporteHipoteca" AS "ImporteA", l."IDObra", o."NObra"
  FROM "tbObraPromoLocalVencimiento" v
  JOIN "tbObraPromoClaseVencimiento" cv ON cv."IDPromoClaseVencimiento" = v."IDPromoClaseVencimiento" AND cv."TipoVencimiento" = 1
  JOIN "tbObraPromoLocal" l ON l."IDLocal" = v."IDLocal"
  JOIN "tbFacturaVentaCabecera" c ON c."IDFactura" = v."IDFactura"
  LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
  LEFT JOIN "tbObraCabecera" o ON o."IDObra" = l."IDObra"
 WHERE coalesce(l."ImporteHipoteca", 0) <> 0;

-- Under the permanent inventory (parameter INVPERMAN): the delivery-note lines an invoice
-- invoices, with their cost (cost price in currency A by internal quantity; the posting prices a
-- line of no cost at its tariff), whether the delivery note's posting took them already to the
-- pending customer (EstadoStock 1, the line posted: Contabilizado) or not (0), and the accounts:
-- the cost of sales (CContable, the template's), the customer's pending account (CCClientePdte)
-- and the family's stock account (CCStocks).
CREATE OR REPLACE VIEW "vNegEnlaceContableMovimientosFV_Alb" AS
SELECT fl."IDFactura", fl."IDLineaFactura", al."IDAlbaran", al."IDLineaAlbaran", al."IDArticulo", al."IDAlmacen",
       ac."FechaAlbaran" AS "FechaDocumento", al."QServida", al."QInterna",
       coalesce(al."PrecioCosteA", 0) * coalesce(al."QInterna", al."QServida", 0) AS "Coste",
       CASE WHEN coalesce(al."Contabilizado", 0) <> 0 THEN 1 ELSE 0 END AS "EstadoStock",
       CAST(NULL AS varchar(25)) AS "CContable", cl."CCClientePdte", f."CCStocks"
  FROM "tbFacturaVentaLinea" fl
  JOIN "tbAlbaranVentaLinea" al ON al."IDLineaAlbaran" = fl."IDLineaAlbaran"
  JOIN "tbAlbaranVentaCabecera" ac ON ac."IDAlbaran" = al."IDAlbaran"
  LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = ac."IDCliente"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = al."IDArticulo"
  LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = a."IDTipo" AND f."IDFamilia" = a."IDFamilia";

-- The adjustments of those lines already posted with their delivery note: the cost the invoice
-- line carries (its cost price by quantity, when it has one) less the cost the delivery note
-- posted, to the customer's pending account and the stock account (the delivery note's
-- templates); in any exercise (EjercicioTributario empty).
CREATE OR REPLACE VIEW "vNegEnlaceContableMovimientosAjustesAV" AS
SELECT fl."IDFactura", fl."IDLineaFactura", al."IDLineaAlbaran", CAST(NULL AS boolean) AS "EjercicioTributario",
       fl."PrecioCosteA" * coalesce(fl."Cantidad", 0) - coalesce(al."PrecioCosteA", 0) * coalesce(al."QInterna", al."QServida", 0) AS "ImporteAjusteA",
       cl."CCClientePdte", f."CCStocks"
  FROM "tbFacturaVentaLinea" fl
  JOIN "tbAlbaranVentaLinea" al ON al."IDLineaAlbaran" = fl."IDLineaAlbaran"
  JOIN "tbAlbaranVentaCabecera" ac ON ac."IDAlbaran" = al."IDAlbaran"
  LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = ac."IDCliente"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = al."IDArticulo"
  LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = a."IDTipo" AND f."IDFamilia" = a."IDFamilia"
 WHERE coalesce(al."Contabilizado", 0) <> 0 AND fl."PrecioCosteA" IS NOT NULL;

-- ------------------------------------------------------------------------ the VAT close posting
-- The VAT of the invoices of a declaration (AñoDeclaracionIVA, NDeclaracionIVA, stamped by the
-- close), by account: the VAT type's input or output account, the template's where it has none.
-- As the close counts it (EjercicioContable.IvaSoportado, IvaRepercutido), the VAT charged to
-- oneself (ImpSinRepercutirA) is input and output at once, and so is the intra-community VAT.
CREATE OR REPLACE VIEW "vNegEnlaceContableCierreIVASoportado" AS
SELECT c."AñoDeclaracionIVA", c."NDeclaracionIVA", t."CCSoportado" AS "IDCContable",
       sum(coalesce(b."ImpIvaA", 0) + coalesce(b."ImpREA", 0) + coalesce(b."ImpSinRepercutirA", 0)) AS "ImporteIvaA",
       sum((coalesce(b."ImpIva", 0) + coalesce(b."ImpRE", 0)) * coalesce(c."CambioB", 0)) AS "ImporteIvaB"
  FROM "tbFacturaCompraCabecera" c
  JOIN "tbFacturaCompraBaseImponible" b ON b."IDFactura" = c."IDFactura"
  LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva"
 GROUP BY c."AñoDeclaracionIVA", c."NDeclaracionIVA", t."CCSoportado";

CREATE OR REPLACE VIEW "vNegEnlaceContableCierreIVASoportadoIntrastat" AS
SELECT c."AñoDeclaracionIVA", c."NDeclaracionIVA", t."CCSoportado" AS "IDCContable",
       sum(coalesce(b."ImpIntrastatA", 0)) AS "ImpIntrastatA", CAST(0 AS double precision) AS "ImpIntrastatB"
  FROM "tbFacturaCompraCabecera" c
  JOIN "tbFacturaCompraBaseImponible" b ON b."IDFactura" = c."IDFactura"
  LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva"
 GROUP BY c."AñoDeclaracionIVA", c."NDeclaracionIVA", t."CCSoportado";

CREATE OR REPLACE VIEW "vNegEnlaceContableCierreIVARepercutido" AS
SELECT d."AñoDeclaracionIVA", d."NDeclaracionIVA", d."IDCContable", sum(d."ImporteIvaA") AS "ImporteIvaA", sum(d."ImporteIvaB") AS "ImporteIvaB"
  FROM (SELECT c."AñoDeclaracionIVA", c."NDeclaracionIVA", t."CCRepercutido" AS "IDCContable",
               coalesce(b."ImpIvaA", 0) + coalesce(b."ImpREA", 0) AS "ImporteIvaA",
               (coalesce(b."ImpIva", 0) + coalesce(b."ImpRE", 0)) * coalesce(c."CambioB", 0) AS "ImporteIvaB"
          FROM "tbFacturaVentaCabecera" c
          JOIN "tbFacturaVentaBaseImponible" b ON b."IDFactura" = c."IDFactura"
          LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva"
        UNION ALL
        SELECT c."AñoDeclaracionIVA", c."NDeclaracionIVA", t."CCRepercutido", coalesce(b."ImpSinRepercutirA", 0), 0
          FROM "tbFacturaCompraCabecera" c
          JOIN "tbFacturaCompraBaseImponible" b ON b."IDFactura" = c."IDFactura"
          LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva") d
 GROUP BY d."AñoDeclaracionIVA", d."NDeclaracionIVA", d."IDCContable";

CREATE OR REPLACE VIEW "vNegEnlaceContableCierreIVARepercutidoIntrastat" AS
SELECT c."AñoDeclaracionIVA", c."NDeclaracionIVA", t."CCRepercutido" AS "IDCContable",
       sum(coalesce(b."ImpIntrastatA", 0)) AS "ImpIntrastatA", CAST(0 AS double precision) AS "ImpIntrastatB"
  FROM "tbFacturaCompraCabecera" c
  JOIN "tbFacturaCompraBaseImponible" b ON b."IDFactura" = c."IDFactura"
  LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva"
 GROUP BY c."AñoDeclaracionIVA", c."NDeclaracionIVA", t."CCRepercutido";

-- ---------------------------------------------------------- the compensation of collections and payments
-- What the posting writes back on the collections and payments (PrcAddApuntesCompensacion.
-- ActualizarPagosCobros; PrcAddApuntesFV on an invoice's collections): the exercise and date each
-- was posted in and its grouping by state.
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "IDEjercicio" varchar(10);
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "FechaContabilizacion" timestamp;
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "IDAgrupacion" varchar(10);
ALTER TABLE "tbPago" ADD COLUMN IF NOT EXISTS "IDEjercicio" varchar(10);
ALTER TABLE "tbPago" ADD COLUMN IF NOT EXISTS "FechaContabilizacion" timestamp;
ALTER TABLE "tbPago" ADD COLUMN IF NOT EXISTS "IDAgrupacion" varchar(10);

-- The payments and the collections ticked in CICompClteProv (its grids' server checks, under one
-- IDProcess each): each due's amount in currency A on its account (Cuenta), and its posting state.
CREATE OR REPLACE VIEW "SimulacionContableCompClteProvPago" AS
SELECT k."IdProcess" AS "IDProcess", p."IDPago", p."IDPago" AS "IDDocumento", p."NFactura" AS "NDocumento", p."NFactura",
       p."IDProveedor", coalesce(p."Contabilizado", 0) AS "Contabilizado", p."CContable" AS "Cuenta",
       p."ImpVencimientoA", p."ImpVencimientoB", p."CambioB", p."FechaVencimiento"
  FROM "xNumericCheck" k
  JOIN "tbPago" p ON p."IDPago" = k."IdEnlace";

CREATE OR REPLACE VIEW "SimulacionContableCompClteProvCobro" AS
SELECT k."IdProcess" AS "IDProcess", c."IDCobro", c."IDCobro" AS "IDDocumento", c."NFactura" AS "NDocumento", c."NFactura",
       c."IDCliente", coalesce(c."Contabilizado", 0) AS "Contabilizado", c."CContable" AS "Cuenta",
       c."ImpVencimientoA", c."ImpVencimientoB", c."CambioB", c."FechaVencimiento"
  FROM "xNumericCheck" k
  JOIN "tbCobro" c ON c."IDCobro" = k."IdEnlace";
