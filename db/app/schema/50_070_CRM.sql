-- 070 CRM: the companies (accounts) of the CRM with their contacts, categories, questionnaire
-- answers, incidents, activities (with their e-mails and resources) and sales opportunities, the
-- masters they name (campaigns, products, activity types and situations, sales states, ...) and
-- the views and procedure the business objects read. A company becomes a customer or a supplier
-- (Empresa.ConvertirEmpresaEnCliente / EnProveedor): the category marked ObligatorioID for
-- Entidad 'Cliente' / 'Proveedor' holds the code, and the customer or supplier row names its
-- company (IDEmpresa). Keys of activities, contacts, incidents and opportunities are autonumeric.

CREATE TABLE "tbMaestroEmpresa" (
    "IDEmpresa" varchar(25) NOT NULL PRIMARY KEY,
    "IDContador" varchar(10),
    "DescEmpresa" varchar(300),
    "RazonSocial" varchar(300),
    "CifCliente" varchar(25),
    "CifCorrecto" varchar(25),
    "TipoDocIdentidad" integer,
    "IDPais" varchar(10),
    "IDZona" varchar(10),
    "IDCNAE" varchar(10),
    "IDCentroGestion" varchar(10),
    "Direccion" varchar(300),
    "CodPostal" varchar(25),
    "Poblacion" varchar(100),
    "Provincia" varchar(100),
    "Telefono1" varchar(50),
    "Telefono2" varchar(50),
    "Fax" varchar(50),
    "Email" varchar(100),
    "Web" varchar(100),
    "Texto" text,
    "FechaAlta" timestamp,
    "FechaUltimaActualizacion" timestamp,
    "CapitalSocial" double precision DEFAULT 0,
    "Beneficios" double precision DEFAULT 0,
    "Patrimonio" double precision DEFAULT 0,
    "ValorActivos" double precision DEFAULT 0,
    "ActualizarCliente" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Contacts of a company; Predeterminada marks the company's default one.
CREATE TABLE "tbEmpresaPersona" (
    "IDPersona" integer NOT NULL PRIMARY KEY,
    "IDEmpresa" varchar(25) NOT NULL,
    "Tratamiento" varchar(25),
    "Nombre" varchar(100),
    "Apellido1" varchar(100),
    "Apellido2" varchar(100),
    "IDCargo" varchar(10),
    "TelefonoDirecto" varchar(50),
    "TelefonoMovil" varchar(50),
    "Fax" varchar(50),
    "Email" varchar(100),
    "Direccion" varchar(300),
    "CodPostal" varchar(25),
    "Poblacion" varchar(100),
    "Provincia" varchar(100),
    "IDPais" varchar(10),
    "Predeterminada" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Categories of companies; one marked ObligatorioID holds, per company, a record of Entidad.
CREATE TABLE "tbMaestroCategoriaEmpresa" (
    "IDCategoriaEmpresa" varchar(10) NOT NULL PRIMARY KEY,
    "DescCategoriaEmpresa" varchar(100),
    "ObligatorioID" boolean DEFAULT false,
    "Entidad" varchar(50),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEmpresaCategoria" (
    "IDEmpresa" varchar(25) NOT NULL,
    "IDCategoriaEmpresa" varchar(10) NOT NULL,
    "Valor" varchar(50),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEmpresa", "IDCategoriaEmpresa")
);

-- Questionnaire: questions (TipoCuestion is enumprtTipoParametro; type 5 names an enumeration),
-- their groups and subgroups, and each company's answers.
CREATE TABLE "tbCuestionGrupo" (
    "IDGrupo" varchar(10) NOT NULL PRIMARY KEY,
    "DescGrupo" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbCuestionSubGrupo" (
    "IDGrupo" varchar(10) NOT NULL,
    "IDSubGrupo" varchar(10) NOT NULL,
    "DescSubgrupo" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDGrupo", "IDSubGrupo")
);

CREATE TABLE "tbMaestroCuestion" (
    "IDCuestion" varchar(10) NOT NULL PRIMARY KEY,
    "DescCuestion" varchar(300),
    "TipoCuestion" integer DEFAULT 0,
    "NombEnumerado" varchar(100),
    "IDGrupo" varchar(10),
    "IDSubGrupo" varchar(10),
    "Entidad" varchar(50),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEmpresaCuestion" (
    "IDEmpresa" varchar(25) NOT NULL,
    "IDCuestion" varchar(10) NOT NULL,
    "Valor" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEmpresa", "IDCuestion")
);

-- Incidents of a company (Estado is enumEstadoIncidenciaCRM) and their classification master.
CREATE TABLE "tbCRMIncidenciaClasificacion" (
    "IDClasificacion" varchar(10) NOT NULL PRIMARY KEY,
    "DescClasificacion" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEmpresaIncidencia" (
    "IDEmpresaIncidencia" integer NOT NULL PRIMARY KEY,
    "IDEmpresa" varchar(25),
    "IDCRMIncidencia" varchar(10),
    "IDClasificacion" varchar(10),
    "FechaRegistro" timestamp,
    "RegistradoPor" varchar(10),
    "Estado" integer DEFAULT 0,
    "Descripcion" text,
    "Respuesta" text,
    "RespuestaValidada" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Masters of the activities and opportunities.
CREATE TABLE "tbMaestroCampaña" (
    "IDCampaña" varchar(25) NOT NULL PRIMARY KEY,
    "DescCampaña" varchar(100),
    "FechaInicio" timestamp,
    "FechaFin" timestamp,
    "Observaciones" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbCampañaActividad" (
    "IDCampañaActividad" integer NOT NULL PRIMARY KEY,
    "IDCampaña" varchar(25) NOT NULL,
    "IDTipoActividad" varchar(10),
    "IDSituacionActividad" varchar(10),
    "IDProducto" varchar(25),
    "IDOperario" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMaestroProducto" (
    "IDProducto" varchar(25) NOT NULL PRIMARY KEY,
    "DescProducto" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMaestroTipoActividad" (
    "IDTipoActividad" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoActividad" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMaestroSituacionActividad" (
    "IDSituacionActividad" varchar(10) NOT NULL PRIMARY KEY,
    "DescSituacionActividad" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbCRMEstadoVenta" (
    "IDEstadoVenta" varchar(10) NOT NULL PRIMARY KEY,
    "DescEstadoVenta" varchar(100),
    "Grupo" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbCRMMotivoPerdida" (
    "IDMotivoPerdida" varchar(10) NOT NULL PRIMARY KEY,
    "DescMotivoPerdida" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMaestroFacturacion" (
    "IDFacturacion" varchar(10) NOT NULL PRIMARY KEY,
    "DescFacturacion" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMaestroNumEmpleado" (
    "IDNumEmpleado" varchar(10) NOT NULL PRIMARY KEY,
    "DescNumEmpleado" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMaestroRecurso" (
    "IDRecurso" varchar(25) NOT NULL PRIMARY KEY,
    "DescRecurso" varchar(100),
    "Contenedor" boolean DEFAULT false,
    "AlmacenContenedor" varchar(10),
    "Material" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEmpresaGraficoRecurso" (
    "IDGrafico" integer NOT NULL PRIMARY KEY,
    "DescGrafico" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMaestroEmpresaResponsable" (
    "IDEmpresa" varchar(25) NOT NULL,
    "IDOperario" varchar(10) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEmpresa", "IDOperario")
);

-- Sales objectives of a salesperson, by date (year).
CREATE TABLE "tbCRMOperarioObjetivo" (
    "IDOperario" varchar(10) NOT NULL,
    "Fecha" timestamp NOT NULL,
    "ImporteObjetivo" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDOperario", "Fecha")
);

-- Activities of a company (visits, calls, ...): Hora is the time written as text; Duracion in hours.
CREATE TABLE "tbEmpresaActividad" (
    "IDActividad" integer NOT NULL PRIMARY KEY,
    "IDEmpresa" varchar(25),
    "IDPersona" integer,
    "IDOperario" varchar(10),
    "IDProducto" varchar(25),
    "IDCampaña" varchar(25),
    "IDTipoActividad" varchar(10),
    "IDSituacionActividad" varchar(10),
    "Fecha" timestamp,
    "FechaAlta" timestamp,
    "Hora" varchar(10),
    "Texto" text,
    "Alarma" boolean DEFAULT false,
    "TiempoEstimado" double precision DEFAULT 0,
    "TiempoReal" double precision DEFAULT 0,
    "Duracion" double precision DEFAULT 0,
    "Kilometraje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The e-mails sent for activities or to contacts.
CREATE TABLE "tbEmpresaActividadCorreo" (
    "IDCorreo" integer NOT NULL PRIMARY KEY,
    "IDActividad" integer,
    "IDPersona" integer,
    "Email" varchar(300),
    "Asunto" varchar(300),
    "FicheroMensaje" varchar(500),
    "FicheroAdjunto" varchar(500),
    "Mensaje" text,
    "FechaEnvio" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEmpresaActividadRecurso" (
    "IDActividadRecurso" integer NOT NULL PRIMARY KEY,
    "IDActividad" integer,
    "IDRecurso" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Sales opportunities of a company; an opportunity may follow a commercial offer
-- (IDOfertaComercial), whose sale amount (Importe) and state it takes.
CREATE TABLE "tbEmpresaOportunidad" (
    "IDOportunidad" integer NOT NULL PRIMARY KEY,
    "IDEmpresa" varchar(25),
    "IDCampaña" varchar(25),
    "IDProducto" varchar(25),
    "IDOperario" varchar(10),
    "IDEstadoVenta" varchar(10),
    "FechaEstadoVenta" timestamp,
    "IDEmpresaColaboradora" varchar(25),
    "IDMotivoPerdida" varchar(10),
    "IDOfertaComercial" integer,
    "Importe" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Contact persons of customers and suppliers (077 ClientePersonaContacto,
-- ProveedorPersonaContacto), which a company's contacts are copied into.
CREATE TABLE IF NOT EXISTS "tbClientePersonaContacto" (
    "IDPersonaContacto" integer NOT NULL PRIMARY KEY,
    "IDCliente" varchar(25) NOT NULL,
    "Nombre" varchar(300),
    "IDCargo" varchar(10),
    "Telefono1" varchar(50),
    "Telefono2" varchar(50),
    "Fax" varchar(50),
    "Email" varchar(100),
    "Predeterminada" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbProveedorPersonaContacto" (
    "IDPersonaContacto" integer NOT NULL PRIMARY KEY,
    "IDProveedor" varchar(25) NOT NULL,
    "Nombre" varchar(300),
    "IDCargo" varchar(10),
    "Telefono1" varchar(50),
    "Telefono2" varchar(50),
    "Fax" varchar(50),
    "Email" varchar(100),
    "Predeterminada" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Towns by postal code (174 Poblacion).
CREATE TABLE IF NOT EXISTS "tbMaestroPoblacion" (
    "CodPostal" varchar(25) NOT NULL,
    "DescPoblacion" varchar(100) NOT NULL,
    "Provincia" varchar(100),
    "IDPais" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("CodPostal", "DescPoblacion")
);

-- What a company converted into a customer or a supplier carries over.
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDContador" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "TipoDocIdentidad" integer;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDCNAE" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "FechaAlta" timestamp;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Direccion" varchar(300);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CodPostal" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Poblacion" varchar(100);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Provincia" varchar(100);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDZona" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Telefono" varchar(50);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Telefono2" varchar(50);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Fax" varchar(50);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Email" varchar(100);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Web" varchar(100);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCCliente" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCEfectosCliente" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCEfectosGestionCobros" varchar(25);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(25);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "IDContador" varchar(10);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "IDGrupoProveedor" varchar(25);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "IDTipoClasif" varchar(10);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "TipoDocIdentidad" integer;
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "IDCNAE" varchar(10);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "FechaAlta" timestamp;
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "Direccion" varchar(300);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "CodPostal" varchar(25);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "Poblacion" varchar(100);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "Provincia" varchar(100);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "IDZona" varchar(10);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "Telefono" varchar(50);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "Telefono2" varchar(50);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "Fax" varchar(50);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "Email" varchar(100);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "Web" varchar(100);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "IDFormaEnvio" varchar(10);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "IDCondicionEnvio" varchar(10);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "CCProveedor" varchar(25);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "CCEfectos" varchar(25);
-- Salespeople among the operators (sales objectives are shared out among them).
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Vendedor" boolean DEFAULT false;

-- The answers of each company with their question (EmpresaCuestion.GetCIEmpresaCuestiones).
CREATE OR REPLACE VIEW "vEmpresaCuestion" AS
    SELECT ec."IDEmpresa", ec."IDCuestion", ec."Valor", q."DescCuestion", q."TipoCuestion", q."IDGrupo",
           q."IDSubGrupo"
      FROM "tbEmpresaCuestion" ec JOIN "tbMaestroCuestion" q ON q."IDCuestion" = ec."IDCuestion";

-- The companies that answered a questionnaire.
CREATE OR REPLACE VIEW "vCIEncuestasEmpresas" AS
    SELECT e."IDEmpresa", e."DescEmpresa", e."RazonSocial", e."CifCliente", e."IDPais", e."Poblacion",
           e."Provincia", e."Telefono1", e."Email"
      FROM "tbMaestroEmpresa" e;

-- Customers that are CRM companies (FiltrosCIEmpresaAvanzada.EstructuraFacturacionVentaPorCuenta).
CREATE OR REPLACE VIEW "vCRMNegClientesConEmpresa" AS
    SELECT c."IDCliente", c."DescCliente", c."IDEmpresa", e."DescEmpresa"
      FROM "tbMaestroCliente" c JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = c."IDEmpresa";

-- The sales invoiced to the customers of the CRM companies, one row per invoice line
-- (FiltrosCIEmpresaAvanzada.FacturacionVentaPorCuenta sums ImporteA per customer).
CREATE OR REPLACE VIEW "vCRMNegFacturacionVentaPorCuenta" AS
    SELECT c."IDCliente", c."DescCliente", c."IDEmpresa", e."DescEmpresa", f."IDFactura", f."NFactura",
           f."FechaFactura", l."IDArticulo", l."ImporteA"
      FROM "tbMaestroCliente" c
      JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = c."IDEmpresa"
      JOIN "tbFacturaVentaCabecera" f ON f."IDCliente" = c."IDCliente"
      JOIN "tbFacturaVentaLinea" l ON l."IDFactura" = f."IDFactura";
