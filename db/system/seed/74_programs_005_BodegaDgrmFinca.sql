-- 005 Bodega: the vineyards' diagram under Bodega > Campo (BDGDGRMFINCA) and its entity (064 BdgGraficoFinca).
SELECT standin.seed_entity('BdgGraficoFinca', 'tbBdgGraficoFinca', 'Cyrinex.Expertis.Business.Bodega.BdgGraficoFinca', 'Expertis.Business.Bodega', 'DescGrafico', '{IDGrafico}', '{DescGrafico,GraficoXml,IDTipoObra,IDTipoTrabajo,IDSubtipoTrabajo,DescSubtipoTrabajo}');
SELECT standin.seed_program('Bodega', 'Campo', 'BDGDGRMFINCA', 'Diagrama de Fincas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgDgrmFinca');
