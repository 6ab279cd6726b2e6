-- 125 CosteStd: the standard cost of the articles and its calculation history (077 Negocio), the
-- standard cost query and the article's standard cost record, under Stocks > Costes.
SELECT standin.seed_entity('ArticuloCosteEstandar', 'tbArticuloCosteEstandar', 'Cyrinex.Expertis.Business.Negocio.ArticuloCosteEstandar',
                           'Expertis.Business.Negocio', NULL, '{IDArticulo}', '{FechaEstandar,CosteStdA,FechaUltimo,CosteUltimoA}');
SELECT standin.seed_entity('HistoricoCosteMaterial', 'tbHistoricoCosteMaterial', 'Cyrinex.Expertis.Business.Negocio.HistoricoCosteMaterial',
                           'Expertis.Business.Negocio', NULL, '{IDHistorico}', '{IDArticuloPadre,FechaCalculo}');
SELECT standin.seed_entity('HistoricoCosteOperacion', 'tbHistoricoCosteOperacion', 'Cyrinex.Expertis.Business.Negocio.HistoricoCosteOperacion',
                           'Expertis.Business.Negocio', NULL, '{IDHistorico}', '{IDArticuloPadre,FechaCalculo}');
SELECT standin.seed_entity('HistoricoCosteVarios', 'tbHistoricoCosteVarios', 'Cyrinex.Expertis.Business.Negocio.HistoricoCosteVarios',
                           'Expertis.Business.Negocio', NULL, '{IDHistorico}', '{IDArticuloPadre,FechaCalculo}');
SELECT standin.seed_program('Stocks', 'Costes', 'CICOSTESTD', 'Coste Estándar', 'Expertis.Application.ERP.CosteStd',
                            'Cyrinex.Expertis.Application.ERP.CosteStd.CICosteStd');
SELECT standin.seed_program('Stocks', 'Costes', 'MCSTD', 'Ficha de Coste Estándar', 'Expertis.Application.ERP.CosteStd',
                            'Cyrinex.Expertis.Application.ERP.CosteStd.MntoCosteStd');
-- The kinds its grids show (EnumData): a component bought or made.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumacsTipoArticulo', 'acsCompra', 0), ('enumacsTipoArticulo', 'acsFabrica', 1)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumacsTipoArticulo', 'acsCompra', 'Compra'), ('enumacsTipoArticulo', 'acsFabrica', 'Fabricación')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
