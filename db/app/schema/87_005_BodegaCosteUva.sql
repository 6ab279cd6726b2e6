-- 005 Bodega: the grape cost of the intakes (BdgCICosteEntradaUva, tbBdgEntrada.CosteKgUva) and the
-- vineyard projects' query (BdgCIObraFinca), whose "Calcular Coste por Kg. de Uva" (064
-- BdgEntrada.AccioncalcularCosteKgMasivo) spreads a vineyard project's real cost over the kilos its
-- vineyard delivered.

-- Each vineyard project (a project naming a vineyard, tbObraCabecera.IDFinca) with its real cost and the
-- intakes' vineyard lines of its vineyard dated within the project's dates.
CREATE OR REPLACE VIEW "vBdgCIObraFincaEntrada" AS
    SELECT o."IDObra", o."IDFinca", coalesce(o."ImpRealA", 0) AS "ImpRealA", e."IDEntrada", e."Fecha", l."Neto"
      FROM "tbObraCabecera" o
      JOIN "tbBdgEntradaFinca" l ON l."IDFinca" = o."IDFinca"
      JOIN "tbBdgEntrada" e ON e."IDEntrada" = l."IDEntrada"
     WHERE (o."FechaInicio" IS NULL OR e."Fecha" >= o."FechaInicio")
       AND (o."FechaFin" IS NULL OR e."Fecha" <= o."FechaFin");

-- The vineyard projects with their vineyard, real cost, the kilos delivered and the cost per kg.
CREATE OR REPLACE VIEW "vFrmBdgObraFinca" AS
    SELECT o."IDObra", o."NObra", o."DescObra", o."IDTipoObra", o."FechaInicio", o."FechaFin",
           o."IDFinca", f."CFinca", f."DescFinca", coalesce(o."ImpRealA", 0) AS "ImpRealA",
           coalesce(k."Kilos", 0) AS "Kilos",
           CASE WHEN coalesce(k."Kilos", 0) = 0 THEN 0 ELSE coalesce(o."ImpRealA", 0) / k."Kilos" END AS "CosteKgUva"
      FROM "tbObraCabecera" o
      JOIN "tbBdgFinca" f ON f."IDFinca" = o."IDFinca"
      LEFT JOIN (SELECT "IDObra", sum("Neto") AS "Kilos" FROM "vBdgCIObraFincaEntrada" GROUP BY "IDObra") k
             ON k."IDObra" = o."IDObra";

-- The intakes with their supplier, grower, variety and vineyard, and their cost per kg of grape.
CREATE OR REPLACE VIEW "frmBdgCICosteEntradaUva" AS
    SELECT e."IDEntrada", e."NEntrada", e."Vendimia", e."Fecha", e."IDProveedor", p."DescProveedor",
           e."IDCartillista", c."DescCartillista", c."TipoCartillista", e."IDVariedad", v."DescVariedad",
           v."TipoVariedad", e."IDMunicipio", e."IDFinca", f."CFinca", f."DescFinca", e."IdBodega", e."Neto",
           e."CosteKgUva", e."CosteKgUvaCalculada"
      FROM "tbBdgEntrada" e
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = e."IDProveedor"
      LEFT JOIN "tbBdgCartillista" c ON c."IDCartillista" = e."IDCartillista"
      LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = e."IDVariedad"
      LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = e."IDFinca";
