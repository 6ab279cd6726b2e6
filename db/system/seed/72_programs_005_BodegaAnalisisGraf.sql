-- 005 Bodega: the vineyards' analyses under Bodega > Análisis (BDGANFIN, the alias the vineyards' results open).
SELECT standin.seed_entity('BdgFincaAnalisis', 'tbBdgFincaAnalisis', 'Cyrinex.Expertis.Business.Bodega.BdgFincaAnalisis', 'Expertis.Business.Bodega', 'NFincaAnalisis', '{IDFinca,Fecha,IDAnalisis}', '{NFincaAnalisis,IdContador,CodigoFossUva}');
SELECT standin.seed_entity('BdgFincaVariable', 'tbBdgFincaVariable', 'Cyrinex.Expertis.Business.Bodega.BdgFincaVariable', 'Expertis.Business.Bodega', NULL, '{IDFinca,IDVariable,Fecha}', '{IDAnalisis,Valor,ValorNumerico,Orden}');
SELECT standin.seed_program('Bodega', 'Análisis', 'BDGANFIN', 'Análisis de Fincas por Día', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgFincaAnalisis');
