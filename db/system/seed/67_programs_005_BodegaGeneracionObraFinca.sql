-- 005 Bodega: the generation of the vineyards' campaign projects, under Bodega > Campo.
SELECT standin.seed_program('Bodega', 'Campo', 'BDGCIGENOBRAFINCA', 'Generación de Obras de Campaña', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIGeneracionObraFinca');
