-- Stock by lot and by serial number, as the lot and serial dialogs of the screens read it
-- (CommonClasses: Lote, NSerie, LoteStockableUserDialog, NSerieStockableUserDialog, NSerieSituacion,
-- NSerieSeleccion, DesgloseLoteUserDialog, frmLote). Same conventions as 10_maestros.sql.

-- Stock of an article in a warehouse by lot and location. A lot of seals (precintas) carries the
-- series and the range of seal numbers it holds (NPrecintaDesde to NPrecintaHasta, both included).
CREATE TABLE "tbArticuloAlmacenLote" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDAlmacen" varchar(10) NOT NULL,
    "Lote" varchar(25) NOT NULL,
    "Ubicacion" varchar(25) NOT NULL DEFAULT '',
    "StockFisico" double precision DEFAULT 0,
    "StockFisico2" double precision DEFAULT 0,
    "FechaCaducidad" timestamp,
    "Bloqueado" boolean DEFAULT false,
    "SeriePrecinta" varchar(25),
    "NPrecintaDesde" double precision,
    "NPrecintaHasta" double precision,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDAlmacen", "Lote", "Ubicacion")
);

-- Serial numbers of an article: where the unit is (warehouse, location), its state (IDEstadoActivo,
-- tbMntoEstadoActivo), its operator, and whether it is available in stock or written off.
CREATE TABLE "tbArticuloNSerie" (
    "IDArticulo" varchar(25) NOT NULL,
    "NSerie" varchar(50) NOT NULL,
    "IDAlmacen" varchar(10),
    "Ubicacion" varchar(25),
    "IDEstadoActivo" varchar(10),
    "IDOperario" varchar(25),
    "Disponible" boolean DEFAULT true,
    "Baja" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "NSerie")
);
