-- 007 BodegaCampo, after the vineyards' table (005's tbBdgFinca, or 008's declaration of it):
-- the observation points with the code and name of each vineyard they watch.
CREATE OR REPLACE VIEW "vMntoObservatorioFinca" AS
SELECT o."IDObservatorio", o."IDFinca", f."CFinca", f."DescFinca"
FROM "tbBdgObservatorioFinca" o LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = o."IDFinca";

-- The vineyard's data that 007's analysis queries filter on (municipality, owner, zone, holding).
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDMunicipio" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDPropietario" varchar(25);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDZonaFinca" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDExplotacionFinca" varchar(10);

-- An analysis made on an observation point names it (TipoAnalisis 1).
ALTER TABLE "tbBdgAnalisisCabecera" ADD COLUMN IF NOT EXISTS "IDObservatorio" varchar(25);

-- The values of the variables of each analysis (064 BdgAnalisisLineaValor).
CREATE TABLE IF NOT EXISTS "tbBdgAnalisisLineaValor" (
    "IDAnalisisCabecera" uuid NOT NULL,
    "IDVariable" varchar(10) NOT NULL,
    "Valor" varchar(100),
    "ValorNumerico" double precision,
    "Orden" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAnalisisCabecera", "IDVariable")
);

-- 007's BdgCIResultAnalisis: each value of an analysis with its analysis, vineyard (and the
-- vineyard's parent, CExplotacion) or observation point.
CREATE OR REPLACE VIEW "frmBdgCIResultAnalisisFincasObservatorios" AS
SELECT a."IDAnalisisCabecera", a."NAnalisisCabecera" AS "NFincaAnalisis", a."IDAnalisis", a."Fecha", a."TipoAnalisis", a."Estado",
       a."IDFinca", f."CFinca", f."DescFinca", f."IDFincaPadre", fp."CFinca" AS "CExplotacion",
       f."IDMunicipio", f."IDPropietario", f."IDZonaFinca", f."IDExplotacionFinca",
       a."IDObservatorio", o."DescObservatorio",
       l."IDVariable", v."DescVariable", l."Valor", l."ValorNumerico", l."Orden"
FROM "tbBdgAnalisisLineaValor" l JOIN "tbBdgAnalisisCabecera" a ON a."IDAnalisisCabecera" = l."IDAnalisisCabecera"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = a."IDFinca"
LEFT JOIN "tbBdgFinca" fp ON fp."IDFinca" = f."IDFincaPadre"
LEFT JOIN "tbBdgObservatorio" o ON o."IDObservatorio" = a."IDObservatorio"
LEFT JOIN "tbBdgVariable" v ON v."IDVariable" = l."IDVariable";

-- The vineyard's features that 007's detailed analysis query lists beside each analysis.
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDTipoViñedo" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDSuelo" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDRiego" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDMarco" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDExposicion" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDOrientacion" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDPoda" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDPortaInjerto" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDRelieve" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDPedregosidad" varchar(10);

-- 064 BdgAnalisisCabecera.GetAnalisis: each analysis with its template, its vineyard (owner, parent
-- vineyard, variety, features, municipality, holding) or observation point. No zone master is
-- declared yet, so DescZonaFinca stays empty.
CREATE OR REPLACE VIEW "vBdgAnalisisCabeceraFinca" AS
SELECT a."IDAnalisisCabecera", a."IDAnalisis", an."DescAnalisis", a."NAnalisisCabecera" AS "NFincaAnalisis", a."Fecha",
       a."TipoAnalisis", a."Estado",
       a."IDFinca", f."CFinca", f."DescFinca", f."IDPropietario", p."DescProveedor",
       f."IDFincaPadre", fp."CFinca" AS "CExplotacion", fp."DescFinca" AS "DescExplotacion",
       f."IDVariedad", va."DescVariedad", f."IDTipoViñedo", f."IDSuelo", f."IDRiego", f."IDMarco", f."IDExposicion",
       f."IDOrientacion", f."IDPoda", f."IDPortaInjerto", f."IDRelieve", f."IDPedregosidad",
       f."IDZonaFinca", CAST(NULL AS varchar(100)) AS "DescZonaFinca", f."IDExplotacionFinca", ex."DescExplotacionFinca",
       a."IDObservatorio", o."DescObservatorio", f."IDMunicipio", m."DescMunicipio"
FROM "tbBdgAnalisisCabecera" a
LEFT JOIN "tbBdgAnalisis" an ON an."IDAnalisis" = a."IDAnalisis"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = a."IDFinca"
LEFT JOIN "tbBdgFinca" fp ON fp."IDFinca" = f."IDFincaPadre"
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = f."IDPropietario"
LEFT JOIN "tbBdgVariedad" va ON va."IDVariedad" = f."IDVariedad"
LEFT JOIN "tbBdgExplotacionFinca" ex ON ex."IDExplotacionFinca" = f."IDExplotacionFinca"
LEFT JOIN "tbBdgObservatorio" o ON o."IDObservatorio" = a."IDObservatorio"
LEFT JOIN "tbBdgMunicipio" m ON m."IDMunicipio" = f."IDMunicipio";
