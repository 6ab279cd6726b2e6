-- 045 MntoGeneraOfDePedido (MGENOFPEDIDO) and the orders it hands to MntoOrdenesACrear (MGOFSDC):
-- 081 OrdenCreacionDePedidos.Planificar fills, for the machine\user (IDUsuarioMaq), its work table
-- tbOrdenCreacionDePedidos from the pending sales order lines of the articles made in the factory
-- (VCtlGeneraOfDePedidoConsPedidos), reads it back with the order's number (VCtlGeneraOFDePedido)
-- and works out in memory what each line has available (QEnFabrica, FechaEnFabrica, QDisponible)
-- from the open work orders (vCtlGeneraOfDePedidoOrdenesPedidosEnFabrica); the screen fills
-- QFabricar, FechaInicio and FechaFin of the lines checked.
CREATE TABLE "tbOrdenCreacionDePedidos" (
    "IDUsuarioMaq" varchar(300) NOT NULL,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDLineaPedido" integer,
    "IDPedido" integer,
    "IDCliente" varchar(25),
    "FechaEntrega" timestamp,
    "QPendiente" double precision DEFAULT 0,
    "IDAlmacen" varchar(10),
    "StockFisico" double precision DEFAULT 0,
    "Prioridad" integer DEFAULT 0,
    "PorcentajeRechazo" double precision DEFAULT 0,
    "Plazo" double precision DEFAULT 0,
    "LoteMinimo" double precision DEFAULT 0,
    "Imprimir" boolean DEFAULT false,
    "Copias" integer DEFAULT 0,
    "IDCentroGestion" varchar(10)
);

-- The article's loss percentage, which MntoOrdenesACrear offers to write back to the article.
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "PorcentajeRechazo" double precision DEFAULT 0;

-- The lines still to serve (Estado pedido or partly served) of the articles made in the factory,
-- with the stock of the line's warehouse, the order's priority and management centre, and the
-- article's loss percentage, manufacturing lead time and minimum lot (the warehouse's, else the
-- article's).
CREATE OR REPLACE VIEW "VCtlGeneraOfDePedidoConsPedidos" AS
SELECT l."IDArticulo", coalesce(l."DescArticulo", a."DescArticulo") AS "DescArticulo", l."IDLineaPedido", l."IDPedido",
       p."NPedido", p."IDCliente", l."FechaEntrega",
       coalesce(l."QPedida", 0) - coalesce(l."QServida", 0) AS "QPendiente", l."IDAlmacen",
       coalesce(aa."StockFisico", 0) AS "StockFisico", coalesce(p."Prioridad", 0) AS "Prioridad",
       coalesce(a."PorcentajeRechazo", 0) AS "PorcentajeRechazo", coalesce(a."PlazoFabricacion", 0) AS "Plazo",
       coalesce(nullif(aa."LoteMinimo", 0), a."LoteMinimo", 0) AS "LoteMinimo", p."IDCentroGestion"
  FROM "tbPedidoVentaLinea" l
  JOIN "tbPedidoVentaCabecera" p ON p."IDPedido" = l."IDPedido"
  JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
  LEFT JOIN "tbArticuloAlmacen" aa ON aa."IDArticulo" = l."IDArticulo" AND aa."IDAlmacen" = l."IDAlmacen"
 WHERE coalesce(l."Estado", 0) IN (0, 1) AND coalesce(a."Fabrica", false);

-- The user's work table with the order's number and the columns Planificar and the screen fill.
CREATE OR REPLACE VIEW "VCtlGeneraOFDePedido" AS
SELECT t."IDUsuarioMaq", t."IDArticulo", t."DescArticulo", t."IDLineaPedido", t."IDPedido", p."NPedido",
       t."IDCliente", t."FechaEntrega", t."QPendiente", t."IDAlmacen", t."StockFisico",
       CAST(0 AS double precision) AS "QEnFabrica", CAST(NULL AS timestamp) AS "FechaEnFabrica",
       CAST(0 AS double precision) AS "QDisponible", CAST(0 AS double precision) AS "QFabricar",
       CAST(NULL AS timestamp) AS "FechaInicio", CAST(NULL AS timestamp) AS "FechaFin",
       t."Prioridad", t."PorcentajeRechazo", t."Plazo", t."LoteMinimo", t."Imprimir", t."Copias", t."IDCentroGestion"
  FROM "tbOrdenCreacionDePedidos" t
  LEFT JOIN "tbPedidoVentaCabecera" p ON p."IDPedido" = t."IDPedido";

-- The open work orders (not finished, closed or cancelled, as vNegOfsExistentes) with what they
-- still have to make and when they end.
CREATE OR REPLACE VIEW "vCtlGeneraOfDePedidoOrdenesPedidosEnFabrica" AS
SELECT o."IDOrden", o."NOrden", o."IDArticulo", o."IDAlmacen", o."FechaFin",
       greatest(coalesce(o."QFabricar", 0) - coalesce(o."QFabricada", 0), 0) AS "QEnFabrica"
  FROM "tbOrdenFabricacion" o
 WHERE o."Estado" NOT IN (4, 5, 10, 12);
