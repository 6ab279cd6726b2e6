-- 005 Bodega: the wines' analyses along their traceability (no code opens it by an alias: one chosen).
SELECT standin.seed_program('Bodega', 'Análisis', 'BDGCIANALISISVINOTRAZ', 'Análisis de Vinos por Trazabilidad', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIAnalisisVinoTrazabilidad');
