-- 001 ActualizacionAlbaranVenta: the stock update of sales delivery notes, by note (ActAlbaranV) and
-- by line (ActAlbaranVLinea), with the lots a line is served from and their tracking.

-- A note line's quantity in the article's internal unit and in its second unit, the lot or serial
-- number it went out as, and who took it (serials).
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "QInterna" double precision;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "QInterna2" double precision;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "Lote" varchar(25);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDOperario" varchar(10);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDEstadoActivo" varchar(10);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10);

-- A lot's quantity in the internal unit and in the second unit, as the line screen's lot dialog
-- gives it.
ALTER TABLE "tbAlbaranVentaLote" ADD COLUMN IF NOT EXISTS "QInterna" double precision;
ALTER TABLE "tbAlbaranVentaLote" ADD COLUMN IF NOT EXISTS "QInterna2" double precision;

-- The tracking of a lot a line went out in (AlbaranVentaSeguimiento): its pallet and numbered range.
CREATE TABLE IF NOT EXISTS "tbAlbaranVentaSeguimiento" (
    "IDSeguimiento" integer NOT NULL PRIMARY KEY,
    "IDLineaLote" integer NOT NULL,
    "NPallet" varchar(25),
    "Cantidad" double precision DEFAULT 0,
    "NDesde" double precision,
    "NHasta" double precision,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The notes with a line whose stock is still to update (EstadoStock 0), with their customer.
CREATE OR REPLACE VIEW "VFrmActualizacionAlbaranVenta" AS
    SELECT c."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDCliente", cl."DescCliente", c."IDContador",
           CAST(NULL AS integer) AS "NMovimiento", CAST(NULL AS integer) AS "Marca",
           CASE WHEN EXISTS (SELECT 1 FROM "tbAlbaranVentaLinea" l WHERE l."IDAlbaran" = c."IDAlbaran" AND coalesce(l."EstadoStock", 0) = 0)
                THEN 0 ELSE 1 END AS "EstadoStock"
      FROM "tbAlbaranVentaCabecera" c LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";

-- The note lines with their note, customer, the customer's reference of the article, the deposit
-- warehouse they go to, the management centre, and the article's lot and serial management; Desglose
-- is the column the screen draws the breakdown icon in.
CREATE OR REPLACE VIEW "vFrmActualizacionAlbaranVentaLinea" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDCliente", cl."DescCliente",
           c."IDTipoAlbaran", c."IDCentroGestion", c."IDAlmacenDeposito" AS "IDAlmacenDestino", ac."RefCliente",
           l."IDArticulo", l."DescArticulo", l."IDAlmacen", l."IDUdMedida", a."IDUDInterna2", l."QServida",
           coalesce(l."QInterna", l."QServida") AS "QInterna", l."QInterna2",
           l."Lote", coalesce(l."EstadoStock", 0) AS "EstadoStock", coalesce(l."TipoLineaAlbaran", 0) AS "TipoLineaAlbaran",
           l."IDLineaPadre", CAST(NULL AS integer) AS "IDOrdenRuta", coalesce(a."GestionStockPorLotes", false) AS "GestionStockPorLotes",
           coalesce(a."NSerieObligatorio", false) AS "NSerieObligatorio", CAST(NULL AS varchar(1)) AS "Desglose"
      FROM "tbAlbaranVentaLinea" l
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbArticuloCliente" ac ON ac."IDArticulo" = l."IDArticulo" AND ac."IDCliente" = c."IDCliente";
