-- 011 Calidad: the reports its screens print: the customer's incidents by article, with their
-- causes and the causes' subreport, bound to the tables CINUMINCCLI's query fills (Recordset, listed
-- on its print command), and the monthly internal claims and supplier incidents that the actions of
-- PARTEMENSRECL and PARTERECHAZOS open by the filter typed (selection criteria).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('NUMEROINCIDENCIASARTICULO', 'Número de incidencias por artículo', 2),
               ('NUMEROINCIDENCIASARTICULOCAUSAS', 'Número de incidencias por artículo y causa', 2),
               ('SUBINFORMECAUSAS', 'Causas de las incidencias por artículo', 2),
               ('INCMENS', 'Parte mensual de reclamaciones internas', 3),
               ('PARTMENSIN', 'Parte mensual de incidencias de proveedores', 3)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:CINUMINCCLI')::uuid, md5('xreport:NUMEROINCIDENCIASARTICULO')::uuid, true, 1),
       (md5('xprogram:CINUMINCCLI')::uuid, md5('xreport:NUMEROINCIDENCIASARTICULOCAUSAS')::uuid, false, 2),
       (md5('xprogram:CINUMINCCLI')::uuid, md5('xreport:SUBINFORMECAUSAS')::uuid, false, 3)
ON CONFLICT DO NOTHING;
