-- 104 InformeTesoreria: the 347 and 349 declarations (lists and files), under Tesorería > Informes.
SELECT standin.seed_program('Tesorería', 'Informes', 'INFORMETESORERIA', 'Declaraciones 347 y 349',
                            'Expertis.Application.ERP.InformeTesoreria', 'Cyrinex.Expertis.Application.ERP.InformeTesoreria.InformeTesoreria');
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 3
  FROM (VALUES ('347CLI', 'Declaración 347 clientes'),
               ('347PRV', 'Declaración 347 proveedores'),
               ('349CLI', 'Declaración 349 clientes'),
               ('349PRO', 'Declaración 349 proveedores')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
-- The kinds of 347 declaration the parameters dialog offers (normal, complementary, substitute).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumInformeDec347', 'Normal', 0), ('enumInformeDec347', 'Complementaria', 1), ('enumInformeDec347', 'Sustitutiva', 2)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumInformeDec347', 'Normal', 'Normal'), ('enumInformeDec347', 'Complementaria', 'Complementaria'),
               ('enumInformeDec347', 'Sustitutiva', 'Sustitutiva')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
