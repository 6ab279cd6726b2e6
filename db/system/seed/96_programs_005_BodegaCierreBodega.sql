-- 005 Bodega: the deposits' query with its winery closing (BDGCIDEPOSITOS) and the closings' query (BDGCICIERREBODEGA)
-- under Bodega > Depósitos, and the closings' entity (064 BdgCierreBodegaCabecera).
SELECT standin.seed_entity('BdgCierreBodegaCabecera', 'tbBdgCierreBodegaCabecera', 'Cyrinex.Expertis.Business.Bodega.BdgCierreBodegaCabecera', 'Expertis.Business.Bodega', 'DescCierreBodega', '{IDCierreBodega}', '{FechaCierreBodega,DescCierreBodega}');
SELECT standin.seed_program('Bodega', 'Depósitos', 'BDGCIDEPOSITOS', 'Consulta de Depósitos', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIDepositos');
SELECT standin.seed_program('Bodega', 'Depósitos', 'BDGCICIERREBODEGA', 'Cierres de Bodega', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCICierreBodega');
