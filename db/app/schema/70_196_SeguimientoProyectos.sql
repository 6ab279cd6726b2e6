-- 196 Comercial: the project an offer was made into ("Crear Proyecto de Oferta" links it to the offer,
-- tbOfertaComercialCabecera.IDObra), which OFERCON's "Proyectos" tab of the follow-up shows
-- (OfertaComercialCabecera.SeguimientoProyectos): its number and date.
CREATE VIEW "vNegOfertaComercialSeguimientoProyectos" AS
    SELECT oc."IDOfertaComercial", o."IDObra", o."NObra", o."DescObra", o."FechaObra"
      FROM "tbOfertaComercialCabecera" oc
      JOIN "tbObraCabecera" o ON o."IDObra" = oc."IDObra";
