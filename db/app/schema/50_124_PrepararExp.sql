-- 124 PrepararExp: the shipment preparation of pending sales order lines (ConsPrepararExp, view
-- CtlPrepararExpediciones: confirming the quantity to ship, undoing it, closing lines) and the
-- pending orders and unconfirmed delivery programmes of each article (CIPendientePorArticulo).
ALTER TABLE "tbPedidoVentaLinea" ADD COLUMN IF NOT EXISTS "Confirmado" boolean DEFAULT false;
ALTER TABLE "tbPedidoVentaLinea" ADD COLUMN IF NOT EXISTS "QConfirmada" double precision DEFAULT 0;
ALTER TABLE "tbPedidoVentaLinea" ADD COLUMN IF NOT EXISTS "FechaPreparacion" timestamp;
ALTER TABLE "tbPedidoVentaLinea" ADD COLUMN IF NOT EXISTS "FechaEntregaModificado" timestamp;
ALTER TABLE "tbPedidoVentaCabecera" ADD COLUMN IF NOT EXISTS "EnvioCompleto" boolean DEFAULT false;
ALTER TABLE "tbPedidoVentaCabecera" ADD COLUMN IF NOT EXISTS "PedidoCliente" varchar(50);
ALTER TABLE "tbPedidoVentaCabecera" ADD COLUMN IF NOT EXISTS "IDAlmacen" varchar(10);
ALTER TABLE "tbMaestroAlmacen" ADD COLUMN IF NOT EXISTS "Bloqueado" boolean DEFAULT false;

-- Families and delivery programmes, as 004 Articulos, 168 Rentabilidad and 052 Programa declare
-- them (the columns these views read), for when those parts are not loaded.
CREATE TABLE IF NOT EXISTS "tbMaestroFamilia" (
    "IDTipo" varchar(10) NOT NULL,
    "IDFamilia" varchar(10) NOT NULL,
    "DescFamilia" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipo", "IDFamilia")
);
CREATE TABLE IF NOT EXISTS "tbProgramaCabecera" (
    "IDPrograma" varchar(25) NOT NULL PRIMARY KEY,
    "DescPrograma" varchar(300),
    "FechaPrograma" timestamp,
    "IDCliente" varchar(25),
    "IDAlmacen" varchar(10),
    "Activo" boolean DEFAULT true,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbProgramaLinea" (
    "IDLineaPrograma" integer NOT NULL PRIMARY KEY,
    "IDPrograma" varchar(25) NOT NULL,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDAlmacen" varchar(10),
    "QPrevista" double precision DEFAULT 0,
    "QConfirmada" double precision DEFAULT 0,
    "Confirmada" integer DEFAULT 0,
    "FechaEntrega" timestamp,
    "Precio" double precision DEFAULT 0,
    "Importe" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Order lines still to serve (neither served nor closed), with the stock of their warehouse: a line
-- is shippable when that stock covers what is pending. Confirmado and Expedible are 0/1, as the
-- screen's yes/no filters compare them.
CREATE VIEW "CtlPrepararExpediciones" AS
    SELECT l."IDLineaPedido", l."IDPedido", c."NPedido", c."FechaPedido", c."PedidoCliente",
           c."IDCliente", cl."DescCliente", l."IDArticulo", coalesce(l."DescArticulo", a."DescArticulo") AS "DescArticulo",
           ac."RefCliente", l."IDAlmacen", l."Estado", l."FechaEntrega",
           coalesce(l."QPedida", 0) AS "QPedida", coalesce(l."QServida", 0) AS "QServida",
           coalesce(l."QPedida", 0) - coalesce(l."QServida", 0) AS "QPendiente",
           coalesce(aa."StockFisico", 0) AS "StockFisico",
           CAST(CASE WHEN coalesce(l."Confirmado", false) THEN 1 ELSE 0 END AS integer) AS "Confirmado",
           coalesce(l."QConfirmada", 0) AS "QConfirmada",
           CAST(CASE WHEN coalesce(aa."StockFisico", 0) >= coalesce(l."QPedida", 0) - coalesce(l."QServida", 0) THEN 1 ELSE 0 END AS integer) AS "Expedible",
           l."FechaPreparacion", l."FechaEntregaModificado", coalesce(c."EnvioCompleto", false) AS "EnvioCompleto"
      FROM "tbPedidoVentaLinea" l
      JOIN "tbPedidoVentaCabecera" c ON c."IDPedido" = l."IDPedido"
      JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbArticuloCliente" ac ON ac."IDArticulo" = l."IDArticulo" AND ac."IDCliente" = c."IDCliente"
      LEFT JOIN "tbArticuloAlmacen" aa ON aa."IDArticulo" = l."IDArticulo" AND aa."IDAlmacen" = l."IDAlmacen";

-- A line with no warehouse of its own is stocked from its order's, else the default warehouse
-- (ALM_PREDET), as the screen reads its stock.
CREATE VIEW "vFrmPedidosVentaPendientes" AS
    SELECT l."IDLineaPedido", l."IDPedido", c."NPedido", c."IDCliente", cl."DescCliente",
           l."IDArticulo", coalesce(l."DescArticulo", a."DescArticulo") AS "DescArticulo",
           coalesce(l."IDAlmacen", c."IDAlmacen", (SELECT p."Valor" FROM "tbParametro" p WHERE p."IDParametro" = 'ALM_PREDET'), '') AS "IDAlmacen",
           a."IDTipo", t."DescTipo", a."IDFamilia", f."DescFamilia", l."FechaEntrega",
           coalesce(l."QPedida", 0) AS "QPedida", coalesce(l."QServida", 0) AS "QServida",
           coalesce(l."QPedida", 0) - coalesce(l."QServida", 0) AS "QPendiente",
           coalesce(l."PrecioA", l."Precio", 0) AS "PrecioA", coalesce(l."ImporteA", l."Importe", 0) AS "ImporteA",
           (coalesce(l."QPedida", 0) - coalesce(l."QServida", 0)) * coalesce(l."PrecioA", l."Precio", 0) AS "ImportePendiente"
      FROM "tbPedidoVentaLinea" l
      JOIN "tbPedidoVentaCabecera" c ON c."IDPedido" = l."IDPedido"
      JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = a."IDTipo"
      LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = a."IDTipo" AND f."IDFamilia" = a."IDFamilia"
     WHERE coalesce(l."Estado", 0) < 2 AND coalesce(l."QPedida", 0) > coalesce(l."QServida", 0);

CREATE VIEW "VfrmProgramasVentaSinConfirmar" AS
    SELECT pl."IDLineaPrograma", pl."IDPrograma", pc."IDCliente", cl."DescCliente",
           pl."IDArticulo", coalesce(pl."DescArticulo", a."DescArticulo") AS "DescArticulo",
           coalesce(pl."IDAlmacen", pc."IDAlmacen", (SELECT p."Valor" FROM "tbParametro" p WHERE p."IDParametro" = 'ALM_PREDET'), '') AS "IDAlmacen",
           a."IDTipo", t."DescTipo", a."IDFamilia", f."DescFamilia", pl."FechaEntrega",
           coalesce(pl."QPrevista", 0) AS "QPrevista", coalesce(pl."Precio", 0) AS "PrecioA",
           coalesce(pl."QPrevista", 0) * coalesce(pl."Precio", 0) AS "ImporteA"
      FROM "tbProgramaLinea" pl
      JOIN "tbProgramaCabecera" pc ON pc."IDPrograma" = pl."IDPrograma"
      JOIN "tbMaestroCliente" cl ON cl."IDCliente" = pc."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = pl."IDArticulo"
      LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = a."IDTipo"
      LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = a."IDTipo" AND f."IDFamilia" = a."IDFamilia"
     WHERE coalesce(pl."Confirmada", 0) = 0;
