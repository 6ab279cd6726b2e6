-- 054 RH: the human resources screens under Recursos humanos (employees and their contracts,
-- training, occupational health, evaluation, risk prevention, organisation), one program and menu
-- item each; the entities of the masters its screens keep (082 Business.RH classes).
SELECT standin.seed_entity('RHAccionParticipante', 'tbRHAccionFormacionParticipante', 'Cyrinex.Expertis.Business.RH.RHAccionParticipante', 'Expertis.Business.RH', NULL, '{IDAccion,IDOperario}', '{}');
SELECT standin.seed_entity('RHAgrupacionTripartita', 'tbRHAgrupacionTripartita', 'Cyrinex.Expertis.Business.RH.RHAgrupacionTripartita', 'Expertis.Business.RH', 'DescAgrupacion', '{IDAgrupacionTripartita}', '{DescAgrupacion}');
SELECT standin.seed_entity('RHAgrupacionTripartitaSesion', 'tbRHAgrupacionTripartitaSesion', 'Cyrinex.Expertis.Business.RH.RHAgrupacionTripartitaSesion', 'Expertis.Business.RH', 'DescSesion', '{IDSesion}', '{DescSesion}');
SELECT standin.seed_entity('RHAptitud', 'tbRHAptitud', 'Cyrinex.Expertis.Business.RH.RHAptitud', 'Expertis.Business.RH', 'DescAptitud', '{IDAptitud}', '{DescAptitud}');
SELECT standin.seed_entity('RHColectivo', 'tbRHColectivo', 'Cyrinex.Expertis.Business.RH.RHColectivo', 'Expertis.Business.RH', 'DescColectivo', '{IDColectivo}', '{DescColectivo}');
SELECT standin.seed_entity('RHContratoInem', 'tbRHContratoInem', 'Cyrinex.Expertis.Business.RH.RHContratoInem', 'Expertis.Business.RH', 'DescContratoInem', '{IDContratoInem}', '{DescContratoInem}');
SELECT standin.seed_entity('RHITActividadFisica', 'tbRHITActividadFisica', 'Cyrinex.Expertis.Business.RH.RHITActividadFisica', 'Expertis.Business.RH', 'DescActividadFisica', '{IDActividadFisica}', '{DescActividadFisica}');
SELECT standin.seed_entity('RHITDesviacion', 'tbRHITDesviacion', 'Cyrinex.Expertis.Business.RH.RHITDesviacion', 'Expertis.Business.RH', 'DescDesviacion', '{IDDesviacion}', '{DescDesviacion}');
SELECT standin.seed_entity('RHITForma', 'tbRHITForma', 'Cyrinex.Expertis.Business.RH.RHITForma', 'Expertis.Business.RH', 'DescForma', '{IDForma}', '{DescForma}');
SELECT standin.seed_entity('RHITLugar', 'tbRHITLugar', 'Cyrinex.Expertis.Business.RH.RHITLugar', 'Expertis.Business.RH', 'DescLugar', '{IDLugar}', '{DescLugar}');
SELECT standin.seed_entity('RHITParteLesionada', 'tbRHITParteLesionada', 'Cyrinex.Expertis.Business.RH.RHITParteLesionada', 'Expertis.Business.RH', 'DescParteLesionada', '{IDParteLesionada}', '{DescParteLesionada}');
SELECT standin.seed_entity('RHITTipoLesion', 'tbRHITTipoLesion', 'Cyrinex.Expertis.Business.RH.RHITTipoLesion', 'Expertis.Business.RH', 'DescTipoLesion', '{IDTipoLesion}', '{DescTipoLesion}');
SELECT standin.seed_entity('RHITTipoTrabajo', 'tbRHITTipoTrabajo', 'Cyrinex.Expertis.Business.RH.RHITTipoTrabajo', 'Expertis.Business.RH', 'DescTipoTrabajo', '{IDTipoTrabajo}', '{DescTipoTrabajo}');
SELECT standin.seed_entity('RHIdiomaTitulo', 'tbRHIdiomaTitulo', 'Cyrinex.Expertis.Business.RH.RHIdiomaTitulo', 'Expertis.Business.RH', 'DescTitulo', '{IDIdioma,IDTitulo}', '{DescTitulo}');
SELECT standin.seed_entity('RHModalidadFormacion', 'tbRHModalidadFormacion', 'Cyrinex.Expertis.Business.RH.RHModalidadFormacion', 'Expertis.Business.RH', 'DescModalidad', '{IDModalidad}', '{DescModalidad}');
SELECT standin.seed_entity('RHNivelAcademico', 'tbRHNivelAcademico', 'Cyrinex.Expertis.Business.RH.RHNivelAcademico', 'Expertis.Business.RH', 'DescNivelAcademico', '{IDNivelAcademico}', '{DescNivelAcademico}');
SELECT standin.seed_entity('RHNivelEstudio', 'tbRHNivelEstudio', 'Cyrinex.Expertis.Business.RH.RHNivelEstudio', 'Expertis.Business.RH', 'DescEstudio', '{IdEstudio}', '{DescEstudio}');
SELECT standin.seed_entity('RHNivelFormacion', 'tbRHNivelFormacion', 'Cyrinex.Expertis.Business.RH.RHNivelFormacion', 'Expertis.Business.RH', 'DescNivel', '{IDNivel}', '{DescNivel}');
SELECT standin.seed_entity('RHObjetivo', 'tbRHObjetivo', 'Cyrinex.Expertis.Business.RH.RHObjetivo', 'Expertis.Business.RH', 'DescObjetivo', '{IDObjetivo}', '{DescObjetivo}');
SELECT standin.seed_entity('RHPatologia', 'tbRHPatologia', 'Cyrinex.Expertis.Business.RH.RHPatologia', 'Expertis.Business.RH', 'DescPatologia', '{IDPatologia}', '{DescPatologia}');
SELECT standin.seed_entity('RHPrueba', 'tbRHPrueba', 'Cyrinex.Expertis.Business.RH.RHPrueba', 'Expertis.Business.RH', 'DescPrueba', '{IDPrueba}', '{DescPrueba}');
SELECT standin.seed_entity('RHResponsable', 'tbRHResponsable', 'Cyrinex.Expertis.Business.RH.RHResponsable', 'Expertis.Business.RH', 'DescResponsable', '{IDResponsable}', '{DescResponsable}');
SELECT standin.seed_entity('RHSancion', 'tbRHSancion', 'Cyrinex.Expertis.Business.RH.RHSancion', 'Expertis.Business.RH', 'DescSancion', '{IDSancion}', '{DescSancion}');
SELECT standin.seed_entity('RHSubvencion', 'tbRHSubvencion', 'Cyrinex.Expertis.Business.RH.RHSubvencion', 'Expertis.Business.RH', 'DescSubvencion', '{IDSubvencion}', '{DescSubvencion}');
SELECT standin.seed_entity('RHTipoBaja', 'tbRHTipoBaja', 'Cyrinex.Expertis.Business.RH.RHTipoBaja', 'Expertis.Business.RH', 'DescTipoBaja', '{IDTipoBaja}', '{DescTipoBaja}');
SELECT standin.seed_entity('RHTipoCarnet', 'tbRHTipoCarnet', 'Cyrinex.Expertis.Business.RH.RHTipoCarnet', 'Expertis.Business.RH', 'DescCarnet', '{IDCarnet}', '{DescCarnet}');
SELECT standin.seed_entity('RHTipoDiscapacidad', 'tbRHTipoDiscapacidad', 'Cyrinex.Expertis.Business.RH.RHTipoDiscapacidad', 'Expertis.Business.RH', 'DescDiscapacidad', '{IDDiscapacidad}', '{DescDiscapacidad}');
SELECT standin.seed_entity('RHTipoEncuesta', 'tbRHTipoEncuesta', 'Cyrinex.Expertis.Business.RH.RHTipoEncuesta', 'Expertis.Business.RH', 'DescTipoEncuesta', '{IDTipoEncuesta}', '{DescTipoEncuesta}');
SELECT standin.seed_entity('RHTipoExcedencia', 'tbRHExcedencia', 'Cyrinex.Expertis.Business.RH.RHTipoExcedencia', 'Expertis.Business.RH', 'DescExcedencia', '{IDExcedencia}', '{DescExcedencia}');
SELECT standin.seed_entity('RHTipoReconocimiento', 'tbRHTipoReconocimiento', 'Cyrinex.Expertis.Business.RH.RHTipoReconocimiento', 'Expertis.Business.RH', 'DescTipoReconocimiento', '{IDTipoReconocimiento}', '{DescTipoReconocimiento}');
SELECT standin.seed_entity('RHTipoVacuna', 'tbRHVacuna', 'Cyrinex.Expertis.Business.RH.RHTipoVacuna', 'Expertis.Business.RH', 'DescVacuna', '{IDVacuna}', '{DescVacuna}');
SELECT standin.seed_entity('OperarioFoto', 'tbOperarioFoto', 'Cyrinex.Expertis.Business.RH.OperarioFoto', 'Expertis.Business.RH', NULL, '{IDOperario}', '{}');
SELECT standin.seed_program('Recursos humanos', 'Consultas', 'MNTORANGOSEDAD', 'Rangos Edad', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoRangosEdad');
SELECT standin.seed_program('Recursos humanos', 'Evaluación', 'CICONSULTAEVALUACIONES', 'Consulta Evaluaciones', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIConsultaEvaluaciones');
SELECT standin.seed_program('Recursos humanos', 'Evaluación', 'CIPROPUESTASEVALUACIONES', 'Propuestas Evaluaciones', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIPropuestasEvaluaciones');
SELECT standin.seed_program('Recursos humanos', 'Evaluación', 'MNTOEVALAGRUP', 'Agrupaciones de evaluación', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoEvalAgrup');
SELECT standin.seed_program('Recursos humanos', 'Evaluación', 'MNTOEVALAGRUPEMPRESA', 'Eval Agrup Empresa', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoEvalAgrupEmpresa');
SELECT standin.seed_program('Recursos humanos', 'Evaluación', 'MNTOEVALOFICIOEMPRESA', 'Eval Oficio Empresa', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoEvalOficioEmpresa');
SELECT standin.seed_program('Recursos humanos', 'Evaluación', 'RHEVALUACIONRIESGOOFICIO', 'Evaluación de riesgos por oficio', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoEvaluacionRiesgosOficio');
SELECT standin.seed_program('Recursos humanos', 'Evaluación', 'MNTOEVALUACIONES', 'Evaluaciones del desempeño', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoEvaluaciones');
SELECT standin.seed_program('Recursos humanos', 'Evaluación', 'MNTOOBJETIVOS', 'Objetivos', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoObjetivos');
SELECT standin.seed_program('Recursos humanos', 'Evaluación', 'MNTOVALORACIONEVALUACIONRIEGOS', 'Valoracion Evaluacion Riegos', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoValoracionEvaluacionRiegos');
SELECT standin.seed_program('Recursos humanos', 'Formación', 'CIACCIONESFORMATIVAS', 'Acciones Formativas', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIAccionesFormativas');
SELECT standin.seed_program('Recursos humanos', 'Formación', 'CIRESUMENACCIONESFORMATIVAS', 'Resumen Acciones Formativas', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIResumenAccionesFormativas');
SELECT standin.seed_program('Recursos humanos', 'Formación', 'CISELECCIONORIGENENCUESTA', 'Seleccion Origen Encuesta', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CISeleccionOrigenEncuesta');
SELECT standin.seed_program('Recursos humanos', 'Formación', 'RHACCIONFORMATIVA', 'Acciones formativas', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoAccionFormativa');
SELECT standin.seed_program('Recursos humanos', 'Formación', 'MNTOAGRUPACIONTRIPARTITA', 'Agrupacion Tripartita', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoAgrupacionTripartita');
SELECT standin.seed_program('Recursos humanos', 'Formación', 'MNTOAPTITUD', 'Aptitud', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoAptitud');
SELECT standin.seed_program('Recursos humanos', 'Formación', 'MNTOGRUPOFORMACION', 'Grupo Formacion', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoGrupoFormacion');
SELECT standin.seed_program('Recursos humanos', 'Formación', 'MNTOMODALIDADFORMACION', 'Modalidad Formacion', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoModalidadFormacion');
SELECT standin.seed_program('Recursos humanos', 'Formación', 'MNTONIVELFORMACION', 'Nivel Formacion', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoNivelFormacion');
SELECT standin.seed_program('Recursos humanos', 'Formación', 'MNTORIESGOACCIONCORRECTORA', 'Riesgo Accion Correctora', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoRiesgoAccionCorrectora');
SELECT standin.seed_program('Recursos humanos', 'Organización', 'RHGRAFORGANI', 'Organigrama gráfico', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.GrafOrganigrama');
SELECT standin.seed_program('Recursos humanos', 'Organización', 'MNTOEMPRESASECCION', 'Empresa Seccion', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoEmpresaSeccion');
SELECT standin.seed_program('Recursos humanos', 'Organización', 'RHORGANIGRAMA', 'Organigrama', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoOrganigrama');
SELECT standin.seed_program('Recursos humanos', 'Organización', 'RHOFICIO', 'Oficios', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoRHOficio');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CIALTASBAJASMENSUALES', 'Listado de Altas/Bajas Mensuales', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIAltasBajasMensuales');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CIANTIGUEDAD', 'Listado de Antiguedad Acumulada de Trabajadores Temporales', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIAntiguedad');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'RHCALOPERARIO', 'Calendario anual del operario', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CICalendarioAno');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CICALENDARIODIA', 'Consulta de Calendario por Dia y Operario', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CICalendarioDia');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CICALENDARIOMES', 'Calendario Mes', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CICalendarioMes');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CICONTRATOSSUBVENCION', 'Contratos Subvencion', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIContratosSubvencion');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CICONTROLTURNOSOPERARIO', 'Control Turnos Operario', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIControlTurnosOperario');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CICUADROTRIPARTITO', 'Cuadro Tripartito', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CICuadroTripartito');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CIFINALIZACIONPERIODOPRUEBA', 'Listado de Finalizacion del Periodo de Prueba', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIFinalizacionPeriodoPrueba');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CIGESTIONVACACIONES', 'Gestion Vacaciones', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIGestionVacaciones');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CIOPERARIOPERMISOS', 'Operario Permisos', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIOperarioPermisos');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CIOPERARIOSDEBAJA', 'Operarios De Baja', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIOperariosDeBaja');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CIPERMISOSSOLAPASOP', 'Permisos Solapas Op', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIPermisosSolapasOp');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CISUSTITUCIONESIT', 'Listado de Sustituciones por IT', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CISustitucionesIT');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CITRABAJADORESDISCAPACIDADSEXO', 'Trabajadores Discapacidad Sexo', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CITrabajadoresDiscapacidadSexo');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CITRABAJADORESPORCENTRO', 'Trabajadores Por Centro', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CITrabajadoresPorCentro');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CITRABAJADORESRANGOEDAD', 'Trabajadores Rango Edad', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CITrabajadoresRangoEdad');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'CITRABAJADORESSINVACUNA', 'Trabajadores Sin Vacuna', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CITrabajadoresSinVacuna');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'RHCALENDAREF', 'Calendarios de referencia', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoCalendarioReferencia');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'MNTOCALENDARIOREFERENCIAANO', 'Calendario Referencia Ano', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoCalendarioReferenciaAno');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'MNTOCALENDARIOS', 'Calendarios', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoCalendarios');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'MNTOCOLECTIVO', 'Colectivo', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoColectivo');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'MNTOCONTRATOINEM', 'Contrato Inem', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoContratoInem');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'MNTOCONTRATOSS', 'Contrato S S', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoContratoSS');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'MNTOESTADOCIVIL', 'Estado Civil', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoEstadoCivil');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'RHEXCEDENCIA', 'Excedencias', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoExcedencia');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'RHOPER', 'Ficha del trabajador', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoFichaTrabajador');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'MNTOIDIOMATITULO', 'Idioma Titulo', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoIdiomaTitulo');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'MNTONIVELACADEMICO', 'Nivel Academico', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoNivelAcademico');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'MNTOSANCIONES', 'Sanciones', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoSanciones');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'MNTOSITUACIONDETALLE', 'Situacion Detalle', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoSituacionDetalle');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'MNTOSUBVENCION', 'Subvencion', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoSubvencion');
SELECT standin.seed_program('Recursos humanos', 'Personal', 'MNTOSUSTITUCION', 'Sustitucion', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoSustitucion');
SELECT standin.seed_program('Recursos humanos', 'Prevención de riesgos', 'CIMAPADERIESGOS', 'Mapa De Riesgos', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIMapaDeRiesgos');
SELECT standin.seed_program('Recursos humanos', 'Prevención de riesgos', 'CIRIESGOSOFICIO', 'Riesgos Oficio', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIRiesgosOficio');
SELECT standin.seed_program('Recursos humanos', 'Prevención de riesgos', 'MNTOFUENTESRIESGOS', 'Fuentes Riesgos', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoFuentesRiesgos');
SELECT standin.seed_program('Recursos humanos', 'Prevención de riesgos', 'MNTOPLANTILLASRIESGO', 'Plantillas Riesgo', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoPlantillasRiesgo');
SELECT standin.seed_program('Recursos humanos', 'Prevención de riesgos', 'MNTORESPONSABLE', 'Responsable', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoResponsable');
SELECT standin.seed_program('Recursos humanos', 'Salud laboral', 'CIALTASBAJASSERVICIOMEDICO', 'Altas Bajas Servicio Medico', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIAltasBajasServicioMedico');
SELECT standin.seed_program('Recursos humanos', 'Salud laboral', 'CIBAJASIT', 'Listado de Bajas por IT', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIBajasIT');
SELECT standin.seed_program('Recursos humanos', 'Salud laboral', 'CIITMENSUAL', 'ITMensual', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIITMensual');
SELECT standin.seed_program('Recursos humanos', 'Salud laboral', 'CIMNTOPARTES', 'Mnto Partes', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIMntoPartes');
SELECT standin.seed_program('Recursos humanos', 'Salud laboral', 'CIPARTESPENDIENTES', 'Partes Pendientes', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIPartesPendientes');
SELECT standin.seed_program('Recursos humanos', 'Salud laboral', 'CIRECONOCIMIENTOSMEDICOS', 'Reconocimientos Medicos', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIReconocimientosMedicos');
SELECT standin.seed_program('Recursos humanos', 'Salud laboral', 'CIVACUNACIONESPENDIENTES', 'Vacunaciones Pendientes', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.CIVacunacionesPendientes');
SELECT standin.seed_program('Recursos humanos', 'Salud laboral', 'RHFICHAMEDICA', 'Ficha médica', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoFichaMedica');
SELECT standin.seed_program('Recursos humanos', 'Salud laboral', 'RHOPEIT', 'Bajas IT', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoIT');
SELECT standin.seed_program('Recursos humanos', 'Salud laboral', 'MNTOMAESTROSPARTESACCIDENTE', 'Maestros Partes Accidente', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoMaestrosPartesAccidente');
SELECT standin.seed_program('Recursos humanos', 'Salud laboral', 'MNTOPATOLOGIA', 'Patologia', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoPatologia');
SELECT standin.seed_program('Recursos humanos', 'Salud laboral', 'MNTORHPRUEBA', 'RHPrueba', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoRHPrueba');
SELECT standin.seed_program('Recursos humanos', 'Salud laboral', 'MNTOTIPOVACUNA', 'Tipo Vacuna', 'Expertis.Application.ERP.RH', 'Cyrinex.Expertis.Application.ERP.RH.MntoTipoVacuna');

-- The enumerations its screens list (combos and grid value lists), from 097 BusinessEnum.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumRHTipoEncuesta', 'SatisfaccionTrabajador', 0),
       ('enumRHTipoEncuesta', 'SatisfaccionFormacion', 1),
       ('enumRHTipoEncuesta', 'SatisfaccionCliente', 2),
       ('enumRHTipoEncuesta', 'SatisfaccionProveedor', 3),
       ('enumRHTipoEncuesta', 'SatisfaccionCuenta', 4),
       ('enumRHTipoEncuesta', 'General', 5),
       ('enumRHTipoFormacion', 'Interno', 0),
       ('enumRHTipoFormacion', 'Externo', 1),
       ('enumRHTipoIT', 'Accidente', 0),
       ('enumRHTipoIT', 'Enfermedad', 1),
       ('enumRHTipoIT', 'Maternidad', 2),
       ('enumRHTipoIT', 'Otros', 3),
       ('enumRHTipoSancion', 'Sancion', 0),
       ('enumRHTipoSancion', 'Amonestacion', 1),
       ('enumRHTipoSancion', 'Otros', 2),
       ('enumRHTipoSancion', 'Retraso', 3),
       ('enumRHTipoTurno', 'Mañana', 0),
       ('enumRHTipoTurno', 'Tarde', 1),
       ('enumRHTipoTurno', 'Ambos', 2),
       ('enumSexo', 'Hombre', 0),
       ('enumSexo', 'Mujer', 1),
       ('enumModificableCI', 'Modificable', 0),
       ('enumModificableCI', 'Aprobada', 1),
       ('enumModificableCI', 'NoModificable', 2),
       ('enumPrevReal', 'Prevision', 0),
       ('enumPrevReal', 'Realizado', 1),
       ('enumPrevReal', 'Todos', 2),
       ('enumBajaAlta', 'Baja', 0),
       ('enumBajaAlta', 'Alta', 1),
       ('enumRHEstadoEncuesta', 'EnCurso', 0),
       ('enumRHEstadoEncuesta', 'Contestada', 1),
       ('enumModificable', 'Modificable', 0),
       ('enumModificable', 'NoModificable', 1)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
VALUES ('enumRHTipoEncuesta', 'SatisfaccionTrabajador', 'a0000000-0000-0000-0000-000000000001', 'SatisfaccionTrabajador'),
       ('enumRHTipoEncuesta', 'SatisfaccionFormacion', 'a0000000-0000-0000-0000-000000000001', 'SatisfaccionFormacion'),
       ('enumRHTipoEncuesta', 'SatisfaccionCliente', 'a0000000-0000-0000-0000-000000000001', 'SatisfaccionCliente'),
       ('enumRHTipoEncuesta', 'SatisfaccionProveedor', 'a0000000-0000-0000-0000-000000000001', 'SatisfaccionProveedor'),
       ('enumRHTipoEncuesta', 'SatisfaccionCuenta', 'a0000000-0000-0000-0000-000000000001', 'SatisfaccionCuenta'),
       ('enumRHTipoEncuesta', 'General', 'a0000000-0000-0000-0000-000000000001', 'General'),
       ('enumRHTipoFormacion', 'Interno', 'a0000000-0000-0000-0000-000000000001', 'Interno'),
       ('enumRHTipoFormacion', 'Externo', 'a0000000-0000-0000-0000-000000000001', 'Externo'),
       ('enumRHTipoIT', 'Accidente', 'a0000000-0000-0000-0000-000000000001', 'Accidente'),
       ('enumRHTipoIT', 'Enfermedad', 'a0000000-0000-0000-0000-000000000001', 'Enfermedad'),
       ('enumRHTipoIT', 'Maternidad', 'a0000000-0000-0000-0000-000000000001', 'Maternidad'),
       ('enumRHTipoIT', 'Otros', 'a0000000-0000-0000-0000-000000000001', 'Otros'),
       ('enumRHTipoSancion', 'Sancion', 'a0000000-0000-0000-0000-000000000001', 'Sancion'),
       ('enumRHTipoSancion', 'Amonestacion', 'a0000000-0000-0000-0000-000000000001', 'Amonestacion'),
       ('enumRHTipoSancion', 'Otros', 'a0000000-0000-0000-0000-000000000001', 'Otros'),
       ('enumRHTipoSancion', 'Retraso', 'a0000000-0000-0000-0000-000000000001', 'Retraso'),
       ('enumRHTipoTurno', 'Mañana', 'a0000000-0000-0000-0000-000000000001', 'Mañana'),
       ('enumRHTipoTurno', 'Tarde', 'a0000000-0000-0000-0000-000000000001', 'Tarde'),
       ('enumRHTipoTurno', 'Ambos', 'a0000000-0000-0000-0000-000000000001', 'Ambos'),
       ('enumSexo', 'Hombre', 'a0000000-0000-0000-0000-000000000001', 'Hombre'),
       ('enumSexo', 'Mujer', 'a0000000-0000-0000-0000-000000000001', 'Mujer'),
       ('enumModificableCI', 'Modificable', 'a0000000-0000-0000-0000-000000000001', 'Modificable'),
       ('enumModificableCI', 'Aprobada', 'a0000000-0000-0000-0000-000000000001', 'Aprobada'),
       ('enumModificableCI', 'NoModificable', 'a0000000-0000-0000-0000-000000000001', 'NoModificable'),
       ('enumPrevReal', 'Prevision', 'a0000000-0000-0000-0000-000000000001', 'Prevision'),
       ('enumPrevReal', 'Realizado', 'a0000000-0000-0000-0000-000000000001', 'Realizado'),
       ('enumPrevReal', 'Todos', 'a0000000-0000-0000-0000-000000000001', 'Todos'),
       ('enumBajaAlta', 'Baja', 'a0000000-0000-0000-0000-000000000001', 'Baja'),
       ('enumBajaAlta', 'Alta', 'a0000000-0000-0000-0000-000000000001', 'Alta'),
       ('enumRHEstadoEncuesta', 'EnCurso', 'a0000000-0000-0000-0000-000000000001', 'EnCurso'),
       ('enumRHEstadoEncuesta', 'Contestada', 'a0000000-0000-0000-0000-000000000001', 'Contestada'),
       ('enumModificable', 'Modificable', 'a0000000-0000-0000-0000-000000000001', 'Modificable'),
       ('enumModificable', 'NoModificable', 'a0000000-0000-0000-0000-000000000001', 'NoModificable')
ON CONFLICT DO NOTHING;
