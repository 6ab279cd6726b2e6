-- 005 Bodega: the deposits' occupancy check (BdgCheckOcupacionDeposito). A wine (tbBdgVino, 064
-- BdgVino) is a lot of a wine item in a warehouse; tbBdgDepositoVino (064 BdgDepositoVino) holds how
-- much of each wine stands in each deposit, and the deposit keeps its occupancy (Ocupacion). The
-- check sets, per deposit, its occupancy against the wine it holds, and that wine against the stock
-- of its lots at the deposit (the lot's location is the deposit).
CREATE TABLE IF NOT EXISTS "tbBdgVino" (
    "IDVino" uuid NOT NULL PRIMARY KEY,
    "IDArticulo" varchar(25),
    "Lote" varchar(25),
    "IDAlmacen" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgDepositoVino" (
    "IDDeposito" varchar(10) NOT NULL,
    "IDVino" uuid NOT NULL,
    "Cantidad" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDDeposito", "IDVino")
);
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "Ocupacion" numeric(23,8) DEFAULT 0;

CREATE OR REPLACE VIEW "vBdgCheckOcupacionDeposito" AS
    SELECT c."IDDeposito", c."DescDeposito", c."IDNave", c."Capacidad", c."Ocupacion",
           c."CantidadVinoActualUdDep", c."StockActual",
           c."Ocupacion" - c."CantidadVinoActualUdDep" AS "DiferenciaOcupVino",
           c."CantidadVinoActualUdDep" - c."StockActual" AS "DiferenciaVinoStock",
           c."Ocupacion" <> c."CantidadVinoActualUdDep" AS "ExisteDiferenciaOcupVino",
           c."CantidadVinoActualUdDep" <> c."StockActual" AS "ExisteDiferenciaVinoStock"
      FROM (SELECT d."IDDeposito", d."DescDeposito", d."IDNave", d."Capacidad", coalesce(d."Ocupacion", 0) AS "Ocupacion",
                   coalesce((SELECT sum(dv."Cantidad") FROM "tbBdgDepositoVino" dv
                              WHERE dv."IDDeposito" = d."IDDeposito"), 0) AS "CantidadVinoActualUdDep",
                   coalesce((SELECT sum(l."StockFisico") FROM "tbBdgDepositoVino" dv
                               JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino"
                               JOIN "tbArticuloAlmacenLote" l ON l."IDArticulo" = v."IDArticulo" AND l."IDAlmacen" = v."IDAlmacen"
                                    AND l."Lote" = v."Lote" AND l."Ubicacion" = d."IDDeposito"
                              WHERE dv."IDDeposito" = d."IDDeposito"), 0) AS "StockActual"
              FROM "tbBdgDeposito" d) c;
