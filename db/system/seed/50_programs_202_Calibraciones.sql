-- 202 Calibraciones: the calibration screens (entities in 50_programs_067_Calidad.sql), under
-- Calidad y mantenimiento > Calibraciones.
SELECT standin.seed_program('Calidad y mantenimiento', 'Calibraciones', 'CALIBRFAM', 'Familias de Equipos', 'Expertis.Application.ERP.Calibraciones', 'Cyrinex.Expertis.Application.ERP.Calibraciones.MntoCalibrFamilia');
SELECT standin.seed_program('Calidad y mantenimiento', 'Calibraciones', 'EQUIPCONT', 'Equipos de Control', 'Expertis.Application.ERP.Calibraciones', 'Cyrinex.Expertis.Application.ERP.Calibraciones.MntoEquiposContro');
SELECT standin.seed_program('Calidad y mantenimiento', 'Calibraciones', 'CALIBRINF', 'Informes de Calibración', 'Expertis.Application.ERP.Calibraciones', 'Cyrinex.Expertis.Application.ERP.Calibraciones.MntoCalibrInformes');
SELECT standin.seed_program('Calidad y mantenimiento', 'Calibraciones', 'CIEQUIPCONT', 'Consulta de Equipos de Control', 'Expertis.Application.ERP.Calibraciones', 'Cyrinex.Expertis.Application.ERP.Calibraciones.CIEquiposControl');
