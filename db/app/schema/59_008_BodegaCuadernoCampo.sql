-- 008 BodegaCuadernoCampo, after the parts whose tables it reads or extends (the works of 078, the
-- masters and sales documents): the vineyard of a work, the agronomic data of operators, centres,
-- customers and items with their query views, and the views of the notebook generation.

-- A work (obra) of the vineyard it is done in; the notebook generation filters works by vineyard.
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDFinca" uuid;

-- The agronomic data of operators (their applicator licences and the pest management they advise
-- on), machinery (centres: ROMA registration, purchase and inspection) and items (phytosanitary
-- product or fertiliser, registration).
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "NumeroIncripcionROPO" varchar(25);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "CarneBasico" boolean DEFAULT false;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "CarneCualif" boolean DEFAULT false;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "CarneFumig" boolean DEFAULT false;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "CarnePiloto" boolean DEFAULT false;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Asesor" boolean DEFAULT false;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "ClaveGestionPlagas" varchar(25);
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "NumeroIncripcionROMA" varchar(25);
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "FechaAdquisicion" timestamp;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "FechaUltimaInspeccion" timestamp;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "NumeroRegistroAgricola" varchar(25);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "TipoProducto" varchar(1);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDRegistroFitosanitario" varchar(25);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "CodigoClaseFertilizacion" varchar(25);

CREATE OR REPLACE VIEW "frmBdgAgriculturaOperario" AS
SELECT o."IDOperario", o."DescOperario", o."NumeroIncripcionROPO", o."CarneBasico", o."CarneCualif", o."CarneFumig",
       o."CarnePiloto", o."Asesor", o."ClaveGestionPlagas"
FROM "tbMaestroOperario" o;

CREATE OR REPLACE VIEW "frmBdgAgriculturaCentro" AS
SELECT c."IDCentro", c."DescCentro", c."NumeroIncripcionROMA", c."FechaAdquisicion", c."FechaUltimaInspeccion"
FROM "tbMaestroCentro" c;

CREATE OR REPLACE VIEW "frmBdgAgriculturaCliente" AS
SELECT c."IDCliente", c."DescCliente", c."RazonSocial", c."CifCliente", c."IDTipoCliente", c."NumeroRegistroAgricola"
FROM "tbMaestroCliente" c;

-- The notebook generation: what the vineyard works (obras of a vineyard, their labour and materials
-- reported) offer to dump into a notebook.
CREATE OR REPLACE VIEW "vFrmBdgGenerarCuadernoCampoFincaSigpac" AS
SELECT s."IDFincaSigPac", s."IDFinca", f."CFinca", f."DescFinca", f."IDFincaPadre", fp."CFinca" AS "FincaPadre", f."IDVariedad", v."IDEspecie",
       s."IDProvinciaSigPac", s."IDMunicipioSigPac", m."DescMunicipioSigPac", s."Poligono", s."Parcela", s."Recinto",
       s."IDUsoSigPac", s."Superficie"
FROM "tbBdgFincaSigpac" s JOIN "tbBdgFinca" f ON f."IDFinca" = s."IDFinca"
LEFT JOIN "tbBdgFinca" fp ON fp."IDFinca" = f."IDFincaPadre"
LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = f."IDVariedad"
LEFT JOIN "tbBdgMaestroMunicipioSigPac" m ON m."IDMunicipioSigPac" = s."IDMunicipioSigPac";

CREATE OR REPLACE VIEW "vFrmBdgGenerarCuadernoCampoOperario" AS
SELECT mc."IDOperario" AS "ID", mc."IDOperario", o."DescOperario", o."NumeroIncripcionROPO",
       (o."NumeroIncripcionROPO" IS NOT NULL) AS "TieneROPO", mc."IDObra", ob."IDFinca", f."CFinca",
       f."IDFincaPadre", fp."CFinca" AS "FincaPadre", mc."Fecha",
       (SELECT count(DISTINCT mat."IDTrabajo") FROM "tbObraMaterialControl" mat JOIN "tbMaestroArticulo" a ON a."IDArticulo" = mat."IDMaterial"
         WHERE mat."IDTrabajo" = mc."IDTrabajo" AND a."TipoProducto" = 'F') AS "NumPartesFito"
FROM "tbObraMODControl" mc JOIN "tbObraCabecera" ob ON ob."IDObra" = mc."IDObra"
LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = mc."IDOperario"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = ob."IDFinca"
LEFT JOIN "tbBdgFinca" fp ON fp."IDFinca" = f."IDFincaPadre";

CREATE OR REPLACE VIEW "vFrmBdgGenerarCuadernoCampoCentro" AS
SELECT c."IDCentro" AS "CodigoCentro", c."IDCentro", c."DescCentro", c."NumeroIncripcionROMA",
       (c."NumeroIncripcionROMA" IS NOT NULL) AS "TieneROMA", cc."IDObra", ob."IDFinca", f."CFinca",
       f."IDFincaPadre", fp."CFinca" AS "FincaPadre", cc."Fecha"
FROM "tbObraCentroControl" cc JOIN "tbObraCabecera" ob ON ob."IDObra" = cc."IDObra"
JOIN "tbMaestroCentro" c ON c."IDCentro" = cc."IDCentro"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = ob."IDFinca"
LEFT JOIN "tbBdgFinca" fp ON fp."IDFinca" = f."IDFincaPadre";

CREATE OR REPLACE VIEW "vFrmBdgGenerarCuadernoCampoMaterial" AS
SELECT mat."IDLineaMaterialControl", mat."IDMaterial", mat."DescMaterial" AS "DescArticulo", mat."Fecha", mat."QReal" AS "Cantidad",
       mat."IDObra", ob."IDFinca", f."IDFincaPadre", fp."CFinca" AS "FincaPadre", f."CFinca", f."DescFinca", f."IDVariedad", v."IDEspecie",
       a."IDTipo", a."IDFamilia", a."IDSubfamilia", a."TipoProducto", a."IDRegistroFitosanitario",
       (a."IDRegistroFitosanitario" IS NOT NULL) AS "TieneRegistroFitosanitario", a."CodigoClaseFertilizacion",
       (a."CodigoClaseFertilizacion" IS NOT NULL) AS "TieneFertilizacion", a."IDUDInterna"
FROM "tbObraMaterialControl" mat JOIN "tbObraCabecera" ob ON ob."IDObra" = mat."IDObra"
LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = mat."IDMaterial"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = ob."IDFinca"
LEFT JOIN "tbBdgFinca" fp ON fp."IDFinca" = f."IDFincaPadre"
LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = f."IDVariedad";

CREATE OR REPLACE VIEW "vFrmBdgGenerarCuadernoCampoVentas" AS
SELECT l."IDLineaAlbaran" AS "NAnalisis", l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."FechaAlbaran" AS "Fecha", c."IDCliente",
       cl."RazonSocial", cl."CifCliente", l."IDArticulo", l."DescArticulo", l."QServida" AS "Cantidad", l."IDObra",
       ob."IDFinca", f."CFinca", f."IDFincaPadre", fp."CFinca" AS "FincaPadre", ob."IDFinca" AS "NiñoCodigoFinca", l."IDObra" AS "NiñoCodigoObra"
FROM "tbAlbaranVentaLinea" l JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
LEFT JOIN "tbObraCabecera" ob ON ob."IDObra" = l."IDObra"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = ob."IDFinca"
LEFT JOIN "tbBdgFinca" fp ON fp."IDFinca" = f."IDFincaPadre";

CREATE OR REPLACE VIEW "vFrmBdgGenerarCuadernoCampoAnalisisFitosanitario" AS
SELECT a."IDAnalisisCabecera", a."NAnalisisCabecera", a."IDAnalisis", a."Fecha", a."IDFinca", f."CFinca", f."DescFinca",
       f."IDFincaPadre", fp."CFinca" AS "FincaPadre", a."TipoAnalisis", a."Estado"
FROM "tbBdgAnalisisCabecera" a LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = a."IDFinca"
LEFT JOIN "tbBdgFinca" fp ON fp."IDFinca" = f."IDFincaPadre";
