-- 082 RH (Business.RH, Expertis.Business.RH): human resources. The RH companies and their sections,
-- the employee's contracts (RHOperarioContrato) with their states, Social Security types, causes of
-- leave, situations and history; leaves of absence (RHOperarioExcedencia); sick leaves (RHOperarioIT)
-- and their notices; the medical file and checks; training actions; surveys; the evaluation of the
-- employees (groupings, factor types, factors and values, copied per company) and the evaluation of
-- risks per section and trade (risk masters, templates and revisions); the reference work calendars;
-- the staff statistics per month (age ranges, disability and sex). Keys of lines are autonumeric
-- values (AdminData.GetAutoNumeric). Columns are those the business code reads and writes, plus the
-- descriptions. Same conventions as 10_maestros.sql (quoted names in their own case).

-- The employee as human resources sees it (174 General's Operario, 082's RHOperario): company,
-- section, trade and category of the active contract, situation, sex (enumSexo), birth date and
-- disability grade.
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(25);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDSeccion" varchar(25);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDOficio" varchar(10);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDCategoria" varchar(10);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDSituacion" varchar(25);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDSituacionDetalle" varchar(25);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Sexo" integer;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "FechaNacimiento" timestamp;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDDiscapacidad" varchar(25);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDEstadoCivil" varchar(25);

CREATE TABLE IF NOT EXISTS "tbMaestroOficio" (
    "IDOficio" varchar(10) NOT NULL PRIMARY KEY,
    "DescOficio" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMaestroCategoria" (
    "IDCategoria" varchar(10) NOT NULL PRIMARY KEY,
    "DescCategoria" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Companies of human resources (RHEmpresa): one is the head company (EmpresaMatriz), one takes the
-- employees whose contract ends (PredeterminadaBaja); EmpresaPadre, the company above it.
CREATE TABLE "tbRHEmpresa" (
    "IDEmpresa" varchar(25) NOT NULL,
    "DescEmpresa" varchar(300),
    "CIF" varchar(25),
    "EmpresaMatriz" boolean NOT NULL DEFAULT false,
    "EmpresaPadre" varchar(25),
    "PredeterminadaBaja" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEmpresa")
);

-- Sections of each company (RHSeccion); one takes the employees whose contract ends (PredeterminadaBaja).
CREATE TABLE "tbRHSeccion" (
    "IDEmpresa" varchar(25) NOT NULL,
    "IDSeccion" varchar(25) NOT NULL,
    "DescSeccion" varchar(300),
    "PredeterminadaBaja" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEmpresa", "IDSeccion")
);

-- Situations and detailed situations of an employee (RHSituacion, RHSituacionDetalle), of a kind
-- (Estado, enumBajaAlta: 0 leave, 1 hire); the default one of each kind is Predeterminado.
CREATE TABLE "tbRHSituacion" (
    "IDSituacion" varchar(25) NOT NULL,
    "DescSituacion" varchar(300),
    "Estado" integer NOT NULL DEFAULT 1,
    "Predeterminado" boolean NOT NULL DEFAULT false,
    "Candidato" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDSituacion")
);

CREATE TABLE "tbRHSituacionDetalle" (
    "IDSituacionDetalle" varchar(25) NOT NULL,
    "DescSituacionDetalle" varchar(300),
    "Estado" integer NOT NULL DEFAULT 1,
    "Predeterminado" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDSituacionDetalle")
);

-- States of a contract (RHEstadoContrato): Estado its kind (enumRHEstadoContrato: 0 ended, 1 in force),
-- Excedencia for the states of a leave of absence, one Predeterminado per kind; Sistema rows can't be deleted.
CREATE TABLE "tbRHEstadoContrato" (
    "IDEstado" varchar(25) NOT NULL,
    "DescEstado" varchar(300),
    "Estado" integer NOT NULL DEFAULT 1,
    "Excedencia" boolean NOT NULL DEFAULT false,
    "Predeterminado" boolean NOT NULL DEFAULT false,
    "Sistema" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEstado")
);

-- Social Security contract types (RHContratoSS).
CREATE TABLE "tbRHContratoSS" (
    "IDContratoSS" varchar(25) NOT NULL,
    "DescContratoSS" varchar(300),
    "RealDecreto" varchar(300),
    "Temporal" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDContratoSS")
);

-- Causes of a substitution (RHSustitucion); IT: it substitutes an employee on sick leave.
CREATE TABLE "tbRHSustitucion" (
    "IDSustitucion" varchar(25) NOT NULL,
    "DescSustitucion" varchar(300),
    "IT" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDSustitucion")
);

-- Types of leave of a contract.
CREATE TABLE "tbRHTipoBaja" (
    "IDTipoBaja" varchar(25) NOT NULL,
    "DescTipoBaja" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoBaja")
);

-- Causes of the end of a contract (RHCausaBaja): its type of leave and the situations the employee takes.
CREATE TABLE "tbRHCausaBaja" (
    "IDCausaBaja" varchar(25) NOT NULL,
    "DescCausaBaja" varchar(300),
    "IDTipoBaja" varchar(25),
    "IDSituacion" varchar(25),
    "IDSituacionDetalle" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCausaBaja")
);

-- Reasons of a leave of absence.
CREATE TABLE "tbRHExcedencia" (
    "IDExcedencia" varchar(25) NOT NULL,
    "DescExcedencia" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDExcedencia")
);

-- Disability grades; Estadistica: counted as disabled in the statistics.
CREATE TABLE "tbRHTipoDiscapacidad" (
    "IDDiscapacidad" varchar(25) NOT NULL,
    "DescDiscapacidad" varchar(300),
    "Estadistica" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDDiscapacidad")
);

-- Marital status (RHEstadoCivil).
CREATE TABLE "tbRHEstadoCivil" (
    "IDEstadoCivil" varchar(25) NOT NULL,
    "DescEstadoCivil" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEstadoCivil")
);

-- The contracts of the employees (RHOperarioContrato). IDEstado its state; Activo the employee's current
-- contract (one per employee); FechaIngreso the date the employee joined; FechaBaja, IDTipoBaja,
-- IDCausaBaja and TextoBaja the end of the contract; Sustitucion with IDOperarioSustituye and
-- IDSustitucion when it substitutes another employee; TramitadoSS once sent to the Social Security.
CREATE TABLE "tbRHOperarioContrato" (
    "IDOpContrato" integer NOT NULL,
    "IDOperario" varchar(10) NOT NULL,
    "IDEmpresa" varchar(25),
    "IDSeccion" varchar(25),
    "IDOficio" varchar(10),
    "IDCategoria" varchar(10),
    "DescCategoria" varchar(300),
    "Salario" numeric(23,8),
    "IDContratoSS" varchar(25),
    "IDEstado" varchar(25),
    "FechaInicio" timestamp,
    "FechaIngreso" timestamp,
    "FechaFin" timestamp,
    "FechaBaja" timestamp,
    "IDTipoBaja" varchar(25),
    "IDCausaBaja" varchar(25),
    "TextoBaja" varchar(1000),
    "Activo" boolean NOT NULL DEFAULT false,
    "Sustitucion" boolean NOT NULL DEFAULT false,
    "IDOperarioSustituye" varchar(10),
    "IDSustitucion" varchar(25),
    "IDSituacion" varchar(25),
    "IDSituacionDetalle" varchar(25),
    "TramitadoSS" boolean NOT NULL DEFAULT false,
    "Observaciones" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDOpContrato")
);

-- Notes of a contract (RHOperarioContratoAnotaciones).
CREATE TABLE "tbRHOperarioContratoAnotaciones" (
    "IdAnotacion" integer NOT NULL,
    "IdOpContrato" integer,
    "Fecha" timestamp,
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IdAnotacion")
);

-- History of a contract (RHOperarioHistorial): trade, category and salary from each date on.
CREATE TABLE "tbRHOperarioHistorial" (
    "IDHistorial" integer NOT NULL,
    "IDOpContrato" integer,
    "Fecha" timestamp,
    "IDOficio" varchar(10),
    "IDCategoria" varchar(10),
    "DescCategoria" varchar(300),
    "Salario" numeric(23,8),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDHistorial")
);

-- Leaves of absence (RHOperarioExcedencia), numbered per employee (NumExcedencia); Vigente while it lasts,
-- FechaFinReal when it ended; IDOperarioSustituto, who substitutes the employee meanwhile.
CREATE TABLE "tbRHOperarioExcedencia" (
    "IDOpExcedencia" integer NOT NULL,
    "IDOperario" varchar(10),
    "IDOpContrato" integer,
    "IDEmpresa" varchar(25),
    "IDExcedencia" varchar(25),
    "NumExcedencia" integer,
    "FechaInicio" timestamp,
    "FechaFinPrevista" timestamp,
    "FechaFinReal" timestamp,
    "Vigente" boolean NOT NULL DEFAULT false,
    "IDOperarioSustituto" varchar(10),
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDOpExcedencia")
);

-- Types of a sick leave (RHTipoIT): Tipo (enumRHTipoIT), Incidente for incidents, Color in the calendars.
CREATE TABLE "tbRHTipoIT" (
    "IDTipoIT" varchar(25) NOT NULL,
    "DescTipoIT" varchar(300),
    "Tipo" integer,
    "Incidente" boolean NOT NULL DEFAULT false,
    "Color" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoIT")
);

-- Types of the notices of a sick leave (RHTipoParte), of a kind Tipo (enumRHTipoParte: 0 leave, 1
-- confirmation, 2 return, 3 others).
CREATE TABLE "tbRHTipoParte" (
    "IDTipoParte" varchar(25) NOT NULL,
    "DescTipoParte" varchar(300),
    "Tipo" integer NOT NULL DEFAULT 0,
    "Color" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoParte")
);

-- Sick leaves (RHOperarioIT): open (Abierta) from FechaInicioIT until FechaFinIT with a return notice
-- type (IDTipoParte, AltaIT); Incidente for incidents; IDOperarioSustituto, who substitutes the employee.
CREATE TABLE "tbRHOperarioIT" (
    "IDOperarioIT" integer NOT NULL,
    "IDOperario" varchar(10),
    "IDEmpresa" varchar(25),
    "IDSeccion" varchar(25),
    "IDTipoIT" varchar(25),
    "FechaInicioIT" timestamp,
    "FechaFinIT" timestamp,
    "IDTipoParte" varchar(25),
    "Abierta" boolean NOT NULL DEFAULT false,
    "AltaIT" boolean NOT NULL DEFAULT false,
    "Incidente" boolean NOT NULL DEFAULT false,
    "IDOperarioSustituto" varchar(10),
    "EsSustituto" boolean NOT NULL DEFAULT false,
    "Observaciones" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDOperarioIT")
);

-- The notices of a sick leave (RHOperarioITDetalle): leave, confirmations, return.
CREATE TABLE "tbRHOperarioITDetalle" (
    "IDOperarioITDetalle" integer NOT NULL,
    "IDOperarioIT" integer,
    "FechaParte" timestamp,
    "IDTipoParte" varchar(25),
    "NumParte" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDOperarioITDetalle")
);

-- The medical file of an employee (RHFichaMedica), one per employee.
CREATE TABLE "tbRHFichaMedica" (
    "IDOperario" varchar(10) NOT NULL,
    "GrupoSanguineo" varchar(10),
    "Alergias" varchar(1000),
    "Observaciones" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDOperario")
);

-- Medical analyses (RHOperarioAnalisis).
CREATE TABLE "tbRHOperarioAnalisis" (
    "IDOperarioAnalisis" integer NOT NULL,
    "IDOperario" varchar(10),
    "Fecha" timestamp,
    "Resultado" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDOperarioAnalisis")
);

-- Types of medical check.
CREATE TABLE "tbRHTipoReconocimiento" (
    "IDTipoReconocimiento" varchar(25) NOT NULL,
    "DescTipoReconocimiento" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoReconocimiento")
);

-- Medical checks (RHOperarioReconocimiento); Confidencial ones go with the medical file.
CREATE TABLE "tbRHOperarioReconocimiento" (
    "IDOperarioReconocimiento" integer NOT NULL,
    "IDOperario" varchar(10),
    "IDEmpresa" varchar(25),
    "IDTipoReconocimiento" varchar(25),
    "Fecha" timestamp,
    "FechaProxima" timestamp,
    "Apto" boolean NOT NULL DEFAULT true,
    "Confidencial" boolean NOT NULL DEFAULT false,
    "Observaciones" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDOperarioReconocimiento")
);

-- Vaccines.
CREATE TABLE "tbRHVacuna" (
    "IDVacuna" varchar(25) NOT NULL,
    "DescVacuna" varchar(300),
    "Recuerdo" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDVacuna")
);

-- Vaccines given to an employee (RHOperarioVacuna).
CREATE TABLE "tbRHOperarioVacuna" (
    "IdOperarioVacuna" integer NOT NULL,
    "IDOperario" varchar(10),
    "IDVacuna" varchar(25),
    "Fecha" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IdOperarioVacuna")
);

-- Pathologies.
CREATE TABLE "tbRHPatologia" (
    "IDPatologia" varchar(25) NOT NULL,
    "DescPatologia" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPatologia")
);

-- Pathologies of an employee (RHOperarioPatologia).
CREATE TABLE "tbRHOperarioPatologia" (
    "IDOperarioPatologia" integer NOT NULL,
    "IDOperario" varchar(10),
    "IDPatologia" varchar(25),
    "Fecha" timestamp,
    "Observaciones" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDOperarioPatologia")
);

-- Medical tests.
CREATE TABLE "tbRHPrueba" (
    "IDPrueba" varchar(25) NOT NULL,
    "DescPrueba" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPrueba")
);

-- Medical tests of an employee (RHOperarioPrueba).
CREATE TABLE "tbRHOperarioPrueba" (
    "IDOperarioPrueba" integer NOT NULL,
    "IDOperario" varchar(10),
    "IDPrueba" varchar(25),
    "Fecha" timestamp,
    "Resultado" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDOperarioPrueba")
);

-- Sanctions of an employee (RHOperarioSancion), of a kind Tipo (enumRHTipoSancion).
CREATE TABLE "tbRHOperarioSancion" (
    "IdOperarioSancion" integer NOT NULL,
    "IDOperario" varchar(10),
    "IDEmpresa" varchar(25),
    "Tipo" integer,
    "Fecha" timestamp,
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IdOperarioSancion")
);

-- Follow-up notes of an employee (RHOperarioSeguimiento).
CREATE TABLE "tbRHOperarioSeguimiento" (
    "IdSeguimiento" integer NOT NULL,
    "IDOperario" varchar(10),
    "Tipo" integer,
    "Fecha" timestamp,
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IdSeguimiento")
);

-- Language levels (RHIdiomaNivel).
CREATE TABLE "tbRHIdiomaNivel" (
    "IDIdiomaNivel" varchar(25) NOT NULL,
    "DescNivelIdioma" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDIdiomaNivel")
);

-- Languages of an employee (RHOperarioIdioma).
CREATE TABLE "tbRHOperarioIdioma" (
    "IdOpIdioma" integer NOT NULL,
    "IDOperario" varchar(10),
    "IDIdioma" varchar(25),
    "IDIdiomaNivel" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IdOpIdioma")
);

-- Studies of an employee (RHOperarioEstudios); MayorNivel marks the highest one.
CREATE TABLE "tbRHOperarioEstudios" (
    "IdOpEstudio" integer NOT NULL,
    "IDOperario" varchar(10),
    "DescEstudio" varchar(300),
    "Centro" varchar(300),
    "FechaFin" timestamp,
    "MayorNivel" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IdOpEstudio")
);

-- Previous work experience of an employee (RHOperarioExperiencia).
CREATE TABLE "tbRHOperarioExperiencia" (
    "IdOpHistorial" integer NOT NULL,
    "IDOperario" varchar(10),
    "Empresa" varchar(300),
    "Puesto" varchar(300),
    "FechaDesde" timestamp,
    "FechaHasta" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IdOpHistorial")
);

-- Training of an employee outside the training actions (RHOperarioFormacionNR).
CREATE TABLE "tbRHOperarioFormacionNR" (
    "IdOpFormacion" integer NOT NULL,
    "IDOperario" varchar(10),
    "DescCurso" varchar(300),
    "Horas" numeric(23,8),
    "Fecha" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IdOpFormacion")
);

-- Contact people of an employee (RHOperarioPersonaContacto); Hijo with FechaNacHijo for children; one Predeterminada.
CREATE TABLE "tbRHOperarioPersonaContacto" (
    "IDPersona" integer NOT NULL,
    "IDOperario" varchar(10),
    "Nombre" varchar(300),
    "Telefono" varchar(50),
    "Hijo" boolean NOT NULL DEFAULT false,
    "FechaNacHijo" timestamp,
    "Predeterminada" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPersona")
);

-- Groups whose users see the employee file's tabs (RHRolSolapaOperario).
CREATE TABLE "tbRHRolSolapaOperario" (
    "IDGrupo" uuid NOT NULL,
    "TabPageCabecera" boolean NOT NULL DEFAULT false,
    "TabPageDiscapacidad" boolean NOT NULL DEFAULT false,
    "TabPagePersonaContacto" boolean NOT NULL DEFAULT false,
    "TabPagePerfil" boolean NOT NULL DEFAULT false,
    "TabPageFormacion" boolean NOT NULL DEFAULT false,
    "TabPageContratos" boolean NOT NULL DEFAULT false,
    "TabPageAbsentismo" boolean NOT NULL DEFAULT false,
    "TabPageReconocimientos" boolean NOT NULL DEFAULT false,
    "TabPageSeguimiento" boolean NOT NULL DEFAULT false,
    "TabPageSatisfaccion" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDGrupo")
);

-- Groups of training actions (RHGrupoFormacion).
CREATE TABLE "tbRHGrupoFormacion" (
    "IdGrupoFormacion" varchar(25) NOT NULL,
    "DescGrupoFormacion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IdGrupoFormacion")
);

-- Sources (RHFuente).
CREATE TABLE "tbRHFuente" (
    "IDFuente" varchar(25) NOT NULL,
    "DescFuente" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDFuente")
);

-- Training actions (RHAccionFormacion): planned (Previsto, the Prev columns) and done (Realizado, the Real
-- columns, costs); CodAccion from a counter, IdOrden its order within the group.
CREATE TABLE "tbRHAccionFormacion" (
    "IDAccion" integer NOT NULL,
    "CodAccion" varchar(25),
    "IDContador" varchar(10),
    "IdGrupoFormacion" varchar(25),
    "IdOrden" integer,
    "Año" integer,
    "DescAccion" varchar(300),
    "Objetivo" text,
    "IDModalidad" varchar(25),
    "IDNivel" varchar(25),
    "TipoOrigen" integer,
    "IDEmpresa" varchar(25),
    "Previsto" boolean NOT NULL DEFAULT false,
    "Realizado" boolean NOT NULL DEFAULT false,
    "PeriodoPrev" varchar(100),
    "HorasDuracionPrev" numeric(23,8),
    "CostePrev" numeric(23,8),
    "NumParticipantesPrev" integer,
    "Formador" varchar(300),
    "Lugar" varchar(300),
    "Horario" varchar(300),
    "CosteFormador" numeric(23,8),
    "CosteParticipantes" numeric(23,8),
    "CosteMateriales" numeric(23,8),
    "CosteDocumentacion" numeric(23,8),
    "CosteFuncionamiento" numeric(23,8),
    "CosteOtros" numeric(23,8),
    "CosteTotal" numeric(23,8),
    "FechaInicioReal" timestamp,
    "FechaFinReal" timestamp,
    "Satisfaccion" numeric(23,8),
    "Eficacia" numeric(23,8),
    "HorasDuracionReal" numeric(23,8),
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAccion")
);

-- Participants of a training action.
CREATE TABLE "tbRHAccionFormacionParticipante" (
    "IDAccion" integer NOT NULL,
    "IDOperario" varchar(10) NOT NULL,
    "Asistencia" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAccion", "IDOperario")
);

-- Surveys (RHEncuesta) of a type (IDTipoEncuesta, enumRHTipoEncuesta) to an employee, a training action, a
-- customer, a supplier or a CRM company; Estado (enumRHEstadoEncuesta) while answered and once answered.
CREATE TABLE "tbRHEncuesta" (
    "IDEncuesta" integer NOT NULL,
    "IDTipoEncuesta" varchar(25),
    "Fecha" timestamp,
    "IDOperario" varchar(10),
    "IDEmpresa" varchar(25),
    "IDSeccion" varchar(25),
    "IDAccion" integer,
    "IDCliente" varchar(25),
    "IDProveedor" varchar(25),
    "Objetivo" varchar(1000),
    "Anonima" boolean NOT NULL DEFAULT false,
    "Estado" integer NOT NULL DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEncuesta")
);

-- Dimensions of a survey type (RHEncuestaDimension); the main one of each type is Principal.
CREATE TABLE "tbRHEncuestaDimension" (
    "IDDimension" varchar(25) NOT NULL,
    "DescDimension" varchar(300),
    "IDTipoEncuesta" varchar(25),
    "Principal" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDDimension")
);

-- Questions of a dimension (RHEncuestaPregunta).
CREATE TABLE "tbRHEncuestaPregunta" (
    "IDPregunta" integer NOT NULL,
    "IDDimension" varchar(25),
    "DescPregunta" varchar(1000),
    "Orden" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPregunta")
);

-- Results a question can be answered with (RHEncuestaResultado), each with its Valoracion.
CREATE TABLE "tbRHEncuestaResultado" (
    "IDResultado" varchar(25) NOT NULL,
    "DescResultado" varchar(300),
    "Valoracion" numeric(23,8),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDResultado")
);

-- Answers of a survey (RHEncuestaRespuestas): one per question, its result and valuation.
CREATE TABLE "tbRHEncuestaRespuestas" (
    "IdEncuestaRespuesta" integer NOT NULL,
    "IDEncuesta" integer,
    "IDDimension" varchar(25),
    "IDPregunta" integer,
    "IDResultado" varchar(25),
    "Valoracion" numeric(23,8),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IdEncuestaRespuesta")
);

-- Evaluation of the employees: groupings (RHEvalAgrup), of up to 5 characters, in order.
CREATE TABLE "tbRHEvalAgrup" (
    "IDEvalAgrup" varchar(5) NOT NULL,
    "DescEvalAgrup" varchar(300),
    "Orden" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEvalAgrup")
);

-- Groupings used by a company (RHEvalAgrupEmpresa).
CREATE TABLE "tbRHEvalAgrupEmpresa" (
    "IDEmpresa" varchar(25) NOT NULL,
    "IDEvalAgrup" varchar(5) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEmpresa", "IDEvalAgrup")
);

-- Factor types of a grouping (RHEvalTipoFactor).
CREATE TABLE "tbRHEvalTipoFactor" (
    "IDTipoFactor" varchar(25) NOT NULL,
    "DescTipoFactor" varchar(300),
    "IDEvalAgrup" varchar(5),
    "Orden" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoFactor")
);

-- Factor types used by a company (RHEvalTipoFactorEmpresa).
CREATE TABLE "tbRHEvalTipoFactorEmpresa" (
    "IDEmpresa" varchar(25) NOT NULL,
    "IDTipoFactor" varchar(25) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEmpresa", "IDTipoFactor")
);

-- Factors of a factor type (RHEvalFactor); EnGrafico: drawn in the evaluation chart.
CREATE TABLE "tbRHEvalFactor" (
    "IDFactor" varchar(25) NOT NULL,
    "DescFactor" varchar(300),
    "IDTipoFactor" varchar(25),
    "Orden" integer,
    "EnGrafico" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDFactor")
);

-- Factors used by a company (RHEvalFactorEmpresa); Maximo, the top mark of the factor in the chart.
CREATE TABLE "tbRHEvalFactorEmpresa" (
    "IDEmpresa" varchar(25) NOT NULL,
    "IDFactor" varchar(25) NOT NULL,
    "Maximo" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEmpresa", "IDFactor")
);

-- Values a factor can be marked with (RHEvalValor), in order; Factor, the mark it gives.
CREATE TABLE "tbRHEvalValor" (
    "IDValor" integer NOT NULL,
    "IDFactor" varchar(25),
    "DescValor" varchar(300),
    "Orden" integer,
    "Factor" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDValor")
);

-- Values used by a company (RHEvalValorEmpresa).
CREATE TABLE "tbRHEvalValorEmpresa" (
    "IDEmpresa" varchar(25) NOT NULL,
    "IDValor" integer NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEmpresa", "IDValor")
);

-- The lowest mark a trade needs in a company per factor (RHEvalOficioEmpresa).
CREATE TABLE "tbRHEvalOficioEmpresa" (
    "IDEmpresa" varchar(25) NOT NULL,
    "IDOficio" varchar(10) NOT NULL,
    "IDFactor" varchar(25) NOT NULL,
    "Minimo" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEmpresa", "IDOficio", "IDFactor")
);

-- Evaluations of an employee (RHEvalOperario), numbered per employee (NEvaluacion).
CREATE TABLE "tbRHEvalOperario" (
    "IDEvaluacion" integer NOT NULL,
    "NEvaluacion" integer,
    "IDOperario" varchar(10),
    "IDEmpresa" varchar(25),
    "IDSeccion" varchar(25),
    "IDResponsable" varchar(10),
    "Fecha" timestamp,
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEvaluacion")
);

-- The lines of an evaluation (RHEvalOperarioLinea): one per value of the company; Marca when given.
CREATE TABLE "tbRHEvalOperarioLinea" (
    "IDEvaluacion" integer NOT NULL,
    "IDValor" integer NOT NULL,
    "Marca" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEvaluacion", "IDValor")
);

-- Objectives set in an evaluation (RHEvalOperarioObjetivo).
CREATE TABLE "tbRHEvalOperarioObjetivo" (
    "IDEvalOperarioObjetivo" integer NOT NULL,
    "IDEvaluacion" integer,
    "IDObjetivo" varchar(25),
    "FechaObjetivo" timestamp,
    "Cumplido" boolean NOT NULL DEFAULT false,
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEvalOperarioObjetivo")
);

-- Risks (RHRiesgo); Columna, its slot (1 to 50) in the map of risks.
CREATE TABLE "tbRHRiesgo" (
    "IDRiesgo" varchar(25) NOT NULL,
    "DescRiesgo" varchar(300),
    "Columna" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDRiesgo")
);

-- Corrective actions (RHRiesgoAccionCorrectora).
CREATE TABLE "tbRHRiesgoAccionCorrectora" (
    "IDAccion" varchar(25) NOT NULL,
    "DescAccion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAccion")
);

-- Consequences of a risk (RHRiesgoConsecuencia).
CREATE TABLE "tbRHRiesgoConsecuencia" (
    "IDConsecuencia" varchar(25) NOT NULL,
    "DescConsecuencia" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDConsecuencia")
);

-- Evaluations of a risk (RHRiesgoEvaluacion), with their level.
CREATE TABLE "tbRHRiesgoEvaluacion" (
    "IDEvaluacion" varchar(25) NOT NULL,
    "DescEvaluacion" varchar(300),
    "NivelEvaluacion" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEvaluacion")
);

-- Probabilities of a risk (RHRiesgoProbabilidad).
CREATE TABLE "tbRHRiesgoProbabilidad" (
    "IDProbabilidad" varchar(25) NOT NULL,
    "DescProbabilidad" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDProbabilidad")
);

-- The evaluation each probability and consequence give (RHRiesgoValoracion).
CREATE TABLE "tbRHRiesgoValoracion" (
    "IDConsecuencia" varchar(25) NOT NULL,
    "IDProbabilidad" varchar(25) NOT NULL,
    "IDEvaluacion" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDConsecuencia", "IDProbabilidad")
);

-- The trades of a section (RHSeccionOficio): Evaluado once its risks are evaluated, IDEvalRevUltima its
-- last revision; a template (IDPlantilla) to start from.
CREATE TABLE "tbRHSeccionOficio" (
    "IDEmpresa" varchar(25) NOT NULL,
    "IDSeccion" varchar(25) NOT NULL,
    "IDOficio" varchar(10) NOT NULL,
    "Evaluado" boolean NOT NULL DEFAULT false,
    "IDEvalRevUltima" integer,
    "IDPlantilla" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEmpresa", "IDSeccion", "IDOficio")
);

-- Revisions of the risk evaluation of a section and trade (RHEvaluacionOficioRevision), numbered (NumRev);
-- Estado (enumModificable) locked once approved (FechaAprobacion).
CREATE TABLE "tbRHEvaluacionOficioRevision" (
    "IDEvaluacionRev" integer NOT NULL,
    "IDEmpresa" varchar(25),
    "IDSeccion" varchar(25),
    "IDOficio" varchar(10),
    "NumRev" integer,
    "FechaRevision" timestamp,
    "FechaAprobacion" timestamp,
    "Estado" integer NOT NULL DEFAULT 0,
    "IDOperarioAutor" varchar(10),
    "DescRev" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEvaluacionRev")
);

-- The risks of a revision (RHEvaluacionOficioDetalle) with their evaluation and corrective action.
CREATE TABLE "tbRHEvaluacionOficioDetalle" (
    "IDEvaluacionDetalle" integer NOT NULL,
    "IDEvaluacionRev" integer,
    "IDRiesgo" varchar(25),
    "Descripcion" varchar(1000),
    "IDProbabilidad" varchar(25),
    "IDConsecuencia" varchar(25),
    "IDEvaluacion" varchar(25),
    "NivelEvaluacion" integer,
    "IDAccion" varchar(25),
    "DescAccion" varchar(1000),
    "IDPlantillaDetalle" integer,
    "FechaPrevista" timestamp,
    "FechaReal" timestamp,
    "TipoRevision" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEvaluacionDetalle")
);

-- Templates of risk evaluations (RHPlantillaCabecera) and their last revision.
CREATE TABLE "tbRHPlantillaCabecera" (
    "IDPlantilla" varchar(25) NOT NULL,
    "DescPlantilla" varchar(300),
    "Texto" text,
    "FechaCreacion" timestamp,
    "Activo" boolean NOT NULL DEFAULT true,
    "IDPlantillaRevUlt" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPlantilla")
);

-- Revisions of a template (RHPlantillaRevision).
CREATE TABLE "tbRHPlantillaRevision" (
    "IDPlantillaRev" integer NOT NULL,
    "IDPlantilla" varchar(25),
    "NumRev" integer,
    "FechaRevision" timestamp,
    "IDOperarioAutor" varchar(10),
    "DescRev" varchar(300),
    "GenerarRevision" boolean NOT NULL DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPlantillaRev")
);

-- The risks of a template revision (RHPlantillaDetalle); IDPlantDetOriginal, the line it comes from.
CREATE TABLE "tbRHPlantillaDetalle" (
    "IDPlantillaDetalle" integer NOT NULL,
    "IDPlantillaRev" integer,
    "IDPlantDetOriginal" integer,
    "IDRiesgo" varchar(25),
    "Descripcion" varchar(1000),
    "IDProbabilidad" varchar(25),
    "IDConsecuencia" varchar(25),
    "IDEvaluacion" varchar(25),
    "NivelEvaluacion" integer,
    "IDAccion" varchar(25),
    "DescAccion" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPlantillaDetalle")
);

-- Age ranges of the statistics (RHRangoEdad); an empty bound leaves that side open.
CREATE TABLE "tbRHRangoEdad" (
    "IdRango" varchar(25) NOT NULL,
    "DescRango" varchar(300),
    "EdadMinima" integer,
    "EdadMaxima" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IdRango")
);

-- Contracts in force per company, month and age range (RHEmpresaRangoEdad).
CREATE TABLE "tbRHEmpresaRangoEdad" (
    "IDEmpresa" varchar(25) NOT NULL,
    "Año" integer NOT NULL,
    "Mes" integer NOT NULL,
    "IdRangoEdad" varchar(25) NOT NULL,
    "NumContratos" integer,
    "FechaHoraCalculo" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEmpresa", "Año", "Mes", "IdRangoEdad")
);

-- Men and women with a contract in force per company, month and disability (RHEmpresaDiscapacidadSexo).
CREATE TABLE "tbRHEmpresaDiscapacidadSexo" (
    "IDEmpresa" varchar(25) NOT NULL,
    "Año" integer NOT NULL,
    "Mes" integer NOT NULL,
    "IDDiscapacidad" varchar(25) NOT NULL,
    "NumHombres" integer,
    "NumMujeres" integer,
    "FechaHoraCalculo" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEmpresa", "Año", "Mes", "IDDiscapacidad")
);

-- Reference work calendars (CalendarioReferencia), their official hours per year
-- (CalendarioReferenciaAno) and days (CalendarioReferenciaDetalle: TipoDia, the shift IDTipoTurno).
CREATE TABLE "tbMaestroCalendarioReferencia" (
    "IDCalendario" varchar(25) NOT NULL,
    "DescCalendario" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCalendario")
);

CREATE TABLE "tbMaestroCalendarioReferenciaAño" (
    "IDCalendario" varchar(25) NOT NULL,
    "Año" integer NOT NULL,
    "HorasOficiales" numeric(23,8),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCalendario", "Año")
);

CREATE TABLE "tbMaestroCalendarioReferenciaDetalle" (
    "IDCalendario" varchar(25) NOT NULL,
    "Fecha" timestamp NOT NULL,
    "TipoDia" integer,
    "IDTipoTurno" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCalendario", "Fecha")
);

-- The company's official calendar the reference calendars copy (sp_RHCopiarCalendarioEmpresa).
CREATE TABLE IF NOT EXISTS "tbCalendarioEmpresa" (
    "Fecha" timestamp NOT NULL PRIMARY KEY,
    "TipoDia" integer,
    "IDTipoTurno" varchar(10)
);

-- The state of each contract with its kind (RHOperarioContrato.GetContratoOperario).
CREATE OR REPLACE VIEW "vNegRHContratosOperario" AS
    SELECT c."IDOpContrato", c."IDOperario", c."IDEmpresa", c."IDSeccion", c."IDEstado", e."DescEstado", e."Estado",
           e."Excedencia", c."Activo", c."FechaInicio", c."FechaIngreso", c."FechaBaja"
      FROM "tbRHOperarioContrato" c LEFT JOIN "tbRHEstadoContrato" e ON e."IDEstado" = c."IDEstado";

-- What an employee's current (Activo) contract says (RHOperarioContrato.GetContratoOperarioInfo): its
-- state's kind, company and section; Excedencia when its state is one of a leave of absence, with the
-- leave in force (Vigente), its dates and substitute; ITAbierta, the open sick leave (0 when none) with
-- its dates and substitute; Sustitucion when the contract substitutes someone.
CREATE OR REPLACE VIEW "vNegRHContratoInfo" AS
    SELECT c."IDOperario", c."IDOpContrato", coalesce(e."Estado", 0) AS "Estado", c."IDEmpresa", c."IDSeccion", s."DescSeccion",
           coalesce(e."Excedencia", false) AS "Excedencia", x."IDOperarioSustituto" AS "OperarioSustitutoExcedencia",
           x."FechaInicio" AS "FechaInicioExcedencia", x."FechaFinReal" AS "FechaFinExcedencia",
           coalesce(x."Vigente", false) AS "Vigente",
           coalesce(i."IDOperarioIT", 0) AS "ITAbierta", i."IDOperarioSustituto" AS "OperarioSustitutoIT",
           i."FechaInicioIT", i."FechaFinIT", c."Sustitucion"
      FROM "tbRHOperarioContrato" c
      LEFT JOIN "tbRHEstadoContrato" e ON e."IDEstado" = c."IDEstado"
      LEFT JOIN "tbRHSeccion" s ON s."IDEmpresa" = c."IDEmpresa" AND s."IDSeccion" = c."IDSeccion"
      LEFT JOIN LATERAL (SELECT * FROM "tbRHOperarioExcedencia" ox WHERE ox."IDOpContrato" = c."IDOpContrato"
                          ORDER BY ox."Vigente" DESC, ox."FechaInicio" DESC LIMIT 1) x ON true
      LEFT JOIN LATERAL (SELECT * FROM "tbRHOperarioIT" oi WHERE oi."IDOperario" = c."IDOperario" AND oi."Abierta"
                          ORDER BY oi."FechaInicioIT" DESC LIMIT 1) i ON true
     WHERE c."Activo";

-- Contracts that substitute someone, with their state's kind (ProcesoGeneracionContrato.ValidaSustitucion).
CREATE OR REPLACE VIEW "vNegRHEstadosContratosSustitutos" AS
    SELECT c."IDOpContrato", c."IDOperario", c."IDOperarioSustituye", c."IDSustitucion", c."IDEstado", e."Estado", c."Activo"
      FROM "tbRHOperarioContrato" c JOIN "tbRHEstadoContrato" e ON e."IDEstado" = c."IDEstado"
     WHERE c."IDOperarioSustituye" IS NOT NULL;

-- Sick leaves with the employee and type.
CREATE OR REPLACE VIEW "vRHOperarioIT" AS
    SELECT i."IDOperarioIT", i."IDOperario", o."DescOperario", i."IDEmpresa", i."IDSeccion", i."IDTipoIT", t."DescTipoIT",
           i."FechaInicioIT", i."FechaFinIT", i."IDTipoParte", i."Abierta", i."Incidente", i."IDOperarioSustituto"
      FROM "tbRHOperarioIT" i
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = i."IDOperario"
      LEFT JOIN "tbRHTipoIT" t ON t."IDTipoIT" = i."IDTipoIT";

-- The sick leaves of the employee a contract substitutes (RHOperarioContrato.CambioIDSustitucion).
CREATE OR REPLACE VIEW "vITsOperarioSustituyeContrato" AS
    SELECT i."IDOperarioIT", i."IDOperario", i."FechaInicioIT", i."FechaFinIT", i."Abierta", i."Incidente"
      FROM "tbRHOperarioIT" i;

-- Whether an employee is on an open sick leave (IT) or on a leave of absence in force (Excedencia)
-- (ProcesoGeneracionContrato.TratarSustitucion).
CREATE OR REPLACE VIEW "vRHOperariosSustitutos" AS
    SELECT o."IDOperario",
           EXISTS (SELECT 1 FROM "tbRHOperarioIT" i WHERE i."IDOperario" = o."IDOperario" AND i."Abierta") AS "IT",
           EXISTS (SELECT 1 FROM "tbRHOperarioExcedencia" x WHERE x."IDOperario" = o."IDOperario" AND x."Vigente") AS "Excedencia"
      FROM "tbMaestroOperario" o;

-- The employee a contract substitutes, as the contract shows him (RHOperarioContrato.CambioIDOperarioSustituye).
CREATE OR REPLACE VIEW "vRHOperarioSustituido" AS
    SELECT o."IDOperario", o."DescOperario", s."DescSituacion" || coalesce(' - ' || sd."DescSituacionDetalle", '') AS "InfoTrabajador",
           e."DescEmpresa", cat."DescCategoria"
      FROM "tbMaestroOperario" o
      LEFT JOIN "tbRHSituacion" s ON s."IDSituacion" = o."IDSituacion"
      LEFT JOIN "tbRHSituacionDetalle" sd ON sd."IDSituacionDetalle" = o."IDSituacionDetalle"
      LEFT JOIN "tbRHEmpresa" e ON e."IDEmpresa" = o."IDEmpresa"
      LEFT JOIN "tbMaestroCategoria" cat ON cat."IDCategoria" = o."IDCategoria";

-- The causes of leave with their situations (ProcesoGeneracionContrato.GetSituacionesBaja).
CREATE OR REPLACE VIEW "vNegRHCausaBaja" AS
    SELECT c."IDCausaBaja", c."DescCausaBaja", c."IDTipoBaja", c."IDSituacion", c."IDSituacionDetalle"
      FROM "tbRHCausaBaja" c;

-- The numbered leaves of absence of each employee (RHOperarioExcedencia.CambioIDOperario takes the
-- highest number and adds one).
CREATE OR REPLACE VIEW "vRHTotalExcedenciasOperario" AS
    SELECT x."IDOperario", x."IDOpExcedencia", x."IDOpContrato", x."NumExcedencia", x."Vigente"
      FROM "tbRHOperarioExcedencia" x
     WHERE x."NumExcedencia" IS NOT NULL;

-- Contracts with the employee's sex, birth date and disability (RHOperarioContrato.GetContratosVigentes).
CREATE OR REPLACE VIEW "vNegContratos" AS
    SELECT c."IDOpContrato", c."IDOperario", o."DescOperario", c."IDEmpresa", c."IDSeccion", c."IDEstado", c."Activo",
           c."FechaInicio", c."FechaBaja", o."Sexo", o."FechaNacimiento", o."IDDiscapacidad", d."Estadistica"
      FROM "tbRHOperarioContrato" c
      JOIN "tbMaestroOperario" o ON o."IDOperario" = c."IDOperario"
      LEFT JOIN "tbRHTipoDiscapacidad" d ON d."IDDiscapacidad" = o."IDDiscapacidad";

-- Every company with every disability grade (RHEmpresaDiscapacidadSexo.ContratosEmpresaDiscapacidad).
CREATE OR REPLACE VIEW "vNegEmpDiscSexo" AS
    SELECT e."IDEmpresa", e."DescEmpresa", d."IDDiscapacidad", d."DescDiscapacidad"
      FROM "tbRHEmpresa" e CROSS JOIN "tbRHTipoDiscapacidad" d;

-- The tripartite table per company; its counts are worked out by RHOperarioContrato.GetCuadroTripatito.
CREATE OR REPLACE VIEW "vCIRHCuadroTripartito" AS
    SELECT e."IDEmpresa", e."DescEmpresa", 0::double precision AS "NumOperarios", 0::double precision AS "NumMinusvalidos",
           0::double precision AS "NumMujeresNoMinus", 0::double precision AS "NumHombresMayores45NoMinus",
           0::double precision AS "PorcentajeDesfavorecidos"
      FROM "tbRHEmpresa" e;

-- Sick leaves per employee for the monthly statistics (RHOperarioIT.GetITsMensuales): FechaBaja the
-- start, FechaAlta the end; the employee's company, section and disability.
CREATE OR REPLACE VIEW "vCIRHITMensual" AS
    SELECT i."IDOperarioIT", i."IDOperario", o."DescOperario", i."IDEmpresa", i."IDSeccion", i."IDTipoIT", t."DescTipoIT",
           t."Tipo", i."FechaInicioIT" AS "FechaBaja", i."FechaFinIT" AS "FechaAlta", i."Abierta", i."Incidente",
           o."Sexo", o."IDDiscapacidad", d."Estadistica"
      FROM "tbRHOperarioIT" i
      JOIN "tbMaestroOperario" o ON o."IDOperario" = i."IDOperario"
      LEFT JOIN "tbRHTipoIT" t ON t."IDTipoIT" = i."IDTipoIT"
      LEFT JOIN "tbRHTipoDiscapacidad" d ON d."IDDiscapacidad" = o."IDDiscapacidad";

-- The leave notices of the sick leaves (RHOperarioIT.GetPartesITs): FechaBaja the notice's date,
-- FechaAlta the leave's end.
CREATE OR REPLACE VIEW "vCIRHMntoPartes" AS
    SELECT p."IDOperarioITDetalle", i."IDOperarioIT", i."IDOperario", o."DescOperario", i."IDEmpresa", i."IDSeccion",
           i."IDTipoIT", t."DescTipoIT", t."Tipo", p."IDTipoParte", tp."DescTipoParte", p."NumParte",
           p."FechaParte" AS "FechaBaja", i."FechaFinIT" AS "FechaAlta", i."Abierta", i."Incidente", o."Sexo",
           o."IDDiscapacidad", d."Estadistica"
      FROM "tbRHOperarioITDetalle" p
      JOIN "tbRHOperarioIT" i ON i."IDOperarioIT" = p."IDOperarioIT"
      JOIN "tbMaestroOperario" o ON o."IDOperario" = i."IDOperario"
      LEFT JOIN "tbRHTipoIT" t ON t."IDTipoIT" = i."IDTipoIT"
      LEFT JOIN "tbRHTipoParte" tp ON tp."IDTipoParte" = p."IDTipoParte"
      LEFT JOIN "tbRHTipoDiscapacidad" d ON d."IDDiscapacidad" = o."IDDiscapacidad"
     WHERE tp."Tipo" = 0;

-- The evaluation each probability and consequence give, with its level (RHEvaluacionOficioDetalle,
-- RHPlantillaDetalle).
CREATE OR REPLACE VIEW "vNegRHEvalOficioDet" AS
    SELECT v."IDProbabilidad", v."IDConsecuencia", v."IDEvaluacion", e."DescEvaluacion", e."NivelEvaluacion"
      FROM "tbRHRiesgoValoracion" v LEFT JOIN "tbRHRiesgoEvaluacion" e ON e."IDEvaluacion" = v."IDEvaluacion";
CREATE OR REPLACE VIEW "vNegRHPlantillaDetalle" AS
    SELECT v."IDProbabilidad", v."IDConsecuencia", v."IDEvaluacion", e."DescEvaluacion", e."NivelEvaluacion"
      FROM "tbRHRiesgoValoracion" v LEFT JOIN "tbRHRiesgoEvaluacion" e ON e."IDEvaluacion" = v."IDEvaluacion";

-- The trades of the sections for the map of risks (RHSeccionOficio.GetMapaDeRiesgo) ...
CREATE OR REPLACE VIEW "vCIRHMapaRiesgos" AS
    SELECT so."IDEmpresa", e."DescEmpresa", so."IDSeccion", s."DescSeccion", so."IDOficio", f."DescOficio", so."Evaluado",
           so."IDEvalRevUltima", r."FechaRevision", r."NumRev"
      FROM "tbRHSeccionOficio" so
      LEFT JOIN "tbRHEvaluacionOficioRevision" r ON r."IDEvaluacionRev" = so."IDEvalRevUltima"
      LEFT JOIN "tbRHEmpresa" e ON e."IDEmpresa" = so."IDEmpresa"
      LEFT JOIN "tbRHSeccion" s ON s."IDEmpresa" = so."IDEmpresa" AND s."IDSeccion" = so."IDSeccion"
      LEFT JOIN "tbMaestroOficio" f ON f."IDOficio" = so."IDOficio";

-- ... and their risks in the last revision, each in its slot R01..R50 (the risk's Columna).
CREATE OR REPLACE VIEW "vCIRHMapaDeRiesgos" AS
    SELECT so."IDEmpresa", so."IDSeccion", so."IDOficio", d."IDRiesgo",
           max(CASE WHEN r."Columna" = 1 THEN r."DescRiesgo" END) AS "R01",
           max(CASE WHEN r."Columna" = 2 THEN r."DescRiesgo" END) AS "R02",
           max(CASE WHEN r."Columna" = 3 THEN r."DescRiesgo" END) AS "R03",
           max(CASE WHEN r."Columna" = 4 THEN r."DescRiesgo" END) AS "R04",
           max(CASE WHEN r."Columna" = 5 THEN r."DescRiesgo" END) AS "R05",
           max(CASE WHEN r."Columna" = 6 THEN r."DescRiesgo" END) AS "R06",
           max(CASE WHEN r."Columna" = 7 THEN r."DescRiesgo" END) AS "R07",
           max(CASE WHEN r."Columna" = 8 THEN r."DescRiesgo" END) AS "R08",
           max(CASE WHEN r."Columna" = 9 THEN r."DescRiesgo" END) AS "R09",
           max(CASE WHEN r."Columna" = 10 THEN r."DescRiesgo" END) AS "R10",
           max(CASE WHEN r."Columna" = 11 THEN r."DescRiesgo" END) AS "R11",
           max(CASE WHEN r."Columna" = 12 THEN r."DescRiesgo" END) AS "R12",
           max(CASE WHEN r."Columna" = 13 THEN r."DescRiesgo" END) AS "R13",
           max(CASE WHEN r."Columna" = 14 THEN r."DescRiesgo" END) AS "R14",
           max(CASE WHEN r."Columna" = 15 THEN r."DescRiesgo" END) AS "R15",
           max(CASE WHEN r."Columna" = 16 THEN r."DescRiesgo" END) AS "R16",
           max(CASE WHEN r."Columna" = 17 THEN r."DescRiesgo" END) AS "R17",
           max(CASE WHEN r."Columna" = 18 THEN r."DescRiesgo" END) AS "R18",
           max(CASE WHEN r."Columna" = 19 THEN r."DescRiesgo" END) AS "R19",
           max(CASE WHEN r."Columna" = 20 THEN r."DescRiesgo" END) AS "R20",
           max(CASE WHEN r."Columna" = 21 THEN r."DescRiesgo" END) AS "R21",
           max(CASE WHEN r."Columna" = 22 THEN r."DescRiesgo" END) AS "R22",
           max(CASE WHEN r."Columna" = 23 THEN r."DescRiesgo" END) AS "R23",
           max(CASE WHEN r."Columna" = 24 THEN r."DescRiesgo" END) AS "R24",
           max(CASE WHEN r."Columna" = 25 THEN r."DescRiesgo" END) AS "R25",
           max(CASE WHEN r."Columna" = 26 THEN r."DescRiesgo" END) AS "R26",
           max(CASE WHEN r."Columna" = 27 THEN r."DescRiesgo" END) AS "R27",
           max(CASE WHEN r."Columna" = 28 THEN r."DescRiesgo" END) AS "R28",
           max(CASE WHEN r."Columna" = 29 THEN r."DescRiesgo" END) AS "R29",
           max(CASE WHEN r."Columna" = 30 THEN r."DescRiesgo" END) AS "R30",
           max(CASE WHEN r."Columna" = 31 THEN r."DescRiesgo" END) AS "R31",
           max(CASE WHEN r."Columna" = 32 THEN r."DescRiesgo" END) AS "R32",
           max(CASE WHEN r."Columna" = 33 THEN r."DescRiesgo" END) AS "R33",
           max(CASE WHEN r."Columna" = 34 THEN r."DescRiesgo" END) AS "R34",
           max(CASE WHEN r."Columna" = 35 THEN r."DescRiesgo" END) AS "R35",
           max(CASE WHEN r."Columna" = 36 THEN r."DescRiesgo" END) AS "R36",
           max(CASE WHEN r."Columna" = 37 THEN r."DescRiesgo" END) AS "R37",
           max(CASE WHEN r."Columna" = 38 THEN r."DescRiesgo" END) AS "R38",
           max(CASE WHEN r."Columna" = 39 THEN r."DescRiesgo" END) AS "R39",
           max(CASE WHEN r."Columna" = 40 THEN r."DescRiesgo" END) AS "R40",
           max(CASE WHEN r."Columna" = 41 THEN r."DescRiesgo" END) AS "R41",
           max(CASE WHEN r."Columna" = 42 THEN r."DescRiesgo" END) AS "R42",
           max(CASE WHEN r."Columna" = 43 THEN r."DescRiesgo" END) AS "R43",
           max(CASE WHEN r."Columna" = 44 THEN r."DescRiesgo" END) AS "R44",
           max(CASE WHEN r."Columna" = 45 THEN r."DescRiesgo" END) AS "R45",
           max(CASE WHEN r."Columna" = 46 THEN r."DescRiesgo" END) AS "R46",
           max(CASE WHEN r."Columna" = 47 THEN r."DescRiesgo" END) AS "R47",
           max(CASE WHEN r."Columna" = 48 THEN r."DescRiesgo" END) AS "R48",
           max(CASE WHEN r."Columna" = 49 THEN r."DescRiesgo" END) AS "R49",
           max(CASE WHEN r."Columna" = 50 THEN r."DescRiesgo" END) AS "R50"
      FROM "tbRHSeccionOficio" so
      JOIN "tbRHEvaluacionOficioDetalle" d ON d."IDEvaluacionRev" = so."IDEvalRevUltima"
      JOIN "tbRHRiesgo" r ON r."IDRiesgo" = d."IDRiesgo"
     GROUP BY so."IDEmpresa", so."IDSeccion", so."IDOficio", d."IDRiesgo";

-- The dimensions of the survey type of each survey (RHEncuestaRespuestas.TratarEstadoEncuesta).
CREATE OR REPLACE VIEW "vMntoRHOperarioEncuestaDimensiones" AS
    SELECT e."IDEncuesta", e."IDTipoEncuesta", d."IDDimension", d."DescDimension", d."Principal"
      FROM "tbRHEncuesta" e JOIN "tbRHEncuestaDimension" d ON d."IDTipoEncuesta" = e."IDTipoEncuesta";

-- The answers of each survey with its type (RHEncuestaRespuestas.TratarEstadoEncuesta).
CREATE OR REPLACE VIEW "vNegRHTratarResultadosEncuesta" AS
    SELECT r."IdEncuestaRespuesta", r."IDEncuesta", e."IDTipoEncuesta", r."IDDimension", r."IDPregunta", r."IDResultado",
           r."Valoracion"
      FROM "tbRHEncuestaRespuestas" r JOIN "tbRHEncuesta" e ON e."IDEncuesta" = r."IDEncuesta";

-- The marks of an employee's evaluations per factor, with the trade's expected marks
-- (Graphics.ObtenerEvaluacionOperario).
CREATE OR REPLACE VIEW "vCIRHEvaluacion" AS
    SELECT ev."IDEvaluacion", ev."NEvaluacion", ev."IDOperario", ev."IDEmpresa", ev."Fecha", f."IDFactor", f."DescFactor",
           v."IDValor", v."DescValor", v."Factor" AS "ValueEval", l."Marca"
      FROM "tbRHEvalOperario" ev
      JOIN "tbRHEvalOperarioLinea" l ON l."IDEvaluacion" = ev."IDEvaluacion"
      JOIN "tbRHEvalValor" v ON v."IDValor" = l."IDValor"
      JOIN "tbRHEvalFactor" f ON f."IDFactor" = v."IDFactor";

-- Employees with a contract in force, their age this year (Graphics.ObtenerOperariosRangoEdad).
CREATE OR REPLACE VIEW "vCICurvaEdad" AS
    SELECT o."IDOperario", o."DescOperario", o."IDEmpresa", o."IDSeccion", o."Sexo", o."IDDiscapacidad", d."Estadistica",
           (extract(year FROM current_date) - extract(year FROM o."FechaNacimiento"))::integer AS "Edad"
      FROM "tbMaestroOperario" o
      JOIN "tbRHOperarioContrato" c ON c."IDOperario" = o."IDOperario" AND c."Activo"
      JOIN "tbRHEstadoContrato" e ON e."IDEstado" = c."IDEstado" AND e."Estado" = 1
      LEFT JOIN "tbRHTipoDiscapacidad" d ON d."IDDiscapacidad" = o."IDDiscapacidad";
