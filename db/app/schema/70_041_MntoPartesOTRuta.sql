-- 041 MntoMaestro: the route's work report dialog (frmPartesOTRuta, MNTOPATRAB "Generar Parte de Trabajo
-- de una Ruta"). The hour types of a category with their prices, as its hour search (AdvHora, filtered
-- by the operator's category) offers them: its rate is the chosen row's PrecioHoraA.
CREATE OR REPLACE VIEW "advHoraCategoria" AS
    SELECT hc."IDCategoria", hc."IDHora", h."DescHora", hc."FechaDesde", hc."PrecioHoraA", hc."PrecioVentaA"
      FROM "tbHoraCategoria" hc
      LEFT JOIN "tbMaestroHora" h ON h."IDHora" = hc."IDHora";

-- The dialog's routes (CmbRutaOT), the planned dates of a route's work orders (CmbFechaPlanificacion,
-- by Ruta) and the work orders of a route on a date (its grid, by IDRutaOT and FechaRealizacion), each
-- order with the share of the report's time it takes (Coeficiente, a percentage).
CREATE OR REPLACE VIEW "vFrmPartesOpRutaIDRuta" AS
    SELECT r."IDRutaOT", r."DescRutaOT" FROM "tbMntoOTRuta" r;

CREATE OR REPLACE VIEW "vFrmPartesOpRutaFechaRuta" AS
    SELECT DISTINCT o."IDRutaOT" AS "Ruta", o."FechaRealizacion" AS "Fecha"
      FROM "tbMntoOT" o
     WHERE o."IDRutaOT" IS NOT NULL AND o."FechaRealizacion" IS NOT NULL;

CREATE OR REPLACE VIEW "vFrmPartesOpRuta" AS
    SELECT o."IDOT", o."NROT", o."DescOT", o."IDActivo", o."IDRutaOT", o."FechaRealizacion", o."OrdenRuta", o."Coeficiente"
      FROM "tbMntoOT" o
     WHERE o."IDRutaOT" IS NOT NULL;
