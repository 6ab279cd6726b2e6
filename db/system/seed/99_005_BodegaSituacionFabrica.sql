-- 005 Bodega: the winery's factory situation (CISituacionFabrica; no code opens it by an alias: one chosen beside
-- 045's SITFABRICA), under Bodega > Operaciones.
SELECT standin.seed_program('Bodega', 'Operaciones', 'BDGSITFABRICA', 'Situación de Fábrica Bodega', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.CISituacionFabrica');
