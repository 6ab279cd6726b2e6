-- 064 Bodega (Expertis.Business.Bodega): the vintages (BdgAnada), which a wine entry's vintage split
-- (BdgEntradaVinoAnada) and the winery's wine items name.
CREATE TABLE IF NOT EXISTS "tbBdgMaestroAnada" (
    "IDAnada" varchar(10) NOT NULL PRIMARY KEY,
    "DescAnada" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The vintage split of a wine entry (BdgEntradaVinoAnada): each line a share of the entry's quantity.
CREATE TABLE IF NOT EXISTS "tbBdgEntradaVinoAnada" (
    "NEntrada" integer NOT NULL,
    "IDAnada" varchar(10) NOT NULL,
    "Porcentaje" numeric(23,8) DEFAULT 0,
    "Cantidad" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("NEntrada", "IDAnada")
);
