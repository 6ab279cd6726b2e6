-- 062 VisorOfs: the work orders' time-line (Producción > Planificación).
SELECT standin.seed_program('Producción', 'Planificación', 'VISOROFS', 'Visor de Órdenes de Fabricación', 'Expertis.Application.ERP.VisorOfs', 'Cyrinex.Expertis.Application.ERP.VisorOfs.frmVisor');
