-- 004 Articulos: the item's technical sheet, first-level and multilevel structures, which the
-- screen binds to the rows it reads for the item's structure or structure type.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('CSTDFIC', 'Ficha técnica del artículo', 2),
               ('ESTR1', 'Estructura de primer nivel', 2),
               ('RSTRM', 'Estructura multinivel', 2)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:COPIARUTESTRUC')::uuid, md5('xreport:CSTDFIC')::uuid, false, 1),
       (md5('xprogram:COPIARUTESTRUC')::uuid, md5('xreport:ESTR1')::uuid, false, 2),
       (md5('xprogram:COPIARUTESTRUC')::uuid, md5('xreport:RSTRM')::uuid, false, 3)
ON CONFLICT DO NOTHING;
