-- 005 Bodega: the workers' labour on wines and work orders, under Bodega > Costes.
SELECT standin.seed_program('Bodega', 'Costes', 'BDGCIPARTEVINOOT', 'Partes de Trabajo Vino / OT', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIParteVinoOT');
