-- 136 BodegaImportacionDatos: the wine items imported from a sheet name a trade mark (077
-- MarcaComercial); their wine columns on tbMaestroArticulo are 120's (50_120_BodegaCoste.sql).
CREATE TABLE IF NOT EXISTS "tbMaestroMarcaComercial" (
    "IDMarcaComercial" varchar(10) NOT NULL PRIMARY KEY,
    "DescMarcaComercial" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
