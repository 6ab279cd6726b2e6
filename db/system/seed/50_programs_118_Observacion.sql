-- 118 Observacion: the entity Observacion (its table is in 32_commonclasses_dialogs.sql) and the
-- screen MntoObservacion, under Maestros > Generales.
SELECT standin.seed_entity('Observacion', 'tbMaestroObservacion', 'Cyrinex.Expertis.Business.Negocio.Observacion',
                           'Expertis.Business.Negocio', 'DescObservacion', '{IDObservacion}', '{DescObservacion,Entidad}');
SELECT standin.seed_program('Maestros', 'Generales', 'MOBSERVACION', 'Observaciones', 'Expertis.Application.ERP.Observacion',
                            'Cyrinex.Expertis.Application.ERP.Observacion.MntoObservacion');
