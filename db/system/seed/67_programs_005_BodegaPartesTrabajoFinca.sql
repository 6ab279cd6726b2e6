-- 005 Bodega: the vineyards' work reports, under Bodega > Campo.
SELECT standin.seed_entity('BdgPartesTrabajoFinca', 'tbBdgPartesTrabajoFinca', 'Cyrinex.Expertis.Business.Bodega.BdgPartesTrabajoFinca', 'Expertis.Business.Bodega', NULL, '{IDPartesTrabajoFinca}', '{Fecha,IDOperario,IDFinca}');
SELECT standin.seed_program('Bodega', 'Campo', 'BDGCIPARTESTRABAJOFINCA', 'Partes de Trabajo de Fincas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIPartesTrabajoFinca');
