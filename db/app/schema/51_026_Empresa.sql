-- 026 Empresa: the company screens (companies and their contacts, activities, categories,
-- opportunities, incidents and questionnaire; campaigns, resources and their plan, salespeople and
-- their objectives) over the CRM tables of 070 (db/app/schema/50_070_CRM.sql), whose tables they
-- extend; the masters they add (CNAE, positions, incident types, departments), the saved filters of
-- the advanced companies query and the mail accounts the screens send with.
-- Numbered 51 so that it loads after the 50_ files of the parts whose tables it extends and reads
-- (070 CRM, 078 Obra, 196 Comercial).

-- Masters --------------------------------------------------------------------------------------

-- Economic activities (CNAE) and contact positions (Cargo), 077 CNAE and Cargo.
CREATE TABLE "tbMaestroCNAE" (
    "IDCNAE" varchar(10) NOT NULL PRIMARY KEY,
    "DescCNAE" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMaestroCargo" (
    "IDCargo" varchar(10) NOT NULL PRIMARY KEY,
    "DescCargo" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Departments of the operators (077 Departamento).
CREATE TABLE IF NOT EXISTS "tbMaestroDepartamento" (
    "IDDepartamento" varchar(10) NOT NULL PRIMARY KEY,
    "DescDepartamento" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Kinds of incident a company may have, each in a classification (070 CRMIncidencia).
CREATE TABLE "tbMaestroCRMIncidencia" (
    "IDCRMIncidencia" varchar(10) NOT NULL PRIMARY KEY,
    "DescCRMIncidencia" varchar(300),
    "IDClasificacion" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The filters of the advanced companies query saved by name for a program (070 FiltroCISuperior):
-- the advanced WHERE and, per area (1 companies, 2 activities, 3 categories, 4 contacts), its
-- WHERE, IN or NOT IN, and AND/OR operator; and their general criteria (070 FiltroCIGeneral).
CREATE TABLE "tbFiltroCISuperior" (
    "IDFiltro" integer NOT NULL PRIMARY KEY,
    "IDPrograma" uuid,
    "DescFiltro" varchar(100),
    "WhereAvanzada" text,
    "Where1" text, "IN1" boolean, "Operador1" integer,
    "Where2" text, "IN2" boolean, "Operador2" integer,
    "Where3" text, "IN3" boolean, "Operador3" integer,
    "Where4" text, "IN4" boolean, "Operador4" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbFiltroCIGeneral" (
    "IDFiltro" integer NOT NULL,
    "Campo" varchar(100) NOT NULL,
    "Valor" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDFiltro", "Campo")
);

-- Mail accounts (174 Correos): the account of a user (Usuario) or of an entity mailed (Entidad).
CREATE TABLE IF NOT EXISTS "tbMaestroCorreos" (
    "IDCorreo" integer NOT NULL PRIMARY KEY,
    "Entidad" varchar(100),
    "Usuario" uuid,
    "SmtpServer" varchar(200),
    "PortServer" integer,
    "UseSSL" boolean DEFAULT false,
    "Correo" varchar(200),
    "UserName" varchar(200),
    "Asunto" varchar(300),
    "Cuerpo" varchar(500),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- What the company screens keep beyond 070's tables -------------------------------------------

-- The company: its activity, size, invoicing band, group company (an account of a group), flags
-- (Robinson list: no advertising; success case; partner company) and the date of its survey.
ALTER TABLE "tbMaestroEmpresa" ADD COLUMN IF NOT EXISTS "DescActividad" varchar(300);
ALTER TABLE "tbMaestroEmpresa" ADD COLUMN IF NOT EXISTS "IDNumEmpleado" varchar(10);
ALTER TABLE "tbMaestroEmpresa" ADD COLUMN IF NOT EXISTS "IDFacturacion" varchar(10);
ALTER TABLE "tbMaestroEmpresa" ADD COLUMN IF NOT EXISTS "IDGrupoEmpresa" varchar(25);
ALTER TABLE "tbMaestroEmpresa" ADD COLUMN IF NOT EXISTS "ListaRobinson" boolean DEFAULT false;
ALTER TABLE "tbMaestroEmpresa" ADD COLUMN IF NOT EXISTS "CasoExito" boolean DEFAULT false;
ALTER TABLE "tbMaestroEmpresa" ADD COLUMN IF NOT EXISTS "EmpresaColaboradora" boolean DEFAULT false;
ALTER TABLE "tbMaestroEmpresa" ADD COLUMN IF NOT EXISTS "FechaEncuesta" timestamp;

-- A contact's notes.
ALTER TABLE "tbEmpresaPersona" ADD COLUMN IF NOT EXISTS "Texto" text;

-- An incident: its description, the operator in charge, who solved it and when it was answered,
-- its notes and the customer's disagreement with the answer.
ALTER TABLE "tbEmpresaIncidencia" ADD COLUMN IF NOT EXISTS "DescIncidencia" text;
ALTER TABLE "tbEmpresaIncidencia" ADD COLUMN IF NOT EXISTS "IDOperario" varchar(10);
ALTER TABLE "tbEmpresaIncidencia" ADD COLUMN IF NOT EXISTS "SolucionadoPor" varchar(10);
ALTER TABLE "tbEmpresaIncidencia" ADD COLUMN IF NOT EXISTS "FechaRespuesta" timestamp;
ALTER TABLE "tbEmpresaIncidencia" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbEmpresaIncidencia" ADD COLUMN IF NOT EXISTS "TextoNoConformidad" text;

-- An opportunity: its notes, why it was lost, and the offer and budget it follows.
ALTER TABLE "tbEmpresaOportunidad" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbEmpresaOportunidad" ADD COLUMN IF NOT EXISTS "DescMotivo" text;
ALTER TABLE "tbEmpresaOportunidad" ADD COLUMN IF NOT EXISTS "NumOferta" varchar(25);
ALTER TABLE "tbEmpresaOportunidad" ADD COLUMN IF NOT EXISTS "IDPresup" integer;
ALTER TABLE "tbEmpresaOportunidad" ADD COLUMN IF NOT EXISTS "NumPresup" integer;
ALTER TABLE "tbEmpresaOportunidad" ADD COLUMN IF NOT EXISTS "RevPresup" integer;
ALTER TABLE "tbEmpresaOportunidad" ADD COLUMN IF NOT EXISTS "IDActividad" integer;

-- A campaign: whether it is active; its activities' launch (date, activities' date and time,
-- text, the segmentation they were chosen by, number of recipients).
ALTER TABLE "tbMaestroCampaña" ADD COLUMN IF NOT EXISTS "Activa" boolean DEFAULT true;
ALTER TABLE "tbCampañaActividad" ADD COLUMN IF NOT EXISTS "FechaLanzamiento" timestamp;
ALTER TABLE "tbCampañaActividad" ADD COLUMN IF NOT EXISTS "Fecha" timestamp;
ALTER TABLE "tbCampañaActividad" ADD COLUMN IF NOT EXISTS "Hora" varchar(10);
ALTER TABLE "tbCampañaActividad" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbCampañaActividad" ADD COLUMN IF NOT EXISTS "Segmentacion" text;
ALTER TABLE "tbCampañaActividad" ADD COLUMN IF NOT EXISTS "Destinatarios" integer DEFAULT 0;

-- The questions: the field of the entity a question of type Entidad asks for.
ALTER TABLE "tbMaestroCuestion" ADD COLUMN IF NOT EXISTS "CampoEntidad" varchar(100);

-- Activity types' colour (as a Win32 colour value).
ALTER TABLE "tbMaestroTipoActividad" ADD COLUMN IF NOT EXISTS "Color" integer;

-- The resources' plan (the graph drawn, as XML) and the bookings of a resource by an activity.
ALTER TABLE "tbEmpresaGraficoRecurso" ADD COLUMN IF NOT EXISTS "GraficoXml" text;
ALTER TABLE "tbEmpresaActividadRecurso" ADD COLUMN IF NOT EXISTS "DescRecurso" varchar(100);
ALTER TABLE "tbEmpresaActividadRecurso" ADD COLUMN IF NOT EXISTS "Publicar" boolean DEFAULT false;
ALTER TABLE "tbEmpresaActividadRecurso" ADD COLUMN IF NOT EXISTS "DescEmpresaPublica" varchar(300);
ALTER TABLE "tbEmpresaActividadRecurso" ADD COLUMN IF NOT EXISTS "TextoPublico" text;
ALTER TABLE "tbEmpresaActividadRecurso" ADD COLUMN IF NOT EXISTS "NumPersonas" integer DEFAULT 0;

-- The salespeople (operators): their personal data, department, user, and the counters of their
-- invoices and tickets; whether they sell at the point of sale.
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Nombre" varchar(100);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Apellidos" varchar(200);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Direccion" varchar(300);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "CodPostal" varchar(25);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Poblacion" varchar(100);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Provincia" varchar(100);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDPais" varchar(10);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Telefono" varchar(50);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Fax" varchar(50);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Email" varchar(100);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "FechaAlta" timestamp;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDDepartamento" varchar(10);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDContadorFactura" varchar(10);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDContadorTicket" varchar(10);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "VendedorTPV" boolean DEFAULT false;
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Externo" boolean DEFAULT false;

-- Company maintenance (MntoEmpresa) and its tabs -------------------------------------------------

CREATE OR REPLACE VIEW "frmMntoEmpresa" AS
    SELECT e.*, p."DescPais", z."DescZona", c."DescCNAE", g."DescEmpresa" AS "DescGrupoEmpresa"
      FROM "tbMaestroEmpresa" e
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = e."IDPais"
      LEFT JOIN "tbMaestroZona" z ON z."IDZona" = e."IDZona"
      LEFT JOIN "tbMaestroCNAE" c ON c."IDCNAE" = e."IDCNAE"
      LEFT JOIN "tbMaestroEmpresa" g ON g."IDEmpresa" = e."IDGrupoEmpresa";

CREATE OR REPLACE VIEW "vMntoEmpresaResponsable" AS
    SELECT r."IDEmpresa", r."IDOperario", o."DescOperario"
      FROM "tbMaestroEmpresaResponsable" r LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = r."IDOperario";

CREATE OR REPLACE VIEW "vMntoEmpresaPersonasContacto" AS
    SELECT p.*, c."DescCargo"
      FROM "tbEmpresaPersona" p LEFT JOIN "tbMaestroCargo" c ON c."IDCargo" = p."IDCargo";

CREATE OR REPLACE VIEW "vMntoEmpresaActividad" AS
    SELECT a.*, t."DescTipoActividad", s."DescSituacionActividad", o."DescOperario", pr."DescProducto",
           ca."DescCampaña", COALESCE(NULLIF(TRIM(COALESCE(p."Nombre", '') || ' ' || COALESCE(p."Apellido1", '')), ''), NULL) AS "NombrePersona"
      FROM "tbEmpresaActividad" a
      LEFT JOIN "tbMaestroTipoActividad" t ON t."IDTipoActividad" = a."IDTipoActividad"
      LEFT JOIN "tbMaestroSituacionActividad" s ON s."IDSituacionActividad" = a."IDSituacionActividad"
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = a."IDOperario"
      LEFT JOIN "tbMaestroProducto" pr ON pr."IDProducto" = a."IDProducto"
      LEFT JOIN "tbMaestroCampaña" ca ON ca."IDCampaña" = a."IDCampaña"
      LEFT JOIN "tbEmpresaPersona" p ON p."IDPersona" = a."IDPersona";

CREATE OR REPLACE VIEW "vMntoEmpresaOportunidades" AS
    SELECT op.*, ev."DescEstadoVenta", ev."Grupo", o."DescOperario", pr."DescProducto", ca."DescCampaña",
           mp."DescMotivoPerdida", ec."DescEmpresa" AS "DescEmpresaColaboradora"
      FROM "tbEmpresaOportunidad" op
      LEFT JOIN "tbCRMEstadoVenta" ev ON ev."IDEstadoVenta" = op."IDEstadoVenta"
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = op."IDOperario"
      LEFT JOIN "tbMaestroProducto" pr ON pr."IDProducto" = op."IDProducto"
      LEFT JOIN "tbMaestroCampaña" ca ON ca."IDCampaña" = op."IDCampaña"
      LEFT JOIN "tbCRMMotivoPerdida" mp ON mp."IDMotivoPerdida" = op."IDMotivoPerdida"
      LEFT JOIN "tbMaestroEmpresa" ec ON ec."IDEmpresa" = op."IDEmpresaColaboradora";

CREATE OR REPLACE VIEW "vFrmMntoEmpresaCategorias" AS
    SELECT ec.*, c."DescCategoriaEmpresa", c."ObligatorioID", c."Entidad"
      FROM "tbEmpresaCategoria" ec LEFT JOIN "tbMaestroCategoriaEmpresa" c ON c."IDCategoriaEmpresa" = ec."IDCategoriaEmpresa";

CREATE OR REPLACE VIEW "vMntoEmpresaIncidencias" AS
    SELECT i.*, ci."DescCRMIncidencia", cl."DescClasificacion", o."DescOperario"
      FROM "tbEmpresaIncidencia" i
      LEFT JOIN "tbMaestroCRMIncidencia" ci ON ci."IDCRMIncidencia" = i."IDCRMIncidencia"
      LEFT JOIN "tbCRMIncidenciaClasificacion" cl ON cl."IDClasificacion" = i."IDClasificacion"
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = i."IDOperario";

-- The commercial offers of the company, and the documents they carry.
CREATE OR REPLACE VIEW "vMntoEmpresaOfertas" AS
    SELECT f."IDOfertaComercial", f."IDEmpresa", f."NumOferta", f."RevOferta", f."DescOfertaComercial",
           f."FechaOferta", f."IDEstadoOferta", f."IDCliente", f."ImpOfertaVentaA"
      FROM "tbOfertaComercialCabecera" f;

CREATE OR REPLACE VIEW "vMntoEmpresaDocumentos" AS
    SELECT d."IDOfertaComercialDoc", f."IDOfertaComercial", f."IDEmpresa", f."NumOferta", d."CodigoDocumento",
           d."DescDocumento"
      FROM "tbOfertaComercialDocumento" d JOIN "tbOfertaComercialCabecera" f ON f."IDOfertaComercial" = d."IDOfertaComercial";

CREATE OR REPLACE VIEW "vMntoEmpresaCuestion" AS
    SELECT ec."IDEmpresa", ec."IDCuestion", ec."Valor", q."DescCuestion", q."TipoCuestion", q."NombEnumerado",
           q."Entidad", q."CampoEntidad", q."IDGrupo", g."DescGrupo", q."IDSubGrupo", sg."DescSubgrupo"
      FROM "tbEmpresaCuestion" ec
      JOIN "tbMaestroCuestion" q ON q."IDCuestion" = ec."IDCuestion"
      LEFT JOIN "tbCuestionGrupo" g ON g."IDGrupo" = q."IDGrupo"
      LEFT JOIN "tbCuestionSubGrupo" sg ON sg."IDGrupo" = q."IDGrupo" AND sg."IDSubGrupo" = q."IDSubGrupo";

-- The accounts of a group: the companies whose group company is the one shown.
CREATE OR REPLACE VIEW "vCRMEmpresasGrupo" AS
    SELECT e."IDEmpresa", e."DescEmpresa", e."RazonSocial", e."CifCliente", e."Poblacion", e."Telefono1",
           e."IDGrupoEmpresa"
      FROM "tbMaestroEmpresa" e WHERE e."IDGrupoEmpresa" IS NOT NULL;

-- Masters' screens ---------------------------------------------------------------------------------

CREATE OR REPLACE VIEW "vfrmMntoCuestion" AS
    SELECT q.*, g."DescGrupo", sg."DescSubgrupo"
      FROM "tbMaestroCuestion" q
      LEFT JOIN "tbCuestionGrupo" g ON g."IDGrupo" = q."IDGrupo"
      LEFT JOIN "tbCuestionSubGrupo" sg ON sg."IDGrupo" = q."IDGrupo" AND sg."IDSubGrupo" = q."IDSubGrupo";

CREATE OR REPLACE VIEW "vMntoCampaña" AS
    SELECT c.* FROM "tbMaestroCampaña" c;

CREATE OR REPLACE VIEW "vMntoCampañaActividad" AS
    SELECT ca.*, t."DescTipoActividad", s."DescSituacionActividad", pr."DescProducto", o."DescOperario"
      FROM "tbCampañaActividad" ca
      LEFT JOIN "tbMaestroTipoActividad" t ON t."IDTipoActividad" = ca."IDTipoActividad"
      LEFT JOIN "tbMaestroSituacionActividad" s ON s."IDSituacionActividad" = ca."IDSituacionActividad"
      LEFT JOIN "tbMaestroProducto" pr ON pr."IDProducto" = ca."IDProducto"
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = ca."IDOperario";

CREATE OR REPLACE VIEW "vMntoCRMVendedor" AS
    SELECT o.*, d."DescDepartamento", p."DescPais"
      FROM "tbMaestroOperario" o
      LEFT JOIN "tbMaestroDepartamento" d ON d."IDDepartamento" = o."IDDepartamento"
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = o."IDPais";

-- The contacts of the companies, by name, for the appointments' contact search.
CREATE OR REPLACE VIEW "AdvEmpresaPersonaContacto" AS
    SELECT p."IDPersona", p."IDEmpresa", TRIM(COALESCE(p."Nombre", '') || ' ' || COALESCE(p."Apellido1", '') || ' ' || COALESCE(p."Apellido2", '')) AS "NombreCompleto",
           p."TelefonoDirecto", p."Email"
      FROM "tbEmpresaPersona" p;

-- Queries (CI) -----------------------------------------------------------------------------------

-- The companies (CIEmpresas), alone and with each of their categories; their country's name and
-- whether it is abroad, which their address labels print.
CREATE OR REPLACE VIEW "CICtlEmpresas" AS
    SELECT e."IDEmpresa", e."DescEmpresa", e."RazonSocial", e."CifCliente", e."DescActividad", e."IDCNAE",
           c."DescCNAE", e."IDFacturacion", e."Direccion", e."CodPostal", e."Poblacion", e."Provincia", e."IDPais",
           e."Telefono1", e."Fax", e."Email", e."Web", e."Texto",
           (SELECT TRIM(COALESCE(p."Nombre", '') || ' ' || COALESCE(p."Apellido1", '')) FROM "tbEmpresaPersona" p
             WHERE p."IDEmpresa" = e."IDEmpresa" ORDER BY p."Predeterminada" DESC, p."IDPersona" LIMIT 1) AS "PersonaContacto",
           pa."DescPais", pa."Extranjero"
      FROM "tbMaestroEmpresa" e LEFT JOIN "tbMaestroCNAE" c ON c."IDCNAE" = e."IDCNAE"
      LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = e."IDPais";

CREATE OR REPLACE VIEW "CICTLEmpresaConCategoriaEmpresa" AS
    SELECT v.*, ec."IDCategoriaEmpresa", ce."DescCategoriaEmpresa", ec."Valor"
      FROM "CICtlEmpresas" v
      JOIN "tbEmpresaCategoria" ec ON ec."IDEmpresa" = v."IDEmpresa"
      LEFT JOIN "tbMaestroCategoriaEmpresa" ce ON ce."IDCategoriaEmpresa" = ec."IDCategoriaEmpresa";

-- The incidents of the companies (CIIncidencias).
CREATE OR REPLACE VIEW "vCICRMIncidenciasEmpresa" AS
    SELECT i.*, e."DescEmpresa", ci."DescCRMIncidencia", cl."DescClasificacion", o."DescOperario"
      FROM "tbEmpresaIncidencia" i
      JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = i."IDEmpresa"
      LEFT JOIN "tbMaestroCRMIncidencia" ci ON ci."IDCRMIncidencia" = i."IDCRMIncidencia"
      LEFT JOIN "tbCRMIncidenciaClasificacion" cl ON cl."IDClasificacion" = i."IDClasificacion"
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = i."IDOperario";

-- The mails sent (CIInfoMailings), for activities and for contacts.
CREATE OR REPLACE VIEW "vCICRMInfoMailings" AS
    SELECT c."IDCorreo", c."IDActividad", a."IDEmpresa", e."DescEmpresa", p."Nombre", p."Apellido1", p."Apellido2",
           c."Email", c."Asunto", c."Mensaje", c."FicheroMensaje", c."FicheroAdjunto", c."FechaEnvio"
      FROM "tbEmpresaActividadCorreo" c
      JOIN "tbEmpresaActividad" a ON a."IDActividad" = c."IDActividad"
      JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = a."IDEmpresa"
      LEFT JOIN "tbEmpresaPersona" p ON p."IDPersona" = a."IDPersona";

CREATE OR REPLACE VIEW "vCICRMInfoMailingsPersonaContacto" AS
    SELECT c."IDCorreo", c."IDPersona", p."IDEmpresa", e."DescEmpresa", p."Nombre", p."Apellido1", p."Apellido2",
           c."Email", c."Asunto", c."Mensaje", c."FicheroMensaje", c."FicheroAdjunto", c."FechaEnvio"
      FROM "tbEmpresaActividadCorreo" c
      JOIN "tbEmpresaPersona" p ON p."IDPersona" = c."IDPersona"
      JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = p."IDEmpresa";

-- The visits (activities) made to the companies (CIVisitasEmpresa).
CREATE OR REPLACE VIEW "vCIVisitasEnEmpresa" AS
    SELECT a."IDActividad", a."IDEmpresa", e."DescEmpresa", e."Poblacion", e."Provincia", a."IDPersona",
           TRIM(COALESCE(p."Nombre", '') || ' ' || COALESCE(p."Apellido1", '')) AS "NombrePersona",
           a."IDOperario", o."DescOperario", a."IDTipoActividad", t."DescTipoActividad", a."IDSituacionActividad",
           s."DescSituacionActividad", a."IDProducto", a."IDCampaña", a."Fecha", a."Hora", a."Texto"
      FROM "tbEmpresaActividad" a
      JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = a."IDEmpresa"
      LEFT JOIN "tbEmpresaPersona" p ON p."IDPersona" = a."IDPersona"
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = a."IDOperario"
      LEFT JOIN "tbMaestroTipoActividad" t ON t."IDTipoActividad" = a."IDTipoActividad"
      LEFT JOIN "tbMaestroSituacionActividad" s ON s."IDSituacionActividad" = a."IDSituacionActividad";

-- The questions a survey query (CIEncuestas) asks about.
CREATE OR REPLACE VIEW "vCIEncuestasPreguntas" AS
    SELECT q."IDCuestion", q."DescCuestion", q."TipoCuestion", q."NombEnumerado", q."Entidad", q."CampoEntidad",
           q."IDGrupo", g."DescGrupo"
      FROM "tbMaestroCuestion" q LEFT JOIN "tbCuestionGrupo" g ON g."IDGrupo" = q."IDGrupo";

-- The salespeople's opportunities by month and state group, and their objectives (CIEmpresaPrevisiones,
-- CIObjetivosVendedor).
CREATE OR REPLACE VIEW "vCIEmpresaOportunidadesVendedores" AS
    SELECT o."IDOperario", o."DescOperario" FROM "tbMaestroOperario" o WHERE o."Vendedor" = true;

CREATE OR REPLACE VIEW "vCIEmpresaOportunidades" AS
    SELECT op."IDOportunidad", op."IDEmpresa", op."IDOperario", op."IDEstadoVenta", ev."Grupo", op."FechaEstadoVenta",
           CAST(EXTRACT(YEAR FROM op."FechaEstadoVenta") AS integer) AS "Año",
           CAST(EXTRACT(MONTH FROM op."FechaEstadoVenta") AS integer) AS "Mes", op."Importe"
      FROM "tbEmpresaOportunidad" op LEFT JOIN "tbCRMEstadoVenta" ev ON ev."IDEstadoVenta" = op."IDEstadoVenta";

CREATE OR REPLACE VIEW "vCIEmpresaOperarioObjetivoFecha" AS
    SELECT ob."IDOperario", ob."Fecha", CAST(EXTRACT(YEAR FROM ob."Fecha") AS integer) AS "Año",
           CAST(EXTRACT(MONTH FROM ob."Fecha") AS integer) AS "Mes", ob."ImporteObjetivo"
      FROM "tbCRMOperarioObjetivo" ob;

CREATE OR REPLACE VIEW "vCIEmpresaOperarioObjetivo" AS
    SELECT ob."IDOperario", o."DescOperario", ob."Fecha", CAST(EXTRACT(YEAR FROM ob."Fecha") AS integer) AS "Año",
           CAST(EXTRACT(MONTH FROM ob."Fecha") AS integer) AS "Mes", ob."ImporteObjetivo"
      FROM "tbCRMOperarioObjetivo" ob JOIN "tbMaestroOperario" o ON o."IDOperario" = ob."IDOperario";

-- The bookings of the resources (DgrmRecursos, CIGestionRecursos, the containers' materials): the
-- activity's day and time as start, its duration (hours) as end, and its type's colour.
CREATE OR REPLACE VIEW "vFrmCalendarioRecurso" AS
    SELECT ar."IDActividadRecurso", ar."IDRecurso", COALESCE(ar."DescRecurso", r."DescRecurso") AS "DescRecurso",
           a."IDActividad", a."IDEmpresa", e."DescEmpresa", a."IDOperario", o."DescOperario", a."IDTipoActividad",
           t."DescTipoActividad", a."IDSituacionActividad", a."Fecha", a."Hora", a."Duracion", a."Texto",
           ar."Publicar", ar."DescEmpresaPublica", ar."TextoPublico", ar."NumPersonas", t."Color",
           CASE WHEN a."Hora" ~ '^[0-9]{1,2}:[0-9]{2}' THEN a."Fecha" + CAST(a."Hora" AS time) ELSE a."Fecha" END AS "FechaCalendario",
           CASE WHEN a."Hora" ~ '^[0-9]{1,2}:[0-9]{2}' THEN a."Fecha" + CAST(a."Hora" AS time) ELSE a."Fecha" END
               + make_interval(mins => CAST(ROUND(COALESCE(a."Duracion", 0) * 60) AS integer)) AS "FechaCalendarioFin",
           COALESCE(e."DescEmpresa", '') || ' - ' || COALESCE(t."DescTipoActividad", '') AS "TextMember"
      FROM "tbEmpresaActividadRecurso" ar
      JOIN "tbEmpresaActividad" a ON a."IDActividad" = ar."IDActividad"
      LEFT JOIN "tbMaestroRecurso" r ON r."IDRecurso" = ar."IDRecurso"
      LEFT JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = a."IDEmpresa"
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = a."IDOperario"
      LEFT JOIN "tbMaestroTipoActividad" t ON t."IDTipoActividad" = a."IDTipoActividad";

-- The advanced companies query (CIEmpresasAvanzadas): companies, activities, categories and
-- contacts, each with the company's fields its general criteria filter on.
CREATE OR REPLACE VIEW "vCIEmpresasAvanzadas" AS
    SELECT e."IDEmpresa", e."DescEmpresa", e."RazonSocial", e."CifCliente", e."IDZona", e."IDCentroGestion", e."IDCNAE",
           e."CodPostal", e."Poblacion", e."Provincia", e."IDPais", e."Telefono1", e."Email", e."Web", e."ListaRobinson",
           e."DescActividad", e."Texto"
      FROM "tbMaestroEmpresa" e;

CREATE OR REPLACE VIEW "vCIActividadesAvanzadas" AS
    SELECT a."IDActividad", a."IDEmpresa", e."DescEmpresa", e."IDZona", e."IDCentroGestion", e."IDCNAE", e."CodPostal",
           e."Poblacion", e."Provincia", e."ListaRobinson", a."IDPersona",
           TRIM(COALESCE(p."Nombre", '') || ' ' || COALESCE(p."Apellido1", '')) AS "NombrePersona", p."Email" AS "EmailPersonaContacto",
           a."IDTipoActividad", t."DescTipoActividad", a."IDSituacionActividad", a."IDOperario", a."IDCampaña", a."IDProducto",
           a."Fecha", a."Hora", a."Texto"
      FROM "tbEmpresaActividad" a
      JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = a."IDEmpresa"
      LEFT JOIN "tbEmpresaPersona" p ON p."IDPersona" = a."IDPersona"
      LEFT JOIN "tbMaestroTipoActividad" t ON t."IDTipoActividad" = a."IDTipoActividad";

CREATE OR REPLACE VIEW "vCICategoriasAvanzadas" AS
    SELECT ec."IDEmpresa", e."DescEmpresa", e."IDZona", e."IDCentroGestion", e."IDCNAE", e."CodPostal", e."Poblacion",
           e."Provincia", e."ListaRobinson", ec."IDCategoriaEmpresa", c."DescCategoriaEmpresa", ec."Valor"
      FROM "tbEmpresaCategoria" ec
      JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = ec."IDEmpresa"
      LEFT JOIN "tbMaestroCategoriaEmpresa" c ON c."IDCategoriaEmpresa" = ec."IDCategoriaEmpresa";

CREATE OR REPLACE VIEW "vCIPersonasAvanzadas" AS
    SELECT p."IDPersona", p."IDEmpresa", e."DescEmpresa", e."IDZona", e."IDCentroGestion", e."IDCNAE", e."CodPostal",
           e."Poblacion", e."Provincia", e."ListaRobinson", p."Nombre", p."Apellido1", p."Apellido2", p."IDCargo",
           p."TelefonoDirecto", p."Email" AS "EmailPersonaContacto"
      FROM "tbEmpresaPersona" p JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = p."IDEmpresa";
