-- 005 Bodega: the vineyards' daily work reports (064 BdgPartesTrabajoFinca, BdgCIPartesTrabajoFinca): an
-- operator's day of a treatment on a vineyard for its campaign project, and the query's view of them.
CREATE TABLE IF NOT EXISTS "tbBdgPartesTrabajoFinca" (
    "IDPartesTrabajoFinca" integer NOT NULL PRIMARY KEY,
    "Fecha" timestamp,
    "IDOperario" varchar(25),
    "IDTipoObra" varchar(25),
    "IDTipoTrabajo" varchar(25),
    "IDSubtipoTrabajo" varchar(25),
    "IDFinca" uuid,
    "IDFincaHija" uuid,
    "IDObra" integer,
    "IDObjetivoCampo" varchar(10),
    "HorasTrabajadas" double precision DEFAULT 0,
    "HorasExtra" double precision DEFAULT 0,
    "CantidadTrabajada" double precision DEFAULT 0,
    "Bono" double precision DEFAULT 0,
    "Gasto" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);

CREATE OR REPLACE VIEW "vBdgCIPartesTrabajoFinca" AS
    SELECT p."IDPartesTrabajoFinca", p."Fecha", p."IDOperario", op."DescOperario", p."IDTipoObra", p."IDTipoTrabajo",
           p."IDSubtipoTrabajo", s."DescSubtipoTrabajo", p."IDFinca", f."CFinca", f."DescFinca", p."IDFincaHija",
           fh."CFinca" AS "CFincaHija", fh."DescFinca" AS "DescFincaHija", p."IDObra", o."NObra",
           p."IDObjetivoCampo", oc."DescObjetivoCampo", p."HorasTrabajadas", p."HorasExtra", p."CantidadTrabajada",
           p."Bono", p."Gasto"
      FROM "tbBdgPartesTrabajoFinca" p
      LEFT JOIN "tbMaestroOperario" op ON op."IDOperario" = p."IDOperario"
      LEFT JOIN "tbObraSubtipoTrabajo" s ON s."IDTipoObra" = p."IDTipoObra" AND s."IDTipoTrabajo" = p."IDTipoTrabajo"
                                        AND s."IDSubtipoTrabajo" = p."IDSubtipoTrabajo"
      LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = p."IDFinca"
      LEFT JOIN "tbBdgFinca" fh ON fh."IDFinca" = p."IDFincaHija"
      LEFT JOIN "tbObraCabecera" o ON o."IDObra" = p."IDObra"
      LEFT JOIN "tbBdgObjetivosCampo" oc ON oc."IDObjetivoCampo" = p."IDObjetivoCampo";
