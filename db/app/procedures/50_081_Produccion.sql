-- 081 Produccion: views that name the system tables (reached in the application database as
-- foreign tables only after the schema is loaded), so they are made here, after the names are
-- folded: bodies in lower case, result columns quoted in the case the callers read.

-- The planned load of the centres for each user (081 Programador.PlanOperacionesDesdePrev): the
-- operations still to do of the orders that are not ended, suspended or cancelled, chained by
-- order (IDAjuste, its operations in Secuencia from the order's start), with what is left to make
-- (Diferencia) and the times and factors their load is made of.
CREATE OR REPLACE VIEW vnegplanifcargaprevcentro AS
SELECT u.idusuario AS "IDUsuario", r.idorden AS "IDAjuste", r.idordenruta AS "IDOrdenRuta", r.idcentro AS "IDCentro",
       r.secuencia AS "Secuencia", r.tipooperacion AS "TipoOperacion",
       greatest(coalesce(r.qfabricar, 0) - coalesce(r.qbuena, 0), 0) AS "Diferencia",
       r.tiempoejecunit AS "TiempoEjecUnit", r.udtiempoejec AS "UdTiempoEjec", r.ciclo AS "Ciclo",
       r.loteciclo AS "LoteCiclo", r.tiempociclo AS "TiempoCiclo", r.udtiempociclo AS "UDTiempoCiclo",
       r.tiempoprep AS "TiempoPrep", r.udtiempoprep AS "UDTiempoPrep", r.solapepor AS "SolapePor",
       r.rendimiento AS "Rendimiento", r.plazosub AS "PlazoSub", r.udtiempoplazo AS "UDTiempoPlazo",
       r.factorhombre AS "FactorHombre", o.fechainicio AS "FechaInicio", CAST(NULL AS timestamp) AS "FechaFin"
  FROM tbordenruta r
  JOIN tbordenfabricacion o ON o.idorden = r.idorden
  CROSS JOIN xuser u
 WHERE o.estado NOT IN (4, 5, 9, 10, 11, 12)
   AND coalesce(r.qfabricar, 0) > coalesce(r.qbuena, 0);
