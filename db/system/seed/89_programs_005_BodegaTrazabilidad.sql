-- 005 Bodega: the wines' traceability query (BDGCITR, the alias the intakes' and wines' screens open it by),
-- a deposit's wine's traceability tree and a sales note lot's.
SELECT standin.seed_program('Bodega', 'Depósitos', 'BDGCITR', 'Trazabilidad', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCITrazabilidad');
SELECT standin.seed_program('Bodega', 'Depósitos', 'BDGTRAZVINO', 'Trazabilidad de Vino', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgTrazabillidadVino');
SELECT standin.seed_program('Bodega', 'Depósitos', 'BDGTRAZVINOAV', 'Trazabilidad de Lote de Albarán', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgTrazabilidadVinoAlbaranLote');
