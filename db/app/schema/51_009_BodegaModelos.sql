-- 009 BodegaModelos: what its screens keep on tables that 066, 065 and 008 declare: a model's
-- declaration key and addressee, a movement type's source view and factor, a state kept by the system.
ALTER TABLE "tbBdgModelo" ADD COLUMN IF NOT EXISTS "ClaveDeclaracion" varchar(25);
ALTER TABLE "tbBdgModelo" ADD COLUMN IF NOT EXISTS "IDDestinatarioModelo" varchar(25);
ALTER TABLE "tbBdgModeloTipoMovimiento" ADD COLUMN IF NOT EXISTS "VistaSQL" varchar(128);
ALTER TABLE "tbBdgModeloTipoMovimiento" ADD COLUMN IF NOT EXISTS "Factor" numeric(23, 8);
ALTER TABLE "tbBdgDeclaracionEstado" ADD COLUMN IF NOT EXISTS "Sistema" boolean DEFAULT false;

-- The declarations query (BdgCIDeclaraciones).
CREATE OR REPLACE VIEW "frmBdgCIDeclaraciones" AS
SELECT c."IDDeclaracion", c."NDeclaracion", c."DescDeclaracion", c."IDModelo", m."DescModelo", m."IDClasificacionModelo",
       c."Año", c."Periodo", c."FechaDesde", c."FechaHasta", c."IDDeclaracionEstado", e."DescDeclaracionEstado", c."IDDeclaracionAnterior"
  FROM "tbBdgDeclaracionCabecera" c
  LEFT JOIN "tbBdgModelo" m ON m."IDModelo" = c."IDModelo"
  LEFT JOIN "tbBdgDeclaracionEstado" e ON e."IDDeclaracionEstado" = c."IDDeclaracionEstado";


-- Sources of a model 55X's movement types (tbBdgModeloTipoMovimiento.VistaSQL): the stock
-- movements in (entries) and out (exits), as declaration lines of stock movements.
CREATE OR REPLACE VIEW "vBdgMovimientos55XEntradas" AS
SELECT h."FechaDocumento" AS "Fecha", 7 AS "TipoDocumento", h."Documento" AS "NDocumento", h."IDLineaMovimiento" AS "IDDocumentoInt",
       h."IDArticulo", 0::numeric AS "Grado", h."Cantidad"::numeric AS "Cantidad"
  FROM "tbHistoricoMovimiento" h WHERE h."Cantidad" > 0;
CREATE OR REPLACE VIEW "vBdgMovimientos55XSalidas" AS
SELECT h."FechaDocumento" AS "Fecha", 7 AS "TipoDocumento", h."Documento" AS "NDocumento", h."IDLineaMovimiento" AS "IDDocumentoInt",
       h."IDArticulo", 0::numeric AS "Grado", -h."Cantidad"::numeric AS "Cantidad"
  FROM "tbHistoricoMovimiento" h WHERE h."Cantidad" < 0;

-- The declaration screen (BdgMntoDeclaracion): a declaration is read-only once its state is one the
-- system keeps (SoloLectura); each model's lines, and their totals by movement type.
CREATE OR REPLACE VIEW "vBdgDeclaracionCabecera" AS
SELECT c.*, m."IDClasificacionModelo", COALESCE(e."Sistema", false) AS "SoloLectura"
  FROM "tbBdgDeclaracionCabecera" c
  LEFT JOIN "tbBdgModelo" m ON m."IDModelo" = c."IDModelo"
  LEFT JOIN "tbBdgDeclaracionEstado" e ON e."IDDeclaracionEstado" = c."IDDeclaracionEstado";
CREATE OR REPLACE VIEW "vBdgDeclaracionLinea55X" AS
SELECT l.* FROM "tbBdgDeclaracionLinea55X" l;
CREATE OR REPLACE VIEW "vBdgDeclaracionLinea55XTotales" AS
SELECT l."IDDeclaracion", l."IDModeloTipoMovimiento", t."DescModeloTipoMovimiento", t."ClaseMovimiento", SUM(l."Cantidad") AS "Cantidad"
  FROM "tbBdgDeclaracionLinea55X" l
  LEFT JOIN "tbBdgModeloTipoMovimiento" t ON t."IDModelo" = l."IDModelo" AND t."IDModeloTipoMovimiento" = l."IDModeloTipoMovimiento"
 GROUP BY l."IDDeclaracion", l."IDModeloTipoMovimiento", t."DescModeloTipoMovimiento", t."ClaseMovimiento";
CREATE OR REPLACE VIEW "vBdgDeclaracionLinea548" AS
SELECT l.* FROM "tbBdgDeclaracionLinea548" l;
CREATE OR REPLACE VIEW "vBdgDeclaracionLinea548Totales" AS
SELECT l."IDDeclaracion", l."IDModeloTipoMovimiento", t."DescModeloTipoMovimiento", t."ClaseMovimiento", SUM(l."Cantidad") AS "Cantidad"
  FROM "tbBdgDeclaracionLinea548" l
  LEFT JOIN "tbBdgModeloTipoMovimiento" t ON t."IDModelo" = l."IDModelo" AND t."IDModeloTipoMovimiento" = l."IDModeloTipoMovimiento"
 GROUP BY l."IDDeclaracion", l."IDModeloTipoMovimiento", t."DescModeloTipoMovimiento", t."ClaseMovimiento";
CREATE OR REPLACE VIEW "vBdgDeclaracionLineaINFOVI" AS
SELECT l.* FROM "tbBdgDeclaracionLineaINFOVI" l;
CREATE OR REPLACE VIEW "vBdgDeclaracionLineaINFOVITotales" AS
SELECT l."IDDeclaracion", l."IDModeloTipoMovimiento", t."DescModeloTipoMovimiento", t."ClaseMovimiento", SUM(l."Cantidad") AS "Cantidad"
  FROM "tbBdgDeclaracionLineaINFOVI" l
  LEFT JOIN "tbBdgModeloTipoMovimiento" t ON t."IDModelo" = l."IDModelo" AND t."IDModeloTipoMovimiento" = l."IDModeloTipoMovimiento"
 GROUP BY l."IDDeclaracion", l."IDModeloTipoMovimiento", t."DescModeloTipoMovimiento", t."ClaseMovimiento";
CREATE OR REPLACE VIEW "vBdgDeclaracionLineaRegEntradasSalidasVino" AS
SELECT l.* FROM "tbBdgDeclaracionLineaRegEntradasSalidasVino" l;
CREATE OR REPLACE VIEW "vBdgDeclaracionLineaRegEntradasSalidasVinoTotales" AS
SELECT l."IDDeclaracion", l."IDModeloTipoMovimiento", t."DescModeloTipoMovimiento", t."ClaseMovimiento", SUM(l."Cantidad") AS "Cantidad"
  FROM "tbBdgDeclaracionLineaRegEntradasSalidasVino" l
  LEFT JOIN "tbBdgModeloTipoMovimiento" t ON t."IDModelo" = l."IDModelo" AND t."IDModeloTipoMovimiento" = l."IDModeloTipoMovimiento"
 GROUP BY l."IDDeclaracion", l."IDModeloTipoMovimiento", t."DescModeloTipoMovimiento", t."ClaseMovimiento";
CREATE OR REPLACE VIEW "vBdgDeclaracionLineaRegEmbotellado" AS
SELECT l.*, o."DescArticulo" AS "DescArticuloOrigen", d."DescArticulo" AS "DescArticuloDestino"
  FROM "tbBdgDeclaracionLineaRegEmbotellado" l
  LEFT JOIN "tbMaestroArticulo" o ON o."IDArticulo" = l."IDArticuloOrigen"
  LEFT JOIN "tbMaestroArticulo" d ON d."IDArticulo" = l."IDArticuloDestino";
CREATE OR REPLACE VIEW "vBdgDeclaracionLineaRegEmbotelladoTotales" AS
SELECT l."IDDeclaracion", l."IDModeloTipoMovimiento", t."DescModeloTipoMovimiento", t."ClaseMovimiento", SUM(l."Cantidad") AS "Cantidad"
  FROM "tbBdgDeclaracionLineaRegEmbotellado" l
  LEFT JOIN "tbBdgModeloTipoMovimiento" t ON t."IDModelo" = l."IDModelo" AND t."IDModeloTipoMovimiento" = l."IDModeloTipoMovimiento"
 GROUP BY l."IDDeclaracion", l."IDModeloTipoMovimiento", t."DescModeloTipoMovimiento", t."ClaseMovimiento";
CREATE OR REPLACE VIEW "vBdgDeclaracionLineaRegProcesoPractica" AS
SELECT l.* FROM "tbBdgDeclaracionLineaRegProcesoPractica" l;
CREATE OR REPLACE VIEW "vBdgDeclaracionLineaRegMvtoProducto" AS
SELECT l.* FROM "tbBdgDeclaracionLineaRegMvtoProducto" l;

-- The items-of-models screen (BdgMntoArticuloModelo): what 065's BdgArticuloModelo writes on an item
-- (its declaration key, SILICIE product key and container type, and whether SILICIE leaves it out),
-- the items to assign and the items of each model, with what the screen filters them by.
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "ClaveDeclaracion" varchar(25);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "ClaveProductoSilicie" varchar(25);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "TipoEnvaseSilicie" varchar(25);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "ExcluirSilicie" boolean DEFAULT false;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDColorVino" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDFormato" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDAnada" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDMarcaComercial" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDCategoriaVino" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(25);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDPartidaEstadistica" varchar(25);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDRegistroFitosanitario" varchar(25);
CREATE OR REPLACE VIEW "vBdgfrmMntoAddArticuloModelo" AS
SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia", a."IDEstado", a."Activo", a."ClaveDeclaracion",
       a."IDColorVino", a."IDFormato", a."IDAnada", a."IDMarcaComercial", a."IDCategoriaVino", a."IDEmpresa", a."IDPartidaEstadistica",
       a."IDRegistroFitosanitario", a."ClaveProductoSilicie", a."TipoEnvaseSilicie", a."ExcluirSilicie"
  FROM "tbMaestroArticulo" a;
CREATE OR REPLACE VIEW "vBdgfrmMntoEditArticuloModelo" AS
SELECT am."IDModelo" || '/' || am."IDArticulo" AS "IDModeloArticulo", am."IDModelo", m."DescModelo", a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia", a."IDEstado", a."Activo",
       a."ClaveDeclaracion", a."IDColorVino", a."IDFormato", a."IDAnada", a."IDMarcaComercial", a."IDCategoriaVino", a."IDEmpresa",
       a."ExcluirSilicie"
  FROM "tbBdgMaestroArticuloModelo" am
  JOIN "tbMaestroArticulo" a ON a."IDArticulo" = am."IDArticulo"
  LEFT JOIN "tbBdgModelo" m ON m."IDModelo" = am."IDModelo";
