-- 010 BodegaSilicie screens: the SILICIE codes the masters carry (each master's SILICIE screen edits
-- them through the master's own entity), the views of those screens and of the SILICIE ledger.
-- 52_: it alters tables of later 50_ and 51_ files (the customer types of 51_016, the stock movement types of 51_039).

ALTER TABLE "tbMaestroAlmacen" ADD COLUMN IF NOT EXISTS "IDCAE" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDCAE" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "TipoDocumentoIdentSilicie" varchar(10);
ALTER TABLE "tbMaestroTipoCliente" ADD COLUMN IF NOT EXISTS "TipoDocumentoIdentSilicie" varchar(10);
ALTER TABLE "tbMaestroTipoAlbaran" ADD COLUMN IF NOT EXISTS "TipoJustificanteSilicie" varchar(10);
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "EpigrafeSilicie" varchar(10);
ALTER TABLE "tbMaestroTipoArticulo" ADD COLUMN IF NOT EXISTS "ClaveProductoSilicie" varchar(10);
ALTER TABLE "tbMaestroTipoIva" ADD COLUMN IF NOT EXISTS "RegimenSilicie" varchar(10);
ALTER TABLE "tbMaestroTipoMovimiento" ADD COLUMN IF NOT EXISTS "TipoMovimientoSilicie" varchar(10);
ALTER TABLE "tbMaestroTipoMovimiento" ADD COLUMN IF NOT EXISTS "DifMenosSilicie" varchar(10);
ALTER TABLE "tbMaestroTipoMovimiento" ADD COLUMN IF NOT EXISTS "TipoJustificanteSilicie" varchar(10);
ALTER TABLE "tbMaestroUdMedida" ADD COLUMN IF NOT EXISTS "UdMedidaSilicie" varchar(10);

-- Warehouse document types (entity TipoDocumento), where no part declares them.
CREATE TABLE IF NOT EXISTS "tbMaestroTipoDocumento" (
    "IDTipoDocumento" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoDocumento" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
ALTER TABLE "tbMaestroTipoDocumento" ADD COLUMN IF NOT EXISTS "TipoDocumentoSilicie" varchar(10);
ALTER TABLE "tbMaestroTipoDocumento" ADD COLUMN IF NOT EXISTS "TipoDireccionSilicie" varchar(10);

ALTER TABLE "tbBdgTipoOperacion" ADD COLUMN IF NOT EXISTS "TipoOperacionSilicie" varchar(10);
ALTER TABLE "tbBdgTipoOperacion" ADD COLUMN IF NOT EXISTS "DifMenosSilicie" varchar(10);
ALTER TABLE "tbBdgTipoOperacion" ADD COLUMN IF NOT EXISTS "TipoJustificanteSilicie" varchar(10);
ALTER TABLE "tbBdgTipoOperacion" ADD COLUMN IF NOT EXISTS "TipoMovimientoOrigenSilicie" varchar(10);
ALTER TABLE "tbBdgTipoOperacion" ADD COLUMN IF NOT EXISTS "TipoMovimientoDestinoSilicie" varchar(10);
ALTER TABLE "tbBdgTipoOperacion" ADD COLUMN IF NOT EXISTS "TipoMovimientoMermaSilicie" varchar(10);
ALTER TABLE "tbBdgTipoOperacion" ADD COLUMN IF NOT EXISTS "TipoMovimientoCrezSilicie" varchar(10);

-- The masters' SILICIE screens (one grid each over its master).
CREATE OR REPLACE VIEW "frmBdgSilicieAlmacen" AS
    SELECT "IDAlmacen", "DescAlmacen", "IDCAE" FROM "tbMaestroAlmacen";
CREATE OR REPLACE VIEW "frmBdgSilicieCliente" AS
    SELECT "IDCliente", "DescCliente", "CifCliente", "IDTipoCliente", "IDCAE", "TipoDocumentoIdentSilicie" FROM "tbMaestroCliente";
CREATE OR REPLACE VIEW "frmBdgSilicieTipoCliente" AS
    SELECT "IDTipoCliente", "DescTipoCliente", "TipoDocumentoIdentSilicie" FROM "tbMaestroTipoCliente";
CREATE OR REPLACE VIEW "frmBdgSilicieTipoAlbaranVenta" AS
    SELECT "IDTipoAlbaran", "DescTipoAlbaran", "TipoJustificanteSilicie" FROM "tbMaestroTipoAlbaran";
CREATE OR REPLACE VIEW "frmBdgSilicieTipoArticulo" AS
    SELECT "IDTipo", "DescTipo", "EpigrafeSilicie", "ClaveProductoSilicie" FROM "tbMaestroTipoArticulo";
CREATE OR REPLACE VIEW "frmBdgSilicieTipoIVA" AS
    SELECT "IDTipoIva", "DescTipoIva", "RegimenSilicie" FROM "tbMaestroTipoIva";
CREATE OR REPLACE VIEW "frmBdgSilicieTipoMovimientoAlmacen" AS
    SELECT "IDTipoMovimiento", "DescTipoMovimiento", "TipoMovimientoSilicie", "DifMenosSilicie", "TipoJustificanteSilicie" FROM "tbMaestroTipoMovimiento";
CREATE OR REPLACE VIEW "frmBdgSilicieTipoDocumentoAlmacen" AS
    SELECT "IDTipoDocumento", "DescTipoDocumento", "TipoDocumentoSilicie", "TipoDireccionSilicie" FROM "tbMaestroTipoDocumento";
CREATE OR REPLACE VIEW "frmBdgSilicieTipoOperacion" AS
    SELECT "IDTipoOperacion", "DescTipoOperacion", "TipoOperacionSilicie", "DifMenosSilicie", "TipoJustificanteSilicie",
           "TipoMovimientoOrigenSilicie", "TipoMovimientoDestinoSilicie", "TipoMovimientoMermaSilicie", "TipoMovimientoCrezSilicie"
      FROM "tbBdgTipoOperacion";
CREATE OR REPLACE VIEW "frmBdgSilicieUdMedida" AS
    SELECT "IDUdMedida", "DescUdMedida", "UdMedidaSilicie" FROM "tbMaestroUdMedida";

-- The SILICIE ledger (CIBdgSilicieAsiento): the entries not grouped into an aggregated one, with their
-- sending state (Estado/EstadoEnvio, fSilicieEstadoEnvioAsiento), the descriptions of their codes and
-- their quantities in litres and hectolitres (LitrosExistencias: the opening stock).
CREATE OR REPLACE VIEW "vBdgCISilicieAsiento" AS
    SELECT a.*, a."IDAsiento" AS "ID",
           fsilicieestadoenvioasiento(a."IDAsiento") AS "EstadoEnvio",
           fsilicieestadoenvioasiento(a."IDAsiento") AS "Estado",
           a."NumAsientoPrevio" AS "NumAsientoPrevioConjunto",
           m."DescModelo", mt."DescModeloTipoMovimiento",
           tm."DescCodigo" AS "DescTipoMovimiento", cp."DescCodigo" AS "DescClaveProducto",
           a."DescripcionProducto" AS "ProductoTotales",
           CASE WHEN coalesce(a."Apertura", false) THEN 0 ELSE coalesce(a."Cantidad", 0) END AS "Litros",
           CASE WHEN coalesce(a."Apertura", false) THEN coalesce(a."Cantidad", 0) ELSE 0 END AS "LitrosExistencias",
           CASE WHEN coalesce(a."Apertura", false) THEN 0 ELSE coalesce(a."Cantidad", 0) / 100.0 END AS "Hectolitros",
           CASE WHEN coalesce(a."Apertura", false) THEN coalesce(a."Cantidad", 0) / 100.0 ELSE 0 END AS "HectolitrosExistencias",
           art."IDTipo", art."IDFamilia", art."IDSubfamilia", art."IDEstado", art."Activo",
           cli."IDTipoCliente"
      FROM "tbBdgSilicieAsiento" a
      LEFT JOIN "tbBdgModelo" m ON m."IDModelo" = a."IDModelo"
      LEFT JOIN "tbBdgModeloTipoMovimiento" mt ON mt."IDModelo" = a."IDModelo" AND mt."IDModeloTipoMovimiento" = a."IDModeloTipoMovimiento"
      LEFT JOIN "tbBdgSilicieListaCodigosLinea" tm ON tm."IDLista" = 'A2' AND tm."IDCodigo" = a."TipoMovimiento"
      LEFT JOIN "tbBdgSilicieListaCodigosLinea" cp ON cp."IDLista" = 'A1' AND cp."IDCodigo" = a."ClaveProducto"
      LEFT JOIN "tbMaestroArticulo" art ON art."IDArticulo" = a."IDArticulo"
      LEFT JOIN "tbMaestroCliente" cli ON cli."IDCliente" = a."IDCliente";

-- The ledger's totals grid reads the same rows.
CREATE OR REPLACE VIEW "vBdgCISilicieAsientoTotales" AS
    SELECT * FROM "vBdgCISilicieAsiento";

-- The sending history of an entry (the ledger's states grid): each header it went in, with the reply.
CREATE OR REPLACE VIEW "vBdgSilicieResumenEnvio" AS
    SELECT l."IDControlEnvioLinea", l."IDAsiento", c."IDControlEnvio", c."FechaEnvio", c."TipoOperacion",
           c."FicheroEnviado", c."FicheroRecibido", c."EstadoCorrecto", c."FechaPresentacion", c."CSV",
           l."NumAsiento", l."TipoAsiento", l."NumAsientoPrevio", l."MotivoAnulacion",
           l."CodigoError", l."DescripcionError", l."PosicionError", l."ValorOriginal"
      FROM "tbBdgSilicieControlEnvioLinea" l
      JOIN "tbBdgSilicieControlEnvio" c ON c."IDControlEnvio" = l."IDControlEnvio";
