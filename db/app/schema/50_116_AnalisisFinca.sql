-- 116 AnalisisFinca: the analyses of the vineyards' variables over a season, charted by vineyard,
-- variable and year (064 BdgFinca.MatrizDatos). The vineyards (tbBdgFinca, as 008 declares them) and
-- the harvests (tbBdgVendimia, 005's) are declared here only where their parts have not.
CREATE TABLE IF NOT EXISTS "tbBdgFinca" (
    "IDFinca" uuid NOT NULL PRIMARY KEY,
    "CFinca" varchar(25),
    "DescFinca" varchar(300),
    "IDFincaPadre" uuid,
    "IDVariedad" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgVendimia" (
    "Vendimia" integer NOT NULL PRIMARY KEY,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The analysis variables (064 BdgVariable): TipoVariable 0 numeric; charted between Minimo and
-- Maximo, scaled by FactorEscala.
CREATE TABLE IF NOT EXISTS "tbBdgVariable" (
    "IDVariable" varchar(10) NOT NULL PRIMARY KEY,
    "DescVariable" varchar(100),
    "Abreviatura" varchar(25),
    "TipoVariable" integer DEFAULT 0,
    "UdMedida" varchar(10),
    "Lista" boolean DEFAULT false,
    "Maximo" numeric(23,8) DEFAULT 0,
    "Minimo" numeric(23,8) DEFAULT 0,
    "FactorEscala" numeric(23,8) DEFAULT 1,
    "CodigoFossUva" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- A vineyard's analysed values: a variable's value on a date (Valor as typed, ValorNumerico).
CREATE TABLE IF NOT EXISTS "tbBdgFincaVariable" (
    "IDFinca" uuid NOT NULL,
    "IDVariable" varchar(10) NOT NULL,
    "Fecha" timestamp NOT NULL,
    "IDAnalisis" varchar(10),
    "Valor" varchar(100),
    "ValorNumerico" numeric(23,8),
    "Orden" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDFinca", "IDVariable", "Fecha")
);
