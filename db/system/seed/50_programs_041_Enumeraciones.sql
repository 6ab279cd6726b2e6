-- A work order's type (041 CIOTImpresion, MntoGeneraOT, CIOTCierre, MntoTipoOT and the work order queries:
-- 097 enumtoTipoOT).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumtoTipoOT', 'Correctivo', 0), ('enumtoTipoOT', 'Preventivo', 1), ('enumtoTipoOT', 'Inversiones', 2),
       ('enumtoTipoOT', 'Control', 3), ('enumtoTipoOT', 'Resto', 4)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumtoTipoOT', 'Correctivo', 'Correctivo'), ('enumtoTipoOT', 'Preventivo', 'Preventivo'),
               ('enumtoTipoOT', 'Inversiones', 'Inversiones'), ('enumtoTipoOT', 'Control', 'Control'),
               ('enumtoTipoOT', 'Resto', 'Resto'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
