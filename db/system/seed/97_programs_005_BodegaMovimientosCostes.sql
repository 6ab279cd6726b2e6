-- 005 Bodega: the cellar operations' analyses (Bodega > Análisis), their wine movements (Bodega > Operaciones) and a
-- wine's cost breakdown (Bodega > Costes; BDGCOSTE, the alias the cost and movement queries open it by).
SELECT standin.seed_program('Bodega', 'Análisis', 'BDGCIRESULTANALISISOP', 'Resultados de Análisis de Operaciones', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIResultAnalisis');
SELECT standin.seed_program('Bodega', 'Operaciones', 'BDGCIMOVIMIENTOS', 'Movimientos de Vino', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIMovimientos');
SELECT standin.seed_program('Bodega', 'Costes', 'BDGCOSTE', 'Desglose de Costes', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.frmDesgloseCostes');
