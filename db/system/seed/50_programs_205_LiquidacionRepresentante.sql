-- 205 LiquidacionRepresentante: the agents' settlements and their screen under Ventas > Representantes;
-- the settlement reports it prints (by invoice, by collection), filtered by the settlements made; the
-- invoice states its state box lists (enumBoolean, its settled box, is 004's).
SELECT standin.seed_entity('LiquidacionRepresentante', 'tbLiquidacionRepresentante', 'Cyrinex.Expertis.Business.Negocio.LiquidacionRepresentante',
                           'Expertis.Business.Negocio', NULL, '{IDLiquidacion}', '{IDRepresentante,FechaLiquidacion,ImporteLiquidacion}');
SELECT standin.seed_program('Ventas', 'Representantes', 'LIQREPRES', 'Liquidación de representantes',
                            'Expertis.Application.ERP.LiquidacionRepresentante',
                            'Cyrinex.Expertis.Application.ERP.LiquidacionRepresentante.LiquidRepres');
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 3
  FROM (VALUES ('ILIQREP', 'Liquidación de representantes'),
               ('ILIQREPCOBRO', 'Liquidación de representantes por cobro')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumfvcEstado', 'fvcNoContabilizado', 0), ('enumfvcEstado', 'fvcContabilizado', 1)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
VALUES ('enumfvcEstado', 'fvcNoContabilizado', 'a0000000-0000-0000-0000-000000000001', 'No Contabilizada'),
       ('enumfvcEstado', 'fvcContabilizado', 'a0000000-0000-0000-0000-000000000001', 'Contabilizada')
ON CONFLICT DO NOTHING;
