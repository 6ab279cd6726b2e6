-- 007 BodegaCampo: the deposits' analyses under Bodega > Análisis (BDGANDEP): an analysis template's
-- values for the wines of the deposits listed, made into the wines' analyses.
SELECT standin.seed_program('Bodega', 'Análisis', 'BDGANDEP', 'Análisis de Depósitos', 'Expertis.Application.ERP.BodegaCampo', 'Cyrinex.Expertis.Application.ERP.BodegaCampo.BdgAnalisisDeposito');
