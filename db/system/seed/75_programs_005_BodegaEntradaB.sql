-- 005 Bodega: the weighbridge's variant of the grape intake (BdgEntradaB: the weights read at the scale,
-- Shift+F1..F8 adding or taking off 1000 to 4000 kg) under Bodega > Vendimia.
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGENTRB', 'Entradas de Uva en Báscula', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgEntradaB');
