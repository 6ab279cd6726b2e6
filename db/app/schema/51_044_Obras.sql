-- 044 Obras: what the weekly time sheets of the projects (MntoBonosTrabajoSemana) read. The hour
-- types an operator books; the projects an operator is assigned to; the projects with their works
-- and tasks as the sheet's tree lists them (all of them, and those of the operator: assigned to the
-- project, the work or the task); the labour lines booked (tbObraMODControl) with their project,
-- work and task. An operator's hours on a project (tbObraOperario.HorasReal) follow the lines booked.
ALTER TABLE "tbObraOperario" ADD COLUMN IF NOT EXISTS "HorasReal" double precision;
-- and so do a task's hours and its real start (the first line booked on it).
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "HorasReal" double precision;
ALTER TABLE "tbObraTarea" ADD COLUMN IF NOT EXISTS "FechaInicioReal" timestamp;

CREATE TABLE IF NOT EXISTS "tbOperarioHora" (
    "IDOperario" varchar(25) NOT NULL,
    "IDHora" varchar(25) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(300),
    PRIMARY KEY ("IDOperario", "IDHora")
);

CREATE OR REPLACE VIEW "vSearchObrasOperario" AS
SELECT DISTINCT c."IDObra", c."NObra", c."DescObra", c."IDTipoObra", c."IDCliente", c."Estado", c."FechaInicio", c."FechaFin",
       o."IDOperario"
  FROM "tbObraCabecera" c
  JOIN "tbObraOperario" o ON o."IDObra" = c."IDObra";

CREATE OR REPLACE VIEW "vDatosObraBonosTrabajo" AS
SELECT c."IDObra", c."NObra", c."DescObra", c."IDTipoObra", c."IDCliente", c."Estado",
       t."IDTrabajo", t."CodTrabajo", t."DescTrabajo", t."IDTrabajoPadre", t."TipoLinea", t."Secuencia", t."Estado" AS "EstadoTrabajo",
       ta."IDTarea", ta."NTarea", ta."DescTarea", ta."Estado" AS "EstadoTarea"
  FROM "tbObraCabecera" c
  LEFT JOIN "tbObraTrabajo" t ON t."IDObra" = c."IDObra"
  LEFT JOIN "tbObraTarea" ta ON ta."IDObra" = c."IDObra" AND ta."IDTrabajo" = t."IDTrabajo";

CREATE OR REPLACE VIEW "vDatosObraBonosTrabajoOperario" AS
SELECT DISTINCT v.*, o."IDOperario"
  FROM "vDatosObraBonosTrabajo" v
  JOIN (SELECT "IDObra", NULL::integer AS "IDTrabajo", NULL::integer AS "IDTarea", "IDOperario" FROM "tbObraOperario"
        UNION SELECT "IDObra", "IDTrabajo", NULL::integer, "IDOperario" FROM "tbObraTrabajoOperario"
        UNION SELECT "IDObra", "IDTrabajo", "IDTarea", "IDOperario" FROM "tbObraTarea" WHERE "IDOperario" IS NOT NULL) o
    ON o."IDObra" = v."IDObra"
   AND (o."IDTrabajo" IS NULL OR o."IDTrabajo" = v."IDTrabajo")
   AND (o."IDTarea" IS NULL OR o."IDTarea" = v."IDTarea");

CREATE OR REPLACE VIEW "vMntoBonosTrabajoSemana" AS
SELECT m."IDLineaMODControl" AS "IDLineaModControl", m."IDObra", c."NObra", m."IDTrabajo", t."CodTrabajo", t."DescTrabajo",
       m."IDTarea", ta."NTarea", ta."DescTarea", m."IDOperario", m."IDHora", m."FechaInicio", m."HorasRealMod" AS "Horas"
  FROM "tbObraMODControl" m
  JOIN "tbObraCabecera" c ON c."IDObra" = m."IDObra"
  LEFT JOIN "tbObraTrabajo" t ON t."IDTrabajo" = m."IDTrabajo"
  LEFT JOIN "tbObraTarea" ta ON ta."IDTarea" = m."IDTarea";
