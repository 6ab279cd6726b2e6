-- 122 ControlAlm (warehouse terminal): the item's main bar code, which the terminal reads an item by
-- (Articulo filtered on CodigoBarras; its item search looks in it too); the locations of each
-- warehouse, its default one marked (entity AlmacenUbicacion), where a count goes when no lot names
-- one; and the terminal's warehouse search (the warehouses that hold an item, with their stock).
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "CodigoBarras" varchar(50);

CREATE TABLE IF NOT EXISTS "tbAlmacenUbicacion" (
    "IDAlmacen" varchar(10) NOT NULL,
    "IDUbicacion" varchar(25) NOT NULL,
    "DescUbicacion" varchar(100),
    "Predeterminada" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAlmacen", "IDUbicacion")
);

CREATE VIEW "AdvArticuloAlmacen" AS
    SELECT aa."IDArticulo", aa."IDAlmacen", al."DescAlmacen", coalesce(aa."StockFisico", 0) AS "StockFisico",
           aa."Predeterminado"
      FROM "tbArticuloAlmacen" aa
      JOIN "tbMaestroAlmacen" al ON al."IDAlmacen" = aa."IDAlmacen";

-- The item search (004's AdvArticulo) gives the bar code as well, as the terminal's search looks in
-- it; its own columns stay as they are.
CREATE OR REPLACE VIEW "AdvArticulo" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia", a."Activo",
           a."CodigoBarras"
      FROM "tbMaestroArticulo" a;
