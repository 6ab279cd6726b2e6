-- 211 OfertaCompra: the request for offers that CONSOFCOMP's mail action exports for each supplier,
-- bound to the checked lines sent to it.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:LMOFERTAAGRUP')::uuid, 'LMOFERTAAGRUP', 'Petición de ofertas agrupada', 'LMOFERTAAGRUP.rpt', 2
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = 'lmofertaagrup');
