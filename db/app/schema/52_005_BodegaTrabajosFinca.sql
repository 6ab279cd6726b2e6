-- 005 Bodega: the operators' works on the vineyards (BdgCITrabajosOperarioFincas): each labour line
-- of a project (tbObraMODControl) whose project is a vineyard's (tbObraCabecera.IDFinca, as 008
-- declares it), with the vineyard's code, parent, variety, zone, holding, municipality and owner.
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "IDFinca" uuid;

CREATE OR REPLACE VIEW "vBdgConsultaTrabajoOperarioFinca" AS
    SELECT m."IDLineaMODControl", m."IDObra", o."NObra", o."DescObra", m."IDTrabajo",
           m."IDOperario", op."DescOperario", m."IDCategoria", m."IDHora", m."FechaInicio", m."FechaFin", m."HorasRealMod",
           o."IDFinca", f."CFinca", f."DescFinca", fp."CFinca" AS "FincaPadre", f."IDVariedad", f."IDZonaFinca",
           f."IDExplotacionFinca", f."IDMunicipio", f."IDPropietario"
      FROM "tbObraMODControl" m
      JOIN "tbObraCabecera" o ON o."IDObra" = m."IDObra"
      JOIN "tbBdgFinca" f ON f."IDFinca" = o."IDFinca"
      LEFT JOIN "tbBdgFinca" fp ON fp."IDFinca" = f."IDFincaPadre"
      LEFT JOIN "tbMaestroOperario" op ON op."IDOperario" = m."IDOperario";
