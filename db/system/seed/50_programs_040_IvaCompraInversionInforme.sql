-- 040 IvaCompra: the investment goods' purchase VAT listing that CIIVACINVERSION prints from its
-- print command through its report dialog (selection criteria).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:IVACLT')::uuid, 'IVACLT', 'Listado IVA soportado de bienes de inversión', 'IVACLT.rpt', 3
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = 'ivaclt');
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:CIIVACINVERSION')::uuid, md5('xreport:IVACLT')::uuid, true, 1) ON CONFLICT DO NOTHING;
