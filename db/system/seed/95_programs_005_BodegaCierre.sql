-- 005 Bodega: the buildings' stay cost history and the deposits at a date (Bodega > Costes).
SELECT standin.seed_program('Bodega', 'Costes', 'BDGCICOSTEESTANCIAHIST', 'Histórico de Coste por Estancia en Nave', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCICosteEstanciaHist');
SELECT standin.seed_program('Bodega', 'Costes', 'BDGCIDEPOSITOSENFECHA', 'Depósitos en Fecha', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIDepositosEnFecha');
