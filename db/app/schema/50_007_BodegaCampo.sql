-- 007 BodegaCampo (vineyard works and analyses), its classes in 064: the observation points of the
-- vineyards, their kinds and the vineyards each watches.
CREATE TABLE IF NOT EXISTS "tbBdgMaestroTipoObservatorio" (
    "IDTipoObservatorio" varchar(25) NOT NULL PRIMARY KEY,
    "DescTipoObservatorio" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgObservatorio" (
    "IDObservatorio" varchar(25) NOT NULL PRIMARY KEY,
    "DescObservatorio" varchar(300),
    "IDTipoObservatorio" varchar(25),
    "Latitud" numeric(23,8),
    "Longitud" numeric(23,8),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgObservatorioFinca" (
    "IDObservatorio" varchar(25) NOT NULL,
    "IDFinca" uuid NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDObservatorio", "IDFinca")
);
