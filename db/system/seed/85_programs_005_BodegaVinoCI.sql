-- 005 Bodega: the wines' queries: their history, the treatments given to them, the machines' time and the
-- labour spent on them, and the treatments' tree (TRAZATRATAMIENTOS, the alias BdgOrigenVino opens it by).
SELECT standin.seed_program('Bodega', 'Depósitos', 'BDGCIHISTVINO', 'Histórico de Vinos', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIHistVino');
SELECT standin.seed_program('Bodega', 'Operaciones', 'BDGCITRATAMIENTOS', 'Tratamientos de Vinos', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCITratamientos');
SELECT standin.seed_program('Bodega', 'Operaciones', 'BDGCIVINOCENTRO', 'Centros por Vino', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIVinoCentro');
SELECT standin.seed_program('Bodega', 'Operaciones', 'BDGCIVINOMOD', 'Mano de Obra por Vino', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIVinoMOD');
SELECT standin.seed_program('Bodega', 'Operaciones', 'TRAZATRATAMIENTOS', 'Árbol de Tratamientos', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgArblTratamientos');
