-- 029 FactElecCorreo, GAIA Net Exchange: the folders where the files downloaded from the platform
-- go, by kind of file (GAIADirectorios: 029's GrdDirectoriesGAIA, its GAIA query, clsDescargarQ43),
-- the company's preferences on the platform (GAIAPreferencias: one row, the certificate and the
-- mail that announces a document), the customer's address registered on the platform
-- (Cliente.GAIAEmail) and the invoice's document on it (FacturaVentaCabecera.IDDocumentoGAIA).
CREATE TABLE IF NOT EXISTS "tbGAIADirectorios" (
    "IDDirectorio" integer NOT NULL PRIMARY KEY,
    "FormatoFichero" integer NOT NULL DEFAULT 0,
    "ModoFichero" integer NOT NULL DEFAULT 0,
    "RutaDirectorio" varchar(500),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbGAIAPreferencias" (
    "IDPreferencia" integer NOT NULL PRIMARY KEY,
    "CorreoOrigen" varchar(255),
    "HuellaCertificado" varchar(100),
    "AsuntoCorreo" varchar(500),
    "CuerpoCorreo" text,
    "TipoEnvioCorreo" integer,
    "DiasReenvioCorreo" integer,
    "TipoReenvioAviso" integer,
    "ConGarantiasVideo" boolean,
    "UserCorreo" varchar(255),
    "PassCorreo" varchar(255),
    "PuertoCorreo" integer,
    "HostCorreo" varchar(255),
    "UseSSLCorreo" boolean,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "GAIAEmail" varchar(255);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDDocumentoGAIA" integer;
