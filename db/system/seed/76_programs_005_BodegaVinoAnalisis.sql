-- 005 Bodega: the wines' analyses under Bodega > Análisis (BDGVA, the alias the origin tree, the new
-- analysis and the analyses' queries open it by).
SELECT standin.seed_program('Bodega', 'Análisis', 'BDGVA', 'Análisis de Vinos', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgVinoAnalisis');
