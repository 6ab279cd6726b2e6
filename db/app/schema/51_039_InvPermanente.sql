-- 039 InvPermanente: the permanent inventory's posting screens (purchase and sales delivery notes,
-- stock movements, work in progress) and their unposting dialogs.

-- The posting state of the delivery note lines and of the stock movements (enumContabilizado; 073's
-- posting and unposting write it), the purchase line's invoicing state (enumaclEstadoFactura) and
-- whether it is a special line, the quantities of a movement still to post in the NIIF and tax
-- accountings, its second-unit quantity, the document it came from, its project and parent article.
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "EstadoFactura" integer DEFAULT 0;
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "Especial" boolean DEFAULT false;
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "Contabilizado" integer DEFAULT 0;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "Contabilizado" integer DEFAULT 0;
ALTER TABLE "tbHistoricoMovimiento" ADD COLUMN IF NOT EXISTS "Contabilizado" integer DEFAULT 0;
ALTER TABLE "tbHistoricoMovimiento" ADD COLUMN IF NOT EXISTS "QPdteContabilizarNIIF" double precision;
ALTER TABLE "tbHistoricoMovimiento" ADD COLUMN IF NOT EXISTS "QPdteContabilizarTrib" double precision;
ALTER TABLE "tbHistoricoMovimiento" ADD COLUMN IF NOT EXISTS "Cantidad2" double precision;
ALTER TABLE "tbHistoricoMovimiento" ADD COLUMN IF NOT EXISTS "IDDocumento" integer;
ALTER TABLE "tbHistoricoMovimiento" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbHistoricoMovimiento" ADD COLUMN IF NOT EXISTS "IDArticuloPadre" varchar(25);

-- The kinds of stock movement (enumTipoMovimiento), the movements screen's type filter.
CREATE TABLE IF NOT EXISTS "tbMaestroTipoMovimiento" (
    "IDTipoMovimiento" integer NOT NULL PRIMARY KEY,
    "CodTipoMovimiento" varchar(10),
    "DescTipoMovimiento" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Purchase delivery note lines to post (CIContaAC).
CREATE OR REPLACE VIEW "vCIContabilizacionAC" AS
    SELECT c."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDProveedor", p."DescProveedor",
           l."IDLineaAlbaran", l."IDArticulo", l."DescArticulo", l."IDAlmacen", l."QServida", l."Precio", l."Importe",
           l."EstadoFactura", l."EstadoStock", l."Especial", l."Contabilizado"
      FROM "tbAlbaranCompraLinea" l
      JOIN "tbAlbaranCompraCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor";

-- Sales delivery note lines to post (CIContaAV).
CREATE OR REPLACE VIEW "vCIContabilizacionAV" AS
    SELECT c."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDCliente", cl."DescCliente",
           l."IDLineaAlbaran", l."IDArticulo", l."DescArticulo", l."IDAlmacen", l."QServida", l."Precio", l."Importe",
           l."EstadoFactura", l."EstadoStock", l."Contabilizado"
      FROM "tbAlbaranVentaLinea" l
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";

-- Stock movements to post (CIContaMovtos), with the running stock of the article in the warehouse
-- (Acumulado, Acumulado2) in date and line order.
CREATE OR REPLACE VIEW "vCIContabilizacionMovtos" AS
    SELECT h."IDLineaMovimiento", h."IDMovimiento", h."FechaDocumento", h."IDTipoMovimiento",
           h."IDArticulo", a."DescArticulo", h."IDArticuloPadre", a."IDTipo", a."IDFamilia", a."IDSubfamilia",
           h."IDAlmacen", h."Lote", h."Ubicacion", h."Cantidad", h."Cantidad2",
           SUM(coalesce(h."Cantidad", 0)) OVER (PARTITION BY h."IDArticulo", h."IDAlmacen" ORDER BY h."FechaDocumento", h."IDLineaMovimiento") AS "Acumulado",
           SUM(coalesce(h."Cantidad2", 0)) OVER (PARTITION BY h."IDArticulo", h."IDAlmacen" ORDER BY h."FechaDocumento", h."IDLineaMovimiento") AS "Acumulado2",
           h."PrecioA", h."PrecioB", h."Documento", h."IDDocumento", h."IDObra",
           h."Contabilizado", h."QPdteContabilizarNIIF", h."QPdteContabilizarTrib"
      FROM "tbHistoricoMovimiento" h
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = h."IDArticulo";

-- Work order operations whose work in progress is posted (CIContaOFControl).
CREATE OR REPLACE VIEW "vCTLCIContaOFControl" AS
    SELECT r."IDOrdenRuta", r."IDOrden", o."NOrden", o."IDArticulo", a."DescArticulo", r."Secuencia",
           r."IDOperacion", r."DescOperacion", r."IDCentro", r."TipoOperacion", r."QFabricar", r."QBuena"
      FROM "tbOrdenRuta" r
      JOIN "tbOrdenFabricacion" o ON o."IDOrden" = r."IDOrden"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo";

-- The journal lines that posted stock movements (entry types 17 to 25), delivery notes of purchase (16)
-- and of sale (15), with their fiscal year's state: what unposting them removes
-- (ProcesoStocks.GetLineasDescontabilizar, DescontabilizacionAlbaran.GetLineasDescontabilizar).
CREATE OR REPLACE VIEW "vNegDescontabilizarMovimientos" AS
    SELECT d."IDEjercicio", d."NAsiento", d."IDApunte", d."FechaApunte", d."IDTipoApunte", d."IDCContable", d."DescApunte",
           d."ImpDebeA", d."ImpHaberA", d."MesCierre", coalesce(e."EjercicioCerrado", false) AS "EjercicioCerrado",
           h."IDLineaMovimiento"
      FROM "tbDiarioContable" d
      JOIN "tbHistoricoMovimiento" h ON h."IDLineaMovimiento" = d."IDDocumento"
      LEFT JOIN "tbMaestroEjercicio" e ON e."IDEjercicio" = d."IDEjercicio"
     WHERE d."IDTipoApunte" BETWEEN 17 AND 25;

CREATE OR REPLACE VIEW "vNegDescontabilizarAlbaranCompra" AS
    SELECT d."IDEjercicio", d."NAsiento", d."IDApunte", d."FechaApunte", d."IDTipoApunte", d."IDCContable", d."DescApunte",
           d."ImpDebeA", d."ImpHaberA", d."MesCierre", coalesce(e."EjercicioCerrado", false) AS "EjercicioCerrado",
           c."NAlbaran", l."IDLineaAlbaran", coalesce(l."EstadoFactura", 0) AS "EstadoFactura"
      FROM "tbDiarioContable" d
      JOIN "tbAlbaranCompraLinea" l ON l."IDLineaAlbaran" = d."IDDocumento"
      JOIN "tbAlbaranCompraCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroEjercicio" e ON e."IDEjercicio" = d."IDEjercicio"
     WHERE d."IDTipoApunte" = 16;

CREATE OR REPLACE VIEW "vNegDescontabilizarAlbaranVenta" AS
    SELECT d."IDEjercicio", d."NAsiento", d."IDApunte", d."FechaApunte", d."IDTipoApunte", d."IDCContable", d."DescApunte",
           d."ImpDebeA", d."ImpHaberA", d."MesCierre", coalesce(e."EjercicioCerrado", false) AS "EjercicioCerrado",
           c."NAlbaran", l."IDLineaAlbaran", coalesce(l."EstadoFactura", 0) AS "EstadoFactura"
      FROM "tbDiarioContable" d
      JOIN "tbAlbaranVentaLinea" l ON l."IDLineaAlbaran" = d."IDDocumento"
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroEjercicio" e ON e."IDEjercicio" = d."IDEjercicio"
     WHERE d."IDTipoApunte" = 15;
