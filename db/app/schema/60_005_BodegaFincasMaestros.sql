-- 005 Bodega: the vineyards' soils (BdgSuelo) and zones (BdgZonasFinca); a zone names the holding
-- and the warehouse its vineyards go to, and its grid shows their names (frmBdgZonaFinca).
CREATE TABLE IF NOT EXISTS "tbBdgSuelo" (
    "IDSuelo" varchar(10) NOT NULL PRIMARY KEY,
    "DescSuelo" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgZonaFinca" (
    "IDZonaFinca" varchar(10) NOT NULL PRIMARY KEY,
    "DescZonaFinca" varchar(100),
    "IDExplotacionFinca" varchar(10),
    "IDAlmacen" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE OR REPLACE VIEW "frmBdgZonaFinca" AS
SELECT z."IDZonaFinca", z."DescZonaFinca", z."IDExplotacionFinca", e."DescExplotacionFinca", z."IDAlmacen", a."DescAlmacen"
FROM "tbBdgZonaFinca" z
LEFT JOIN "tbBdgExplotacionFinca" e ON e."IDExplotacionFinca" = z."IDExplotacionFinca"
LEFT JOIN "tbMaestroAlmacen" a ON a."IDAlmacen" = z."IDAlmacen";
