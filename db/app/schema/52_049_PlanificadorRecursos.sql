-- 049 PlanificadorRecursos: the resource planner (Planificador) and the workers' calendar viewer
-- (VisorCalendarioOperario), business 080 (DatosPlanificador, OperarioPlan). The workers' rows with
-- their trade and colour, their working periods (the calendar's shift lines, with a factor), the
-- pieces of work planned on them (tbOperarioPlan: a job's trade line, a task or a work order's planned
-- line, on a date and hour for some hours) and the work still to plan.
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "ProgVisible" boolean DEFAULT true;
ALTER TABLE "tbMaestroOficio" ADD COLUMN IF NOT EXISTS "Color" integer;
ALTER TABLE "tbCalendarioOperario" ADD COLUMN IF NOT EXISTS "Factor" double precision DEFAULT 1;

CREATE TABLE IF NOT EXISTS "tbOperarioPlan" (
    "IDOperarioPlan" integer NOT NULL PRIMARY KEY,
    "IDOperario" varchar(25),
    "IDTrabajoOpe" integer,
    "IDTarea" integer,
    "IDMntoOTPrev" integer,
    "Fecha" timestamp,
    "Hora" varchar(8),
    "Horas" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE OR REPLACE VIEW "vCF_OperariosPlan" AS
    SELECT o."IDOperario", o."DescOperario", o."IDOficio", f."DescOficio", f."Color", coalesce(o."ProgVisible", true) AS "ProgVisible",
           o."IDDepartamento", o."IDSeccion", o."IDEmpresa"
      FROM "tbMaestroOperario" o
      LEFT JOIN "tbMaestroOficio" f ON f."IDOficio" = o."IDOficio";

CREATE OR REPLACE VIEW "vVisorCalendarioOperarios" AS
    SELECT * FROM "vCF_OperariosPlan" WHERE "ProgVisible";

-- One row per shift line of each working day of a worker.
CREATE OR REPLACE VIEW "vCF_CalendarioOperarios" AS
    SELECT c."IDOperario", c."Fecha", l."Inicio", l."Fin", coalesce(c."Factor", 1) AS "factor"
      FROM "tbCalendarioOperario" c
      JOIN "tbTipoTurnoLinea" l ON l."IDTipoTurno" = c."IDTipoTurno";

-- Hours already planned of each job's trade line, task and work order line.
CREATE OR REPLACE VIEW "vPlanificadorHorasPlanificadas" AS
    SELECT "IDTrabajoOpe", "IDTarea", "IDMntoOTPrev", sum(coalesce("Horas", 0)) AS "Horas"
      FROM "tbOperarioPlan" GROUP BY "IDTrabajoOpe", "IDTarea", "IDMntoOTPrev";

-- The jobs' trade lines (the trade or worker each job needs and its hours).
CREATE OR REPLACE VIEW "vPlanificadorRecursosOficios" AS
    SELECT t."IDTrabajoOpe", t."IDObra", o."NObra", o."DescObra", t."IDTrabajo", tr."CodTrabajo", tr."DescTrabajo",
           t."IDOperario", t."IDOficio", coalesce(t."DescOficio", f."DescOficio") AS "DescOficio", tr."FechaInicio", tr."FechaFin", tr."Estado",
           coalesce(t."HorasPrev", 0) - coalesce((SELECT sum(p."Horas") FROM "tbOperarioPlan" p WHERE p."IDTrabajoOpe" = t."IDTrabajoOpe"), 0) AS "HorasRestantes"
      FROM "tbObraTrabajoOperario" t
      JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = t."IDTrabajo"
      JOIN "tbObraCabecera" o ON o."IDObra" = t."IDObra"
      LEFT JOIN "tbMaestroOficio" f ON f."IDOficio" = t."IDOficio";

CREATE OR REPLACE VIEW "vPlanificacionTareas" AS
    SELECT ta."IDTarea", ta."NTarea", ta."DescTarea", ta."IDObra", o."NObra", o."DescObra", ta."IDTrabajo", tr."CodTrabajo", tr."DescTrabajo",
           ta."IDOperario", ta."IDOficio", f."DescOficio", ta."FechaInicioPrev" AS "FechaInicio", ta."FechaFinPrev" AS "FechaFin", ta."Estado",
           coalesce(ta."HorasPrev", 0) - coalesce((SELECT sum(p."Horas") FROM "tbOperarioPlan" p WHERE p."IDTarea" = ta."IDTarea"), 0) AS "HorasRestantes"
      FROM "tbObraTarea" ta
      JOIN "tbObraCabecera" o ON o."IDObra" = ta."IDObra"
      LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = ta."IDTrabajo"
      LEFT JOIN "tbMaestroOficio" f ON f."IDOficio" = ta."IDOficio";

-- The work orders' planned labour lines (hours of a trade).
CREATE OR REPLACE VIEW "vPlanificacionOTs" AS
    SELECT l."IDMntoOTPrev", l."IDOT", ot."NROT", ot."DescOT", CAST(NULL AS varchar(25)) AS "IDOperario", l."IDOficio",
           coalesce(l."DescOficio", f."DescOficio") AS "DescOficio", ot."FechaInicio",
           coalesce(l."TiempoOperario", 0) - coalesce((SELECT sum(p."Horas") FROM "tbOperarioPlan" p WHERE p."IDMntoOTPrev" = l."IDMntoOTPrev"), 0) AS "HorasRestantes"
      FROM "tbMntoOTPrevLinea" l
      JOIN "tbMntoOT" ot ON ot."IDOT" = l."IDOT"
      LEFT JOIN "tbMaestroOficio" f ON f."IDOficio" = l."IDOficio"
     WHERE l."IDOficio" IS NOT NULL;

-- The pieces planned, with the work they belong to (the planner's calendar).
CREATE OR REPLACE VIEW "vNegTrabajosPlanificados" AS
    SELECT p."IDOperarioPlan", p."IDTrabajoOpe", p."IDOperario", p."Fecha", CAST(p."Hora" AS time) + timestamp '1900-01-01' AS "Hora", p."Horas",
           r."IDObra", r."NObra", r."DescObra", r."IDTrabajo", r."CodTrabajo", r."DescTrabajo", r."IDOficio", r."DescOficio",
           r."FechaInicio", r."FechaFin", r."Estado", CAST(r."IDOperario" IS NOT NULL AS boolean) AS "OficioConOperario"
      FROM "tbOperarioPlan" p
      JOIN "vPlanificadorRecursosOficios" r ON r."IDTrabajoOpe" = p."IDTrabajoOpe";

CREATE OR REPLACE VIEW "vNegTareasPlanificadas" AS
    SELECT p."IDOperarioPlan", p."IDTarea", p."IDOperario", p."Fecha", CAST(p."Hora" AS time) + timestamp '1900-01-01' AS "Hora", p."Horas",
           t."NTarea", t."DescTarea", t."IDObra", t."NObra", t."DescObra", t."IDTrabajo", t."CodTrabajo", t."DescTrabajo", t."IDOficio", t."DescOficio",
           t."FechaInicio", t."FechaFin", t."Estado", CAST(t."IDOperario" IS NOT NULL AS boolean) AS "OficioConOperario"
      FROM "tbOperarioPlan" p
      JOIN "vPlanificacionTareas" t ON t."IDTarea" = p."IDTarea";

CREATE OR REPLACE VIEW "vNegOTsPlanificadas" AS
    SELECT p."IDOperarioPlan", p."IDMntoOTPrev", p."IDOperario", p."Fecha", CAST(p."Hora" AS time) + timestamp '1900-01-01' AS "Hora", p."Horas",
           o."IDOT", o."NROT", o."DescOT", o."IDOficio", o."DescOficio", o."FechaInicio"
      FROM "tbOperarioPlan" p
      JOIN "vPlanificacionOTs" o ON o."IDMntoOTPrev" = p."IDMntoOTPrev";
