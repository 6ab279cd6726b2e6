-- 140 Configurador: what the configurator's business reads besides 017's tables.

-- An item's configured characteristics (CfgArticuloCaractConfg: those 017's structure screen,
-- ANRTICULOCONFIG, imports into the structure with "Importacion", with their limits, default,
-- order and whether they mark the item).
CREATE TABLE IF NOT EXISTS "tbCfgArticuloCaractConfg" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDCaracteristica" varchar(10) NOT NULL,
    "Obligatoria" boolean DEFAULT false,
    "OrdenAplicacion" integer DEFAULT 0,
    "ValorPredeterminado" varchar(50),
    "ValorMin" varchar(50),
    "ValorMax" varchar(50),
    "SignificativaArticulo" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDCaracteristica")
);

-- The price a configurable item adds for a characteristic (the evaluator's price,
-- cfgEvaluadorCabecera.CalcularPrecioComponentesConfigurado): by ranges of its value
-- (CfgArticuloCaractContinua, every range holding the value adds its price) and by each of its
-- values (CfgArticuloCaractDiscreta); a price or a percentage of the item's base price.
CREATE TABLE IF NOT EXISTS "tbCfgArticuloCaractContinua" (
    "IDArtCrtContinua" integer NOT NULL PRIMARY KEY,
    "IDArticulo" varchar(25),
    "IDCaracteristica" varchar(10),
    "ValorMin" double precision,
    "ValorMax" double precision,
    "Precio" double precision DEFAULT 0,
    "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbCfgArticuloCaractDiscreta" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDCaracteristica" varchar(10) NOT NULL,
    "IDValor" varchar(50) NOT NULL,
    "DescValor" varchar(100),
    "Precio" double precision DEFAULT 0,
    "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDCaracteristica", "IDValor")
);

-- The lines of a formula's look-up table (CfgTablaLinea, which TABLA(...) reads through
-- CfgTablaCabecera.Tabla): the value a characteristic takes from the table's dimensions.
CREATE TABLE IF NOT EXISTS "tbCfgTablaLinea" (
    "IDTablaLinea" integer NOT NULL PRIMARY KEY,
    "IDTabla" varchar(25),
    "IDCaracteristica" varchar(25),
    "DesdeDimensionn1" double precision,
    "HastaDimensionn2" double precision,
    "Valor" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The subcontracting prices of an external route operation by the quantity they start at, each
-- marked by whether its subcontractor is the operation's main one (the evaluator's price of an
-- external operation, cfgEvaluadorCabecera.CalcularCosteOperacionExterna).
CREATE OR REPLACE VIEW "vNegCosteStdOpeExt" AS
    SELECT l."IDLineaRutaProveedor", l."IDRutaOp", l."IDCentro", l."IDProveedor", COALESCE(p."Principal", false) AS "Principal",
           l."QDesde", l."Precio", l."PrecioA", l."PrecioB"
      FROM "tbRutaProveedorLinea" l
      LEFT JOIN "tbRutaProveedor" p ON p."IDRutaOp" = l."IDRutaOp" AND p."IDCentro" = l."IDCentro" AND p."IDProveedor" = l."IDProveedor";
