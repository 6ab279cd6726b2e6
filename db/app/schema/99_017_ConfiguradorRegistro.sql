-- 017 EditorFormula (FORMULAS' formula editor, "Tabla" and "Característica de tabla"): the
-- configurator's look-up tables (140 CfgTablaCabecera: up to two characteristics as their
-- dimensions) and the characteristics each table gives (140 CfgTablaCaracteristica).
CREATE TABLE IF NOT EXISTS "tbCfgTablaCabecera" (
    "IDTabla" varchar(25) NOT NULL PRIMARY KEY,
    "DescTabla" varchar(300),
    "IDCaracteristica1" varchar(25),
    "IDCaracteristica2" varchar(25),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbCfgTablaCaracteristica" (
    "IDTabla" varchar(25) NOT NULL,
    "IDCaracteristica" varchar(25) NOT NULL,
    "DescCaracteristica" varchar(300),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTabla", "IDCaracteristica")
);
