-- 005 Bodega: the vineyards' diagram (BdgDgrmFinca, 064 BdgGraficoFinca): a drawing of the vineyards,
-- each shape keyed by the vineyard it stands for (GraficoXml), and the subtype of work its treatments
-- panel was last set to (the form binds them), with the views its side panels read.
CREATE TABLE IF NOT EXISTS "tbBdgGraficoFinca" (
    "IDGrafico" uuid NOT NULL PRIMARY KEY,
    "DescGrafico" varchar(100),
    "GraficoXml" text,
    "IDTipoObra" varchar(25), "IDTipoTrabajo" varchar(25), "IDSubtipoTrabajo" varchar(25), "DescSubtipoTrabajo" varchar(300),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);

-- A vineyard's characteristics with their descriptions (the "Ver por Cualidades" grid).
CREATE OR REPLACE VIEW "frmBdgDgrmFincaCualidades" AS
SELECT f."IDFinca", f."CFinca", f."DescFinca", f."Superficie", f."SuperficieViñedo",
       f."IDVariedad", va."DescVariedad", f."IDTipoViñedo", tv."DescTipoViñedo",
       f."IDExposicion", ex."DescExposicion", f."IDOrientacion", ori."DescOrientacion",
       f."IDPedregosidad", pe."DescPedregosidad", f."IDPoda", po."DescPoda", f."IDSuelo", su."DescSuelo",
       f."IDRiego", ri."DescRiego", f."IDRelieve", re."DescRelieve",
       f."IDPortaInjerto", pi."DescPortaInjerto", f."IDMarco", ma."DescMarco"
FROM "tbBdgFinca" f
LEFT JOIN "tbBdgVariedad" va ON va."IDVariedad" = f."IDVariedad"
LEFT JOIN "tbBdgTipoViñedo" tv ON tv."IDTipoViñedo" = f."IDTipoViñedo"
LEFT JOIN "tbBdgFincaExposicion" ex ON ex."IDExposicion" = f."IDExposicion"
LEFT JOIN "tbBdgFincaOrientacion" ori ON ori."IDOrientacion" = f."IDOrientacion"
LEFT JOIN "tbBdgFincaPedregosidad" pe ON pe."IDPedregosidad" = f."IDPedregosidad"
LEFT JOIN "tbBdgFincaPoda" po ON po."IDPoda" = f."IDPoda"
LEFT JOIN "tbBdgSuelo" su ON su."IDSuelo" = f."IDSuelo"
LEFT JOIN "tbBdgRiego" ri ON ri."IDRiego" = f."IDRiego"
LEFT JOIN "tbBdgFincaRelieve" re ON re."IDRelieve" = f."IDRelieve"
LEFT JOIN "tbBdgFincaPortaInjerto" pi ON pi."IDPortaInjerto" = f."IDPortaInjerto"
LEFT JOIN "tbBdgMarco" ma ON ma."IDMarco" = f."IDMarco";

-- The works (tbObraTrabajo) of each vineyard's campaign project (tbBdgFinca.IDObraCampaña): pending
-- (Estado 0) and finished (Estado 3) works of the vineyard under the mouse.
CREATE OR REPLACE VIEW "vBdgTrabajosFinca" AS
SELECT f."IDFinca", f."IDFincaPadre", f."CFinca", f."DescFinca", f."SuperficieViñedo",
       o."IDObra", o."NObra", o."DescObra", t."IDTrabajo", t."CodTrabajo", t."DescTrabajo",
       t."IDTipoObra", t."IDTipoTrabajo", t."IDSubtipoTrabajo", t."Estado", t."FechaInicio", t."FechaFin"
FROM "tbBdgFinca" f
JOIN "tbObraCabecera" o ON o."IDObra" = f."IDObraCampaña"
JOIN "tbObraTrabajo" t ON t."IDObra" = o."IDObra";

-- The kinds of work (type of project, of work and subtype) done on the vineyards.
CREATE OR REPLACE VIEW "vBdgTrabajosFincaDetalles" AS
SELECT DISTINCT w."IDTipoObra", w."IDTipoTrabajo", w."IDSubtipoTrabajo", s."DescSubtipoTrabajo"
FROM "vBdgTrabajosFinca" w
LEFT JOIN "tbObraSubtipoTrabajo" s ON s."IDTipoObra" = w."IDTipoObra" AND s."IDTipoTrabajo" = w."IDTipoTrabajo"
     AND s."IDSubtipoTrabajo" = w."IDSubtipoTrabajo";

-- The vineyards where a kind of work is finished, with their vineyard surface ...
CREATE OR REPLACE VIEW "vBdgTrabajosFincaDetallesSuperficies" AS
SELECT DISTINCT w."IDFinca", w."IDTipoObra", w."IDTipoTrabajo", w."IDSubtipoTrabajo", w."Estado", w."SuperficieViñedo"
FROM "vBdgTrabajosFinca" w
WHERE w."Estado" = 3;

-- ... and the surface of all of them, by kind of work.
CREATE OR REPLACE VIEW "vBdgTrabajosFincaDetallesSuperficiesTotales" AS
SELECT s."IDTipoObra", s."IDTipoTrabajo", s."IDSubtipoTrabajo", SUM(s."SuperficieViñedo") AS "SuperficieTotal"
FROM "vBdgTrabajosFincaDetallesSuperficies" s
GROUP BY s."IDTipoObra", s."IDTipoTrabajo", s."IDSubtipoTrabajo";

-- The vineyards' works of a kind (the "Ver Tratamientos" tree a grouped work report is made from).
CREATE OR REPLACE VIEW "vFrmDiagramaFincaTratamiento" AS
SELECT w."IDFinca", w."IDFincaPadre", w."CFinca", w."DescFinca", w."SuperficieViñedo" AS "Superficie",
       w."IDObra", w."NObra", w."IDTrabajo", w."CodTrabajo", w."DescTrabajo",
       w."IDTipoObra", w."IDTipoTrabajo", w."IDSubtipoTrabajo"
FROM "vBdgTrabajosFinca" w;
