-- 011 Calidad: the quality screens (Calidad y mantenimiento > Calidad, Maestros calidad, Consultas
-- calidad): supplier incidents and internal non-conformities, inspection plans, procedures and audits,
-- control plans, FMEA, supplier rating, their masters and queries.
SELECT standin.seed_program('Calidad y mantenimiento', 'Calidad', 'MCINCEXT', 'Incidencias de Proveedor', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.MntoIncidenciaProveedor');
SELECT standin.seed_program('Calidad y mantenimiento', 'Calidad', 'MCINCINT', 'No Conformidades Internas', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.MntoIncidenciaInterna');
SELECT standin.seed_program('Calidad y mantenimiento', 'Calidad', 'MPROVAUDIT', 'Auditorías de Proveedor', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.MntoProveedorAuditoria');
SELECT standin.seed_program('Calidad y mantenimiento', 'Maestros calidad', 'MAUDITOR', 'Auditores', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.MntoAuditor');
SELECT standin.seed_program('Calidad y mantenimiento', 'Maestros calidad', 'MCALIFICACION', 'Calificaciones', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.MntoCalificacion');
SELECT standin.seed_program('Calidad y mantenimiento', 'Maestros calidad', 'MCRITVALORACION', 'Criterios de Valoración', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.MntoCriteriosValoracion');
SELECT standin.seed_program('Calidad y mantenimiento', 'Maestros calidad', 'MESTHOMOLOG', 'Estados de Homologación', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.EstadoHomologacion');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'CIINCPROV', 'Consulta de Incidencias de Proveedor', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.CIIncidenciasProveedor');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'CIINCINT', 'Consulta de No Conformidades', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.CIIncidenciasInternas');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'CIINCVB', 'Visto Bueno de No Conformidades', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.CIIncidVistoBueno');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'CIACCPROV', 'Acciones de Proveedor', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.CIAACCProveedor');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'CIACCCLI', 'Acciones Internas', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.CIAACCCliente');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'CIRECHPROV', 'Rechazos de Proveedor', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.CIRechazosProveedor');
SELECT standin.seed_entity('CausaRechazo', 'tbMaestroCausaRechazo', 'Cyrinex.Expertis.Business.Negocio.CausaRechazo', 'Expertis.Business.Negocio', 'DescCausaRechazo', '{IDCausaRechazo}', '{DescCausaRechazo}');
SELECT standin.seed_program('Calidad y mantenimiento', 'Calidad', 'CCPAUTAREC', 'Pautas de Recepción', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.Pautas');
SELECT standin.seed_program('Calidad y mantenimiento', 'Calidad', 'CCPAUTAFIN', 'Pautas de Producto Final', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.Pautas');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'CIACTMASIVADEM', 'Actualización Masiva de Deméritos', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.CIActMasiva');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'CICCPROVEEDOR', 'Certificados de Calidad de Proveedores', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.CICCProveedor');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'CICCARTPROV', 'Certificados de Calidad de Artículos por Proveedor', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.CICCArticuloProveedor');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'CALSUM', 'Calificación de Suministro', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.CICalificacionSuministro');
SELECT standin.seed_program('Calidad y mantenimiento', 'Calidad', 'PROVVALORACION', 'Valoración de Proveedores', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.ProveedorValoracion');
SELECT standin.seed_program('Calidad y mantenimiento', 'Calidad', 'MAUDITPROC', 'Auditorías de Procedimientos', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.MntoAuditoriaProcedimiento');
SELECT standin.seed_program('Calidad y mantenimiento', 'Calidad', 'MPROCEDIMIENTO', 'Procedimientos', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.MntoProcedimiento');
SELECT standin.seed_program('Calidad y mantenimiento', 'Calidad', 'MAMFE', 'AMFE', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.AMFE');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'CIPPMCLIART', 'PPM por Cliente y Artículo', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.CIPPMClienteArticulo');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'CINUMINCCLI', 'Número de Incidencias por Cliente', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.CINumeroIncidenciasCliente');
SELECT standin.seed_program('Calidad y mantenimiento', 'Calidad', 'MPAC', 'Planes de Aseguramiento de Calidad', 'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.MntoPac');
-- The quality plan's acceptance results (tbPacAceptacion.Aceptado; new results accepted).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
SELECT e.nombenum, e.nombmiembro, e.valor
  FROM (VALUES ('enumPacAceptacion', 'NoAceptado', 0), ('enumPacAceptacion', 'Aceptado', 1)) AS e (nombenum, nombmiembro, valor)
 WHERE NOT EXISTS (SELECT 1 FROM xenumerate x WHERE x.nombenum = e.nombenum AND x.nombmiembro = e.nombmiembro);
