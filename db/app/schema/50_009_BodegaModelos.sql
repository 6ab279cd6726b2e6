-- 009 BodegaModelos (declaration models' screens) on 065's entities: the declaration keys and
-- addressees of the models, the declarations and their lines, and sys.objects
-- (the views a model's movement type may read its movements from).
CREATE TABLE IF NOT EXISTS "tbBdgClaveDeclaracion" (
    "ClaveDeclaracion" varchar(25) NOT NULL PRIMARY KEY,
    "DescClaveDeclaracion" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgDestinatarioModelo" (
    "IDDestinatarioModelo" varchar(25) NOT NULL PRIMARY KEY,
    "DescDestinatarioModelo" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Also declared by 008 (field notebook); whichever loads first stands.
CREATE TABLE IF NOT EXISTS "tbBdgDeclaracionEstado" (
    "IDDeclaracionEstado" varchar(10) NOT NULL PRIMARY KEY,
    "DescDeclaracionEstado" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgDeclaracionCabecera" (
    "IDDeclaracion" uuid NOT NULL PRIMARY KEY,
    "NDeclaracion" varchar(25),
    "DescDeclaracion" varchar(100),
    "IDModelo" varchar(25),
    "Año" integer,
    "Periodo" varchar(25),
    "FechaDesde" timestamp,
    "FechaHasta" timestamp,
    "IDDeclaracionEstado" varchar(10),
    "IDDeclaracionAnterior" uuid,
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Lines of the model 55X declarations.
CREATE TABLE IF NOT EXISTS "tbBdgDeclaracionLinea55X" (
    "IDDeclaracionLinea55X" uuid NOT NULL PRIMARY KEY,
    "IDDeclaracion" uuid,
    "IDModelo" varchar(25),
    "IDModeloTipoMovimiento" varchar(10),
    "ClaseMovimiento" integer,
    "Fecha" timestamp,
    "TipoDocumento" integer,
    "NDocumento" varchar(25),
    "IDDocumentoInt" integer,
    "IDDocumentoGuid" uuid,
    "IDArticulo" varchar(25),
    "Grado" numeric(23, 8),
    "Cantidad" numeric(23, 8),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Lines of the other models (as 55X's, with what each register adds): 548, INFOVI, the registers of wine entries
-- and exits, bottling, processes and practices, and product movements.
CREATE TABLE IF NOT EXISTS "tbBdgDeclaracionLinea548" (
    "IDDeclaracionLinea548" uuid NOT NULL PRIMARY KEY,
    "IDDeclaracion" uuid,
    "IDModelo" varchar(25),
    "IDModeloTipoMovimiento" varchar(10),
    "ClaseMovimiento" integer,
    "Fecha" timestamp,
    "TipoDocumento" integer,
    "NDocumento" varchar(25),
    "IDDocumentoInt" integer,
    "IDDocumentoGuid" uuid,
    "IDArticulo" varchar(25),
    "Cantidad" numeric(23, 8),
    "Grado" numeric(23, 8),
    "CantidadEntrada" numeric(23, 8),
    "CantidadSalida" numeric(23, 8),
    "GradoAdquirido" numeric(23, 8),
    "GradoTotal" numeric(23, 8),
    "ZonaVitivinicola" varchar(25),
    "IDVariedad" varchar(25),
    "IDColorVino" varchar(25),
    "IDAnada" varchar(25),
    "IDUdInterna" varchar(10),
    "IDArticuloOrigen" varchar(25),
    "IDArticuloDestino" varchar(25),
    "CantidadOrigen" numeric(23, 8),
    "CantidadDestino" numeric(23, 8),
    "CantidadEnvasesDestino" numeric(23, 8),
    "LitrosPorEnvase" numeric(23, 8),
    "ClaveDeclaracion" varchar(25),
    "TextoLinea" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgDeclaracionLineaINFOVI" (
    "IDDeclaracionLineaINFOVI" uuid NOT NULL PRIMARY KEY,
    "IDDeclaracion" uuid,
    "IDModelo" varchar(25),
    "IDModeloTipoMovimiento" varchar(10),
    "ClaseMovimiento" integer,
    "Fecha" timestamp,
    "TipoDocumento" integer,
    "NDocumento" varchar(25),
    "IDDocumentoInt" integer,
    "IDDocumentoGuid" uuid,
    "IDArticulo" varchar(25),
    "Cantidad" numeric(23, 8),
    "Grado" numeric(23, 8),
    "CantidadEntrada" numeric(23, 8),
    "CantidadSalida" numeric(23, 8),
    "GradoAdquirido" numeric(23, 8),
    "GradoTotal" numeric(23, 8),
    "ZonaVitivinicola" varchar(25),
    "IDVariedad" varchar(25),
    "IDColorVino" varchar(25),
    "IDAnada" varchar(25),
    "IDUdInterna" varchar(10),
    "IDArticuloOrigen" varchar(25),
    "IDArticuloDestino" varchar(25),
    "CantidadOrigen" numeric(23, 8),
    "CantidadDestino" numeric(23, 8),
    "CantidadEnvasesDestino" numeric(23, 8),
    "LitrosPorEnvase" numeric(23, 8),
    "ClaveDeclaracion" varchar(25),
    "TextoLinea" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgDeclaracionLineaRegEntradasSalidasVino" (
    "IDDeclaracionLineaRegEntradasSalidasVino" uuid NOT NULL PRIMARY KEY,
    "IDDeclaracion" uuid,
    "IDModelo" varchar(25),
    "IDModeloTipoMovimiento" varchar(10),
    "ClaseMovimiento" integer,
    "Fecha" timestamp,
    "TipoDocumento" integer,
    "NDocumento" varchar(25),
    "IDDocumentoInt" integer,
    "IDDocumentoGuid" uuid,
    "IDArticulo" varchar(25),
    "Cantidad" numeric(23, 8),
    "Grado" numeric(23, 8),
    "CantidadEntrada" numeric(23, 8),
    "CantidadSalida" numeric(23, 8),
    "GradoAdquirido" numeric(23, 8),
    "GradoTotal" numeric(23, 8),
    "ZonaVitivinicola" varchar(25),
    "IDVariedad" varchar(25),
    "IDColorVino" varchar(25),
    "IDAnada" varchar(25),
    "IDUdInterna" varchar(10),
    "IDArticuloOrigen" varchar(25),
    "IDArticuloDestino" varchar(25),
    "CantidadOrigen" numeric(23, 8),
    "CantidadDestino" numeric(23, 8),
    "CantidadEnvasesDestino" numeric(23, 8),
    "LitrosPorEnvase" numeric(23, 8),
    "ClaveDeclaracion" varchar(25),
    "TextoLinea" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgDeclaracionLineaRegEmbotellado" (
    "IDDeclaracionLineaRegEmbotellado" uuid NOT NULL PRIMARY KEY,
    "IDDeclaracion" uuid,
    "IDModelo" varchar(25),
    "IDModeloTipoMovimiento" varchar(10),
    "ClaseMovimiento" integer,
    "Fecha" timestamp,
    "TipoDocumento" integer,
    "NDocumento" varchar(25),
    "IDDocumentoInt" integer,
    "IDDocumentoGuid" uuid,
    "IDArticulo" varchar(25),
    "Cantidad" numeric(23, 8),
    "Grado" numeric(23, 8),
    "CantidadEntrada" numeric(23, 8),
    "CantidadSalida" numeric(23, 8),
    "GradoAdquirido" numeric(23, 8),
    "GradoTotal" numeric(23, 8),
    "ZonaVitivinicola" varchar(25),
    "IDVariedad" varchar(25),
    "IDColorVino" varchar(25),
    "IDAnada" varchar(25),
    "IDUdInterna" varchar(10),
    "IDArticuloOrigen" varchar(25),
    "IDArticuloDestino" varchar(25),
    "CantidadOrigen" numeric(23, 8),
    "CantidadDestino" numeric(23, 8),
    "CantidadEnvasesDestino" numeric(23, 8),
    "LitrosPorEnvase" numeric(23, 8),
    "ClaveDeclaracion" varchar(25),
    "TextoLinea" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgDeclaracionLineaRegProcesoPractica" (
    "IDDeclaracionLineaRegProcesoPractica" uuid NOT NULL PRIMARY KEY,
    "IDDeclaracion" uuid,
    "IDModelo" varchar(25),
    "IDModeloTipoMovimiento" varchar(10),
    "ClaseMovimiento" integer,
    "Fecha" timestamp,
    "TipoDocumento" integer,
    "NDocumento" varchar(25),
    "IDDocumentoInt" integer,
    "IDDocumentoGuid" uuid,
    "IDArticulo" varchar(25),
    "Cantidad" numeric(23, 8),
    "Grado" numeric(23, 8),
    "CantidadEntrada" numeric(23, 8),
    "CantidadSalida" numeric(23, 8),
    "GradoAdquirido" numeric(23, 8),
    "GradoTotal" numeric(23, 8),
    "ZonaVitivinicola" varchar(25),
    "IDVariedad" varchar(25),
    "IDColorVino" varchar(25),
    "IDAnada" varchar(25),
    "IDUdInterna" varchar(10),
    "IDArticuloOrigen" varchar(25),
    "IDArticuloDestino" varchar(25),
    "CantidadOrigen" numeric(23, 8),
    "CantidadDestino" numeric(23, 8),
    "CantidadEnvasesDestino" numeric(23, 8),
    "LitrosPorEnvase" numeric(23, 8),
    "ClaveDeclaracion" varchar(25),
    "TextoLinea" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgDeclaracionLineaRegMvtoProducto" (
    "IDDeclaracionLineaRegMvtoProducto" uuid NOT NULL PRIMARY KEY,
    "IDDeclaracion" uuid,
    "IDModelo" varchar(25),
    "IDModeloTipoMovimiento" varchar(10),
    "ClaseMovimiento" integer,
    "Fecha" timestamp,
    "TipoDocumento" integer,
    "NDocumento" varchar(25),
    "IDDocumentoInt" integer,
    "IDDocumentoGuid" uuid,
    "IDArticulo" varchar(25),
    "Cantidad" numeric(23, 8),
    "Grado" numeric(23, 8),
    "CantidadEntrada" numeric(23, 8),
    "CantidadSalida" numeric(23, 8),
    "GradoAdquirido" numeric(23, 8),
    "GradoTotal" numeric(23, 8),
    "ZonaVitivinicola" varchar(25),
    "IDVariedad" varchar(25),
    "IDColorVino" varchar(25),
    "IDAnada" varchar(25),
    "IDUdInterna" varchar(10),
    "IDArticuloOrigen" varchar(25),
    "IDArticuloDestino" varchar(25),
    "CantidadOrigen" numeric(23, 8),
    "CantidadDestino" numeric(23, 8),
    "CantidadEnvasesDestino" numeric(23, 8),
    "LitrosPorEnvase" numeric(23, 8),
    "ClaveDeclaracion" varchar(25),
    "TextoLinea" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The items of each model (065 BdgArticuloModelo), for the items-of-models screen.
CREATE TABLE IF NOT EXISTS "tbBdgMaestroArticuloModelo" (
    "IDModelo" varchar(25) NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDModelo", "IDArticulo")
);

-- SQL Server's catalog of objects, as the model screen reads it: the views (type V) and tables (U).
CREATE SCHEMA IF NOT EXISTS sys;
CREATE OR REPLACE VIEW sys.objects AS
SELECT table_name::varchar AS name, 'V'::varchar AS type FROM information_schema.views WHERE table_schema = 'public'
UNION ALL
SELECT table_name::varchar, 'U'::varchar FROM information_schema.tables WHERE table_schema = 'public' AND table_type = 'BASE TABLE';
