-- 081 Produccion: the operations of a manufacturing order written to the plant's data capture files each
-- time the order is saved (TipoCaptura.CapturaDeDatos, from ProcesoOF.ProcesoPostUpdate): each
-- operation in its sequence with its centre's capture type (IDCaptura: its files and control frequency)
-- and stop time, its description and its times.
CREATE VIEW "vNegDatosOperacionesCapturaDatos" AS
    SELECT r."IDOrden", r."IDOrdenRuta", r."Secuencia", r."IDOperacion", r."DescOperacion", r."IDCentro", c."DescCentro",
           c."IDCaptura", t."Fichero1", t."Fichero2", t."FrecuenciaControl", c."TiempoParada", r."TiempoPrep", r."UdTiempoPrep",
           r."TiempoEjecUnit", r."UdTiempoEjec", r."LoteCiclo"
      FROM "tbOrdenRuta" r
      LEFT JOIN "tbMaestroCentro" c ON c."IDCentro" = r."IDCentro"
      LEFT JOIN "tbMaestroTipoCaptura" t ON t."IDCaptura" = c."IDCaptura"
     ORDER BY r."IDOrden", r."Secuencia", r."IDOrdenRuta";

