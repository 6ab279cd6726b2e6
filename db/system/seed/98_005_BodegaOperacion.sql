-- 005 Bodega: the cellar operations between deposits (Bodega > Operaciones): the real ones (BDGOPERCN, the
-- alias the operation control, the planned operations and the confirmation open it by) and the planned ones
-- (BDGOPERCNPL; no code opens it by an alias: one chosen beside the real one's).
SELECT standin.seed_program('Bodega', 'Operaciones', 'BDGOPERCN', 'Operaciones de Bodega', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgOperacion');
SELECT standin.seed_program('Bodega', 'Operaciones', 'BDGOPERCNPL', 'Operaciones Planificadas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgOperacionPlan');
