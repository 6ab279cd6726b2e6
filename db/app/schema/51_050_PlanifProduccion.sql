-- 050 PlanifProduccion: the production planning screens (business 079 Planificacion, 081 Produccion).
-- The plan, the work store and the needs are 079's (50_079_Planificacion.sql); the load forecast of the
-- centres is 081's (tbPrevisionCentro).

-- Forecasts (077 PrevisionCabecera, PrevisionLinea): the master production plan is a forecast of
-- finished items marked PlanMaestro, whose lines the orders to create replace or extend.
CREATE TABLE IF NOT EXISTS "tbPrevisionCabecera" (
    "IDPrevision" varchar(25) NOT NULL PRIMARY KEY,
    "DescPrevision" varchar(100),
    "TipoPrevision" integer DEFAULT 0,
    "PlanMaestro" boolean DEFAULT false,
    "FechaPrevision" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbPrevisionLinea" (
    "IDLineaPrevision" integer NOT NULL PRIMARY KEY,
    "IDPrevision" varchar(25) NOT NULL,
    "IDArticulo" varchar(25),
    "IDAlmacen" varchar(10),
    "QPrevista" double precision DEFAULT 0,
    "FechaPrevision" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The orders to create of each user (079 MRPAjustesValores): the needs chosen in the plan (IDNecesidad,
-- or the group when Agrupado), with the quantity to make between two dates, the item's warehouse,
-- levels and lead times, and the origin of an ungrouped need.
CREATE TABLE IF NOT EXISTS "tbMRPAjustesValores" (
    "IDAjuste" integer NOT NULL PRIMARY KEY,
    "IDUsuario" uuid NOT NULL,
    "IDNecesidad" integer,
    "Agrupado" boolean DEFAULT false,
    "Origen" integer DEFAULT 0,
    "Identificador" varchar(30),
    "IDDocumento" varchar(30),
    "NDocumento" varchar(30),
    "IDArticulo" varchar(25),
    "IDArticuloAnterior" varchar(25),
    "IDArticuloInicial" varchar(25),
    "IDAlmacen" varchar(10),
    "QAFabricar" double precision DEFAULT 0,
    "FechaInicio" timestamp,
    "FechaFin" timestamp,
    "Plazo" double precision DEFAULT 0,
    "PlazoFabrica" double precision DEFAULT 0,
    "NivelMaximo" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
-- The orders-to-create screen (CIOrdenesACrear) and the orders made from them (079 CrearOFs, one
-- by one or grouped: the same rows, the group's key as IDNecesidad).
CREATE VIEW "vFrmMntoPlanifFabCrearOFs" AS
    SELECT j.*, a."DescArticulo", a."IDTipo", a."IDFamilia",
           (SELECT max(f."PorcentajeRechazo") FROM "tbPlanifAlmacenTrabajoFabricacion" f
             WHERE f."IDUsuario" = j."IDUsuario" AND f."IDArticulo" = j."IDArticulo"
               AND f."IDAlmacen" IS NOT DISTINCT FROM j."IDAlmacen") AS "PorcentajeRechazo"
      FROM "tbMRPAjustesValores" j
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = j."IDArticulo";
CREATE VIEW "negPlanifFabCrearOfs" AS
    SELECT j."IDAjuste", j."IDUsuario", j."IDNecesidad", j."IDArticulo", j."IDAlmacen", j."QAFabricar", j."FechaInicio",
           j."FechaFin", j."PlazoFabrica", j."Plazo", j."Origen", j."NivelMaximo", j."Identificador",
           j."IDArticuloAnterior", j."IDDocumento", j."NDocumento"
      FROM "tbMRPAjustesValores" j;
CREATE VIEW "negPlanifFabCrearOfsAgrup" AS
    SELECT v.* FROM "negPlanifFabCrearOfs" v;

-- The plan's lines with their items, for adjusting their origin (CIAjustesOrigenesPlanif).
CREATE VIEW "vPlanifAjustesOrigenMRPProduccion" AS
    SELECT p."IDLineaPlan", p."IDUsuario", p."IDOrigen", p."Identificador", p."IDDocumento", p."NDocumento",
           p."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia", p."IDCliente", p."Cantidad",
           p."Fecha", p."Fecha" AS "FechaNecesidad", p."Fecha" AS "FechaInicio", p."FechaFin", p."Tratado"
      FROM "tbPlanifPlanFabricacion" p
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = p."IDArticulo";

-- The centres' load forecast (081 Programador.PlanificarCapacidadInfinita fills tbPrevisionCentro) by
-- day, week and month (year * 100 + week or month, as 081 writes them) (CargaCapacidad), and the summary of the situation (CIResumenPlan).
CREATE VIEW "vPlanifCargaCentroDia" AS
    SELECT p."IDUsuario", p."IDCentro", date_trunc('day', p."Fecha") AS "Fecha", sum(coalesce(p."Capacidad", 0)) AS "Capacidad",
           sum(coalesce(p."CargaR", 0)) AS "CargaR", sum(coalesce(p."CargaP", 0)) AS "CargaP"
      FROM "tbPrevisionCentro" p
     GROUP BY p."IDUsuario", p."IDCentro", date_trunc('day', p."Fecha");
CREATE VIEW "vPlanifCargaCentroSemana" AS
    SELECT p."IDUsuario", p."IDCentro", p."Semana", sum(coalesce(p."Capacidad", 0)) AS "Capacidad",
           sum(coalesce(p."CargaR", 0)) AS "CargaR", sum(coalesce(p."CargaP", 0)) AS "CargaP"
      FROM "tbPrevisionCentro" p
     GROUP BY p."IDUsuario", p."IDCentro", p."Semana";
CREATE VIEW "vPlanifCargaCentroMes" AS
    SELECT p."IDUsuario", p."IDCentro", p."Mes", sum(coalesce(p."Capacidad", 0)) AS "Capacidad",
           sum(coalesce(p."CargaR", 0)) AS "CargaR", sum(coalesce(p."CargaP", 0)) AS "CargaP"
      FROM "tbPrevisionCentro" p
     GROUP BY p."IDUsuario", p."IDCentro", p."Mes";
CREATE VIEW "vCtlCIResumenPlanificacion" AS
    SELECT p."IDUsuario", p."IDCentro", c."DescCentro", p."Fecha" AS "FechaI", p."Fecha" AS "FechaF",
           extract(year FROM p."Fecha")::integer AS "Año", p."Semana" % 100 AS "Semana", p."Mes" % 100 AS "Mes",
           coalesce(p."Capacidad", 0) AS "Capacidad", coalesce(p."CargaR", 0) AS "CargaR", coalesce(p."CargaP", 0) AS "CargaP",
           coalesce(p."CargaR", 0) + coalesce(p."CargaP", 0) AS "Carga", coalesce(p."ModR", 0) + coalesce(p."ModP", 0) AS "Mod",
           CASE WHEN coalesce(p."Capacidad", 0) = 0 THEN 0
                ELSE round(((coalesce(p."CargaR", 0) + coalesce(p."CargaP", 0)) * 100 / p."Capacidad")::numeric, 2) END AS "Saturacion"
      FROM "tbPrevisionCentro" p
      LEFT JOIN "tbMaestroCentro" c ON c."IDCentro" = p."IDCentro";
