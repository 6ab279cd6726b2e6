-- 111 ActualizacionAlbaranCompra: the stock update of purchase delivery notes, by note (AcAlbaranC)
-- and by line (ActAlbaranCLinea), over the notes the order receipt makes (PrcAlbaranarPedCompra).

-- A note line's quantity in the article's internal unit and in its second unit, the lot or serial
-- number it came in as, the kit line it is a component of, and who received it (serials).
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "QInterna" double precision;
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "QInterna2" double precision;
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "Lote" varchar(25);
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "IDLineaPadre" integer;
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "IDOperario" varchar(10);
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "IDEstadoActivo" varchar(10);
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "FechaEntrega" timestamp;

-- The lots (or serial numbers) a note line came in (AlbaranCompraLote): the stock update moves
-- each one into its location.
CREATE TABLE IF NOT EXISTS "tbAlbaranCompraLote" (
    "IDLineaLote" integer NOT NULL PRIMARY KEY,
    "IDLineaAlbaran" integer NOT NULL,
    "Lote" varchar(25),
    "Ubicacion" varchar(25),
    "Cantidad" double precision DEFAULT 0,
    "Cantidad2" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE OR REPLACE VIEW "vFrmAlbaranCompraLote" AS
    SELECT l.* FROM "tbAlbaranCompraLote" l;

-- The notes with a line whose stock is still to update (EstadoStock 0), with their supplier.
CREATE OR REPLACE VIEW "VFrmActualizacionAlbaranCompra" AS
    SELECT c."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDProveedor", p."DescProveedor", c."IDContador",
           CASE WHEN EXISTS (SELECT 1 FROM "tbAlbaranCompraLinea" l WHERE l."IDAlbaran" = c."IDAlbaran" AND coalesce(l."EstadoStock", 0) = 0)
                THEN 0 ELSE 1 END AS "EstadoStock"
      FROM "tbAlbaranCompraCabecera" c LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor";

-- The note lines with their note, supplier and the article's lot and serial management; Desglose is
-- the column the screen draws the breakdown icon in.
CREATE OR REPLACE VIEW "vFrmActualizacionAlbaranCompraLinea" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDProveedor", p."DescProveedor",
           l."IDArticulo", l."DescArticulo", l."IDAlmacen", l."IDUdMedida", l."QServida", l."QInterna", l."QInterna2",
           l."Lote", coalesce(l."EstadoStock", 0) AS "EstadoStock", coalesce(l."TipoLineaAlbaran", 0) AS "TipoLineaAlbaran",
           l."IDLineaPadre", l."IDOrdenRuta", coalesce(a."GestionStockPorLotes", false) AS "GestionStockPorLotes",
           coalesce(a."NSerieObligatorio", false) AS "NSerieObligatorio", CAST(NULL AS varchar(1)) AS "Desglose"
      FROM "tbAlbaranCompraLinea" l
      JOIN "tbAlbaranCompraCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
