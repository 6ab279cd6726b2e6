-- 005 Bodega: the planned operations' query (BDGCIOPERPL; no code opens it by an alias: one chosen beside
-- BDGOPERCNPL), under Bodega > Operaciones.
SELECT standin.seed_program('Bodega', 'Operaciones', 'BDGCIOPERPL', 'Consulta de Operaciones Planificadas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIOperacionesPlan');
