-- 005 Bodega: the wines' cost (Bodega > Costes > Coste de Vinos): its calculation between dates, the articles'
-- standard cost update and the full update of rates and costs.
SELECT standin.seed_program('Bodega', 'Costes', 'BDGCICOSTEVINO', 'Coste de Vinos', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCICosteVino');
SELECT standin.seed_entity('BdgCosteVino', 'vBdgCICosteVino', 'Cyrinex.Expertis.Business.Bodega.BdgCosteVino', 'Expertis.Business.Bodega', 'DescArticulo', '{IDArticulo}', '{DescArticulo,CantidadActual,CosteUnit}');
-- The history's breakdown by kind that the calculation writes.
SELECT standin.seed_entity('BdgHistoricoCosteArticuloVinoUva', 'tbBdgHistoricoCosteArticuloVinoUva', 'Cyrinex.Expertis.Business.Bodega.BdgHistoricoCosteArticuloVinoUva', 'Expertis.Business.Bodega', NULL, '{IDCosteArticuloVinoUva}', '{IDCosteArticuloVino,IDConceptoCoste,Coste}');
SELECT standin.seed_entity('BdgHistoricoCosteArticuloVinoMaterial', 'tbBdgHistoricoCosteArticuloVinoMaterial', 'Cyrinex.Expertis.Business.Bodega.BdgHistoricoCosteArticuloVinoMaterial', 'Expertis.Business.Bodega', NULL, '{IDCosteArticuloVinoMaterial}', '{IDCosteArticuloVino,IDConceptoCoste,Coste}');
SELECT standin.seed_entity('BdgHistoricoCosteArticuloVinoMOD', 'tbBdgHistoricoCosteArticuloVinoMOD', 'Cyrinex.Expertis.Business.Bodega.BdgHistoricoCosteArticuloVinoMOD', 'Expertis.Business.Bodega', NULL, '{IDCosteArticuloVinoMOD}', '{IDCosteArticuloVino,IDConceptoCoste,Coste}');
SELECT standin.seed_entity('BdgHistoricoCosteArticuloVinoCentro', 'tbBdgHistoricoCosteArticuloVinoCentro', 'Cyrinex.Expertis.Business.Bodega.BdgHistoricoCosteArticuloVinoCentro', 'Expertis.Business.Bodega', NULL, '{IDCosteArticuloVinoCentro}', '{IDCosteArticuloVino,IDConceptoCoste,Coste}');
SELECT standin.seed_entity('BdgHistoricoCosteArticuloVinoVarios', 'tbBdgHistoricoCosteArticuloVinoVarios', 'Cyrinex.Expertis.Business.Bodega.BdgHistoricoCosteArticuloVinoVarios', 'Expertis.Business.Bodega', NULL, '{IDCosteArticuloVinoVarios}', '{IDCosteArticuloVino,IDConceptoCoste,Coste}');
SELECT standin.seed_entity('BdgHistoricoCosteArticuloVinoCompra', 'tbBdgHistoricoCosteArticuloVinoCompra', 'Cyrinex.Expertis.Business.Bodega.BdgHistoricoCosteArticuloVinoCompra', 'Expertis.Business.Bodega', NULL, '{IDCosteArticuloVinoCompra}', '{IDCosteArticuloVino,IDConceptoCoste,Coste}');
SELECT standin.seed_entity('BdgHistoricoCosteArticuloVinoElaboracion', 'tbBdgHistoricoCosteArticuloVinoElaboracion', 'Cyrinex.Expertis.Business.Bodega.BdgHistoricoCosteArticuloVinoElaboracion', 'Expertis.Business.Bodega', NULL, '{IDCosteArticuloVinoElaboracion}', '{IDCosteArticuloVino,IDConceptoCoste,Coste}');
SELECT standin.seed_entity('BdgHistoricoCosteArticuloVinoInicial', 'tbBdgHistoricoCosteArticuloVinoInicial', 'Cyrinex.Expertis.Business.Bodega.BdgHistoricoCosteArticuloVinoInicial', 'Expertis.Business.Bodega', NULL, '{IDCosteArticuloVinoInicial}', '{IDCosteArticuloVino,IDConceptoCoste,Coste}');
SELECT standin.seed_entity('BdgHistoricoCosteArticuloVinoEstancia', 'tbBdgHistoricoCosteArticuloVinoEstancia', 'Cyrinex.Expertis.Business.Bodega.BdgHistoricoCosteArticuloVinoEstancia', 'Expertis.Business.Bodega', NULL, '{IDCosteArticuloVinoEstancia}', '{IDCosteArticuloVino,IDConceptoCoste,Coste}');
-- The processing costs of the harvest (Bodega > Costes): by deposit, to charge or remove them and the
-- wines' initial unit cost, and by cost line, to change them.
SELECT standin.seed_program('Bodega', 'Costes', 'BDGCICOSTEELAB', 'Coste de Elaboración', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCICosteElaboracion');
SELECT standin.seed_program('Bodega', 'Costes', 'BDGCICOSTEELABHIST', 'Histórico de Coste de Elaboración', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCICosteElaboracionHist');
SELECT standin.seed_entity('BdgCosteVendimiaHist', 'frmBdgCosteVendimiaHist', 'Cyrinex.Expertis.Business.Bodega.BdgCosteVendimiaHist', 'Expertis.Business.Bodega', NULL, '{IDVinoMaterial}', '{IDVino,IDDeposito,Vendimia,IDArticulo,Cantidad,Precio}');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumConVino', 'ConVino', 0), ('enumConVino', 'SinVino', 1), ('enumConVino', 'Todos', 2)
ON CONFLICT DO NOTHING;
