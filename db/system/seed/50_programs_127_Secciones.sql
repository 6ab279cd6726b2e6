-- 127 Secciones: the entity Seccion and its screen MntoSeccion, under Maestros > Empresa.
SELECT standin.seed_entity('Seccion', 'tbMaestroSeccion', 'Cyrinex.Expertis.Business.Negocio.Seccion',
                           'Expertis.Business.Negocio', 'DescSeccion', '{IDSeccion}', '{DescSeccion}');
SELECT standin.seed_program('Maestros', 'Empresa', 'SECCIONES', 'Secciones', 'Expertis.Application.ERP.Secciones',
                            'Cyrinex.Expertis.Application.ERP.Secciones.MntoSeccion');
