-- 072 Ficheros (business): the models of the official and bank files (one row per model), their
-- layout (one row per page/field: position, length, field type, expression, the value evaluated
-- into Dato/Importe), the parameters the models read as "{Column}" (one row), and the
-- declarations generated with their data and results.
CREATE TABLE "tbFicherosModelo" (
    "IDModelo" varchar(25) NOT NULL PRIMARY KEY,
    "DescModelo" varchar(100),
    "PeriodoDeclaracion" integer DEFAULT 0,
    "TipoSalida" integer DEFAULT 0,
    "EscribirEnLinea" boolean DEFAULT false,
    "LecturaFichero" boolean DEFAULT false,
    "Mensual" boolean DEFAULT false,
    "Trimestral" boolean DEFAULT false,
    "Anual" boolean DEFAULT false,
    "Formulario" varchar(100),
    "NombreFichero" varchar(255),
    "IDEDIFormato" varchar(25),
    "AgrupEdi" integer DEFAULT 0,
    "IDDelFila" integer DEFAULT 0,
    "IDDelCol" integer DEFAULT 0,
    "IDCalTexto" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbFicherosModeloDetalle" (
    "IDTipoFichero" varchar(25) NOT NULL,
    "Pagina" varchar(25) NOT NULL,
    "Numero" integer NOT NULL,
    "Posicion" integer DEFAULT 0,
    "Longitud" integer DEFAULT 0,
    "TipoDato" integer DEFAULT 0,
    "Descripcion" varchar(255),
    "ID" varchar(25),
    "IDSub" varchar(25),
    "Expresion" varchar(4000),
    "Tipo" integer DEFAULT 0,
    "DividirPor" double precision,
    "Importe" double precision,
    "Dato" varchar(4000),
    "ValorDeclarado" varchar(4000),
    "RutaFichero" varchar(500),
    "RutaPrograma" varchar(500),
    "GenerarFichero" boolean DEFAULT true,
    "Impresion" boolean DEFAULT false,
    "PaginaActiva" boolean DEFAULT true,
    "PaginaPadre" varchar(25),
    "NombreCampo" varchar(255),
    "TipoSalida" integer DEFAULT 0,
    "FiltroFactura" boolean DEFAULT false,
    "FiltroPeriodo" boolean DEFAULT false,
    "OcultarConNulos" boolean DEFAULT false,
    "CampoAtributoXML" varchar(255),
    "ValorAtributoXML" varchar(255),
    "Bytes" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoFichero", "Pagina", "Numero")
);

CREATE TABLE "tbFicherosParametros" (
    "IDParametro" integer NOT NULL PRIMARY KEY DEFAULT 1,
    "NIFDeclarante" varchar(25),
    "RazonSocialDeclarante" varchar(255),
    "TelefonoContacto" varchar(25),
    "PersonaContacto" varchar(255),
    "NIFRepresentante" varchar(25),
    "Email" varchar(255),
    "CNAE" varchar(25),
    "TipoMoneda" varchar(1) DEFAULT 'E',
    "EncodingXMLRM" varchar(25),
    "CodAdmon" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbFicherosModeloDeclaracion" (
    "IDDeclaracion" integer NOT NULL PRIMARY KEY,
    "IDTipoFichero" varchar(25),
    "FechaDeclaracion" timestamp,
    "Ejercicio" integer,
    "Mes" integer,
    "Trimestre" integer,
    "TextoTrimestre" varchar(25),
    "NombreFichero" varchar(255),
    "RutaFichero" varchar(500),
    "CodAdmon" varchar(25),
    "NumDecla" varchar(25),
    "DeclaComp" boolean DEFAULT false,
    "DeclaSust" boolean DEFAULT false,
    "AñoDeclaracionIVA" integer,
    "NDeclaracionIVA" integer,
    "FechaDesde" timestamp,
    "FechaHasta" timestamp,
    "Filtro" varchar(4000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbFicherosModeloDeclaracionDatos" (
    "IDLineaDeclaracion" integer NOT NULL PRIMARY KEY,
    "IDDeclaracion" integer,
    "Expresion" varchar(4000),
    "Valor" varchar(4000),
    "ValorCalculado" varchar(4000),
    "Declarado" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- One row per field of a declaration's file: the layout row copied from the model and the
-- value calculated and declared for it.
CREATE TABLE "tbFicherosModeloResultado" (
    "IDLineaDeclaracion" integer NOT NULL PRIMARY KEY,
    "IDDeclaracion" integer,
    "IDTipoFichero" varchar(25),
    "Pagina" varchar(25),
    "Numero" integer,
    "Posicion" integer,
    "Longitud" integer,
    "TipoDato" integer,
    "Descripcion" varchar(255),
    "Expresion" varchar(4000),
    "Tipo" integer,
    "NombreCampo" varchar(255),
    "ValorCalculado" varchar(4000),
    "ValorDeclarado" varchar(4000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The company's data the files' templates read (General.GetDatosEmpresa): the group it belongs to.
ALTER TABLE "tbDatosEmpresa" ADD COLUMN IF NOT EXISTS "Grupo" varchar(100);
