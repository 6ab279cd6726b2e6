-- 005 Bodega: the deposits' diagram designs under Bodega > Maestros.
SELECT standin.seed_entity('BdgDiagramaConfiguracion', 'tbBdgDiagramaConfiguracion', 'Cyrinex.Expertis.Business.Bodega.BdgDiagramaConfiguracion', 'Expertis.Business.Bodega', 'DescConfiguracion', '{IDConfiguracion}', '{Abreviatura,DescConfiguracion}');
SELECT standin.seed_entity('BdgDiagramaConfiguracionVariable', 'tbBdgDiagramaConfiguracionVariable', 'Cyrinex.Expertis.Business.Bodega.BdgDiagramaConfiguracionVariable', 'Expertis.Business.Bodega', NULL, '{IDConfiguracionVariable}', '{}');
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGDISENOS', 'Diseños de Diagrama', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgMntoDisenos');
