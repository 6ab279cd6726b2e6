-- 041 MntoMaestro: the hour types of a category with their prices, as the route's work report dialog
-- (frmPartesOTRuta, MNTOPATRAB "Generar Parte de Trabajo de una Ruta") searches them (AdvHora,
-- filtered by the operator's category): its rate is the chosen row's PrecioHoraA.
CREATE OR REPLACE VIEW "advHoraCategoria" AS
    SELECT hc."IDCategoria", hc."IDHora", h."DescHora", hc."FechaDesde", hc."PrecioHoraA", hc."PrecioVentaA"
      FROM "tbHoraCategoria" hc
      LEFT JOIN "tbMaestroHora" h ON h."IDHora" = hc."IDHora";
