-- 207 FormaEnvio: the entities FormaEnvio and FormaEnvioDetalle and the screen MntoFormaEnvio,
-- under Maestros > Comercial.
SELECT standin.seed_entity('FormaEnvio', 'tbMaestroFormaEnvio', 'Cyrinex.Expertis.Business.Negocio.FormaEnvio',
                           'Expertis.Business.Negocio', 'DescFormaEnvio', '{IDFormaEnvio}', '{DescFormaEnvio,IDProveedor}');
SELECT standin.seed_entity('FormaEnvioDetalle', 'tbMaestroFormaEnvioDetalle', 'Cyrinex.Expertis.Business.Negocio.FormaEnvioDetalle',
                           'Expertis.Business.Negocio', 'Conductor', '{IDFormaEnvioDetalle}', '{IDFormaEnvio,Conductor,DNIConductor,Matricula,Remolque}');
SELECT standin.seed_program('Maestros', 'Comercial', 'MFE', 'Formas de envío', 'Expertis.Application.ERP.FormaEnvio',
                            'Cyrinex.Expertis.Application.ERP.FormaEnvio.MntoFormaEnvio');
