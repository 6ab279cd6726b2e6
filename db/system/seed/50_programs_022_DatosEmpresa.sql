-- 022 DatosEmpresa: the company's data (DatosEmpresa) and its calendar (frmCalendarioEmpresa, also
-- opened from the company's data) under Empresa > Organización; the entities they read and keep.
SELECT standin.seed_entity('DatosEmpresa', 'tbDatosEmpresa', 'Cyrinex.Expertis.Business.Negocio.DatosEmpresa',
                           'Expertis.Business.Negocio', 'DescEmpresa', '{ID}', '{DescEmpresa}');
SELECT standin.seed_entity('CalendarioEmpresa', 'tbCalendarioEmpresa', 'Cyrinex.Expertis.Business.General.CalendarioEmpresa',
                           'Expertis.Business.General', NULL, '{Fecha}', '{TipoDia,IDTipoTurno}');
SELECT standin.seed_entity('TipoTurno', 'tbTipoTurno', 'Cyrinex.Expertis.Business.General.TipoTurno',
                           'Expertis.Business.General', 'DescTipoTurno', '{IDTipoTurno}', '{DescTipoTurno}');
SELECT standin.seed_program('Empresa', 'Organización', 'DATOSEMPRESA', 'Datos de la empresa', 'Expertis.Application.ERP.DatosEmpresa',
                            'Cyrinex.Expertis.Application.ERP.DatosEmpresa.DatosEmpresa');
SELECT standin.seed_program('Empresa', 'Organización', 'CALEMPRESA', 'Calendario de la empresa', 'Expertis.Application.ERP.DatosEmpresa',
                            'Cyrinex.Expertis.Application.ERP.DatosEmpresa.frmCalendarioEmpresa');
