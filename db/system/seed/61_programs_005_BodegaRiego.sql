-- 005 Bodega: the vineyards' irrigation types under Bodega > Campo (entity BdgRiego, 50_programs_008_BodegaCuadernoCampo.sql).
SELECT standin.seed_program('Bodega', 'Campo', 'BDGRIEGO', 'Riegos', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Lornezo.Application.ERP.Bodega.BdgRiego');
