-- 005 Bodega: the vineyards' query.
SELECT standin.seed_program('Bodega', 'Campo', 'BDGCIFINCAS', 'Consulta de Fincas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIFincas');
