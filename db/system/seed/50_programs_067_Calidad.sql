-- 067 Calidad: the entities of the quality business part (masters, supplier incidents and internal
-- non-conformities with their actions, receptions and their inspection lines, ratings of the
-- purchase delivery lines, inspection plans, supplier evaluations and audits, procedures, control
-- plans, FMEA, calibration) and 077 Negocio's Operacion; their tables are in
-- db/app/schema/50_067_Calidad.sql; and the purchase delivery notes whose lines are received and rated
-- (077's AlbaranCompraCabecera and AlbaranCompraLinea). ArticuloNivelRevision and CaracteristicaVariable are seeded by
-- 004's file (077 Negocio's classes).
SELECT standin.seed_entity('AlbaranCompraCabecera', 'tbAlbaranCompraCabecera', 'Cyrinex.Expertis.Business.Negocio.AlbaranCompraCabecera', 'Expertis.Business.Negocio', 'NAlbaran', '{IDAlbaran}', '{NAlbaran,FechaAlbaran,IDProveedor}');
SELECT standin.seed_entity('AlbaranCompraLinea', 'tbAlbaranCompraLinea', 'Cyrinex.Expertis.Business.Negocio.AlbaranCompraLinea', 'Expertis.Business.Negocio', 'DescArticulo', '{IDLineaAlbaran}', '{IDAlbaran,IDArticulo}');
SELECT standin.seed_entity('Operacion', 'tbMaestroOperacion', 'Cyrinex.Expertis.Business.Negocio.Operacion', 'Expertis.Business.Negocio', 'DescOperacion', '{IDOperacion}', '{DescOperacion}');
SELECT standin.seed_entity('AMFEAdoptada', 'tbAMFEAdoptada', 'Cyrinex.Expertis.Business.Calidad.AMFEAdoptada', 'Expertis.Business.Calidad', 'DescAdoptada', '{IDAdoptada}', '{DescAdoptada}');
SELECT standin.seed_entity('AMFECausa', 'tbAMFECausa', 'Cyrinex.Expertis.Business.Calidad.AMFECausa', 'Expertis.Business.Calidad', 'DescCausa', '{IDCausa}', '{DescCausa}');
SELECT standin.seed_entity('AMFEControl', 'tbAMFEControl', 'Cyrinex.Expertis.Business.Calidad.AMFEControl', 'Expertis.Business.Calidad', 'DescControl', '{IDControl}', '{DescControl}');
SELECT standin.seed_entity('AMFEEfecto', 'tbAMFEEfecto', 'Cyrinex.Expertis.Business.Calidad.AMFEEfecto', 'Expertis.Business.Calidad', 'DescEfecto', '{IDEfecto}', '{DescEfecto}');
SELECT standin.seed_entity('AMFEModoFallo', 'tbAMFEModoFallo', 'Cyrinex.Expertis.Business.Calidad.AMFEModoFallo', 'Expertis.Business.Calidad', 'DescModoFallo', '{IDModoFallo}', '{DescModoFallo}');
SELECT standin.seed_entity('AMFERecomendada', 'tbAMFERecomendada', 'Cyrinex.Expertis.Business.Calidad.AMFERecomendada', 'Expertis.Business.Calidad', 'DescRecomendada', '{IDRecomendada}', '{DescRecomendada}');
SELECT standin.seed_entity('AlbaranCompraValoracion', 'tbAlbaranCompraValoracion', 'Cyrinex.Expertis.Business.Calidad.AlbaranCompraValoracion', 'Expertis.Business.Calidad', NULL, '{IDValoracion}', '{}');
SELECT standin.seed_entity('ArticuloRutaAMFE', 'tbArticuloRutaAMFE', 'Cyrinex.Expertis.Business.Calidad.ArticuloRutaAMFE', 'Expertis.Business.Calidad', NULL, '{IDRutaAMFE}', '{}');
SELECT standin.seed_entity('Auditor', 'tbMaestroAuditor', 'Cyrinex.Expertis.Business.Calidad.Auditor', 'Expertis.Business.Calidad', 'DescAuditor', '{IDAuditor}', '{DescAuditor}');
SELECT standin.seed_entity('AuditoriaProcedChequeos', 'tbAuditoriaProcedimientoChequeos', 'Cyrinex.Expertis.Business.Calidad.AuditoriaProcedChequeos', 'Expertis.Business.Calidad', NULL, '{IDauditoriaChequeo}', '{}');
SELECT standin.seed_entity('AuditoriaProcedLinea', 'tbAuditoriaProcedimientoLinea', 'Cyrinex.Expertis.Business.Calidad.AuditoriaProcedLinea', 'Expertis.Business.Calidad', NULL, '{IDLineaAuditoria}', '{}');
SELECT standin.seed_entity('AuditoriaProcedimiento', 'tbAuditoriaProcedimiento', 'Cyrinex.Expertis.Business.Calidad.AuditoriaProcedimiento', 'Expertis.Business.Calidad', 'DescAuditoria', '{IDAuditoria}', '{DescAuditoria}');
SELECT standin.seed_entity('CalibracionEquipo', 'tbCalibracionEquipo', 'Cyrinex.Expertis.Business.Calidad.CalibracionEquipo', 'Expertis.Business.Calidad', 'DescCalibracionEquipo', '{IDCalibracionEquipo}', '{DescCalibracionEquipo}');
SELECT standin.seed_entity('CalibracionFamilia', 'tbMaestroCalibracionFamilia', 'Cyrinex.Expertis.Business.Calidad.CalibracionFamilia', 'Expertis.Business.Calidad', 'DescCalibracionFamilia', '{IDCalibracionFamilia}', '{DescCalibracionFamilia}');
SELECT standin.seed_entity('CalibracionInforme', 'tbCalibracionInforme', 'Cyrinex.Expertis.Business.Calidad.CalibracionInforme', 'Expertis.Business.Calidad', NULL, '{IDCalibracionInforme}', '{}');
SELECT standin.seed_entity('Calificacion', 'tbMaestroCalificacion', 'Cyrinex.Expertis.Business.Calidad.Calificacion', 'Expertis.Business.Calidad', 'DescCalificacion', '{IDCalificacion}', '{DescCalificacion}');
SELECT standin.seed_entity('CausaNoCalidad', 'tbMaestroCausaNoCalidad', 'Cyrinex.Expertis.Business.Calidad.CausaNoCalidad', 'Expertis.Business.Calidad', 'DescCausa', '{IDCausa}', '{DescCausa}');
SELECT standin.seed_entity('Chequeo', 'tbMaestroChequeo', 'Cyrinex.Expertis.Business.Calidad.Chequeo', 'Expertis.Business.Calidad', 'DescChequeo', '{IDChequeo}', '{DescChequeo}');
SELECT standin.seed_entity('CriterioValoracion', 'tbMaestroCriterioValoracion', 'Cyrinex.Expertis.Business.Calidad.CriterioValoracion', 'Expertis.Business.Calidad', 'DescCliente', '{IDCriterio}', '{DescCliente}');
SELECT standin.seed_entity('CriterioValoracionLinea', 'tbMaestroCriterioValoracionLinea', 'Cyrinex.Expertis.Business.Calidad.CriterioValoracionLinea', 'Expertis.Business.Calidad', NULL, '{IDLineaCriterio}', '{}');
SELECT standin.seed_entity('CuentaNoCalidad', 'tbMaestroCuentaNoCalidad', 'Cyrinex.Expertis.Business.Calidad.CuentaNoCalidad', 'Expertis.Business.Calidad', 'DescCuenta', '{IDCuenta}', '{DescCuenta}');
SELECT standin.seed_entity('DecisionCalidad', 'tbMaestroDecisionCalidad', 'Cyrinex.Expertis.Business.Calidad.DecisionCalidad', 'Expertis.Business.Calidad', 'DescDecision', '{IDDecision}', '{DescDecision}');
SELECT standin.seed_entity('Demerito', 'tbMaestroDemerito', 'Cyrinex.Expertis.Business.Calidad.Demerito', 'Expertis.Business.Calidad', 'DescDemerito', '{IDDemerito}', '{DescDemerito}');
SELECT standin.seed_entity('EstadoHomologacion', 'tbMaestroEstadoHomologacion', 'Cyrinex.Expertis.Business.Calidad.EstadoHomologacion', 'Expertis.Business.Calidad', 'DescEstadoHomologacion', '{IDEstadoHomologacion}', '{DescEstadoHomologacion}');
SELECT standin.seed_entity('IncidenciaInterna', 'tbIncidenciaInterna', 'Cyrinex.Expertis.Business.Calidad.IncidenciaInterna', 'Expertis.Business.Calidad', 'DescIncidencia', '{IDIncidencia}', '{DescIncidencia}');
SELECT standin.seed_entity('IncidenciaInternaAccion', 'tbIncidenciaInternaAccion', 'Cyrinex.Expertis.Business.Calidad.IncidenciaInternaAccion', 'Expertis.Business.Calidad', 'DescAccion', '{IDIncidenciaAccion}', '{DescAccion}');
SELECT standin.seed_entity('IncidenciaInternaProtocolo', 'tbIncidenciaInternaProtocolo', 'Cyrinex.Expertis.Business.Calidad.IncidenciaInternaProtocolo', 'Expertis.Business.Calidad', NULL, '{IDIncidenciaProtocolo}', '{}');
SELECT standin.seed_entity('IncidenciaProveedor', 'tbIncidenciaProveedor', 'Cyrinex.Expertis.Business.Calidad.IncidenciaProveedor', 'Expertis.Business.Calidad', 'DescIncidencia', '{IDIncidencia}', '{DescIncidencia}');
SELECT standin.seed_entity('IncidenciaProveedorAccion', 'tbIncidenciaProveedorAccion', 'Cyrinex.Expertis.Business.Calidad.IncidenciaProveedorAccion', 'Expertis.Business.Calidad', 'DescAccion', '{IDIncidenciaAccion}', '{DescAccion}');
SELECT standin.seed_entity('Localizacion', 'tbMaestroLocalizacion', 'Cyrinex.Expertis.Business.Calidad.Localizacion', 'Expertis.Business.Calidad', 'DescLocalizacion', '{IDLocalizacion}', '{DescLocalizacion}');
SELECT standin.seed_entity('MedioControl', 'tbMaestroMedioControl', 'Cyrinex.Expertis.Business.Calidad.MedioControl', 'Expertis.Business.Calidad', 'DescMedioControl', '{IDMedioControl}', '{DescMedioControl}');
SELECT standin.seed_entity('Metodo', 'tbMaestroMetodo', 'Cyrinex.Expertis.Business.Calidad.Metodo', 'Expertis.Business.Calidad', 'DescMetodo', '{IDMetodo}', '{DescMetodo}');
SELECT standin.seed_entity('Muestra', 'tbMaestroMuestra', 'Cyrinex.Expertis.Business.Calidad.Muestra', 'Expertis.Business.Calidad', 'DescMuestra', '{IDMuestra}', '{DescMuestra}');
SELECT standin.seed_entity('OrdenRutaPauta', 'tbOrdenRutaPauta', 'Cyrinex.Expertis.Business.Calidad.OrdenRutaPauta', 'Expertis.Business.Calidad', NULL, '{IDLineaPautaOF}', '{}');
SELECT standin.seed_entity('OrdenRutaPautaVar', 'tbOrdenRutaPautaVar', 'Cyrinex.Expertis.Business.Calidad.OrdenRutaPautaVar', 'Expertis.Business.Calidad', NULL, '{IDLineaPautaOFVar}', '{}');
SELECT standin.seed_entity('PACElemento', 'tbPACElemento', 'Cyrinex.Expertis.Business.Calidad.PACElemento', 'Expertis.Business.Calidad', 'DescPacElemento', '{IDPacElemento}', '{DescPacElemento}');
SELECT standin.seed_entity('Pac', 'tbPac', 'Cyrinex.Expertis.Business.Calidad.Pac', 'Expertis.Business.Calidad', 'DescPac', '{IDPac}', '{DescPac}');
SELECT standin.seed_entity('PacAceptacion', 'tbPacAceptacion', 'Cyrinex.Expertis.Business.Calidad.PacAceptacion', 'Expertis.Business.Calidad', NULL, '{IDPacAceptacion}', '{}');
SELECT standin.seed_entity('PacCotasCriticas', 'tbPacCotasCriticas', 'Cyrinex.Expertis.Business.Calidad.PacCotasCriticas', 'Expertis.Business.Calidad', NULL, '{IDPacCotasCriticas}', '{}');
SELECT standin.seed_entity('PacDatosPartida', 'tbPacDatosPartida', 'Cyrinex.Expertis.Business.Calidad.PacDatosPartida', 'Expertis.Business.Calidad', NULL, '{IDPacDatosPartida}', '{}');
SELECT standin.seed_entity('PacElementoAccion', 'tbPacElementoAccion', 'Cyrinex.Expertis.Business.Calidad.PacElementoAccion', 'Expertis.Business.Calidad', NULL, '{IDPacElementoAccion}', '{}');
SELECT standin.seed_entity('PacElementoLinea', 'tbPacElementoLinea', 'Cyrinex.Expertis.Business.Calidad.PacElementoLinea', 'Expertis.Business.Calidad', 'DescElemento', '{IDPacElementoLinea}', '{DescElemento}');
SELECT standin.seed_entity('PacEquipo', 'tbPacEquipo', 'Cyrinex.Expertis.Business.Calidad.PacEquipo', 'Expertis.Business.Calidad', NULL, '{IDPacEquipo}', '{}');
SELECT standin.seed_entity('PacObjetivo', 'tbPacObjetivo', 'Cyrinex.Expertis.Business.Calidad.PacObjetivo', 'Expertis.Business.Calidad', NULL, '{IDPacObjetivo}', '{}');
SELECT standin.seed_entity('PacRevision', 'tbPacRevision', 'Cyrinex.Expertis.Business.Calidad.PacRevision', 'Expertis.Business.Calidad', NULL, '{IDPacRevision}', '{}');
SELECT standin.seed_entity('PautaCalidad', 'tbPautaCalidad', 'Cyrinex.Expertis.Business.Calidad.PautaCalidad', 'Expertis.Business.Calidad', 'DescCaracteristica', '{IDPauta}', '{DescCaracteristica}');
SELECT standin.seed_entity('PautaCalidadComentario', 'tbPautaCalidadComentario', 'Cyrinex.Expertis.Business.Calidad.PautaCalidadComentario', 'Expertis.Business.Calidad', NULL, '{IDPautaComentario}', '{}');
SELECT standin.seed_entity('PautaCalidadNivel', 'tbPautaCalidadNivel', 'Cyrinex.Expertis.Business.Calidad.PautaCalidadNivel', 'Expertis.Business.Calidad', NULL, '{IDPautaNivel}', '{}');
SELECT standin.seed_entity('PautaCalidadVariable', 'tbPautaCalidadVariable', 'Cyrinex.Expertis.Business.Calidad.PautaCalidadVariable', 'Expertis.Business.Calidad', NULL, '{IDPautaCaracteristica}', '{}');
SELECT standin.seed_entity('PautaControlEntrega', 'tbPautaControlEntrega', 'Cyrinex.Expertis.Business.Calidad.PautaControlEntrega', 'Expertis.Business.Calidad', NULL, '{IDControlEntrega}', '{}');
SELECT standin.seed_entity('Procedimiento', 'tbMaestroProcedimiento', 'Cyrinex.Expertis.Business.Calidad.Procedimiento', 'Expertis.Business.Calidad', 'DescProcedimiento', '{IDProcedimiento}', '{DescProcedimiento}');
SELECT standin.seed_entity('ProcedimientoChequeo', 'tbProcedimientoChequeo', 'Cyrinex.Expertis.Business.Calidad.ProcedimientoChequeo', 'Expertis.Business.Calidad', NULL, '{IDProcChequeo}', '{}');
SELECT standin.seed_entity('ProcedimientoDepar', 'tbProcedimientoDepar', 'Cyrinex.Expertis.Business.Calidad.ProcedimientoDepar', 'Expertis.Business.Calidad', NULL, '{IDProcDepar}', '{}');
SELECT standin.seed_entity('ProcedimientoRevision', 'tbProcedimientoRevision', 'Cyrinex.Expertis.Business.Calidad.ProcedimientoRevision', 'Expertis.Business.Calidad', NULL, '{IDProcRev}', '{}');
SELECT standin.seed_entity('ProveedorAuditoria', 'tbProveedorAuditoria', 'Cyrinex.Expertis.Business.Calidad.ProveedorAuditoria', 'Expertis.Business.Calidad', 'DescAuditoria', '{IDAuditoria}', '{DescAuditoria}');
SELECT standin.seed_entity('ProveedorValoracion', 'tbProveedorValoracion', 'Cyrinex.Expertis.Business.Calidad.ProveedorValoracion', 'Expertis.Business.Calidad', 'DescProveedor', '{IDValoracion}', '{DescProveedor}');
SELECT standin.seed_entity('RecepcionCabecera', 'tbRecepcionCabecera', 'Cyrinex.Expertis.Business.Calidad.RecepcionCabecera', 'Expertis.Business.Calidad', NULL, '{IDRecepcion}', '{}');
SELECT standin.seed_entity('RecepcionLinea', 'tbRecepcionLinea', 'Cyrinex.Expertis.Business.Calidad.RecepcionLinea', 'Expertis.Business.Calidad', NULL, '{IDLineaRecepcion}', '{}');
SELECT standin.seed_entity('RecepcionLineaPauta', 'tbRecepcionLineaPauta', 'Cyrinex.Expertis.Business.Calidad.RecepcionLineaPauta', 'Expertis.Business.Calidad', NULL, '{IDLineaPauta}', '{}');
SELECT standin.seed_entity('RecepcionLineaPautaVar', 'tbRecepcionLineaPautaVar', 'Cyrinex.Expertis.Business.Calidad.RecepcionLineaPautaVar', 'Expertis.Business.Calidad', NULL, '{IDLineaPautaVar}', '{}');
SELECT standin.seed_entity('Referencial', 'tbMaestroReferencial', 'Cyrinex.Expertis.Business.Calidad.Referencial', 'Expertis.Business.Calidad', 'DescReferencial', '{IDReferencial}', '{DescReferencial}');
SELECT standin.seed_entity('Responsable', 'tbMaestroResponsable', 'Cyrinex.Expertis.Business.Calidad.Responsable', 'Expertis.Business.Calidad', 'DescResponsable', '{IDResponsable}', '{DescResponsable}');
SELECT standin.seed_entity('SubtipoAccion', 'tbMaestroSubtipoAccion', 'Cyrinex.Expertis.Business.Calidad.SubtipoAccion', 'Expertis.Business.Calidad', 'DescSubtipoAccion', '{IDSubTipoAccion}', '{DescSubtipoAccion}');
SELECT standin.seed_entity('TipoAccion', 'tbMaestroTipoAccion', 'Cyrinex.Expertis.Business.Calidad.TipoAccion', 'Expertis.Business.Calidad', 'DescTipoAccion', '{IDTipoAccion}', '{DescTipoAccion}');
SELECT standin.seed_entity('TipoControl', 'tbMaestroTipoControl', 'Cyrinex.Expertis.Business.Calidad.TipoControl', 'Expertis.Business.Calidad', 'DescTipoControl', '{IDTipoControl}', '{DescTipoControl}');
SELECT standin.seed_entity('Valoracion', 'tbMaestroValoracion', 'Cyrinex.Expertis.Business.Calidad.Valoracion', 'Expertis.Business.Calidad', 'DescValoracion', '{IDValoracion}', '{DescValoracion}');
SELECT standin.seed_entity('ValoracionCalificacion', 'tbValoracionCalificacion', 'Cyrinex.Expertis.Business.Calidad.ValoracionCalificacion', 'Expertis.Business.Calidad', NULL, '{IDValoracionCalificacion}', '{}');
SELECT standin.seed_entity('Variable', 'tbMaestroVariable', 'Cyrinex.Expertis.Business.Calidad.Variable', 'Expertis.Business.Calidad', 'DescVariable', '{IDVariable}', '{DescVariable}');
