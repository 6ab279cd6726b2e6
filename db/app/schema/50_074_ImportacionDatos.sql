-- 074/181 ImportacionDatos: the tables the data import fills from a spreadsheet, each with the
-- entity that saves it and, for a header, the lines' table and the fields that relate them; the
-- fields of each table, as the import reads, checks and completes them.
CREATE TABLE "tbTablasImportacionDatos" (
    "Tabla" varchar(100) NOT NULL PRIMARY KEY,
    "DescTabla" varchar(300),
    "Entidad" varchar(100),
    "TablaHija" varchar(100),
    "CampoRelacion1" varchar(100),
    "CampoRelacion2" varchar(100),
    "InsercionDirecta" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbCamposTablasImportacionDatos" (
    "Tabla" varchar(100) NOT NULL,
    "Campo" varchar(100) NOT NULL,
    "Orden" integer,
    "TipoCampo" integer,
    "Longitud" integer,
    "EsPK" boolean DEFAULT false,
    "EsAutonumerico" boolean DEFAULT false,
    "AceptaNulls" boolean DEFAULT true,
    "ValorUnico" boolean DEFAULT false,
    "ValorPred" varchar(300),
    "AplicarBR" boolean DEFAULT false,
    "TablaRel" varchar(100),
    "CampoRel" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("Tabla", "Campo")
);
