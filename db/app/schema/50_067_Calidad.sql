-- 067 Calidad (Business.Calidad): quality. Its masters (localizations, demerits, criteria of
-- evaluation and their bands, decisions, causes, accounts, types and subtypes of action, checks,
-- sampling, means of control, methods, variables, referentials, responsibles, auditors, ratings,
-- homologation states, families of calibration), the supplier incidents and internal
-- non-conformities with their corrective actions, the quality receptions of purchase deliveries
-- with their inspection plans and the ratings (demerits) of the delivery lines, the inspection
-- plans of the articles (PautaCalidad, by receipt, process and final control) and of the
-- production orders' steps, the supplier evaluations and audits, the procedures and their
-- audits, the control plans (PAC), the FMEA (AMFE) and the calibration of instruments. Keys of
-- lines are autonumeric values (AdminData.GetAutoNumeric); incidents, receptions, reports,
-- procedures, audits and control plans take their number from a counter (receptions from a
-- numeric one). Columns are those the business code reads and writes. Same conventions as
-- 10_maestros.sql (quoted names in their own case).

-- tbAMFEAdoptada (entity AMFEAdoptada).
CREATE TABLE IF NOT EXISTS "tbAMFEAdoptada" (
    "IDAdoptada" integer NOT NULL,
    "DescAdoptada" varchar(300),
    "IDCausa" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAdoptada")
);

-- tbAMFECausa (entity AMFECausa).
CREATE TABLE IF NOT EXISTS "tbAMFECausa" (
    "IDCausa" integer NOT NULL,
    "DescCausa" varchar(300),
    "IDModoFallo" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCausa")
);

-- tbAMFEControl (entity AMFEControl).
CREATE TABLE IF NOT EXISTS "tbAMFEControl" (
    "IDControl" integer NOT NULL,
    "DescControl" varchar(300),
    "Deteccion" integer,
    "IDModoFallo" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDControl")
);

-- tbAMFEEfecto (entity AMFEEfecto).
CREATE TABLE IF NOT EXISTS "tbAMFEEfecto" (
    "IDEfecto" integer NOT NULL,
    "DescEfecto" varchar(300),
    "Gravedad" integer,
    "IDModoFallo" integer,
    "Seguridad" boolean DEFAULT false,
    "Significativa" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEfecto")
);

-- tbAMFEModoFallo (entity AMFEModoFallo).
CREATE TABLE IF NOT EXISTS "tbAMFEModoFallo" (
    "IDModoFallo" integer NOT NULL,
    "DescModoFallo" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDModoFallo")
);

-- tbAMFERecomendada (entity AMFERecomendada).
CREATE TABLE IF NOT EXISTS "tbAMFERecomendada" (
    "IDRecomendada" integer NOT NULL,
    "DescRecomendada" varchar(300),
    "IDCausa" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDRecomendada")
);

-- tbAlbaranCompraValoracion (entity AlbaranCompraValoracion).
CREATE TABLE IF NOT EXISTS "tbAlbaranCompraValoracion" (
    "IDValoracion" integer NOT NULL,
    "Correcto" boolean DEFAULT false,
    "Diferencia" double precision DEFAULT 0,
    "IDCriterio" integer,
    "IDDemerito" integer,
    "IDLineaAlbaran" integer,
    "Previsto" double precision DEFAULT 0,
    "Real" double precision DEFAULT 0,
    "Valor" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDValoracion")
);

-- tbArticuloRutaAMFE (entity ArticuloRutaAMFE).
CREATE TABLE IF NOT EXISTS "tbArticuloRutaAMFE" (
    "IDRutaAMFE" integer NOT NULL,
    "IDCliente" varchar(25),
    "IDOperacion" varchar(25),
    "IDResponsable" varchar(25),
    "PreparadoPor" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDRutaAMFE")
);

-- tbMaestroAuditor (entity Auditor).
CREATE TABLE IF NOT EXISTS "tbMaestroAuditor" (
    "IDAuditor" varchar(25) NOT NULL,
    "DescAuditor" varchar(300),
    "Interno" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAuditor")
);

-- tbAuditoriaProcedimientoChequeos (entity AuditoriaProcedChequeos).
CREATE TABLE IF NOT EXISTS "tbAuditoriaProcedimientoChequeos" (
    "IDauditoriaChequeo" integer NOT NULL,
    "IDChequeo" varchar(25),
    "IDLineaAuditoria" integer,
    "Puntos" integer,
    "TipoChequeo" integer DEFAULT 0,
    "Diferencias" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDauditoriaChequeo")
);

-- tbAuditoriaProcedimientoLinea (entity AuditoriaProcedLinea).
CREATE TABLE IF NOT EXISTS "tbAuditoriaProcedimientoLinea" (
    "IDLineaAuditoria" integer NOT NULL,
    "FechaPrevista" timestamp,
    "FechaReal" timestamp,
    "IDAuditoria" varchar(25),
    "IDChequeo" varchar(25),
    "IDProcedimiento" varchar(25),
    "PuntosCalidad" integer,
    "PuntosImplantacion" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLineaAuditoria")
);

-- tbAuditoriaProcedimiento (entity AuditoriaProcedimiento).
CREATE TABLE IF NOT EXISTS "tbAuditoriaProcedimiento" (
    "IDAuditoria" varchar(25) NOT NULL,
    "FechaFin" timestamp,
    "FechaInicio" timestamp,
    "IDContador" varchar(25),
    "DescAuditoria" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAuditoria")
);

-- tbCalibracionEquipo (entity CalibracionEquipo).
CREATE TABLE IF NOT EXISTS "tbCalibracionEquipo" (
    "IDCalibracionEquipo" varchar(25) NOT NULL,
    "Apreciacion" double precision DEFAULT 0,
    "DescCalibracionEquipo" varchar(300),
    "IDCalibracionFamilia" varchar(25),
    "IDProveedor" varchar(25),
    "IDUdMedida" varchar(25),
    "ImpCompraA" double precision DEFAULT 0,
    "PeriodoCalibracion" integer,
    "Procedimiento" varchar(300),
    "RangoDesde" double precision DEFAULT 0,
    "RangoHasta" double precision DEFAULT 0,
    "Texto" varchar(1000),
    "NSerie" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCalibracionEquipo")
);

-- tbMaestroCalibracionFamilia (entity CalibracionFamilia).
CREATE TABLE IF NOT EXISTS "tbMaestroCalibracionFamilia" (
    "IDCalibracionFamilia" varchar(25) NOT NULL,
    "DescCalibracionFamilia" varchar(300),
    "Procedimiento" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCalibracionFamilia")
);

-- tbCalibracionInforme (entity CalibracionInforme).
CREATE TABLE IF NOT EXISTS "tbCalibracionInforme" (
    "IDCalibracionInforme" integer NOT NULL,
    "CalibradoPor" varchar(100),
    "IDCalibracionEquipo" varchar(25),
    "IDContador" varchar(25),
    "NCalibracionInforme" varchar(100),
    "FechaCalibracion" timestamp,
    "Aceptado" boolean DEFAULT false,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCalibracionInforme")
);

-- tbMaestroCalificacion (entity Calificacion).
CREATE TABLE IF NOT EXISTS "tbMaestroCalificacion" (
    "IDCalificacion" varchar(25) NOT NULL,
    "DescCalificacion" varchar(300),
    "IndiceHasta" double precision DEFAULT 0,
    "Homologable" boolean DEFAULT false,
    "FrecuenciaControl" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCalificacion")
);

-- tbMaestroCausaNoCalidad (entity CausaNoCalidad).
CREATE TABLE IF NOT EXISTS "tbMaestroCausaNoCalidad" (
    "IDCausa" varchar(25) NOT NULL,
    "DescCausa" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCausa")
);

-- tbMaestroChequeo (entity Chequeo).
CREATE TABLE IF NOT EXISTS "tbMaestroChequeo" (
    "IDChequeo" varchar(25) NOT NULL,
    "DescChequeo" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDChequeo")
);

-- tbMaestroCriterioValoracion (entity CriterioValoracion).
CREATE TABLE IF NOT EXISTS "tbMaestroCriterioValoracion" (
    "IDCriterio" integer NOT NULL,
    "DescCriterio" varchar(300),
    "Sistema" boolean DEFAULT false,
    "TipoCriterio" integer,
    "IDDemeritoCorrecto" integer,
    "IDDemeritoIncorrecto" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCriterio")
);

-- tbMaestroCriterioValoracionLinea (entity CriterioValoracionLinea).
CREATE TABLE IF NOT EXISTS "tbMaestroCriterioValoracionLinea" (
    "IDLineaCriterio" integer NOT NULL,
    "IDCriterio" integer,
    "Hasta" double precision DEFAULT 0,
    "IDDemerito" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLineaCriterio")
);

-- tbMaestroCuentaNoCalidad (entity CuentaNoCalidad).
CREATE TABLE IF NOT EXISTS "tbMaestroCuentaNoCalidad" (
    "IDCuenta" varchar(25) NOT NULL,
    "DescCuenta" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCuenta")
);

-- tbMaestroDecisionCalidad (entity DecisionCalidad).
CREATE TABLE IF NOT EXISTS "tbMaestroDecisionCalidad" (
    "IDDecision" varchar(25) NOT NULL,
    "DescDecision" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDDecision")
);

-- tbMaestroDemerito (entity Demerito).
CREATE TABLE IF NOT EXISTS "tbMaestroDemerito" (
    "IDDemerito" integer NOT NULL,
    "DescDemerito" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDDemerito")
);

-- tbMaestroEstadoHomologacion (entity EstadoHomologacion).
CREATE TABLE IF NOT EXISTS "tbMaestroEstadoHomologacion" (
    "IDEstadoHomologacion" varchar(25) NOT NULL,
    "DescEstadoHomologacion" varchar(300),
    "Expedible" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEstadoHomologacion")
);

-- tbIncidenciaInterna (entity IncidenciaInterna).
CREATE TABLE IF NOT EXISTS "tbIncidenciaInterna" (
    "IDIncidencia" varchar(25) NOT NULL,
    "CosteTransporte" double precision DEFAULT 0,
    "DescIncidencia" varchar(300),
    "FechaIncidencia" timestamp,
    "IDArticulo" varchar(25),
    "IDCausa" varchar(25),
    "IDCentro" varchar(25),
    "IDContador" varchar(25),
    "IDCuenta" varchar(25),
    "IDLocalizacion" varchar(25),
    "IDOrden" integer,
    "IDOrdenRuta" integer,
    "ImporteAbono" double precision DEFAULT 0,
    "Lote" varchar(100),
    "OtrosCostes" double precision DEFAULT 0,
    "PrecioPieza" double precision DEFAULT 0,
    "PrecioRecuperacion" double precision DEFAULT 0,
    "PrecioSeleccion" double precision DEFAULT 0,
    "QFabricar" double precision DEFAULT 0,
    "QPieza" double precision DEFAULT 0,
    "QRecepcionada" double precision DEFAULT 0,
    "QRechazada" double precision DEFAULT 0,
    "QRecuperada" double precision DEFAULT 0,
    "QTiempoRecuperacion" double precision DEFAULT 0,
    "QTiempoSeleccion" double precision DEFAULT 0,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDIncidencia")
);

-- tbIncidenciaInternaAccion (entity IncidenciaInternaAccion).
CREATE TABLE IF NOT EXISTS "tbIncidenciaInternaAccion" (
    "IDIncidenciaAccion" integer NOT NULL,
    "Estado" integer,
    "IDAccionCorrectora" varchar(25),
    "IDContador" varchar(25),
    "IDDecision" varchar(25),
    "IDIncidencia" varchar(25),
    "IDTipoAccion" varchar(25),
    "DescAccion" varchar(300),
    "FechaPrevista" timestamp,
    "FechaReal" timestamp,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDIncidenciaAccion")
);

-- tbIncidenciaInternaProtocolo (entity IncidenciaInternaProtocolo).
CREATE TABLE IF NOT EXISTS "tbIncidenciaInternaProtocolo" (
    "IDIncidenciaProtocolo" integer NOT NULL,
    "IDContador" varchar(25),
    "IDIncidencia" varchar(25),
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDIncidenciaProtocolo")
);

-- tbIncidenciaProveedor (entity IncidenciaProveedor).
CREATE TABLE IF NOT EXISTS "tbIncidenciaProveedor" (
    "IDIncidencia" varchar(25) NOT NULL,
    "Certificado" boolean DEFAULT false,
    "CosteTransporte" double precision DEFAULT 0,
    "FechaIncidencia" timestamp,
    "IDAlbaran" integer,
    "IDArticulo" varchar(25),
    "IDContador" varchar(25),
    "IDDemerito" integer,
    "IDDemeritoReactividad" integer,
    "IDLineaAlbaran" integer,
    "IDLocalizacion" varchar(25),
    "IDProveedor" varchar(25),
    "Lote" varchar(100),
    "OtrosCostes" double precision DEFAULT 0,
    "PrecioPieza" double precision DEFAULT 0,
    "PrecioRecuperacion" double precision DEFAULT 0,
    "PrecioSeleccion" double precision DEFAULT 0,
    "QPieza" double precision DEFAULT 0,
    "QRechazada" double precision DEFAULT 0,
    "QReponer" double precision DEFAULT 0,
    "QServida" double precision DEFAULT 0,
    "QTiempoRecuperacion" double precision DEFAULT 0,
    "QTiempoSeleccion" double precision DEFAULT 0,
    "QVerificada" double precision DEFAULT 0,
    "TipoIncidencia" integer,
    "Ubicacion" varchar(100),
    "DescIncidencia" varchar(300),
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDIncidencia")
);

-- tbIncidenciaProveedorAccion (entity IncidenciaProveedorAccion).
CREATE TABLE IF NOT EXISTS "tbIncidenciaProveedorAccion" (
    "IDIncidenciaAccion" integer NOT NULL,
    "IDAccionCorrectora" varchar(25),
    "IDContador" varchar(25),
    "IDIncidencia" varchar(25),
    "IDTipoAccion" varchar(25),
    "DescAccion" varchar(300),
    "FechaPrevista" timestamp,
    "FechaReal" timestamp,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDIncidenciaAccion")
);

-- tbMaestroLocalizacion (entity Localizacion).
CREATE TABLE IF NOT EXISTS "tbMaestroLocalizacion" (
    "IDLocalizacion" varchar(25) NOT NULL,
    "DescLocalizacion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLocalizacion")
);

-- tbMaestroMedioControl (entity MedioControl).
CREATE TABLE IF NOT EXISTS "tbMaestroMedioControl" (
    "IDMedioControl" varchar(25) NOT NULL,
    "DescMedioControl" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDMedioControl")
);

-- tbMaestroMetodo (entity Metodo).
CREATE TABLE IF NOT EXISTS "tbMaestroMetodo" (
    "IDMetodo" varchar(25) NOT NULL,
    "DescMetodo" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDMetodo")
);

-- tbMaestroMuestra (entity Muestra).
CREATE TABLE IF NOT EXISTS "tbMaestroMuestra" (
    "IDMuestra" varchar(25) NOT NULL,
    "DescMuestra" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDMuestra")
);

-- tbOrdenRutaPauta (entity OrdenRutaPauta).
CREATE TABLE IF NOT EXISTS "tbOrdenRutaPauta" (
    "IDLineaPautaOF" integer NOT NULL,
    "Especificacion" varchar(300),
    "Frecuencia1" double precision DEFAULT 0,
    "Frecuencia2" double precision DEFAULT 0,
    "IDCaracteristica" varchar(25),
    "IDMedioControl" varchar(25),
    "IDMuestra1" varchar(25),
    "IDMuestra2" varchar(25),
    "IDOrdenRuta" integer,
    "IDPauta" integer,
    "IDRutaOp" integer,
    "Texto" varchar(1000),
    "TipoPauta" integer,
    "Tolerancia1" double precision DEFAULT 0,
    "Tolerancia2" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLineaPautaOF")
);

-- tbOrdenRutaPautaVar (entity OrdenRutaPautaVar).
CREATE TABLE IF NOT EXISTS "tbOrdenRutaPautaVar" (
    "IDLineaPautaOFVar" integer NOT NULL,
    "IDLineaPautaOF" integer,
    "IDVariable" varchar(25),
    "Valor" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLineaPautaOFVar")
);

-- tbPACElemento (entity PACElemento).
CREATE TABLE IF NOT EXISTS "tbPACElemento" (
    "IDPacElemento" integer NOT NULL,
    "DescPacElemento" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPacElemento")
);

-- tbPac (entity Pac).
CREATE TABLE IF NOT EXISTS "tbPac" (
    "IDPac" varchar(25) NOT NULL,
    "IDContador" varchar(25),
    "DescPac" varchar(300),
    "IDArticulo" varchar(25),
    "FechaPac" timestamp,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPac")
);

-- tbPacAceptacion (entity PacAceptacion).
CREATE TABLE IF NOT EXISTS "tbPacAceptacion" (
    "IDPacAceptacion" integer NOT NULL,
    "IDPac" varchar(25),
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPacAceptacion")
);

-- tbPacCotasCriticas (entity PacCotasCriticas).
CREATE TABLE IF NOT EXISTS "tbPacCotasCriticas" (
    "IDPacCotasCriticas" integer NOT NULL,
    "IDPac" varchar(25),
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPacCotasCriticas")
);

-- tbPacDatosPartida (entity PacDatosPartida).
CREATE TABLE IF NOT EXISTS "tbPacDatosPartida" (
    "IDPacDatosPartida" integer NOT NULL,
    "IDPac" varchar(25),
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPacDatosPartida")
);

-- tbPacElementoAccion (entity PacElementoAccion).
CREATE TABLE IF NOT EXISTS "tbPacElementoAccion" (
    "IDPacElementoAccion" integer NOT NULL,
    "IDPac" varchar(25),
    "IDPacElemento" integer,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPacElementoAccion")
);

-- tbPacElementoLinea (entity PacElementoLinea).
CREATE TABLE IF NOT EXISTS "tbPacElementoLinea" (
    "IDPacElementoLinea" integer NOT NULL,
    "DescElemento" varchar(300),
    "DescPacElemento" varchar(300),
    "IDPAc" varchar(25),
    "IDPacElemento" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPacElementoLinea")
);

-- tbPacEquipo (entity PacEquipo).
CREATE TABLE IF NOT EXISTS "tbPacEquipo" (
    "IDPacEquipo" integer NOT NULL,
    "IDPac" varchar(25),
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPacEquipo")
);

-- tbPacObjetivo (entity PacObjetivo).
CREATE TABLE IF NOT EXISTS "tbPacObjetivo" (
    "IDPacObjetivo" integer NOT NULL,
    "IDPac" varchar(25),
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPacObjetivo")
);

-- tbPacRevision (entity PacRevision).
CREATE TABLE IF NOT EXISTS "tbPacRevision" (
    "IDPacRevision" integer NOT NULL,
    "IDPac" varchar(25),
    "FechaRevision" timestamp,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPacRevision")
);

-- tbPautaCalidad (entity PautaCalidad).
CREATE TABLE IF NOT EXISTS "tbPautaCalidad" (
    "IDPauta" integer NOT NULL,
    "DescPauta" varchar(300),
    "Especificacion" varchar(300),
    "Fabrica" boolean DEFAULT false,
    "Frecuencia1" double precision DEFAULT 0,
    "Frecuencia2" double precision DEFAULT 0,
    "IDArticulo" varchar(25),
    "IDCaracteristica" varchar(25),
    "IDMedioControl" varchar(25),
    "IDMuestra1" varchar(25),
    "IDMuestra2" varchar(25),
    "IDPautaCaracteristica" integer,
    "IDResponsable" varchar(25),
    "IDRuta" varchar(25),
    "IDRutaOp" integer,
    "IDVariable" varchar(25),
    "ObservacionesPauta" varchar(1000),
    "PlanControl" boolean DEFAULT false,
    "Reaccion" varchar(1000),
    "Secuencia" integer,
    "Seguridad" boolean DEFAULT false,
    "Significativa" boolean DEFAULT false,
    "Texto" varchar(1000),
    "TipoPauta" integer,
    "Tolerancia1" double precision DEFAULT 0,
    "Tolerancia2" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPauta")
);

-- tbPautaCalidadComentario (entity PautaCalidadComentario).
CREATE TABLE IF NOT EXISTS "tbPautaCalidadComentario" (
    "IDPautaComentario" integer NOT NULL,
    "IDArticulo" varchar(25),
    "IDRutaOp" integer,
    "TipoPauta" integer,
    "Texto" varchar(1000),
    "Texto1" varchar(1000),
    "Texto2" varchar(1000),
    "Texto3" varchar(1000),
    "Texto4" varchar(1000),
    "FechaImpresion" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPautaComentario")
);

-- tbPautaCalidadNivel (entity PautaCalidadNivel).
CREATE TABLE IF NOT EXISTS "tbPautaCalidadNivel" (
    "IDPautaNivel" integer NOT NULL,
    "IDArticulo" varchar(25),
    "IDRutaOp" integer,
    "TipoPauta" integer,
    "IDResponsable" varchar(25),
    "NivelRevision" varchar(100),
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPautaNivel")
);

-- tbPautaCalidadVariable (entity PautaCalidadVariable).
CREATE TABLE IF NOT EXISTS "tbPautaCalidadVariable" (
    "IDPautaCaracteristica" integer NOT NULL,
    "IDCaracteristica" varchar(25),
    "IDPauta" integer,
    "IDVariable" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPautaCaracteristica")
);

-- tbPautaControlEntrega (entity PautaControlEntrega).
CREATE TABLE IF NOT EXISTS "tbPautaControlEntrega" (
    "IDControlEntrega" integer NOT NULL,
    "IDArticulo" varchar(25),
    "IDRutaOp" integer,
    "TipoPauta" integer,
    "Secuencia" integer,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDControlEntrega")
);

-- tbMaestroProcedimiento (entity Procedimiento).
CREATE TABLE IF NOT EXISTS "tbMaestroProcedimiento" (
    "IDProcedimiento" varchar(25) NOT NULL,
    "DescProcedimiento" varchar(300),
    "IDContador" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDProcedimiento")
);

-- tbProcedimientoChequeo (entity ProcedimientoChequeo).
CREATE TABLE IF NOT EXISTS "tbProcedimientoChequeo" (
    "IDProcChequeo" integer NOT NULL,
    "IDChequeo" varchar(25),
    "IDProcedimiento" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDProcChequeo")
);

-- tbProcedimientoDepar (entity ProcedimientoDepar).
CREATE TABLE IF NOT EXISTS "tbProcedimientoDepar" (
    "IDProcDepar" integer NOT NULL,
    "IDDepartamento" varchar(25),
    "IDProcedimiento" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDProcDepar")
);

-- tbProcedimientoRevision (entity ProcedimientoRevision).
CREATE TABLE IF NOT EXISTS "tbProcedimientoRevision" (
    "IDProcRev" integer NOT NULL,
    "FechaRevision" timestamp,
    "IDProcedimiento" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDProcRev")
);

-- tbProveedorAuditoria (entity ProveedorAuditoria).
CREATE TABLE IF NOT EXISTS "tbProveedorAuditoria" (
    "IDAuditoria" varchar(25) NOT NULL,
    "FechaAuditoria" timestamp,
    "IDProveedor" varchar(25),
    "DescAuditoria" varchar(300),
    "Resultado" double precision DEFAULT 0,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAuditoria")
);

-- tbProveedorValoracion (entity ProveedorValoracion).
CREATE TABLE IF NOT EXISTS "tbProveedorValoracion" (
    "IDValoracion" integer NOT NULL,
    "FactorAPonderar" double precision DEFAULT 0,
    "FechaAnteriorCalificacion" timestamp,
    "FechaCalificacion" timestamp,
    "FechaDesde" timestamp,
    "FechaDesdeCalificada" timestamp,
    "FechaHasta" timestamp,
    "FechaHastaCalificada" timestamp,
    "FechaUltimaCalificacion" timestamp,
    "IDCalificacion" varchar(25),
    "IDCalificacionAnterior" varchar(25),
    "IDCalificacionAnteriorCC" varchar(25),
    "IDCalificacionCC" varchar(25),
    "IDCalificacionFinal" varchar(25),
    "IDCalificacionFinalCC" varchar(25),
    "IDCalificacionNueva" varchar(25),
    "IDCalificacionNuevaCC" varchar(25),
    "IDProveedor" varchar(25),
    "Resultado" double precision DEFAULT 0,
    "ResultadoActual" double precision DEFAULT 0,
    "ResultadoActualCC" double precision DEFAULT 0,
    "ResultadoAnterior" double precision DEFAULT 0,
    "ResultadoAnteriorCC" double precision DEFAULT 0,
    "ResultadoCC" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDValoracion")
);

-- tbRecepcionCabecera (entity RecepcionCabecera).
CREATE TABLE IF NOT EXISTS "tbRecepcionCabecera" (
    "IDRecepcion" integer NOT NULL,
    "CertificadoCalidad" boolean DEFAULT false,
    "Estado" integer,
    "FechaAlbaran" timestamp,
    "FechaEntrega" timestamp,
    "FechaRecepcion" timestamp,
    "IDAlbaran" integer,
    "IDArticulo" varchar(25),
    "IDContador" varchar(25),
    "IDLineaAlbaran" integer,
    "IDProveedor" varchar(25),
    "Lote" varchar(100),
    "QInterna" double precision DEFAULT 0,
    "QServida" double precision DEFAULT 0,
    "Ubicacion" varchar(100),
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDRecepcion")
);

-- tbRecepcionLinea (entity RecepcionLinea).
CREATE TABLE IF NOT EXISTS "tbRecepcionLinea" (
    "IDLineaRecepcion" integer NOT NULL,
    "IDDemerito" integer,
    "IDIncidencia" varchar(25),
    "IDLineaAlbaran" integer,
    "IDRecepcion" integer,
    "Lote" varchar(100),
    "Ubicacion" varchar(100),
    "QServida" double precision DEFAULT 0,
    "QInterna" double precision DEFAULT 0,
    "Certificado" boolean DEFAULT false,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLineaRecepcion")
);

-- tbRecepcionLineaPauta (entity RecepcionLineaPauta).
CREATE TABLE IF NOT EXISTS "tbRecepcionLineaPauta" (
    "IDLineaPauta" integer NOT NULL,
    "Especificacion" varchar(300),
    "IDCaracteristica" varchar(25),
    "IDLineaRecepcion" integer,
    "IDMedioControl" varchar(25),
    "IDMuestra1" varchar(25),
    "IDPauta" integer,
    "Texto" varchar(1000),
    "TipoPauta" integer,
    "Tolerancia1" double precision DEFAULT 0,
    "Tolerancia2" double precision DEFAULT 0,
    "Valor" double precision DEFAULT 0,
    "Correcto" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLineaPauta")
);

-- tbRecepcionLineaPautaVar (entity RecepcionLineaPautaVar).
CREATE TABLE IF NOT EXISTS "tbRecepcionLineaPautaVar" (
    "IDLineaPautaVar" integer NOT NULL,
    "IDLineaPauta" integer,
    "IDPauta" integer,
    "IDVariable" varchar(25),
    "Valor" double precision DEFAULT 0,
    "Correcto" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLineaPautaVar")
);

-- tbMaestroReferencial (entity Referencial).
CREATE TABLE IF NOT EXISTS "tbMaestroReferencial" (
    "IDReferencial" varchar(25) NOT NULL,
    "DescReferencial" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDReferencial")
);

-- tbMaestroResponsable (entity Responsable).
CREATE TABLE IF NOT EXISTS "tbMaestroResponsable" (
    "IDResponsable" varchar(25) NOT NULL,
    "DescResponsable" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDResponsable")
);

-- tbMaestroSubtipoAccion (entity SubtipoAccion).
CREATE TABLE IF NOT EXISTS "tbMaestroSubtipoAccion" (
    "IDSubTipoAccion" varchar(25) NOT NULL,
    "DescSubtipoAccion" varchar(300),
    "IDTipoAccion" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDSubTipoAccion")
);

-- tbMaestroTipoAccion (entity TipoAccion).
CREATE TABLE IF NOT EXISTS "tbMaestroTipoAccion" (
    "IDTipoAccion" varchar(25) NOT NULL,
    "DescTipoAccion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoAccion")
);

-- tbMaestroTipoControl (entity TipoControl).
CREATE TABLE IF NOT EXISTS "tbMaestroTipoControl" (
    "IDTipoControl" varchar(25) NOT NULL,
    "DescTipoControl" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoControl")
);

-- tbMaestroValoracion (entity Valoracion).
CREATE TABLE IF NOT EXISTS "tbMaestroValoracion" (
    "IDValoracion" integer NOT NULL,
    "DescValoracion" varchar(300),
    "IDProveedor" varchar(25),
    "FechaValoracion" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDValoracion")
);

-- tbValoracionCalificacion (entity ValoracionCalificacion).
CREATE TABLE IF NOT EXISTS "tbValoracionCalificacion" (
    "IDValoracionCalificacion" integer NOT NULL,
    "IDCalificacionAnterior" varchar(25),
    "IDCalificacionNueva" varchar(25),
    "IDValoracion" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDValoracionCalificacion")
);

-- tbMaestroVariable (entity Variable).
CREATE TABLE IF NOT EXISTS "tbMaestroVariable" (
    "IDVariable" varchar(25) NOT NULL,
    "DescVariable" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDVariable")
);

-- The drawing level of an article's revision, which Calidad's ArticuloNivelRevision requires.
ALTER TABLE "tbArticuloNivelRevision" ADD COLUMN IF NOT EXISTS "NivelPlano" varchar(10);
-- Purchase delivery notes (077 AlbaranCompraCabecera, AlbaranCompraLinea), as 196's file declares
-- them, where no file before this one has: the receptions and ratings of their lines.
CREATE TABLE IF NOT EXISTS "tbAlbaranCompraCabecera" (
    "IDAlbaran" integer NOT NULL PRIMARY KEY,
    "NAlbaran" varchar(25),
    "IDContador" varchar(10),
    "FechaAlbaran" timestamp,
    "IDProveedor" varchar(25),
    "IDMoneda" varchar(10),
    "CambioA" double precision DEFAULT 1,
    "CambioB" double precision DEFAULT 1,
    "Estado" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbAlbaranCompraLinea" (
    "IDLineaAlbaran" integer NOT NULL PRIMARY KEY,
    "IDAlbaran" integer NOT NULL,
    "IDPedido" integer,
    "IDLineaPedido" integer,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDAlmacen" varchar(10),
    "IDUdMedida" varchar(10),
    "QServida" double precision DEFAULT 0,
    "Precio" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "UdValoracion" double precision DEFAULT 1,
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
-- The quality reception a purchase delivery line went to, the kind of line (a subcontracted
-- operation's is inspected by its operation's process plan) and the production order step it
-- serves.
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "IDRecepcion" integer;
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "TipoLineaAlbaran" integer DEFAULT 0;
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "IDOrdenRuta" integer;
-- The days a customer accepts a delivery early or late (the delivery rating).
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "MargenAdelanto" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "MargenRetraso" integer DEFAULT 0;
-- The structures of an article's component lines: the structure each belongs to and the article's
-- main one (077 Articulo.GetEstructurasMultiNivel).
ALTER TABLE "tbArticuloEstructura" ADD COLUMN IF NOT EXISTS "IDEstructura" varchar(10);
ALTER TABLE "tbArticuloEstructura" ADD COLUMN IF NOT EXISTS "Principal" boolean DEFAULT false;

-- The operations of the routes (077 Negocio's Operacion).
CREATE TABLE IF NOT EXISTS "tbMaestroOperacion" (
    "IDOperacion" varchar(10) NOT NULL PRIMARY KEY,
    "DescOperacion" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The criteria a purchase delivery line is rated by (its ratings, AlbaranCompraValoracion), with
-- the criterion's kind.
CREATE OR REPLACE VIEW "vNegCriteriosValoracionAlbaranCompra" AS
SELECT v."IDValoracion", v."IDLineaAlbaran", v."IDCriterio", c."DescCriterio", c."TipoCriterio", v."IDDemerito",
       v."Correcto", l."IDAlbaran", a."IDProveedor"
  FROM "tbAlbaranCompraValoracion" v
  JOIN "tbMaestroCriterioValoracion" c ON c."IDCriterio" = v."IDCriterio"
  LEFT JOIN "tbAlbaranCompraLinea" l ON l."IDLineaAlbaran" = v."IDLineaAlbaran"
  LEFT JOIN "tbAlbaranCompraCabecera" a ON a."IDAlbaran" = l."IDAlbaran";

-- The last calibration report of each instrument (its newest FechaCalibracion; of one day, the
-- latest report): UltimoInforme and UltimaFecha.
CREATE OR REPLACE VIEW "VfrmUltimaCalibracion" AS
SELECT DISTINCT ON (i."IDCalibracionEquipo") i."IDCalibracionEquipo", i."IDCalibracionInforme" AS "UltimoInforme",
       i."FechaCalibracion" AS "UltimaFecha"
  FROM "tbCalibracionInforme" i
 WHERE i."FechaCalibracion" IS NOT NULL
 ORDER BY i."IDCalibracionEquipo", i."FechaCalibracion" DESC, i."IDCalibracionInforme" DESC;

-- The inspection lines of a reception line (its plan's characteristics).
CREATE OR REPLACE VIEW "vCTLCIControlPautaRecepcion" AS
SELECT p.*, r."IDRecepcion", c."DescCaracteristica"
  FROM "tbRecepcionLineaPauta" p
  LEFT JOIN "tbRecepcionLinea" r ON r."IDLineaRecepcion" = p."IDLineaRecepcion"
  LEFT JOIN "tbMaestroCaracteristica" c ON c."IDCaracteristica" = p."IDCaracteristica";

-- The process-control lines of a production order's step.
CREATE OR REPLACE VIEW "vCTLCIControlPautaProceso" AS
SELECT p.*, c."DescCaracteristica"
  FROM "tbOrdenRutaPauta" p
  LEFT JOIN "tbMaestroCaracteristica" c ON c."IDCaracteristica" = p."IDCaracteristica";

-- The variables of a characteristic.
CREATE OR REPLACE VIEW "vFrmCaracteristicaVariable" AS
SELECT cv."IDCaracteristica", cv."IDVariable", v."DescVariable"
  FROM "tbCaracteristicaVariable" cv
  LEFT JOIN "tbMaestroVariable" v ON v."IDVariable" = cv."IDVariable";

-- The points of a procedure audit's line by type of check (quality 0, implementation 1), summed.
CREATE OR REPLACE VIEW "vfrmAuditoriaProcedimientoPuntos" AS
SELECT c."IDLineaAuditoria", c."TipoChequeo", SUM(COALESCE(c."Puntos", 0)) AS "SumaPuntos"
  FROM "tbAuditoriaProcedimientoChequeos" c
 GROUP BY c."IDLineaAuditoria", c."TipoChequeo";

-- Per supplier and reception date, the receptions (one row each) and the demerits of their lines.
CREATE OR REPLACE VIEW "vNegProveedorNumeroRecepciones" AS
SELECT r."IDProveedor", r."IDRecepcion", r."FechaRecepcion", r."FechaRecepcion" AS "FechaAlbaran"
  FROM "tbRecepcionCabecera" r;

CREATE OR REPLACE VIEW "vNegProveedorSumaDemerito" AS
SELECT r."IDProveedor", r."IDRecepcion", r."FechaRecepcion", r."FechaRecepcion" AS "FechaAlbaran",
       sum(coalesce(l."IDDemerito", 0)) AS "SumaDemerito"
  FROM "tbRecepcionCabecera" r
  JOIN "tbRecepcionLinea" l ON l."IDRecepcion" = r."IDRecepcion"
 GROUP BY r."IDProveedor", r."IDRecepcion", r."FechaRecepcion";
