-- 195 Incidencia: the entities GrupoIncidencia and Incidencia (077 Negocio) and their screens, under
-- Calidad y mantenimiento > Incidencias.
SELECT standin.seed_entity('GrupoIncidencia', 'tbMaestroGrupoIncidencia', 'Cyrinex.Expertis.Business.Negocio.GrupoIncidencia', 'Expertis.Business.Negocio', 'DescGrupoIncidencia', '{IDGrupoIncidencia}', '{DescGrupoIncidencia}');
SELECT standin.seed_entity('Incidencia', 'tbMaestroIncidencia', 'Cyrinex.Expertis.Business.Negocio.Incidencia', 'Expertis.Business.Negocio', 'DescIncidencia', '{IDIncidencia}', '{DescIncidencia}');
SELECT standin.seed_program('Calidad y mantenimiento', 'Incidencias', 'GRUPOINCIDENCIA', 'Grupos de Incidencias', 'Expertis.Application.ERP.Incidencia', 'Cyrinex.Expertis.Application.ERP.Incidencia.MntoGrupoIncidencia');
SELECT standin.seed_program('Calidad y mantenimiento', 'Incidencias', 'INCIDENCIA', 'Incidencias', 'Expertis.Application.ERP.Incidencia', 'Cyrinex.Expertis.Application.ERP.Incidencia.MntoIncidencia');
