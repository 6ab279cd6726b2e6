-- 005 Bodega: the works of the vineyards' projects (BdgCITrabajosOperario): each work (tbObraTrabajo) of a
-- project that is a vineyard's (tbObraCabecera.IDFinca), with its project, vineyard and the project's text.
CREATE OR REPLACE VIEW "frmBdgCITrabajosFincas" AS
SELECT t."IDTrabajo", t."IDObra", o."NObra", o."DescObra", o."IDFinca", f."CFinca", f."DescFinca",
       t."CodTrabajo", t."DescTrabajo", t."IDTipoObra", t."IDTipoTrabajo", t."IDSubtipoTrabajo", t."Estado",
       t."FechaInicio", t."FechaFin", t."Inversion", o."Texto"
FROM "tbObraTrabajo" t
JOIN "tbObraCabecera" o ON o."IDObra" = t."IDObra"
JOIN "tbBdgFinca" f ON f."IDFinca" = o."IDFinca";
