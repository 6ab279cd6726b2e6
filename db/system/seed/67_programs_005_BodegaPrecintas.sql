-- 005 Bodega: the seals' returns to the Consejo and the seals' history, under Bodega > Embotellado.
SELECT standin.seed_entity('BdgDevolucionesPrecinta', 'tbBdgDevolucionPrecinta', 'Cyrinex.Expertis.Business.Bodega.BdgDevolucionesPrecinta', 'Expertis.Business.Bodega', NULL, '{IDDevolucionPrecinta}', '{}');
SELECT standin.seed_entity('BdgHistoricoPrecintas', 'tbBdgHistoricoPrecinta', 'Cyrinex.Expertis.Business.Bodega.BdgHistoricoPrecintas', 'Expertis.Business.Bodega', NULL, '{IDHistoricoPrecinta}', '{}');
SELECT standin.seed_program('Bodega', 'Embotellado', 'BDGCIDEVPRECINTAS', 'Devoluciones de Precintas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIDevolucionesPrecintas');
SELECT standin.seed_program('Bodega', 'Embotellado', 'BDGCIHISTPRECINTAS', 'Histórico de Precintas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIHistoricoPrecintas');
