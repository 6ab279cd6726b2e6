-- 005 Bodega: the vineyards' campaign projects (BdgCIGeneracionObraFinca, 064 BdgFinca.GeneracionObrasCampaña):
-- a vineyard's project (IDObra) and its project of the campaign (IDObraCampaña), copied from a model project.
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDObraCampaña" integer;

CREATE OR REPLACE VIEW "vFrmBdgCIGeneracionObraFinca" AS
    SELECT f."IDFinca", f."CFinca", f."DescFinca", f."IDFincaPadre", fp."CFinca" AS "CExplotacion",
           f."IDMunicipio", m."DescMunicipio", f."IDPropietario", p."DescProveedor",
           f."IDVariedad", v."DescVariedad", f."IDTipoViñedo", t."DescTipoViñedo",
           f."IDZonaFinca", f."IDExplotacionFinca", e."DescExplotacionFinca",
           f."IDObra", o."NObra", f."IDObraCampaña", oc."NObra" AS "NObraCampaña", oc."IDTipoObra",
           oc."FechaInicio", oc."FechaFin"
      FROM "tbBdgFinca" f
      LEFT JOIN "tbBdgFinca" fp ON fp."IDFinca" = f."IDFincaPadre"
      LEFT JOIN "tbBdgMunicipio" m ON m."IDMunicipio" = f."IDMunicipio"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = f."IDPropietario"
      LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = f."IDVariedad"
      LEFT JOIN "tbBdgTipoViñedo" t ON t."IDTipoViñedo" = f."IDTipoViñedo"
      LEFT JOIN "tbBdgExplotacionFinca" e ON e."IDExplotacionFinca" = f."IDExplotacionFinca"
      LEFT JOIN "tbObraCabecera" o ON o."IDObra" = f."IDObra"
      LEFT JOIN "tbObraCabecera" oc ON oc."IDObra" = f."IDObraCampaña";

-- A copied work's planned quantity for its responsible (078 ObraCabecera.CopiarTrabajo sets it from QPrev).
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "QPrevResponsable" double precision;

-- The investment works of the vineyards' projects with their dates and types (078 ObraSubtipoTrabajo.ObtenerTrabajoEsInversion:
-- a work of the same type and subtype copied into a project starting within one of them is an investment).
CREATE OR REPLACE VIEW "vBdgInversionObraFinca" AS
    SELECT t."IDTrabajo", t."IDObra", o."IDFinca", t."FechaInicio" AS "FechaDesde", t."FechaFin" AS "FechaHasta",
           t."IDTipoObra", t."IDTipoTrabajo", t."IDSubtipoTrabajo"
      FROM "tbObraTrabajo" t
      JOIN "tbObraCabecera" o ON o."IDObra" = t."IDObra"
     WHERE t."Inversion" AND o."IDFinca" IS NOT NULL;
