-- The kind of a quality evaluation criterion (011 MntoCriteriosValoracion, frmCriterioValoracionLinea;
-- tbMaestroCriterioValoracion.TipoCriterio: 097 enumCriteriosCalidad).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumCriteriosCalidad', 'SinDefinir', 0), ('enumCriteriosCalidad', 'CriterioManual', 1),
       ('enumCriteriosCalidad', 'CriterioDesglose', 2), ('enumCriteriosCalidad', 'DesgloseReporte', 3),
       ('enumCriteriosCalidad', 'CriterioExclusivo', 4), ('enumCriteriosCalidad', 'Personalizado', 5),
       ('enumCriteriosCalidad', 'CriteriosCalificacionSuministro', 6), ('enumCriteriosCalidad', 'Valoracion', 7),
       ('enumCriteriosCalidad', 'Reactividad', 8), ('enumCriteriosCalidad', 'Demerito', 9),
       ('enumCriteriosCalidad', 'LOCALIZACON_RECEPCION', 10), ('enumCriteriosCalidad', 'NUM_UNIDADES_DAADAS', 11),
       ('enumCriteriosCalidad', 'enuAutorizacionPDB', 12), ('enumCriteriosCalidad', 'enuAutorizacionMP', 13)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumCriteriosCalidad', 'SinDefinir', 'Sin definir'),
               ('enumCriteriosCalidad', 'CriterioManual', 'Criterio manual'),
               ('enumCriteriosCalidad', 'CriterioDesglose', 'Criterio desglose'),
               ('enumCriteriosCalidad', 'DesgloseReporte', 'Desglose reporte'),
               ('enumCriteriosCalidad', 'CriterioExclusivo', 'Criterio exclusivo'),
               ('enumCriteriosCalidad', 'Personalizado', 'Personalizado'),
               ('enumCriteriosCalidad', 'CriteriosCalificacionSuministro', 'Calificación de suministro'),
               ('enumCriteriosCalidad', 'Valoracion', 'Valoración de incidencias'),
               ('enumCriteriosCalidad', 'Reactividad', 'Reactividad'), ('enumCriteriosCalidad', 'Demerito', 'Demérito'),
               ('enumCriteriosCalidad', 'LOCALIZACON_RECEPCION', 'Localización de la recepción'),
               ('enumCriteriosCalidad', 'NUM_UNIDADES_DAADAS', 'Unidades dañadas'),
               ('enumCriteriosCalidad', 'enuAutorizacionPDB', 'Autorización de producto terminado'),
               ('enumCriteriosCalidad', 'enuAutorizacionMP', 'Autorización de materia prima'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
