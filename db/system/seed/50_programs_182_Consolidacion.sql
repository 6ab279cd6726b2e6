-- 201/182 Consolidacion: the consolidation entities and screens, under Contabilidad > Consolidación.
SELECT standin.seed_entity('ConsolidaEjercicio', 'tbConsolidaEjercicio', 'Cyrinex.Expertis.Business.Consolidacion.ConsolidaEjercicio',
                           'Expertis.Business.Consolidacion', 'IDEjercicio', '{Año}', '{IDEjercicio,IDEjercicioOrigen}');
SELECT standin.seed_entity('ConsolidaPGC', 'tbConsolidaPGC', 'Cyrinex.Expertis.Business.Consolidacion.ConsolidaPGC',
                           'Expertis.Business.Consolidacion', 'DescPGC', '{IDPGC}', '{DescPGC}');
SELECT standin.seed_entity('ConsolidaPGCPais', 'tbConsolidaPGCPais', 'Cyrinex.Expertis.Business.Consolidacion.ConsolidaPGCPais',
                           'Expertis.Business.Consolidacion', NULL, '{IDPGCPais}', '{IDPais,IDCContablePais,IDPGC}');
SELECT standin.seed_entity('ConsolidaTipoApunte', 'tbConsolidaTipoApunte', 'Cyrinex.Expertis.Business.Consolidacion.ConsolidaTipoApunte',
                           'Expertis.Business.Consolidacion', NULL, '{TipoAsiento}', '{IDTipoApunte}');
SELECT standin.seed_entity('ConsolidaDCManiobra', 'tbConsolidaDCManiobra', 'Cyrinex.Expertis.Business.Consolidacion.ConsolidaDCManiobra',
                           'Expertis.Business.Consolidacion', NULL, '{ID}', '{IDEjercicio,IDCContable,IDPGC}');
SELECT standin.seed_program('Contabilidad', 'Consolidación', 'CONSEJERCICIO', 'Ejercicios de consolidación',
                            'Expertis.Application.ERP.Consolidacion', 'Cyrinex.Expertis.Application.ERP.Consolidacion.MntoConsolidaEjercicio');
SELECT standin.seed_program('Contabilidad', 'Consolidación', 'CONSPGC', 'Plan contable del grupo',
                            'Expertis.Application.ERP.Consolidacion', 'Cyrinex.Expertis.Application.ERP.Consolidacion.MntoConsolidaPGC');
SELECT standin.seed_program('Contabilidad', 'Consolidación', 'CONSPGCPAIS', 'Equivalencias de cuentas por país',
                            'Expertis.Application.ERP.Consolidacion', 'Cyrinex.Expertis.Application.ERP.Consolidacion.MntoConsolidaPGCPais');
SELECT standin.seed_program('Contabilidad', 'Consolidación', 'CONSTIPOAPUNTE', 'Tipos de apunte de consolidación',
                            'Expertis.Application.ERP.Consolidacion', 'Cyrinex.Expertis.Application.ERP.Consolidacion.MntoConsolidaTipoApunte');
SELECT standin.seed_program('Contabilidad', 'Consolidación', 'CONSDCMANIOBRA', 'Consolidación de diarios',
                            'Expertis.Application.ERP.Consolidacion', 'Cyrinex.Expertis.Application.ERP.Consolidacion.CIDCManiobra');
SELECT standin.seed_program('Contabilidad', 'Consolidación', 'CONSPREPARADATOS', 'Último periodo cerrado por empresa',
                            'Expertis.Application.ERP.Consolidacion', 'Cyrinex.Expertis.Application.ERP.Consolidacion.CIConsolidaPreparaDatos');
