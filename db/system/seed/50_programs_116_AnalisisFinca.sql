-- 116 AnalisisFinca: the vineyards' analyses chart under Bodega > Análisis, and the entities it reads.
SELECT standin.seed_entity('BdgFinca', 'tbBdgFinca', 'Cyrinex.Expertis.Business.Bodega.BdgFinca', 'Expertis.Business.Bodega', 'DescFinca', '{IDFinca}', '{CFinca,DescFinca,IDFincaPadre}');
SELECT standin.seed_entity('BdgVariable', 'tbBdgVariable', 'Cyrinex.Expertis.Business.Bodega.BdgVariable', 'Expertis.Business.Bodega', 'DescVariable', '{IDVariable}', '{DescVariable,Abreviatura,TipoVariable,FactorEscala}');
SELECT standin.seed_entity('BdgVendimia', 'tbBdgVendimia', 'Cyrinex.Expertis.Business.Bodega.BdgVendimia', 'Expertis.Business.Bodega', NULL, '{Vendimia}', '{}');
SELECT standin.seed_program('Bodega', 'Análisis', 'ANALISISFINCA', 'Análisis de Fincas', 'Expertis.Application.ERP.AnalisisFinca', 'Cyrinex.Expertis.Application.ERP.AnalisisFinca');
