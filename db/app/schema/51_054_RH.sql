-- 054 RH (human resources screens): what its screens read and write beyond 082's tables: the
-- masters its maintenance screens keep (aptitudes, groups, qualifications, accident report lists,
-- subsidies, ...), the photo of an employee, the fields its screens show and edit on 082's tables,
-- the views its screens name (mostly a table with the descriptions its grids show) and the
-- queries of its consultation screens (CI*).

CREATE TABLE "tbRHAgrupacionTripartita" (
    "IDAgrupacionTripartita" varchar(25) NOT NULL,
    "DescAgrupacion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAgrupacionTripartita")
);

CREATE TABLE "tbRHAgrupacionTripartitaSesion" (
    "IDSesion" varchar(25) NOT NULL,
    "DescSesion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDSesion")
);

CREATE TABLE "tbRHAptitud" (
    "IDAptitud" varchar(25) NOT NULL,
    "DescAptitud" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAptitud")
);

CREATE TABLE "tbRHColectivo" (
    "IDColectivo" varchar(25) NOT NULL,
    "DescColectivo" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDColectivo")
);

CREATE TABLE "tbRHContratoInem" (
    "IDContratoInem" varchar(25) NOT NULL,
    "DescContratoInem" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDContratoInem")
);

CREATE TABLE "tbRHITActividadFisica" (
    "IDActividadFisica" varchar(25) NOT NULL,
    "DescActividadFisica" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDActividadFisica")
);

CREATE TABLE "tbRHITDesviacion" (
    "IDDesviacion" varchar(25) NOT NULL,
    "DescDesviacion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDDesviacion")
);

CREATE TABLE "tbRHITForma" (
    "IDForma" varchar(25) NOT NULL,
    "DescForma" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDForma")
);

CREATE TABLE "tbRHITLugar" (
    "IDLugar" varchar(25) NOT NULL,
    "DescLugar" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLugar")
);

CREATE TABLE "tbRHITParteLesionada" (
    "IDParteLesionada" varchar(25) NOT NULL,
    "DescParteLesionada" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDParteLesionada")
);

CREATE TABLE "tbRHITTipoLesion" (
    "IDTipoLesion" varchar(25) NOT NULL,
    "DescTipoLesion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoLesion")
);

CREATE TABLE "tbRHITTipoTrabajo" (
    "IDTipoTrabajo" varchar(25) NOT NULL,
    "DescTipoTrabajo" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoTrabajo")
);

CREATE TABLE "tbRHIdiomaTitulo" (
    "IDIdioma" varchar(25) NOT NULL,
    "IDTitulo" varchar(25) NOT NULL,
    "DescTitulo" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDIdioma", "IDTitulo")
);

CREATE TABLE "tbRHModalidadFormacion" (
    "IDModalidad" varchar(25) NOT NULL,
    "DescModalidad" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDModalidad")
);

CREATE TABLE "tbRHNivelAcademico" (
    "IDNivelAcademico" varchar(25) NOT NULL,
    "DescNivelAcademico" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDNivelAcademico")
);

CREATE TABLE "tbRHNivelEstudio" (
    "IdEstudio" varchar(25) NOT NULL,
    "DescEstudio" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IdEstudio")
);

CREATE TABLE "tbRHNivelFormacion" (
    "IDNivel" varchar(25) NOT NULL,
    "DescNivel" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDNivel")
);

CREATE TABLE "tbRHObjetivo" (
    "IDObjetivo" varchar(25) NOT NULL,
    "DescObjetivo" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDObjetivo")
);

CREATE TABLE "tbRHResponsable" (
    "IDResponsable" varchar(25) NOT NULL,
    "DescResponsable" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDResponsable")
);

CREATE TABLE "tbRHSancion" (
    "IDSancion" varchar(25) NOT NULL,
    "DescSancion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDSancion")
);

CREATE TABLE "tbRHSubvencion" (
    "IDSubvencion" varchar(25) NOT NULL,
    "DescSubvencion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDSubvencion")
);

CREATE TABLE "tbRHTipoCarnet" (
    "IDCarnet" varchar(25) NOT NULL,
    "DescCarnet" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCarnet")
);

CREATE TABLE "tbRHTipoEncuesta" (
    "IDTipoEncuesta" varchar(25) NOT NULL,
    "DescTipoEncuesta" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoEncuesta")
);

CREATE TABLE "tbOperarioFoto" (
    "IDOperario" varchar(10) NOT NULL,
    "Foto" bytea,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDOperario")
);

-- Fields the screens show and edit on the tables of 082 and of the masters.
ALTER TABLE "tbRHOperarioReconocimiento" ADD COLUMN IF NOT EXISTS "IDAptitud" varchar(25);
ALTER TABLE "tbRHOperarioReconocimiento" ADD COLUMN IF NOT EXISTS "IDSeccion" varchar(25);
ALTER TABLE "tbRHContratoSS" ADD COLUMN IF NOT EXISTS "DiasPrueba" integer;
ALTER TABLE "tbRHAccionFormacion" ADD COLUMN IF NOT EXISTS "FechaInicioReal" timestamp;
ALTER TABLE "tbRHAccionFormacion" ADD COLUMN IF NOT EXISTS "FechaFinReal" timestamp;
ALTER TABLE "tbRHOperarioContrato" ADD COLUMN IF NOT EXISTS "Subvencionado" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHOperarioContrato" ADD COLUMN IF NOT EXISTS "SubvencionVigente" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHOperarioContrato" ADD COLUMN IF NOT EXISTS "IDSubvencion" varchar(25);
ALTER TABLE "tbRHOperarioContrato" ADD COLUMN IF NOT EXISTS "FechaInicioSubvencion" timestamp;
ALTER TABLE "tbRHOperarioContrato" ADD COLUMN IF NOT EXISTS "FechaFinSubvencion" timestamp;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDCalendario" varchar(25);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Candidato" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "CarnetConducir" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Certificado" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "DNI" varchar(300);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "DiagnosticoDiscapacidad" varchar(300);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "FechaCertificado" timestamp;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "FechaRenovacionCertificado" timestamp;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Grado" integer;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDCarnet" varchar(300);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDColectivo" varchar(300);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IdPaisNacimiento" varchar(300);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "LugarNacimiento" varchar(300);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "NHijos" integer;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "NSS" varchar(300);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "PrefijoNSS" varchar(300);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "SufijoNSS" varchar(300);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Telefono2" varchar(300);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Telefono3" varchar(300);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "TipoDocIdentidad" integer;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "VehiculoAdaptado" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "VehiculoPropio" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHAccionFormacion" ADD COLUMN IF NOT EXISTS "CosteTotalFinanciado" varchar(300);
ALTER TABLE "tbRHAccionFormacion" ADD COLUMN IF NOT EXISTS "IdAgrupacionTripartita" varchar(300);
ALTER TABLE "tbRHAccionFormacion" ADD COLUMN IF NOT EXISTS "NumParticipantesReal" numeric(23,8);
ALTER TABLE "tbRHAccionFormacion" ADD COLUMN IF NOT EXISTS "SubvencionadaHobetuz" varchar(300);
ALTER TABLE "tbRHAccionFormacion" ADD COLUMN IF NOT EXISTS "SubvencionadaTripartita" varchar(300);
ALTER TABLE "tbRHAgrupacionTripartita" ADD COLUMN IF NOT EXISTS "Año" numeric(23,8);
ALTER TABLE "tbRHAgrupacionTripartita" ADD COLUMN IF NOT EXISTS "FechaFin" timestamp;
ALTER TABLE "tbRHAgrupacionTripartita" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp;
ALTER TABLE "tbRHAgrupacionTripartita" ADD COLUMN IF NOT EXISTS "Formador" varchar(300);
ALTER TABLE "tbRHAgrupacionTripartita" ADD COLUMN IF NOT EXISTS "Grupo" varchar(300);
ALTER TABLE "tbRHAgrupacionTripartita" ADD COLUMN IF NOT EXISTS "Numero" numeric(23,8);
ALTER TABLE "tbRHAgrupacionTripartita" ADD COLUMN IF NOT EXISTS "Texto" varchar(300);
ALTER TABLE "tbRHAgrupacionTripartitaSesion" ADD COLUMN IF NOT EXISTS "SesionNum" varchar(300);
ALTER TABLE "tbRHAgrupacionTripartitaSesion" ADD COLUMN IF NOT EXISTS "Turno" varchar(300);
ALTER TABLE "tbRHAgrupacionTripartitaSesion" ADD COLUMN IF NOT EXISTS "IDAgrupacionTripartita" varchar(25);
ALTER TABLE "tbRHAgrupacionTripartitaSesion" ADD COLUMN IF NOT EXISTS "Fecha" timestamp;
ALTER TABLE "tbRHAgrupacionTripartitaSesion" ADD COLUMN IF NOT EXISTS "Horario" varchar(300);
ALTER TABLE "tbRHEmpresa" ADD COLUMN IF NOT EXISTS "Agrupacion" varchar(300);
ALTER TABLE "tbRHEmpresa" ADD COLUMN IF NOT EXISTS "IDFactor" varchar(300);
ALTER TABLE "tbRHEncuesta" ADD COLUMN IF NOT EXISTS "Tipo" integer;
ALTER TABLE "tbRHEncuestaRespuestas" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbRHEvalAgrup" ADD COLUMN IF NOT EXISTS "MostrarAgrupacion1" boolean;
ALTER TABLE "tbRHEvalAgrup" ADD COLUMN IF NOT EXISTS "MostrarAgrupacion2" boolean;
ALTER TABLE "tbRHEvalAgrup" ADD COLUMN IF NOT EXISTS "MostrarAgrupacion3" boolean;
ALTER TABLE "tbRHEvalAgrup" ADD COLUMN IF NOT EXISTS "MostrarMarca" boolean;
ALTER TABLE "tbRHEvalAgrup" ADD COLUMN IF NOT EXISTS "MostrarSugerencias" boolean;
ALTER TABLE "tbRHEvalAgrup" ADD COLUMN IF NOT EXISTS "MostrarTexto1" boolean;
ALTER TABLE "tbRHEvalAgrup" ADD COLUMN IF NOT EXISTS "MostrarTexto2" boolean;
ALTER TABLE "tbRHEvalAgrupEmpresa" ADD COLUMN IF NOT EXISTS "MostrarDetalle" varchar(300);
ALTER TABLE "tbRHEvalAgrupEmpresa" ADD COLUMN IF NOT EXISTS "MostrarValoracion" varchar(300);
ALTER TABLE "tbRHEvalAgrupEmpresa" ADD COLUMN IF NOT EXISTS "Orden" integer;
ALTER TABLE "tbRHEvalFactor" ADD COLUMN IF NOT EXISTS "TextoLargo" text;
ALTER TABLE "tbRHEvalOperario" ADD COLUMN IF NOT EXISTS "Agrupacion1" varchar(300);
ALTER TABLE "tbRHEvalOperario" ADD COLUMN IF NOT EXISTS "Agrupacion2" varchar(300);
ALTER TABLE "tbRHEvalOperario" ADD COLUMN IF NOT EXISTS "Agrupacion3" varchar(300);
ALTER TABLE "tbRHEvalOperario" ADD COLUMN IF NOT EXISTS "DescOperario" varchar(300);
ALTER TABLE "tbRHEvalOperario" ADD COLUMN IF NOT EXISTS "DescValor" varchar(300);
ALTER TABLE "tbRHEvalOperario" ADD COLUMN IF NOT EXISTS "Factor" varchar(300);
ALTER TABLE "tbRHEvalOperario" ADD COLUMN IF NOT EXISTS "IDOficio" varchar(300);
ALTER TABLE "tbRHEvalOperario" ADD COLUMN IF NOT EXISTS "IDOficioProp" varchar(300);
ALTER TABLE "tbRHEvalOperario" ADD COLUMN IF NOT EXISTS "Marca" varchar(300);
ALTER TABLE "tbRHEvalOperario" ADD COLUMN IF NOT EXISTS "Sugerencias" varchar(300);
ALTER TABLE "tbRHEvalOperario" ADD COLUMN IF NOT EXISTS "Texto1" varchar(300);
ALTER TABLE "tbRHEvalOperario" ADD COLUMN IF NOT EXISTS "Texto2" varchar(300);
ALTER TABLE "tbRHEvalOperario" ADD COLUMN IF NOT EXISTS "VerTexto1" varchar(300);
ALTER TABLE "tbRHEvalOperario" ADD COLUMN IF NOT EXISTS "VerTexto2" varchar(300);
ALTER TABLE "tbRHEvalTipoFactor" ADD COLUMN IF NOT EXISTS "TextoLargo" text;
ALTER TABLE "tbRHEvalTipoFactorEmpresa" ADD COLUMN IF NOT EXISTS "IDEvalAgrup" varchar(300);
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "Bebedor" varchar(300);
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "DescEmpresa" varchar(300);
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "DescEstadoCivil" varchar(300);
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "Enfermedades" varchar(300);
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "FechaNacimiento" timestamp;
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "Foto" varchar(300);
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "Fumador" varchar(300);
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "Grado" integer;
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "IMC" varchar(300);
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "IdEmpresa" varchar(300);
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "IdSeccion" varchar(300);
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "Medicacion" varchar(300);
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "Medico" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "NumSS" numeric(23,8);
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "OtrasDrogas" boolean;
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "OtrasObservaciones" varchar(300);
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "Sexo" integer;
ALTER TABLE "tbRHFichaMedica" ADD COLUMN IF NOT EXISTS "descdiscapacidad" varchar(300);
ALTER TABLE "tbRHOperarioContratoAnotaciones" ADD COLUMN IF NOT EXISTS "IdOperario" varchar(300);
ALTER TABLE "tbRHOperarioExcedencia" ADD COLUMN IF NOT EXISTS "Comentarios" varchar(300);
ALTER TABLE "tbRHOperarioExcedencia" ADD COLUMN IF NOT EXISTS "DescDiscapacidad" varchar(300);
ALTER TABLE "tbRHOperarioExcedencia" ADD COLUMN IF NOT EXISTS "EmpresaDestino" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "Asistencia" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "Descripcion" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "DiaMes" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "DiaSemana" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "Diagnostico" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "FechaAccidente" timestamp;
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "FechaPagoDirectoINS" timestamp;
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "FechaPropuestaIncapacidad" timestamp;
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "HoraDia" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "HoraTrabajo" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "IDActividadFisica" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "IDDesviacion" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "IDForma" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "IDLugar" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "IDParteLesionada" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "IDPatologia" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "IDTipoLesion" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "IDTipoTrabajo" varchar(300);
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "Medico" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "NumDias" integer;
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "PagoDirectoINS" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "PropuestaIncapacidad" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "Secuelas" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHOperarioIT" ADD COLUMN IF NOT EXISTS "TotalDias" integer;
ALTER TABLE "tbRHOperarioITDetalle" ADD COLUMN IF NOT EXISTS "Tipo" integer;
ALTER TABLE "tbRHOperarioIdioma" ADD COLUMN IF NOT EXISTS "Escribe" varchar(300);
ALTER TABLE "tbRHOperarioIdioma" ADD COLUMN IF NOT EXISTS "Habla" varchar(300);
ALTER TABLE "tbRHOperarioIdioma" ADD COLUMN IF NOT EXISTS "Lee" varchar(300);
ALTER TABLE "tbRHOperarioIdioma" ADD COLUMN IF NOT EXISTS "Traduce" varchar(300);
ALTER TABLE "tbRHOperarioPatologia" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(300);
ALTER TABLE "tbRHOperarioPatologia" ADD COLUMN IF NOT EXISTS "IdSeccion" varchar(300);
ALTER TABLE "tbRHOperarioSancion" ADD COLUMN IF NOT EXISTS "DescSancion" varchar(300);
ALTER TABLE "tbRHPatologia" ADD COLUMN IF NOT EXISTS "EvalDesempeño" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHPatologia" ADD COLUMN IF NOT EXISTS "EvalRiesgo" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHPatologia" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(300);
ALTER TABLE "tbRHRangoEdad" ADD COLUMN IF NOT EXISTS "EvalDesempeño" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHRangoEdad" ADD COLUMN IF NOT EXISTS "EvalRiesgo" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHRangoEdad" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(300);
ALTER TABLE "tbRHResponsable" ADD COLUMN IF NOT EXISTS "EvalDesempeño" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHResponsable" ADD COLUMN IF NOT EXISTS "EvalRiesgo" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHResponsable" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(300);
ALTER TABLE "tbRHRiesgoEvaluacion" ADD COLUMN IF NOT EXISTS "Color" varchar(300);
ALTER TABLE "tbRHSancion" ADD COLUMN IF NOT EXISTS "Tipo" integer;
ALTER TABLE "tbRHSeccionOficio" ADD COLUMN IF NOT EXISTS "Maquinaria" varchar(300);
ALTER TABLE "tbRHSeccionOficio" ADD COLUMN IF NOT EXISTS "Materiales" varchar(300);
ALTER TABLE "tbRHSeccionOficio" ADD COLUMN IF NOT EXISTS "RiesgoEP" varchar(300);
ALTER TABLE "tbRHSeccionOficio" ADD COLUMN IF NOT EXISTS "Texto" varchar(300);
ALTER TABLE "tbRHSeccionOficio" ADD COLUMN IF NOT EXISTS "Vigente" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHOperarioContrato" ADD COLUMN IF NOT EXISTS "IDContratoInem" varchar(25);
ALTER TABLE "tbRHOperarioContrato" ADD COLUMN IF NOT EXISTS "ReduccionJornada" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHOperarioContrato" ADD COLUMN IF NOT EXISTS "RazonContrato" varchar(300);
ALTER TABLE "tbRHOperarioContrato" ADD COLUMN IF NOT EXISTS "DuracionContrato" varchar(100);
ALTER TABLE "tbRHOperarioContrato" ADD COLUMN IF NOT EXISTS "EnviadoSS" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHOperarioContrato" ADD COLUMN IF NOT EXISTS "Imprimido" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbRHOperarioContrato" ADD COLUMN IF NOT EXISTS "TextoSubvencion" varchar(1000);
ALTER TABLE "tbRHOperarioContrato" ADD COLUMN IF NOT EXISTS "BajoRendimiento" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDDependeDe" varchar(10);
ALTER TABLE "tbRHAgrupacionTripartita" ADD COLUMN IF NOT EXISTS "NumeroGrupo" integer;
ALTER TABLE "tbMaestroOficio" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(25);
ALTER TABLE "tbMaestroOficio" ADD COLUMN IF NOT EXISTS "EvalDesempeño" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbMaestroOficio" ADD COLUMN IF NOT EXISTS "EvalRiesgo" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbMaestroOficio" ADD COLUMN IF NOT EXISTS "Color" integer;

CREATE OR REPLACE VIEW "frmRHEvalOperario" AS
    SELECT t.*, j0."DescSeccion" AS "DescSeccion", j1."DescOficio" AS "DescOficio", j2."DescEmpresa" AS "DescEmpresa"
      FROM "tbRHEvalOperario" t
      LEFT JOIN "tbMaestroSeccion" j0 ON j0."IDSeccion" = t."IDSeccion"
      LEFT JOIN "tbMaestroOficio" j1 ON j1."IDOficio" = t."IDOficio"
      LEFT JOIN "tbRHEmpresa" j2 ON j2."IDEmpresa" = t."IDEmpresa";

CREATE OR REPLACE VIEW "vMntoCalendarioReferenciaAño" AS
    SELECT t.*, j0."DescCalendario" AS "DescCalendario"
      FROM "tbMaestroCalendarioReferenciaAño" t
      LEFT JOIN "tbMaestroCalendarioReferencia" j0 ON j0."IDCalendario" = t."IDCalendario";

CREATE OR REPLACE VIEW "vMntoRHAccionFormacion" AS
    SELECT t.*
      FROM "tbRHAccionFormacion" t;

CREATE OR REPLACE VIEW "vMntoRHAccionFormativaEncuesta" AS
    SELECT t.*, e."IDAccion"
      FROM "tbRHEncuestaRespuestas" t JOIN "tbRHEncuesta" e ON e."IDEncuesta" = t."IDEncuesta";

CREATE OR REPLACE VIEW "vMntoRHAccionParticipante" AS
    SELECT t.*, o."DescOperario"
      FROM "tbRHAccionFormacionParticipante" t LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = t."IDOperario";

CREATE OR REPLACE VIEW "vMntoRHAgrupacionTripartita" AS
    SELECT t.*
      FROM "tbRHAgrupacionTripartita" t;

CREATE OR REPLACE VIEW "vMntoRHAgrupacionTripartitaSesion" AS
    SELECT t.*
      FROM "tbRHAgrupacionTripartitaSesion" t;

CREATE OR REPLACE VIEW "vMntoRHAptitud" AS
    SELECT t.*
      FROM "tbRHAptitud" t;

CREATE OR REPLACE VIEW "vMntoRHEmpresa" AS
    SELECT t.*
      FROM "tbRHEmpresa" t;

CREATE OR REPLACE VIEW "vMntoRHEvalAgrupEmpresa" AS
    SELECT t.*
      FROM "tbRHEvalAgrupEmpresa" t;

-- The factors a company evaluates (MntoEvalOficioEmpresa, MntoEvaluaciones), grouped by their type, in order.
CREATE OR REPLACE VIEW "vMntoEvalOficioEmpresaFactores" AS
    SELECT fe."IDEmpresa", f."IDFactor", f."DescFactor", tf."DescTipoFactor" AS "Agrupacion"
      FROM "tbRHEvalFactorEmpresa" fe JOIN "tbRHEvalFactor" f ON f."IDFactor" = fe."IDFactor"
      LEFT JOIN "tbRHEvalTipoFactor" tf ON tf."IDTipoFactor" = f."IDTipoFactor"
      LEFT JOIN "tbRHEvalAgrup" a ON a."IDEvalAgrup" = tf."IDEvalAgrup"
     ORDER BY a."Orden", tf."Orden", f."Orden";

CREATE OR REPLACE VIEW "vMntoRHEvalOficioDet" AS
    SELECT t.*
      FROM "tbRHEvaluacionOficioDetalle" t;

CREATE OR REPLACE VIEW "vMntoRHEvalOficioRev" AS
    SELECT t.*
      FROM "tbRHEvaluacionOficioRevision" t;

CREATE OR REPLACE VIEW "vMntoRHFichaMedica" AS
    SELECT t.*, j0."DescSeccion" AS "DescSeccion"
      FROM "tbRHFichaMedica" t
      LEFT JOIN "tbMaestroSeccion" j0 ON j0."IDSeccion" = t."IdSeccion";

CREATE OR REPLACE VIEW "vMntoRHFuente" AS
    SELECT t.*
      FROM "tbRHFuente" t;

CREATE OR REPLACE VIEW "vMntoRHGrupoFormacion" AS
    SELECT t.*
      FROM "tbRHGrupoFormacion" t;

CREATE OR REPLACE VIEW "vMntoRHModalidadFormacion" AS
    SELECT t.*
      FROM "tbRHModalidadFormacion" t;

CREATE OR REPLACE VIEW "vMntoRHNivelFormacion" AS
    SELECT t.*
      FROM "tbRHNivelFormacion" t;

CREATE OR REPLACE VIEW "vMntoRHOpContratoAnotaciones" AS
    SELECT t.*
      FROM "tbRHOperarioContratoAnotaciones" t;

CREATE OR REPLACE VIEW "vMntoRHOpHistorial" AS
    SELECT t.*
      FROM "tbRHOperarioHistorial" t;

CREATE OR REPLACE VIEW "vMntoRHOpPartesIT" AS
    SELECT t.*, j0."DescSeccion" AS "DescSeccion"
      FROM "tbRHOperarioIT" t
      LEFT JOIN "tbMaestroSeccion" j0 ON j0."IDSeccion" = t."IDSeccion";

CREATE OR REPLACE VIEW "vMntoRHOperarioEncuesta" AS
    SELECT t.*
      FROM "tbRHEncuesta" t;

CREATE OR REPLACE VIEW "vMntoRHOperarioEncuestaResultado" AS
    SELECT t.*
      FROM "tbRHEncuestaRespuestas" t;

CREATE OR REPLACE VIEW "vMntoRHOperarioExcedencia" AS
    SELECT t.*
      FROM "tbRHOperarioExcedencia" t;

CREATE OR REPLACE VIEW "vMntoRHOperarioExcedenciasContrato" AS
    SELECT t.*
      FROM "tbRHOperarioExcedencia" t;

CREATE OR REPLACE VIEW "vMntoRHOperarioITDetalle" AS
    SELECT t.*
      FROM "tbRHOperarioITDetalle" t;

CREATE OR REPLACE VIEW "vMntoRHOperarioITFMedica" AS
    SELECT t.*, j0."DescEmpresa" AS "DescEmpresa", j1."DescSeccion" AS "DescSeccion"
      FROM "tbRHOperarioIT" t
      LEFT JOIN "tbRHEmpresa" j0 ON j0."IDEmpresa" = t."IDEmpresa"
      LEFT JOIN "tbMaestroSeccion" j1 ON j1."IDSeccion" = t."IDSeccion";

CREATE OR REPLACE VIEW "vMntoRHOperarioIdioma" AS
    SELECT t.*
      FROM "tbRHOperarioIdioma" t;

CREATE OR REPLACE VIEW "vMntoRHOperarioPatologia" AS
    SELECT t.*, j0."DescEmpresa" AS "DescEmpresa", j1."DescSeccion" AS "DescSeccion"
      FROM "tbRHOperarioPatologia" t
      LEFT JOIN "tbRHEmpresa" j0 ON j0."IDEmpresa" = t."IDEmpresa"
      LEFT JOIN "tbMaestroSeccion" j1 ON j1."IDSeccion" = t."IdSeccion";

CREATE OR REPLACE VIEW "vMntoRHOperarioReconocimiento" AS
    SELECT t.*, j0."DescEmpresa" AS "DescEmpresa", j1."DescSeccion" AS "DescSeccion"
      FROM "tbRHOperarioReconocimiento" t
      LEFT JOIN "tbRHEmpresa" j0 ON j0."IDEmpresa" = t."IDEmpresa"
      LEFT JOIN "tbRHSeccion" j1 ON j1."IDEmpresa" = t."IDEmpresa" AND j1."IDSeccion" = t."IDSeccion";

CREATE OR REPLACE VIEW "vMntoRHOperarioSancion" AS
    SELECT t.*, j0."DescEmpresa" AS "DescEmpresa"
      FROM "tbRHOperarioSancion" t
      LEFT JOIN "tbRHEmpresa" j0 ON j0."IDEmpresa" = t."IDEmpresa";

CREATE OR REPLACE VIEW "vMntoRHOperarioSeguimiento" AS
    SELECT t.*
      FROM "tbRHOperarioSeguimiento" t;

CREATE OR REPLACE VIEW "vMntoRHPatologia" AS
    SELECT t.*
      FROM "tbRHPatologia" t;

CREATE OR REPLACE VIEW "vMntoRHPlantillaCabecera" AS
    SELECT t.*
      FROM "tbRHPlantillaCabecera" t;

CREATE OR REPLACE VIEW "vMntoRHPlantillaDetalle" AS
    SELECT t.*
      FROM "tbRHPlantillaDetalle" t;

CREATE OR REPLACE VIEW "vMntoRHPrueba" AS
    SELECT t.*
      FROM "tbRHPrueba" t;

CREATE OR REPLACE VIEW "vMntoRHRangoEdad" AS
    SELECT t.*
      FROM "tbRHRangoEdad" t;

CREATE OR REPLACE VIEW "vMntoRHResponsable" AS
    SELECT t.*
      FROM "tbRHResponsable" t;

CREATE OR REPLACE VIEW "vMntoRHRiesgoAccionCorrectora" AS
    SELECT t.*
      FROM "tbRHRiesgoAccionCorrectora" t;

CREATE OR REPLACE VIEW "vMntoRHRiesgoEvaluacion" AS
    SELECT t.*
      FROM "tbRHRiesgoEvaluacion" t;

CREATE OR REPLACE VIEW "vMntoRHRiesgoOficio" AS
    SELECT t.*, j0."DescOficio" AS "DescOficio", j1."DescSeccion" AS "DescSeccion", j2."DescEmpresa" AS "DescEmpresa"
      FROM "tbRHSeccionOficio" t
      LEFT JOIN "tbMaestroOficio" j0 ON j0."IDOficio" = t."IDOficio"
      LEFT JOIN "tbMaestroSeccion" j1 ON j1."IDSeccion" = t."IDSeccion"
      LEFT JOIN "tbRHEmpresa" j2 ON j2."IDEmpresa" = t."IDEmpresa";

CREATE OR REPLACE VIEW "vMntoRHSancion" AS
    SELECT t.*
      FROM "tbRHSancion" t;

CREATE OR REPLACE VIEW "vMntoRHSeccion" AS
    SELECT t.*
      FROM "tbRHSeccion" t;

CREATE OR REPLACE VIEW "vMntoRHSituacion" AS
    SELECT t.*
      FROM "tbRHSituacion" t;

CREATE OR REPLACE VIEW "vMntoRHSituacionDetalle" AS
    SELECT t.*
      FROM "tbRHSituacionDetalle" t;

CREATE OR REPLACE VIEW "vMntoRHSubvencion" AS
    SELECT t.*
      FROM "tbRHSubvencion" t;

CREATE OR REPLACE VIEW "vMntoRHSustitucion" AS
    SELECT t.*
      FROM "tbRHSustitucion" t;

CREATE OR REPLACE VIEW "vMntoRHTipoVacuna" AS
    SELECT t.*
      FROM "tbRHVacuna" t;

CREATE OR REPLACE VIEW "vRHEvalFactor" AS
    SELECT t.*
      FROM "tbRHEvalFactor" t;

CREATE OR REPLACE VIEW "vRHEvalFactorEmpresa" AS
    SELECT t.*
      FROM "tbRHEvalFactorEmpresa" t;

-- An evaluation's lines with their value, its order and mark (Factor), and its factor's type's
-- grouping (the tab of MntoEvaluaciones that shows it), type and factor.
CREATE OR REPLACE VIEW "vRHEvalOperarioLinea" AS
    SELECT t.*, v."DescValor", v."Factor", v."Orden" AS "OrdenValor", tf."IDEvalAgrup",
           tf."DescTipoFactor" AS "Agrupacion1", f."DescFactor" AS "Agrupacion2"
      FROM "tbRHEvalOperarioLinea" t
      LEFT JOIN "tbRHEvalValor" v ON v."IDValor" = t."IDValor"
      LEFT JOIN "tbRHEvalFactor" f ON f."IDFactor" = v."IDFactor"
      LEFT JOIN "tbRHEvalTipoFactor" tf ON tf."IDTipoFactor" = f."IDTipoFactor";

CREATE OR REPLACE VIEW "vRHEvalTipoFactor" AS
    SELECT t.*
      FROM "tbRHEvalTipoFactor" t;

CREATE OR REPLACE VIEW "vRHEvalTipoFactorEmpresa" AS
    SELECT t.*
      FROM "tbRHEvalTipoFactorEmpresa" t;

CREATE OR REPLACE VIEW "vRHEvalValor" AS
    SELECT t.*
      FROM "tbRHEvalValor" t;

CREATE OR REPLACE VIEW "vRHMntoColectivo" AS
    SELECT t.*
      FROM "tbRHColectivo" t;

CREATE OR REPLACE VIEW "vRHMntoContratoInem" AS
    SELECT t.*
      FROM "tbRHContratoInem" t;

CREATE OR REPLACE VIEW "vRHMntoContratoSS" AS
    SELECT t.*
      FROM "tbRHContratoSS" t;

CREATE OR REPLACE VIEW "vRHMntoEstadoCivil" AS
    SELECT t.*
      FROM "tbRHEstadoCivil" t;

CREATE OR REPLACE VIEW "vRHMntoNivelAcademico" AS
    SELECT t.*
      FROM "tbRHNivelAcademico" t;

CREATE OR REPLACE VIEW "vRHMntoObjetivo" AS
    SELECT t.*
      FROM "tbRHObjetivo" t;

CREATE OR REPLACE VIEW "vRHadvIdOficio" AS
    SELECT t.*
      FROM "tbRHSeccionOficio" t;

CREATE OR REPLACE VIEW "vfrmMntoOrganigramaOficios" AS
    SELECT t.*
      FROM "tbMaestroOficio" t;

-- The organisation chart (GrafOrganigrama): each employee with whom it reports to (IDDependeDe),
-- its trade and the trade's colour (salmon where the trade has none), as its boxes show them.
CREATE OR REPLACE VIEW "vfrmMntoOrganigramaOperarios" AS
    SELECT t.*, coalesce(f."DescOficio", '') AS "DescOficio", coalesce(f."Color", 7504122) AS "Color"
      FROM "tbMaestroOperario" t
      LEFT JOIN "tbMaestroOficio" f ON f."IDOficio" = t."IDOficio";

CREATE OR REPLACE VIEW "vfrmMntoOrganigramaOperariosPorOficio" AS
    SELECT t.*
      FROM "tbMaestroOperario" t;

-- An employee's contracts as MntoExcedencia shows the leave's one: with its company's, kind's and
-- state's descriptions, whether its state is one of a leave of absence, and its dates.
CREATE OR REPLACE VIEW "vfrmRHContratacion" AS
    SELECT t.*, j0."DescEmpresa", j1."DescContratoSS", j2."DescEstado", j2."Excedencia",
           t."FechaInicio" AS "FechaInicioContrato", t."FechaFin" AS "FechaFinContrato", t."FechaBaja" AS "FechaBajaContrato"
      FROM "tbRHOperarioContrato" t
      LEFT JOIN "tbRHEmpresa" j0 ON j0."IDEmpresa" = t."IDEmpresa"
      LEFT JOIN "tbRHContratoSS" j1 ON j1."IDContratoSS" = t."IDContratoSS"
      LEFT JOIN "tbRHEstadoContrato" j2 ON j2."IDEstado" = t."IDEstado";

CREATE OR REPLACE VIEW "vfrmRHOperarioIT" AS
    SELECT t.*
      FROM "tbRHOperarioIT" t;

CREATE OR REPLACE VIEW "vfrmRHParteAccidente" AS
    SELECT t.*, j0."DescEmpresa" AS "DescEmpresa", j1."DescSeccion" AS "DescSeccion", j2."DescLugar" AS "DescLugar", j3."DescTipoTrabajo" AS "DescTipoTrabajo", j4."DescActividadFisica" AS "DescActividadFisica", j5."DescDesviacion" AS "DescDesviacion", j6."DescForma" AS "DescForma", j7."DescParteLesionada" AS "DescParteLesionada", j8."DescTipoLesion" AS "DescTipoLesion"
      FROM "tbRHOperarioIT" t
      LEFT JOIN "tbRHEmpresa" j0 ON j0."IDEmpresa" = t."IDEmpresa"
      LEFT JOIN "tbMaestroSeccion" j1 ON j1."IDSeccion" = t."IDSeccion"
      LEFT JOIN "tbRHITLugar" j2 ON j2."IDLugar" = t."IDLugar"
      LEFT JOIN "tbRHITTipoTrabajo" j3 ON j3."IDTipoTrabajo" = t."IDTipoTrabajo"
      LEFT JOIN "tbRHITActividadFisica" j4 ON j4."IDActividadFisica" = t."IDActividadFisica"
      LEFT JOIN "tbRHITDesviacion" j5 ON j5."IDDesviacion" = t."IDDesviacion"
      LEFT JOIN "tbRHITForma" j6 ON j6."IDForma" = t."IDForma"
      LEFT JOIN "tbRHITParteLesionada" j7 ON j7."IDParteLesionada" = t."IDParteLesionada"
      LEFT JOIN "tbRHITTipoLesion" j8 ON j8."IDTipoLesion" = t."IDTipoLesion";

CREATE OR REPLACE VIEW "vfrmRHParteNOAccidente" AS
    SELECT t.*, j0."DescSeccion" AS "DescSeccion", j1."DescEmpresa" AS "DescEmpresa", j2."DescPatologia" AS "DescPatologia"
      FROM "tbRHOperarioIT" t
      LEFT JOIN "tbMaestroSeccion" j0 ON j0."IDSeccion" = t."IDSeccion"
      LEFT JOIN "tbRHEmpresa" j1 ON j1."IDEmpresa" = t."IDEmpresa"
      LEFT JOIN "tbRHPatologia" j2 ON j2."IDPatologia" = t."IDPatologia";

CREATE OR REPLACE VIEW "vMntoOperarioFormacionNR" AS
    SELECT t.*
      FROM "tbRHOperarioFormacionNR" t;

CREATE OR REPLACE VIEW "vMntoRHEvalOperarioObjetivos" AS
    SELECT t.*
      FROM "tbRHEvalOperarioObjetivo" t;

CREATE OR REPLACE VIEW "vMntoRHITActividadFisica" AS
    SELECT t.*
      FROM "tbRHITActividadFisica" t;

CREATE OR REPLACE VIEW "vMntoRHITDescripcionLesion" AS
    SELECT t.*
      FROM "tbRHITTipoLesion" t;

CREATE OR REPLACE VIEW "vMntoRHITDesviacion" AS
    SELECT t.*
      FROM "tbRHITDesviacion" t;

CREATE OR REPLACE VIEW "vMntoRHITForma" AS
    SELECT t.*
      FROM "tbRHITForma" t;

CREATE OR REPLACE VIEW "vMntoRHITLugar" AS
    SELECT t.*
      FROM "tbRHITLugar" t;

CREATE OR REPLACE VIEW "vMntoRHITParteLesionada" AS
    SELECT t.*
      FROM "tbRHITParteLesionada" t;

CREATE OR REPLACE VIEW "vMntoRHITTipoTrabajo" AS
    SELECT t.*
      FROM "tbRHITTipoTrabajo" t;

CREATE OR REPLACE VIEW "vMntoRHIdioma" AS
    SELECT t.*
      FROM "tbMaestroIdioma" t;

CREATE OR REPLACE VIEW "vMntoRHIdiomaTitulo" AS
    SELECT t.*
      FROM "tbRHIdiomaTitulo" t;

CREATE OR REPLACE VIEW "vMntoRHOpReconocimientoFT" AS
    SELECT t.*
      FROM "tbRHOperarioReconocimiento" t;

CREATE OR REPLACE VIEW "vMntoRHOperarioAnalisis" AS
    SELECT t.*
      FROM "tbRHOperarioAnalisis" t;

CREATE OR REPLACE VIEW "vMntoRHOperarioEstudios" AS
    SELECT t.*
      FROM "tbRHOperarioEstudios" t;

CREATE OR REPLACE VIEW "vMntoRHOperarioExperiencia" AS
    SELECT t.*
      FROM "tbRHOperarioExperiencia" t;

CREATE OR REPLACE VIEW "vMntoRHOperarioFormacion" AS
    SELECT t.*, a."CodAccion"
      FROM "tbRHAccionFormacionParticipante" t
      LEFT JOIN "tbRHAccionFormacion" a ON a."IDAccion" = t."IDAccion";

CREATE OR REPLACE VIEW "vMntoRHOperarioPersonaContacto" AS
    SELECT t.*
      FROM "tbRHOperarioPersonaContacto" t;

CREATE OR REPLACE VIEW "vMntoRHOperarioPrueba" AS
    SELECT t.*
      FROM "tbRHOperarioPrueba" t;

CREATE OR REPLACE VIEW "vMntoRHOperarioVacuna" AS
    SELECT t.*
      FROM "tbRHOperarioVacuna" t;

CREATE OR REPLACE VIEW "vMntoRHPlantillaRevision" AS
    SELECT t.*
      FROM "tbRHPlantillaRevision" t;

CREATE OR REPLACE VIEW "vMntoRHRiesgo" AS
    SELECT t.*
      FROM "tbRHRiesgo" t;

CREATE OR REPLACE VIEW "vMntoRHRiesgoConsecuencia" AS
    SELECT t.*
      FROM "tbRHRiesgoConsecuencia" t;

CREATE OR REPLACE VIEW "vMntoRHRiesgoProbabilidad" AS
    SELECT t.*
      FROM "tbRHRiesgoProbabilidad" t;

CREATE OR REPLACE VIEW "vRHCtlContratos" AS
    SELECT t.*
      FROM "tbRHOperarioContrato" t;

CREATE OR REPLACE VIEW "vRHEvalValorEmpresa" AS
    SELECT t.*
      FROM "tbRHEvalValorEmpresa" t;

CREATE OR REPLACE VIEW "vRHMntoNivelEstudios" AS
    SELECT t.*
      FROM "tbRHNivelEstudio" t;

-- The employee file (MntoFichaTrabajador): the employee with the state of its active contract
-- (InfoTrabajador), and its contracts with what each contract's controls show.

CREATE OR REPLACE VIEW "vMntoRHOperario" AS
    SELECT t.*, s."DescSeccion",
           (SELECT e."DescEstado" FROM "tbRHOperarioContrato" c JOIN "tbRHEstadoContrato" e ON e."IDEstado" = c."IDEstado"
             WHERE c."IDOperario" = t."IDOperario" AND c."Activo" LIMIT 1) AS "InfoTrabajador"
      FROM "tbMaestroOperario" t
      LEFT JOIN "tbRHSeccion" s ON s."IDEmpresa" = t."IDEmpresa" AND s."IDSeccion" = t."IDSeccion";

CREATE OR REPLACE VIEW "vMntoRHOperarioContrato" AS
    SELECT c.*, em."DescEmpresa", s."DescSeccion", ss."DescContratoSS", ci."DescContratoInem",
           e."DescEstado", coalesce(e."Estado", 0) AS "EstadoContrato", coalesce(e."Excedencia", false) AS "Excedencia",
           ofi."DescOficio", os."DescOperario" AS "DescOperarioSustituye",
           os."IDSituacion" AS "DatosSituacionSustituido", cs."DescCategoria" AS "CategoriaSustituido",
           sb."DescSubvencion"
      FROM "tbRHOperarioContrato" c
      LEFT JOIN "tbRHEmpresa" em ON em."IDEmpresa" = c."IDEmpresa"
      LEFT JOIN "tbRHSeccion" s ON s."IDEmpresa" = c."IDEmpresa" AND s."IDSeccion" = c."IDSeccion"
      LEFT JOIN "tbRHContratoSS" ss ON ss."IDContratoSS" = c."IDContratoSS"
      LEFT JOIN "tbRHContratoInem" ci ON ci."IDContratoInem" = c."IDContratoInem"
      LEFT JOIN "tbRHEstadoContrato" e ON e."IDEstado" = c."IDEstado"
      LEFT JOIN "tbMaestroOficio" ofi ON ofi."IDOficio" = c."IDOficio"
      LEFT JOIN "tbMaestroOperario" os ON os."IDOperario" = c."IDOperarioSustituye"
      LEFT JOIN LATERAL (SELECT x."DescCategoria" FROM "tbRHOperarioContrato" x
                          WHERE x."IDOperario" = c."IDOperarioSustituye" AND x."Activo" LIMIT 1) cs ON true
      LEFT JOIN "tbRHSubvencion" sb ON sb."IDSubvencion" = c."IDSubvencion";

-- The contracts of the medical file (MntoFichaMedica), with the descriptions its contract panel shows.
CREATE OR REPLACE VIEW "vMntoRHOPContratosFMedica" AS
    SELECT t.*, cb."DescCausaBaja"
      FROM "vMntoRHOperarioContrato" t LEFT JOIN "tbRHCausaBaja" cb ON cb."IDCausaBaja" = t."IDCausaBaja";

-- The queries of the human resources consultation screens (054 CI*): employees with their
-- contract, company and section, the disability that the statistics count (Estadistica: 1 when the
-- employee has one), sick leaves, medical checks, vaccines, training and risks.
CREATE OR REPLACE VIEW "vCIRHContratosBase" AS
    SELECT c."IDOpContrato", c."IDOperario", o."DescOperario", c."IDEmpresa", c."IDSeccion", s."DescSeccion",
           c."IDOficio", c."IDCategoria", c."IDContratoSS", c."IDEstado", coalesce(e."Estado", 0) AS "Estado",
           c."FechaInicio", c."FechaIngreso", c."FechaFin", c."FechaBaja", c."Activo", c."Sustitucion",
           c."IDOperarioSustituye", c."IDSustitucion",
           CASE WHEN o."IDDiscapacidad" IS NOT NULL THEN 1 ELSE 0 END AS "Estadistica", o."Sexo", o."FechaNacimiento"
      FROM "tbRHOperarioContrato" c
      JOIN "tbMaestroOperario" o ON o."IDOperario" = c."IDOperario"
      LEFT JOIN "tbRHEstadoContrato" e ON e."IDEstado" = c."IDEstado"
      LEFT JOIN "tbRHSeccion" s ON s."IDEmpresa" = c."IDEmpresa" AND s."IDSeccion" = c."IDSeccion";

CREATE OR REPLACE VIEW "CIRHContratosSubvencionados" AS
    SELECT b.*, c."IDSubvencion", c."SubvencionVigente", c."FechaInicioSubvencion", c."FechaFinSubvencion"
      FROM "vCIRHContratosBase" b JOIN "tbRHOperarioContrato" c ON c."IDOpContrato" = b."IDOpContrato"
     WHERE c."Subvencionado";

CREATE OR REPLACE VIEW "vCIRHAltasBajasMensuales" AS
    SELECT * FROM "vCIRHContratosBase";

CREATE OR REPLACE VIEW "vCIRHAltasServicioMedico" AS
    SELECT b.*, extract(year FROM b."FechaInicio")::integer AS "AñoInicio", extract(month FROM b."FechaInicio")::integer AS "MesInicio",
           extract(year FROM b."FechaBaja")::integer AS "AñoBaja", extract(month FROM b."FechaBaja")::integer AS "MesBaja"
      FROM "vCIRHContratosBase" b;

CREATE OR REPLACE VIEW "vCIRHBajasServicioMedico" AS
    SELECT * FROM "vCIRHAltasServicioMedico" WHERE "FechaBaja" IS NOT NULL;

-- The sick leaves with the employee's company, section, disability and the Social Security contract
-- type of the contract the employee had in that company when the leave began.
CREATE OR REPLACE VIEW "vCIRHBajasIT" AS
    SELECT i."IDOperarioIT", i."IDOperario", o."DescOperario", i."IDEmpresa", em."DescEmpresa", i."IDSeccion", s."DescSeccion",
           i."IDTipoIT", t."DescTipoIT", t."Color",
           i."FechaInicioIT", i."FechaFinIT", i."Abierta", i."Incidente",
           CASE WHEN o."IDDiscapacidad" IS NOT NULL THEN 1 ELSE 0 END AS "Estadistica",
           o."IDDiscapacidad", d."DescDiscapacidad", c."IDContratoSS", ss."DescContratoSS",
           (coalesce(i."FechaFinIT", current_date)::date - i."FechaInicioIT"::date + 1) AS "NumDias"
      FROM "tbRHOperarioIT" i
      JOIN "tbMaestroOperario" o ON o."IDOperario" = i."IDOperario"
      LEFT JOIN "tbRHTipoIT" t ON t."IDTipoIT" = i."IDTipoIT"
      LEFT JOIN "tbRHEmpresa" em ON em."IDEmpresa" = i."IDEmpresa"
      LEFT JOIN "tbRHSeccion" s ON s."IDEmpresa" = i."IDEmpresa" AND s."IDSeccion" = i."IDSeccion"
      LEFT JOIN "tbRHTipoDiscapacidad" d ON d."IDDiscapacidad" = o."IDDiscapacidad"
      LEFT JOIN LATERAL (SELECT oc."IDContratoSS" FROM "tbRHOperarioContrato" oc
                          WHERE oc."IDOperario" = i."IDOperario" AND oc."IDEmpresa" = i."IDEmpresa"
                            AND oc."FechaInicio" <= i."FechaInicioIT"
                          ORDER BY oc."FechaInicio" DESC LIMIT 1) c ON true
      LEFT JOIN "tbRHContratoSS" ss ON ss."IDContratoSS" = c."IDContratoSS";

CREATE OR REPLACE VIEW "vCIRHSustitucionesIT" AS
    SELECT b.*, b."IDOperario" AS "IDSustituto", (b."IDSustitucion" IS NOT NULL) AS "IT",
           (SELECT i."IDTipoIT" FROM "tbRHOperarioIT" i WHERE i."IDOperario" = b."IDOperarioSustituye"
             ORDER BY i."FechaInicioIT" DESC LIMIT 1) AS "IDTipoIT"
      FROM "vCIRHContratosBase" b WHERE b."Sustitucion";

CREATE OR REPLACE VIEW "vCIRHOperariosDeBaja" AS
    SELECT i."IDOperarioIT", i."IDOperario", o."DescOperario", i."IDEmpresa", i."IDSeccion", i."FechaInicioIT", i."FechaFinIT", i."Abierta"
      FROM "tbRHOperarioIT" i JOIN "tbMaestroOperario" o ON o."IDOperario" = i."IDOperario";

-- The open sick leaves with their last report (UltimoParte, its date; Tipo, the kind of that report),
-- newest first per employee, as the pending reports screen walks them.
CREATE OR REPLACE VIEW "vCIRHPartesPendientes" AS
    SELECT i."IDOperarioIT", i."IDOperario", o."DescOperario", i."IDEmpresa", i."IDSeccion", i."FechaInicioIT", i."IDTipoParte",
           u."FechaParte" AS "UltimoParte", coalesce(tp."Tipo", 0) AS "Tipo", 0 AS "NumDias"
      FROM "tbRHOperarioIT" i JOIN "tbMaestroOperario" o ON o."IDOperario" = i."IDOperario"
      LEFT JOIN LATERAL (SELECT d."FechaParte", d."IDTipoParte" FROM "tbRHOperarioITDetalle" d
                          WHERE d."IDOperarioIT" = i."IDOperarioIT" ORDER BY d."FechaParte" DESC LIMIT 1) u ON true
      LEFT JOIN "tbRHTipoParte" tp ON tp."IDTipoParte" = u."IDTipoParte"
     WHERE i."Abierta";

CREATE OR REPLACE VIEW "vCIRHFinalizacionPeriodoPrueba" AS
    SELECT b.*, b."FechaInicio" + coalesce(ss."DiasPrueba", 0) * interval '1 day' AS "FechaFinPPrueba",
           e."DescEmpresa", o."Poblacion", o."IDDiscapacidad", d."DescDiscapacidad"
      FROM "vCIRHContratosBase" b LEFT JOIN "tbRHContratoSS" ss ON ss."IDContratoSS" = b."IDContratoSS"
      LEFT JOIN "tbRHEmpresa" e ON e."IDEmpresa" = b."IDEmpresa"
      JOIN "tbMaestroOperario" o ON o."IDOperario" = b."IDOperario"
      LEFT JOIN "tbRHTipoDiscapacidad" d ON d."IDDiscapacidad" = o."IDDiscapacidad"
     WHERE b."Activo";

CREATE OR REPLACE VIEW "vCIRHOperarioPermiso" AS
    SELECT o."IDOperario", o."DescOperario", o."IDUsuario" FROM "tbMaestroOperario" o;

CREATE OR REPLACE VIEW "vCITrabajadoresPorCentro" AS
    SELECT * FROM "vCIRHContratosBase" WHERE "Activo";

CREATE OR REPLACE VIEW "vCIRHReconocimientosMedicos" AS
    SELECT r."IDOperarioReconocimiento", r."IDOperario", r."IDEmpresa", r."IDTipoReconocimiento", r."Fecha", r."FechaProxima",
           r."Apto", r."Confidencial", r."Observaciones", r."FechaCreacionAudi", r."FechaModificacionAudi", r."UsuarioAudi",
           r."IDAptitud", o."DescOperario", coalesce(r."IDSeccion", b."IDSeccion") AS "IDSeccion", coalesce(b."Estadistica", 0) AS "Estadistica",
           extract(year FROM r."Fecha")::integer AS "Año", true AS "Reconocimiento"
      FROM "tbRHOperarioReconocimiento" r
      JOIN "tbMaestroOperario" o ON o."IDOperario" = r."IDOperario"
      LEFT JOIN "vCIRHContratosBase" b ON b."IDOperario" = r."IDOperario" AND b."Activo";

CREATE OR REPLACE VIEW "vCITrabajadoresSinVacunar" AS
    SELECT b.*, v."IDVacuna"
      FROM "vCIRHContratosBase" b CROSS JOIN "tbRHVacuna" v
     WHERE b."Activo" AND NOT EXISTS (SELECT 1 FROM "tbRHOperarioVacuna" ov WHERE ov."IDOperario" = b."IDOperario" AND ov."IDVacuna" = v."IDVacuna");

CREATE OR REPLACE VIEW "vCIVacunacionesPendientes" AS
    SELECT ov.*, o."DescOperario", b."IDEmpresa", b."IDSeccion", b."Estadistica",
           extract(year FROM ov."Fecha")::integer AS "AñoReferencia"
      FROM "tbRHOperarioVacuna" ov
      JOIN "tbMaestroOperario" o ON o."IDOperario" = ov."IDOperario"
      LEFT JOIN "vCIRHContratosBase" b ON b."IDOperario" = ov."IDOperario" AND b."Activo";

CREATE OR REPLACE VIEW "vCIRHAccionesFormativas" AS
    SELECT a.*, g."DescGrupoFormacion", m."DescModalidad", n."DescNivel"
      FROM "tbRHAccionFormacion" a
      LEFT JOIN "tbRHGrupoFormacion" g ON g."IdGrupoFormacion" = a."IdGrupoFormacion"
      LEFT JOIN "tbRHModalidadFormacion" m ON m."IDModalidad" = a."IDModalidad"
      LEFT JOIN "tbRHNivelFormacion" n ON n."IDNivel" = a."IDNivel";

CREATE OR REPLACE VIEW "vCIRHResumenAccionesFormativas" AS
    SELECT a."IdGrupoFormacion", a."Año",
           count(*) AS "NumAcciones", count(p."IDOperario") AS "NumParticipantes"
      FROM "tbRHAccionFormacion" a LEFT JOIN "tbRHAccionFormacionParticipante" p ON p."IDAccion" = a."IDAccion"
     GROUP BY a."IdGrupoFormacion", a."Año";

CREATE OR REPLACE VIEW "vCIRHConsultaEvaluaciones" AS
    SELECT r.*, so."Evaluado" AS "Prevencion", so."Evaluado", e."DescEmpresa", s."DescSeccion", f."DescOficio"
      FROM "tbRHEvaluacionOficioRevision" r
      LEFT JOIN "tbRHSeccionOficio" so ON so."IDEmpresa" = r."IDEmpresa" AND so."IDSeccion" = r."IDSeccion" AND so."IDOficio" = r."IDOficio"
      LEFT JOIN "tbRHEmpresa" e ON e."IDEmpresa" = r."IDEmpresa"
      LEFT JOIN "tbRHSeccion" s ON s."IDEmpresa" = r."IDEmpresa" AND s."IDSeccion" = r."IDSeccion"
      LEFT JOIN "tbMaestroOficio" f ON f."IDOficio" = r."IDOficio";

CREATE OR REPLACE VIEW "vCIRHPropuestasEvaluaciones" AS
    SELECT d.*, pr."IDPlantilla", so."IDEmpresa", so."IDSeccion", so."IDOficio", so."Evaluado" AS "Prevencion"
      FROM "tbRHPlantillaDetalle" d
      JOIN "tbRHPlantillaRevision" pr ON pr."IDPlantillaRev" = d."IDPlantillaRev"
      JOIN "tbRHSeccionOficio" so ON so."IDPlantilla" = pr."IDPlantilla";

CREATE OR REPLACE VIEW "vCIRHRiesgosSegunOficios" AS
    SELECT d.*, r."IDEmpresa", r."IDSeccion", r."IDOficio", so."Evaluado" AS "Prevencion"
      FROM "tbRHEvaluacionOficioDetalle" d
      JOIN "tbRHEvaluacionOficioRevision" r ON r."IDEvaluacionRev" = d."IDEvaluacionRev"
      LEFT JOIN "tbRHSeccionOficio" so ON so."IDEmpresa" = r."IDEmpresa" AND so."IDSeccion" = r."IDSeccion" AND so."IDOficio" = r."IDOficio";

CREATE OR REPLACE VIEW "vCPHorasOperario" AS
    SELECT cp."IDOperario", cp."Fecha", cp."Hora", cp."Entrada", cp."MotivoAusencia" FROM "tbControlPresencia" cp;

CREATE OR REPLACE VIEW "vCPHorasOperarioAnual" AS
    SELECT cp."IDOperario", extract(year FROM cp."Fecha")::integer AS "Año", count(*) AS "Fichajes"
      FROM "tbControlPresencia" cp GROUP BY cp."IDOperario", extract(year FROM cp."Fecha");

CREATE OR REPLACE VIEW "vRHCIGestionVacaciones" AS
    SELECT b."IDOperario", b."DescOperario", b."IDEmpresa", b."IDSeccion", o."IDCalendario", o."Texto"
      FROM "vCIRHContratosBase" b JOIN "tbMaestroOperario" o ON o."IDOperario" = b."IDOperario"
     WHERE b."Activo";
