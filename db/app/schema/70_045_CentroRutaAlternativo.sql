-- 045 OrdenFabricacion: the centres a manufacturing order's operation may be done in, by its route step
-- (IDRutaOp): the step's own centre and its alternative ones (tbRutaAlternativo), each with whether it
-- is critical (Critico). MORDFABR's operations grid searches its IDCentro column here and takes Critico
-- as the operation's Critica; 081 OrdenRuta.CambioCentro takes from the chosen centre's row the step's
-- kind of operation, man factor, times and their units and production unit.
CREATE VIEW "vCentroRutayRutaAlternativo" AS
    SELECT r."IDRutaOp", r."IDCentro", c."DescCentro", c."Critico", r."TipoOperacion", r."FactorHombre", r."TiempoPrep",
           r."UdTiempoPrep", r."TiempoEjecUnit", r."UdTiempoEjec", r."CantidadTiempo", r."UdTiempo", r."IDUdProduccion"
      FROM "tbRuta" r
      JOIN "tbMaestroCentro" c ON c."IDCentro" = r."IDCentro"
    UNION ALL
    SELECT a."IDRutaOp", a."IDCentro", c."DescCentro", c."Critico", r."TipoOperacion", r."FactorHombre", r."TiempoPrep",
           r."UdTiempoPrep", r."TiempoEjecUnit", r."UdTiempoEjec", r."CantidadTiempo", r."UdTiempo", r."IDUdProduccion"
      FROM "tbRutaAlternativo" a
      JOIN "tbRuta" r ON r."IDRutaOp" = a."IDRutaOp"
      JOIN "tbMaestroCentro" c ON c."IDCentro" = a."IDCentro";
