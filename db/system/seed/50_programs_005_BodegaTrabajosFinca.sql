-- 005 Bodega: the operators' works on the vineyards.
SELECT standin.seed_program('Bodega', 'Campo', 'BDGCITRABAJOSOPERARIOFINCAS', 'Trabajos de Operarios en Fincas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCITrabajosOperarioFincas');
