-- 050 PlanifProduccion: the planned load of the centres (081 Programador.PlanOperacionesDesdePrev reads
-- vNegPlanifCargaPrevCentro, declared by 50_081_Produccion.sql over the open work orders) also takes
-- each user's orders to create (tbMRPAjustesValores, the planning's proposal): for each of them, the
-- operations of its item's main route (the route marked main, else its first one), from its start date,
-- with the quantity to make. Its columns are unquoted (folded), as the filters the engine composes name
-- them (081 filters it by IDUsuario). An operation with no centre loads none.
DROP VIEW IF EXISTS vnegplanifcargaprevcentro;
CREATE VIEW vnegplanifcargaprevcentro AS
SELECT u.idusuario AS idusuario, r.idorden AS idajuste, r.idordenruta AS idordenruta, r.idcentro AS idcentro,
       r.secuencia AS secuencia, r.tipooperacion AS tipooperacion,
       greatest(coalesce(r.qfabricar, 0) - coalesce(r.qbuena, 0), 0) AS diferencia,
       r.tiempoejecunit AS tiempoejecunit, r.udtiempoejec AS udtiempoejec, r.ciclo AS ciclo,
       r.loteciclo AS loteciclo, r.tiempociclo AS tiempociclo, r.udtiempociclo AS udtiempociclo,
       r.tiempoprep AS tiempoprep, r.udtiempoprep AS udtiempoprep, r.solapepor AS solapepor,
       r.rendimiento AS rendimiento, r.plazosub AS plazosub, r.udtiempoplazo AS udtiempoplazo,
       r.factorhombre AS factorhombre, o.fechainicio AS fechainicio, CAST(NULL AS timestamp) AS fechafin
  FROM tbordenruta r
  JOIN tbordenfabricacion o ON o.idorden = r.idorden
  CROSS JOIN xuser u
 WHERE o.estado NOT IN (4, 5, 9, 10, 11, 12)
   AND coalesce(r.qfabricar, 0) > coalesce(r.qbuena, 0)
   AND r.idcentro IS NOT NULL
UNION ALL
SELECT j.idusuario, j.idajuste, CAST(NULL AS integer), r.idcentro, r.secuencia, r.tipooperacion,
       coalesce(j.qafabricar, 0)::double precision, r.tiempoejecunit, r.udtiempoejec, r.ciclo, r.loteciclo, r.tiempociclo,
       r.udtiempociclo, r.tiempoprep, r.udtiempoprep, r.solapepor, r.rendimiento, r.plazosub, r.udtiempoplazo,
       r.factorhombre, j.fechainicio, j.fechafin
  FROM tbmrpajustesvalores j
  JOIN tbruta r ON r.idarticulo = j.idarticulo
   AND r.idruta = coalesce((SELECT min(ar.idruta) FROM tbarticuloruta ar WHERE ar.idarticulo = j.idarticulo AND ar.principal),
                           (SELECT min(x.idruta) FROM tbruta x WHERE x.idarticulo = j.idarticulo))
 WHERE coalesce(j.qafabricar, 0) > 0 AND r.idcentro IS NOT NULL;
