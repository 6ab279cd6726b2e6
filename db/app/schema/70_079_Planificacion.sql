-- 079 Planificacion: the plan's sources that the purchase planning (PlanificacionCompras, 048's
-- "Lanzar Planificación") and the production planning (PlanificacionFabricacion, 050's) take when
-- their launch dialog ticks them, read from the tables of 078, 075, 050 and 019.

-- Forecasts (ChkPrevVenta): the lines of the forecast named in the user's purchase parameters when
-- forecasts are included, as vPlanifPrevisionFabricacion does for production.
CREATE OR REPLACE VIEW "vPlanifPrevisionCompras" AS
    SELECT l."IDLineaPrevision", l."IDPrevision", l."IDArticulo", l."IDAlmacen", l."QPrevista", l."FechaPrevision", p."IDUsuario"
      FROM "tbPrevisionLinea" l
      JOIN "tbPlanifParamCompra" p ON p."NumeroPrevision" = l."IDPrevision" AND p."IncluirPrevisionesVenta" = 1
     WHERE l."IDArticulo" IS NOT NULL;

-- Projects' needs (ChkObras): each material line of a project still to consume (planned less
-- consumed: QReal, which the material control lines add up), due at its start date.
CREATE OR REPLACE VIEW "vPlanifCompraObra" AS
    SELECT m."IDLineaMaterial", m."IDObra", o."NObra", m."IDMaterial",
           COALESCE(m."QPrev", 0) - COALESCE(m."QReal", 0) AS "Cantidad", COALESCE(m."FechaInicio", m."Fecha") AS "FechaEntrega"
      FROM "tbObraMaterial" m
      JOIN "tbObraCabecera" o ON o."IDObra" = m."IDObra"
     WHERE m."IDMaterial" IS NOT NULL AND COALESCE(m."QPrev", 0) > COALESCE(m."QReal", 0);

CREATE OR REPLACE VIEW "vPlanifFabricaObra" AS
    SELECT m."IDLineaMaterial", m."IDObra", o."NObra", m."IDMaterial",
           COALESCE(m."QPrev", 0) - COALESCE(m."QReal", 0) AS "Cantidad", COALESCE(m."FechaInicio", m."Fecha") AS "FechaEntrega"
      FROM "tbObraMaterial" m
      JOIN "tbObraCabecera" o ON o."IDObra" = m."IDObra"
     WHERE m."IDMaterial" IS NOT NULL AND COALESCE(m."QPrev", 0) > COALESCE(m."QReal", 0);

-- Maintenance needs (ChkMantenimiento): the planned materials (Tipo 1) of the work orders whose
-- state does not close them, due at the line's delivery date, else the order's start.
CREATE OR REPLACE VIEW "vPlanifCompraMantenimiento" AS
    SELECT pl."IDMntoOTPrev", pl."IDOT", o."NROT", pl."IDArticulo", COALESCE(pl."QPrev", 0) AS "Cantidad",
           COALESCE(pl."FechaEntrega", o."FechaInicio") AS "FechaEntrega"
      FROM "tbMntoOTPrevLinea" pl
      JOIN "tbMntoOT" o ON o."IDOT" = pl."IDOT"
      LEFT JOIN "tbMntoOTEstado" e ON e."IDEstadoOT" = o."IDEstadoOT"
     WHERE pl."Tipo" = 1 AND pl."IDArticulo" IS NOT NULL AND NOT COALESCE(e."Cierre", false);

CREATE OR REPLACE VIEW "vPlanifFabricaMantenimiento" AS
    SELECT pl."IDMntoOTPrev", pl."IDOT", o."NROT", pl."IDArticulo", COALESCE(pl."QPrev", 0) AS "Cantidad",
           COALESCE(pl."FechaEntrega", o."FechaInicio") AS "FechaEntrega"
      FROM "tbMntoOTPrevLinea" pl
      JOIN "tbMntoOT" o ON o."IDOT" = pl."IDOT"
      LEFT JOIN "tbMntoOTEstado" e ON e."IDEstadoOT" = o."IDEstadoOT"
     WHERE pl."Tipo" = 1 AND pl."IDArticulo" IS NOT NULL AND NOT COALESCE(e."Cierre", false);

-- Transfer requests (019): what each line has still to receive, needed at the request's date (as
-- the transfers' generation screen, VfrmGenerarTransferencia, dates it), split as the order points
-- are: finished items (made and sold), intermediate ones (made, not sold) and bought ones.
CREATE OR REPLACE VIEW "vPlanifSolicitudTransferenciaPT" AS
    SELECT l."IdSolicitudLinea", l."IDSolicitud" AS "IdSolicitud", s."NSolicitud", l."IDArticulo",
           COALESCE(l."CantidadSolicitada", 0) - COALESCE(l."CantidadRecibida", 0) AS "Cantidad", s."FechaSolicitud" AS "FechaPrevistaNecesidad"
      FROM "tbSolicitudTransferenciaLinea" l
      JOIN "tbSolicitudTransferenciaCabecera" s ON s."IDSolicitud" = l."IDSolicitud"
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
     WHERE COALESCE(l."CantidadSolicitada", 0) > COALESCE(l."CantidadRecibida", 0)
       AND COALESCE(a."Fabrica", false) AND COALESCE(a."Venta", false);

CREATE OR REPLACE VIEW "vPlanifSolicitudTransferenciaIntermedio" AS
    SELECT l."IdSolicitudLinea", l."IDSolicitud" AS "IdSolicitud", s."NSolicitud", l."IDArticulo",
           COALESCE(l."CantidadSolicitada", 0) - COALESCE(l."CantidadRecibida", 0) AS "Cantidad", s."FechaSolicitud" AS "FechaPrevistaNecesidad"
      FROM "tbSolicitudTransferenciaLinea" l
      JOIN "tbSolicitudTransferenciaCabecera" s ON s."IDSolicitud" = l."IDSolicitud"
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
     WHERE COALESCE(l."CantidadSolicitada", 0) > COALESCE(l."CantidadRecibida", 0)
       AND COALESCE(a."Fabrica", false) AND NOT COALESCE(a."Venta", false);

CREATE OR REPLACE VIEW "vPlanifSolicitudTransferenciaCompra" AS
    SELECT l."IdSolicitudLinea", l."IDSolicitud" AS "IdSolicitud", s."NSolicitud", l."IDArticulo",
           COALESCE(l."CantidadSolicitada", 0) - COALESCE(l."CantidadRecibida", 0) AS "Cantidad", s."FechaSolicitud" AS "FechaPrevistaNecesidad"
      FROM "tbSolicitudTransferenciaLinea" l
      JOIN "tbSolicitudTransferenciaCabecera" s ON s."IDSolicitud" = l."IDSolicitud"
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
     WHERE COALESCE(l."CantidadSolicitada", 0) > COALESCE(l."CantidadRecibida", 0)
       AND COALESCE(a."Compra", false) AND NOT COALESCE(a."Fabrica", false);
