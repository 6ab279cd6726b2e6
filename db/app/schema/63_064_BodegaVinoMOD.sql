-- 064 Bodega: the labour of a wine (entity BdgVinoMOD): the worker, category, hour, time and rate
-- spent on the wine (IDVino) of an operation (NOperacion) on a date.
CREATE TABLE IF NOT EXISTS "tbBdgVinoMOD" (
    "IDVinoMOD" uuid NOT NULL PRIMARY KEY,
    "IDVino" uuid,
    "NOperacion" varchar(25),
    "IDOperario" varchar(10),
    "IDCategoria" varchar(10),
    "IDHora" varchar(10),
    "Fecha" timestamp,
    "Tiempo" double precision DEFAULT 0,
    "Tasa" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The labour lines of the operations (041 MntoPartesTrabajo's winery tab): each with its worker's,
-- category's and hour's descriptions.
CREATE VIEW "frmBdgOperacionMod" AS
  SELECT t.*, o."DescOperario", c."DescCategoria", h."DescHora"
    FROM "tbBdgVinoMOD" t
    LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = t."IDOperario"
    LEFT JOIN "tbMaestroCategoria" c ON c."IDCategoria" = t."IDCategoria"
    LEFT JOIN "tbMaestroHora" h ON h."IDHora" = t."IDHora";
