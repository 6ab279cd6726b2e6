-- 021 ControlPresencia: the attendance screens under Recursos humanos > Control de presencia: the
-- operators' clock card and PIN (CIControlPresencia), the clock records (CIPartesPresencia), the
-- dedication per operator and day with its records (CIDedicacion) and the three clock terminals
-- (by list or code, by PIN, by card or PIN at one keystroke).
SELECT standin.seed_program('Recursos humanos', 'Control de presencia', 'CICONTROLPRES', 'Configuración de operarios', 'Expertis.Application.ERP.ControlPresencia',
                            'Cyrinex.Expertis.Application.ERP.ControlPresencia.CIControlPresencia');
SELECT standin.seed_program('Recursos humanos', 'Control de presencia', 'CIPARTESPRES', 'Partes de presencia', 'Expertis.Application.ERP.ControlPresencia',
                            'Cyrinex.Expertis.Application.ERP.ControlPresencia.CIPartesPresencia');
SELECT standin.seed_program('Recursos humanos', 'Control de presencia', 'CIDEDICACION', 'Dedicación de operarios', 'Expertis.Application.ERP.ControlPresencia',
                            'Cyrinex.Expertis.Application.ERP.ControlPresencia.CIDedicacion');
SELECT standin.seed_program('Recursos humanos', 'Control de presencia', 'MNTOCONTROLPRES', 'Fichaje de presencia', 'Expertis.Application.ERP.ControlPresencia',
                            'Cyrinex.Expertis.Application.ERP.ControlPresencia.MntoControlPresencia');
SELECT standin.seed_program('Recursos humanos', 'Control de presencia', 'MNTOCONTROLPRESPIN', 'Fichaje de presencia por PIN', 'Expertis.Application.ERP.ControlPresencia',
                            'Cyrinex.Expertis.Application.ERP.ControlPresencia.MntoControlPresenciaPIN');
SELECT standin.seed_program('Recursos humanos', 'Control de presencia', 'MNTOCONTROLPRESSEN', 'Fichaje de presencia sencillo', 'Expertis.Application.ERP.ControlPresencia',
                            'Cyrinex.Expertis.Application.ERP.ControlPresencia.MntoControlPresenciaSencillo');
