-- 030 FacturacionCompra: the invoicing and self-invoicing of purchase delivery notes
-- (PrcFacturacionCompra, PrcAutofacturacionCompra: a proposal the user completes with the
-- supplier's number and date; PrcActualizarFacturaCompra saves it) and the self-invoicing screen
-- (MntoAutoFacturacion) over the note lines still to invoice.

-- The quantity of a note line already invoiced (EstadoFactura follows it).
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "QFacturada" double precision DEFAULT 0;

-- A purchase invoice's supplier number and date, taxable base, VAT and total.
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "SuFactura" varchar(25);
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "SuFechaFactura" timestamp;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "BaseImponible" double precision DEFAULT 0;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "ImpIVA" double precision DEFAULT 0;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "ImpTotal" double precision DEFAULT 0;

-- An invoice line's delivery note (and note line), discounts, valuation unit, VAT type and VAT.
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "IDAlbaran" integer;
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "IDLineaAlbaran" integer;
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "Dto1" double precision DEFAULT 0;
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "Dto2" double precision DEFAULT 0;
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "Dto3" double precision DEFAULT 0;
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "UdValoracion" double precision DEFAULT 1;
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "IDTipoIva" varchar(10);
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "ImpIVA" double precision DEFAULT 0;

-- A counter that numbers the documents of book B (NegocioGeneral.ContadorB).
ALTER TABLE "tbMaestroContador" ADD COLUMN IF NOT EXISTS "ContadorB" boolean DEFAULT false;

-- The note lines the self-invoicing lists: what is still to invoice (QPendiente) in the note's unit
-- and in the internal unit (PendientexFactor, through FactorConversion): the quantities a checked line
-- offers to invoice (its check fields CantidadMarca1 and CantidadMarca2); NSERIECheck marks a line of
-- an article with serial numbers not yet broken down. The management centre, site work and invoicing type are not kept on purchase notes.
CREATE OR REPLACE VIEW "VFrmMntoAutoFacturacionCompra" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDProveedor", p."DescProveedor",
           l."IDArticulo", l."DescArticulo", l."IDAlmacen", l."IDUdMedida", l."QServida", coalesce(l."QFacturada", 0) AS "QFacturada",
           l."QServida" - coalesce(l."QFacturada", 0) AS "QPendiente", l."Precio", l."Dto1", l."Dto2", l."Dto3", l."Importe",
           coalesce(l."EstadoFactura", 0) AS "EstadoFactura", coalesce(l."TipoLineaAlbaran", 0) AS "TipoLineaAlbaran",
           CASE WHEN coalesce(l."QServida", 0) <> 0 THEN coalesce(l."QInterna", l."QServida") / l."QServida" ELSE 0 END AS "FactorConversion",
           (l."QServida" - coalesce(l."QFacturada", 0)) *
           CASE WHEN coalesce(l."QServida", 0) <> 0 THEN coalesce(l."QInterna", l."QServida") / l."QServida" ELSE 0 END AS "PendientexFactor",
           (coalesce(a."NSerieObligatorio", false) AND l."Lote" IS NULL AND coalesce(l."QServida", 0) > 1) AS "NSERIECheck",
           false AS "EntregasACuenta",
           CAST(NULL AS varchar(10)) AS "IDCentroGestion", CAST(NULL AS integer) AS "IDObra", CAST(NULL AS integer) AS "IDTrabajo",
           CAST(NULL AS integer) AS "TipoFacturacion"
      FROM "tbAlbaranCompraLinea" l
      JOIN "tbAlbaranCompraCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";

-- The note lines as the invoicing checks them against the permanent inventory (the posting of their
-- stock movements, 039): lines with their stock updated (or not to update but special) and not yet
-- posted (Contabilizado other than 1) stop the invoicing.
CREATE OR REPLACE VIEW "vNegEnlaceContableMovimientosACFacturacion" AS
    SELECT l."IDAlbaran", l."IDLineaAlbaran", coalesce(l."Contabilizado", 0) AS "Contabilizado",
           coalesce(l."EstadoStock", 0) AS "EstadoStock", coalesce(l."Especial", false) AS "Especial"
      FROM "tbAlbaranCompraLinea" l;
