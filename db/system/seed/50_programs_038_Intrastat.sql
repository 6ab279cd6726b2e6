-- 038 Intrastat: the Intrastat screens of sales (expeditions) and purchases (introductions), under
-- Contabilidad > Intrastat.
SELECT standin.seed_program('Contabilidad', 'Intrastat', 'CIINTRASTATV', 'Intrastat Ventas',
                            'Expertis.Application.ERP.Intrastat', 'Cyrinex.Expertis.Application.ERP.Intrastat.CIIntrastatVenta');
SELECT standin.seed_program('Contabilidad', 'Intrastat', 'CIINTRASTATC', 'Intrastat Compras',
                            'Expertis.Application.ERP.Intrastat', 'Cyrinex.Expertis.Application.ERP.Intrastat.CIIntrastatCompra');
-- The reports each screen prints: list reports (type 2) of the movements its filter selects, which the
-- screen reads and binds itself.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 2
  FROM (VALUES ('INTRASTATV', 'Intrastat ventas'), ('INTASTVDE', 'Intrastat ventas detallado'),
               ('INTRASTATC', 'Intrastat compras'), ('INTRASTCDE', 'Intrastat compras detallado')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:CIINTRASTATV')::uuid, md5('xreport:INTRASTATV')::uuid, true, 1),
       (md5('xprogram:CIINTRASTATV')::uuid, md5('xreport:INTASTVDE')::uuid, false, 2),
       (md5('xprogram:CIINTRASTATC')::uuid, md5('xreport:INTRASTATC')::uuid, true, 1),
       (md5('xprogram:CIINTRASTATC')::uuid, md5('xreport:INTRASTCDE')::uuid, false, 2)
ON CONFLICT DO NOTHING;
