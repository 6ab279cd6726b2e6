-- 011 Calidad: the quality process control screen (controls of the production orders' steps against
-- their process guideline lines) and the states of a control's checks.
SELECT standin.seed_program('Calidad y mantenimiento', 'Calidad', 'MNTOCTRLPRO', 'Control de Proceso', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.MntoProcesoCalidad');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('EstadoControlOperacion', 'Pendiente', 0), ('EstadoControlOperacion', 'Correcto', 1), ('EstadoControlOperacion', 'Incorrecto', 2)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('EstadoControlOperacion', 'Pendiente', 'Pendiente'), ('EstadoControlOperacion', 'Correcto', 'Correcto'),
               ('EstadoControlOperacion', 'Incorrecto', 'Incorrecto')) AS t(nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
