-- 190 TesoreriaContabilidad: the auditors' letters to a customer (Spanish and English) that the
-- balance by date screens print, bound to the customer and their pending items.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 2
  FROM (VALUES ('CARTAUDICLIECAS', 'Carta de auditoría al cliente'),
               ('CARTAUDICLIEENG', 'Carta de auditoría al cliente (inglés)')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
SELECT md5('xprogram:' || p.programa)::uuid, md5('xreport:' || r.alias)::uuid, r.orden = 1, r.orden
  FROM (VALUES ('CONSALDOFDC'), ('CONSALDOFDP')) AS p (programa)
 CROSS JOIN (VALUES ('CARTAUDICLIECAS', 1), ('CARTAUDICLIEENG', 2)) AS r (alias, orden)
ON CONFLICT DO NOTHING;
