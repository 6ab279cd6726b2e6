-- 005 Bodega: the deposits' occupancy check, and the wines and their deposits it reads.
SELECT standin.seed_entity('BdgVino', 'tbBdgVino', 'Cyrinex.Expertis.Business.Bodega.BdgVino', 'Expertis.Business.Bodega', NULL, '{IDVino}', '{IDArticulo,Lote,IDAlmacen}');
SELECT standin.seed_entity('BdgDepositoVino', 'tbBdgDepositoVino', 'Cyrinex.Expertis.Business.Bodega.BdgDepositoVino', 'Expertis.Business.Bodega', NULL, '{IDDeposito,IDVino}', '{Cantidad}');
SELECT standin.seed_program('Bodega', 'Depósitos', 'BDGCHECKOCUPDEP', 'Comprobación Ocupación Depósitos', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCheckOcupacionDeposito');
