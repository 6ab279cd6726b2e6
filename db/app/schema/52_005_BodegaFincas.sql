-- 005 Bodega: the vineyards' query (BdgCIFincas). A vineyard names its municipality, owner (a
-- supplier), vineyard type, zone and holding (the first four as 007 declares them too); the query
-- lists each with its parent's code (CExplotacion) and the names of what it points at.
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDMunicipio" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDPropietario" varchar(25);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDZonaFinca" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDExplotacionFinca" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDTipoViñedo" varchar(10);

CREATE OR REPLACE VIEW "frmBdgCIFinca" AS
    SELECT f."IDFinca", f."CFinca", f."DescFinca", f."IDFincaPadre", fp."CFinca" AS "CExplotacion",
           f."IDMunicipio", m."DescMunicipio", f."IDPropietario", p."DescProveedor",
           f."IDVariedad", v."DescVariedad", f."IDTipoViñedo", t."DescTipoViñedo",
           f."IDZonaFinca", f."IDExplotacionFinca", e."DescExplotacionFinca"
      FROM "tbBdgFinca" f
      LEFT JOIN "tbBdgFinca" fp ON fp."IDFinca" = f."IDFincaPadre"
      LEFT JOIN "tbBdgMunicipio" m ON m."IDMunicipio" = f."IDMunicipio"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = f."IDPropietario"
      LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = f."IDVariedad"
      LEFT JOIN "tbBdgTipoViñedo" t ON t."IDTipoViñedo" = f."IDTipoViñedo"
      LEFT JOIN "tbBdgExplotacionFinca" e ON e."IDExplotacionFinca" = f."IDExplotacionFinca";
