-- 005 Bodega: the deposits' diagram designs (BdgMntoDisenos, 064 BdgDiagramaConfiguracion): a design
-- (Abreviatura, DescConfiguracion) and the analysis variables it shows on each deposit, in their Orden
-- (064 BdgDiagramaConfiguracionVariable).
CREATE TABLE IF NOT EXISTS "tbBdgDiagramaConfiguracion" (
    "IDConfiguracion" uuid NOT NULL PRIMARY KEY,
    "Abreviatura" varchar(10) NOT NULL,
    "DescConfiguracion" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgDiagramaConfiguracionVariable" (
    "IDConfiguracionVariable" uuid NOT NULL PRIMARY KEY,
    "IDConfiguracion" uuid NOT NULL REFERENCES "tbBdgDiagramaConfiguracion" ("IDConfiguracion") ON DELETE CASCADE,
    "IDVariable" varchar(10) NOT NULL,
    "Orden" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
-- The design's variables as its grid lists them, with each variable's name.
CREATE OR REPLACE VIEW "vfrmBdgConfiguracionVariable" AS
SELECT c."IDConfiguracionVariable", c."IDConfiguracion", c."IDVariable", v."DescVariable", c."Orden"
FROM "tbBdgDiagramaConfiguracionVariable" c
LEFT JOIN "tbBdgVariable" v ON v."IDVariable" = c."IDVariable";
