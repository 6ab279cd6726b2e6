-- 005 Bodega, the analyses' queries (Bodega > Análisis): the values of the grape intakes' analyses
-- (BdgCIAnalisisEntradaUva), of the wines' analyses (BdgCIAnalisisVino), the wines' analyses with their
-- deposit, article and barrel and whether each is the last of its deposit and article
-- (BdgCIAnalisisVinoDetallada, BdgCIAnalisiVinoDetallada through 064 BdgVinoAnalisis.GetAnalisis), the
-- vineyards' analysed values (BdgCIResultAnalisisFinca) and their analyses
-- (BdgCIResultAnalisisFincaDetallada through 064 BdgFincaAnalisis.getAnalisis), the intakes by entry,
-- grower part or vineyard (BdgCIAnalisiEntradaUvaDetallada through 064 BdgEntradaAnalisis.GetAnalisis).

-- The wine's barrel (as 84_005_LotesSinBarrica has it), which the wines' detailed queries show.
ALTER TABLE "tbBdgVino" ADD COLUMN IF NOT EXISTS "IDBarrica" varchar(25);

-- An intake's analysed value, with its intake, vineyard, town and supplier; the value as a number where it is one.
CREATE OR REPLACE VIEW "frmBdgAnalisisEntradaUva" AS
SELECT ea."IDEntrada" AS "IdEntrada", e."NEntrada", e."Fecha", ea."IDAnalisis" AS "IdAnalisis", an."DescAnalisis",
       ea."IDVariable" AS "IdVariable", v."DescVariable", ea."Valor",
       CASE WHEN ea."Valor" ~ '^\s*-?[0-9]+([.,][0-9]+)?\s*$' THEN replace(trim(ea."Valor"), ',', '.')::double precision END AS "ValorNumerico",
       v."Maximo", v."Minimo", e."Neto", e."IDMunicipio", m."DescMunicipio", e."IDFinca", f."CFinca", f."DescFinca",
       e."IDProveedor", p."DescProveedor", e."IDProveedorFra"
FROM "tbBdgEntradaAnalisis" ea
JOIN "tbBdgEntrada" e ON e."IDEntrada" = ea."IDEntrada"
LEFT JOIN "tbBdgAnalisis" an ON an."IDAnalisis" = ea."IDAnalisis"
LEFT JOIN "tbBdgVariable" v ON v."IDVariable" = ea."IDVariable"
LEFT JOIN "tbBdgMunicipio" m ON m."IDMunicipio" = e."IDMunicipio"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = e."IDFinca"
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = e."IDProveedor";

-- A wine's analysis with its wine's deposit, article (type, family, subfamily) and barrel, and
-- EsUltimoAnalisisDepArt 1 where no analysis of a wine of the same deposit and article is newer.
CREATE OR REPLACE VIEW "vBdgCIAnalisiVinoDetallada" AS
SELECT a."IDVinoAnalisis", a."IDVino", a."NVinoAnalisis", a."IDAnalisis", an."DescAnalisis", a."CodigoFoss",
       a."Fecha" AS "FechaAnalisis", a."Observaciones" AS "ObservacionesAnalisis",
       CASE WHEN a."Fecha" = max(a."Fecha") OVER (PARTITION BY vi."IDDeposito", vi."IDArticulo") THEN 1 ELSE 0 END AS "EsUltimoAnalisisDepArt",
       vi."IDDeposito", d."DescDeposito", d."TipoDeposito", d."IDNave", d."Ocupacion", vi."IDEstadoVino", vi."Lote",
       vi."Fecha" AS "FechaVino", vi."IDArticulo", ar."DescArticulo", ar."IDTipo", t."DescTipo", ar."IDFamilia",
       fa."DescFamilia", ar."IDSubfamilia", sf."DescSubfamilia", vi."IDBarrica", b."DescBarrica", b."IDMadera"
FROM "tbBdgVinoAnalisis" a
JOIN "tbBdgVino" vi ON vi."IDVino" = a."IDVino"
LEFT JOIN "tbBdgAnalisis" an ON an."IDAnalisis" = a."IDAnalisis"
LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = vi."IDDeposito"
LEFT JOIN "tbMaestroArticulo" ar ON ar."IDArticulo" = vi."IDArticulo"
LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = ar."IDTipo"
LEFT JOIN "tbMaestroFamilia" fa ON fa."IDTipo" = ar."IDTipo" AND fa."IDFamilia" = ar."IDFamilia"
LEFT JOIN "tbMaestroSubfamilia" sf ON sf."IDTipo" = ar."IDTipo" AND sf."IDFamilia" = ar."IDFamilia" AND sf."IDSubfamilia" = ar."IDSubfamilia"
LEFT JOIN "tbBdgBarrica" b ON b."IDBarrica" = vi."IDBarrica";

-- A wine's analysed value with its analysis' wine, deposit and article.
CREATE OR REPLACE VIEW "frmBdgCIAnalisisVino" AS
SELECT w."IDVinoAnalisis", w."IDVino", w."NVinoAnalisis", w."IDAnalisis", w."DescAnalisis", w."CodigoFoss",
       w."FechaAnalisis" AS "Fecha", w."FechaVino", w."IDDeposito", w."DescDeposito", w."IDArticulo", w."DescArticulo",
       w."Lote", w."IDEstadoVino", w."IDTipo", w."IDFamilia", w."IDSubfamilia",
       vv."IDVariable", v."DescVariable", vv."Valor", vv."ValorNumerico", v."UdMedida", v."Minimo", v."Maximo"
FROM "vBdgCIAnalisiVinoDetallada" w
JOIN "tbBdgVinoVariable" vv ON vv."IDVinoAnalisis" = w."IDVinoAnalisis"
LEFT JOIN "tbBdgVariable" v ON v."IDVariable" = vv."IDVariable";

-- A wine's analysis as one row, with the values of the variables its screen's filter bounds (420, AM, IPT, G)
-- and of those its layout shows.
CREATE OR REPLACE VIEW "frmBdgCIAnalisisVinoVble" AS
SELECT w.*,
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = '420') AS "420",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'AM') AS "AM",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'IPT') AS "IPT",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'G') AS "G",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = '520') AS "520",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = '620') AS "620",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'AL') AS "AL",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'ANT') AS "ANT",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'ATM') AS "ATM",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'AZ') AS "AZ",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'DE') AS "DE",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'EST') AS "EST",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'GM') AS "GM",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'IC') AS "IC",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'ION') AS "ION",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'IP') AS "IP",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'PHM') AS "PHM",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'SL') AS "SL",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'ST') AS "ST",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'TAN') AS "TAN",
       (SELECT vv."ValorNumerico" FROM "tbBdgVinoVariable" vv WHERE vv."IDVinoAnalisis" = w."IDVinoAnalisis" AND vv."IDVariable" = 'TC') AS "TC"
FROM "vBdgCIAnalisiVinoDetallada" w;

-- A vineyard's analysis (tbBdgFincaAnalisis) with its vineyard's owner, farm, variety, town, zone and holding.
CREATE OR REPLACE VIEW "vBdgCIResultAnalisisFincaDetallada" AS
SELECT fa."IDFinca", fa."Fecha", fa."IDAnalisis", an."DescAnalisis", fa."NFincaAnalisis", fa."CodigoFossUva",
       f."CFinca", f."DescFinca", f."IDPropietario", p."DescProveedor", f."IDFincaPadre", fp."CFinca" AS "CExplotacion",
       fp."DescFinca" AS "DescExplotacion", f."IDVariedad", va."DescVariedad", f."IDTipoViñedo", f."IDSuelo", f."IDRiego",
       f."IDMarco", f."IDExposicion", f."IDOrientacion", f."IDPoda", f."IDPortaInjerto", f."IDRelieve", f."IDPedregosidad",
       f."IDMunicipio", m."DescMunicipio", f."IDZonaFinca", z."DescZonaFinca", f."IDExplotacionFinca", ex."DescExplotacionFinca"
FROM "tbBdgFincaAnalisis" fa
JOIN "tbBdgFinca" f ON f."IDFinca" = fa."IDFinca"
LEFT JOIN "tbBdgFinca" fp ON fp."IDFinca" = f."IDFincaPadre"
LEFT JOIN "tbBdgAnalisis" an ON an."IDAnalisis" = fa."IDAnalisis"
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = f."IDPropietario"
LEFT JOIN "tbBdgVariedad" va ON va."IDVariedad" = f."IDVariedad"
LEFT JOIN "tbBdgMunicipio" m ON m."IDMunicipio" = f."IDMunicipio"
LEFT JOIN "tbBdgZonaFinca" z ON z."IDZonaFinca" = f."IDZonaFinca"
LEFT JOIN "tbBdgExplotacionFinca" ex ON ex."IDExplotacionFinca" = f."IDExplotacionFinca";

-- A vineyard's analysed value (tbBdgFincaVariable) with its vineyard, and its analysis' number where one was made that day.
CREATE OR REPLACE VIEW "frmBdgCIResultAnalisisFincas" AS
SELECT fv."IDFinca", fv."Fecha", fv."IDAnalisis", an."DescAnalisis", fv."IDVariable", v."DescVariable", fv."Valor",
       fv."ValorNumerico", v."UdMedida", fa."NFincaAnalisis", f."CFinca", f."DescFinca", f."IDPropietario", p."DescProveedor",
       fp."CFinca" AS "CExplotacion", f."IDMunicipio", m."DescMunicipio", f."IDZonaFinca", f."IDExplotacionFinca"
FROM "tbBdgFincaVariable" fv
JOIN "tbBdgFinca" f ON f."IDFinca" = fv."IDFinca"
LEFT JOIN "tbBdgFinca" fp ON fp."IDFinca" = f."IDFincaPadre"
LEFT JOIN "tbBdgFincaAnalisis" fa ON fa."IDFinca" = fv."IDFinca" AND fa."Fecha" = fv."Fecha"
LEFT JOIN "tbBdgAnalisis" an ON an."IDAnalisis" = fv."IDAnalisis"
LEFT JOIN "tbBdgVariable" v ON v."IDVariable" = fv."IDVariable"
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = f."IDPropietario"
LEFT JOIN "tbBdgMunicipio" m ON m."IDMunicipio" = f."IDMunicipio";

-- The vineyards' analyses the analysis-number search of BdgCIResultAnalisisFinca offers.
CREATE OR REPLACE VIEW "advFincaAnalisis" AS
SELECT fa."NFincaAnalisis", fa."Fecha", fa."IDAnalisis", f."CFinca", f."DescFinca", fa."IDFinca"
FROM "tbBdgFincaAnalisis" fa
JOIN "tbBdgFinca" f ON f."IDFinca" = fa."IDFinca";

-- The intake's FOSS analyser code, by which the intakes' detailed query filters.
ALTER TABLE "tbBdgEntrada" ADD COLUMN IF NOT EXISTS "CodigoFossUva" varchar(25);

-- The grape intakes with their grower, variety, vineyard, town, supplier and picking: one row per intake
-- (weight Neto), per grower part (tbBdgEntradaCartillista) or per vineyard (tbBdgEntradaFinca), the
-- declared weight split into red and white by the variety's kind (BdgTipoVariedad: 0 red, 1 white).
CREATE OR REPLACE VIEW "vBdgCIAnalisiEntradaUvaDetallada" AS
SELECT e."IDEntrada", e."NEntrada", e."Fecha", e."IDAnalisis", an."DescAnalisis", e."CodigoFossUva", e."IDProveedor",
       p."DescProveedor", e."IDMunicipio", m."DescMunicipio", e."IDTipoRecogida", tr."DescTipoRecogida",
       e."IDCartillista", c."DescCartillista", c."TipoCartillista", c."Talon", e."IDVariedad", va."DescVariedad",
       e."IDFinca", f."CFinca", f."DescFinca", e."Neto"
FROM "tbBdgEntrada" e
LEFT JOIN "tbBdgAnalisis" an ON an."IDAnalisis" = e."IDAnalisis"
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = e."IDProveedor"
LEFT JOIN "tbBdgMunicipio" m ON m."IDMunicipio" = e."IDMunicipio"
LEFT JOIN "tbBdgMaestroTipoRecogida" tr ON tr."IDTipoRecogida" = e."IDTipoRecogida"
LEFT JOIN "tbBdgCartillista" c ON c."IDCartillista" = e."IDCartillista"
LEFT JOIN "tbBdgVariedad" va ON va."IDVariedad" = e."IDVariedad"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = e."IDFinca";

CREATE OR REPLACE VIEW "vBdgCIAnalisiEntradaUvaCartillista" AS
SELECT e."IDEntrada", e."NEntrada", e."Fecha", e."IDAnalisis", an."DescAnalisis", e."CodigoFossUva", e."IDProveedor",
       p."DescProveedor", e."IDMunicipio", m."DescMunicipio", e."IDTipoRecogida", tr."DescTipoRecogida",
       ec."IDCartillista", c."DescCartillista", c."TipoCartillista", ec."Talon", e."IDVariedad", va."DescVariedad",
       e."IDFinca", f."CFinca", f."DescFinca",
       CASE WHEN ec."TipoVariedad" = 0 THEN ec."Declarado" ELSE 0 END AS "DeclaradoTinta",
       CASE WHEN ec."TipoVariedad" = 1 THEN ec."Declarado" ELSE 0 END AS "DeclaradoBlanca"
FROM "tbBdgEntradaCartillista" ec
JOIN "tbBdgEntrada" e ON e."IDEntrada" = ec."IDEntrada"
LEFT JOIN "tbBdgAnalisis" an ON an."IDAnalisis" = e."IDAnalisis"
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = e."IDProveedor"
LEFT JOIN "tbBdgMunicipio" m ON m."IDMunicipio" = e."IDMunicipio"
LEFT JOIN "tbBdgMaestroTipoRecogida" tr ON tr."IDTipoRecogida" = e."IDTipoRecogida"
LEFT JOIN "tbBdgCartillista" c ON c."IDCartillista" = ec."IDCartillista"
LEFT JOIN "tbBdgVariedad" va ON va."IDVariedad" = e."IDVariedad"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = e."IDFinca";

CREATE OR REPLACE VIEW "vBdgCIAnalisiEntradaUvaFinca" AS
SELECT e."IDEntrada", e."NEntrada", e."Fecha", e."IDAnalisis", an."DescAnalisis", e."CodigoFossUva", e."IDProveedor",
       p."DescProveedor", e."IDMunicipio", m."DescMunicipio", e."IDTipoRecogida", tr."DescTipoRecogida",
       e."IDCartillista", c."DescCartillista", c."TipoCartillista", c."Talon", f."IDVariedad", va."DescVariedad",
       ef."IDFinca", f."CFinca", f."DescFinca",
       CASE WHEN va."TipoVariedad" = 0 THEN ef."Neto" ELSE 0 END AS "DeclaradoTinta",
       CASE WHEN va."TipoVariedad" = 1 THEN ef."Neto" ELSE 0 END AS "DeclaradoBlanca"
FROM "tbBdgEntradaFinca" ef
JOIN "tbBdgEntrada" e ON e."IDEntrada" = ef."IDEntrada"
LEFT JOIN "tbBdgAnalisis" an ON an."IDAnalisis" = e."IDAnalisis"
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = e."IDProveedor"
LEFT JOIN "tbBdgMunicipio" m ON m."IDMunicipio" = e."IDMunicipio"
LEFT JOIN "tbBdgMaestroTipoRecogida" tr ON tr."IDTipoRecogida" = e."IDTipoRecogida"
LEFT JOIN "tbBdgCartillista" c ON c."IDCartillista" = e."IDCartillista"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = ef."IDFinca"
LEFT JOIN "tbBdgVariedad" va ON va."IDVariedad" = f."IDVariedad";
