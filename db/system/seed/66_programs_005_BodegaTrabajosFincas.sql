-- 005 Bodega: the works of the vineyards' projects, under Bodega > Campo.
SELECT standin.seed_program('Bodega', 'Campo', 'BDGCITRABAJOSFINCAS', 'Trabajos de Fincas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCITrabajosOperario');
