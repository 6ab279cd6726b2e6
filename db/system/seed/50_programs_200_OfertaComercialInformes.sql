-- 200 OfertaComercial: the offer's document that OFERCON prints (IOC, selected by the offer's
-- number and revision) and the one its "send by mail" action exports for the offer (OFCOMMAIL).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('IOC', 'Oferta comercial', 5), ('OFCOMMAIL', 'Oferta comercial por correo', 3)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:OFERCON')::uuid, md5('xreport:IOC')::uuid, true, 1) ON CONFLICT DO NOTHING;
