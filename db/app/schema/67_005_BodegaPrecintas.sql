-- 005 Bodega: the seals (precintas) given back to the Consejo (064 BdgDevolucionesPrecinta; undone by
-- BdgCIDevolucionesPrecintas, which puts them back into their lot) and the seals' history declared by year
-- and period (064 BdgHistoricoPrecintas; a period is filed when its rows carry FechaPresentacion).
CREATE TABLE IF NOT EXISTS "tbBdgDevolucionPrecinta" (
    "IDDevolucionPrecinta" uuid NOT NULL PRIMARY KEY,
    "Fecha" timestamp NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "IDAlmacen" varchar(10) NOT NULL,
    "Lote" varchar(25),
    "Ubicacion" varchar(25) DEFAULT '',
    "SeriePrecinta" varchar(25),
    "NDesde" double precision,
    "NHasta" double precision,
    "Cantidad" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgHistoricoPrecinta" (
    "IDHistoricoPrecinta" uuid NOT NULL PRIMARY KEY,
    "Año" integer NOT NULL,
    "Periodo" integer NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "IDAlmacen" varchar(10),
    "Lote" varchar(25),
    "SeriePrecinta" varchar(25),
    "NDesde" double precision,
    "NHasta" double precision,
    "Cantidad" double precision DEFAULT 0,
    "FechaPresentacion" timestamp,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE OR REPLACE VIEW "vBdgCIDevolucionesPrecintas" AS
SELECT d."IDDevolucionPrecinta", d."Fecha", d."IDArticulo", a."DescArticulo", d."IDAlmacen", d."Lote",
       d."SeriePrecinta", d."NDesde", d."NHasta", d."Cantidad"
FROM "tbBdgDevolucionPrecinta" d
LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = d."IDArticulo";
-- The query matches year and period with LIKE, as text.
CREATE OR REPLACE VIEW "vBdgCIHistoricoPrecintas" AS
SELECT h."IDHistoricoPrecinta", CAST(h."Año" AS varchar(4)) AS "Año", CAST(h."Periodo" AS varchar(2)) AS "Periodo",
       h."IDArticulo", a."DescArticulo", h."IDAlmacen", h."Lote", h."SeriePrecinta", h."NDesde", h."NHasta",
       h."Cantidad", h."FechaPresentacion"
FROM "tbBdgHistoricoPrecinta" h
LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = h."IDArticulo";
