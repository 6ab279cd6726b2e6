-- 024 Disponibilidad: the availability of articles (Negocio's Disponibilidad: physical stock less
-- what pending sales orders and project shipments take, plus what pending purchase orders bring, up
-- to a date) and the article availability screen's tabs (MntoDisponibilidad).

-- The safety stock of an article in a warehouse (the gap to it is one of the screen's filters).
ALTER TABLE "tbArticuloAlmacen" ADD COLUMN IF NOT EXISTS "StockSeguridad" double precision DEFAULT 0;
-- A sales order's priority (enumpvcPrioridad: 0 low, 1 medium, 2 high).
ALTER TABLE "tbPedidoVentaCabecera" ADD COLUMN IF NOT EXISTS "Prioridad" integer DEFAULT 0;
-- The purchase line made for a sales line from the availability screen's proposal.
ALTER TABLE "tbPedidoVentaLinea" ADD COLUMN IF NOT EXISTS "IDLineaPCPrincipal" integer;
-- When a purchase line is due (also declared by 081).
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "FechaEntrega" timestamp;
-- A supplier that is a company of the group: its database (xDataBase.BaseDatos) and the customer
-- this company is in that database (the group's sales orders are made for it).
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "EmpresaGrupo" boolean DEFAULT false;
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "BaseDatos" varchar(50);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "IDClienteEmpresaGrupo" varchar(25);
-- Whether a purchase delivery note line has updated the stock (enumaclEstadoStock).
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "EstadoStock" integer DEFAULT 0;

-- The stock of each article in each warehouse with the article's classification.
CREATE VIEW "vDisponibilidadArticuloAlmacen" AS
    SELECT aa."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia",
           aa."IDAlmacen", al."DescAlmacen", coalesce(aa."StockFisico", 0) AS "StockFisico",
           coalesce(aa."PuntoPedido", 0) AS "PuntoPedido", coalesce(aa."StockSeguridad", 0) AS "StockSeguridad"
      FROM "tbArticuloAlmacen" aa
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = aa."IDArticulo"
      LEFT JOIN "tbMaestroAlmacen" al ON al."IDAlmacen" = aa."IDAlmacen";

-- Sales order lines still to serve (ordered or partly served), with what is pending.
CREATE VIEW "vDisponibilidadPedidoVenta" AS
    SELECT l."IDLineaPedido", l."IDPedido", c."NPedido", c."IDCliente", cl."DescCliente",
           coalesce(c."Prioridad", 0) AS "Prioridad", l."IDArticulo", coalesce(l."DescArticulo", a."DescArticulo") AS "DescArticulo",
           a."IDTipo", a."IDFamilia", a."IDSubfamilia", coalesce(a."Compra", false) AS "Compra",
           l."IDAlmacen", l."IDUdMedida", l."Estado", l."FechaEntrega", l."Precio",
           coalesce(l."QPedida", 0) AS "QPedida", coalesce(l."QServida", 0) AS "QServida",
           coalesce(l."QPedida", 0) - coalesce(l."QServida", 0) AS "QPendiente", l."IDLineaPCPrincipal"
      FROM "tbPedidoVentaLinea" l
      JOIN "tbPedidoVentaCabecera" c ON c."IDPedido" = l."IDPedido"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
     WHERE l."Estado" IN (0, 1) AND coalesce(l."QPedida", 0) > coalesce(l."QServida", 0);

-- Purchase order lines still to receive, due at their line's date or else the order's.
CREATE VIEW "vDisponibilidadPedidoCompra" AS
    SELECT l."IDLineaPedido", l."IDPedido", c."NPedido", c."IDProveedor", p."DescProveedor",
           l."IDArticulo", coalesce(l."DescArticulo", a."DescArticulo") AS "DescArticulo",
           a."IDTipo", a."IDFamilia", a."IDSubfamilia", l."IDAlmacen", l."Estado",
           coalesce(l."FechaEntrega", c."FechaPedido") AS "FechaEntrega",
           coalesce(l."QPedida", 0) AS "QPedida", coalesce(l."QServida", 0) AS "QServida",
           coalesce(l."QPedida", 0) - coalesce(l."QServida", 0) AS "QPendiente"
      FROM "tbPedidoCompraLinea" l
      JOIN "tbPedidoCompraCabecera" c ON c."IDPedido" = l."IDPedido"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
     WHERE l."Estado" IN (0, 1) AND coalesce(l."QPedida", 0) > coalesce(l."QServida", 0);

-- Project materials to ship (Expedible) not yet shipped in full, due at their start date.
CREATE VIEW "vDisponibilidadObraMaterial" AS
    SELECT m."IDLineaMaterial", m."IDObra", o."NObra", o."IDCliente", m."IDArticulo",
           coalesce(m."DescArticulo", a."DescArticulo") AS "DescArticulo",
           a."IDTipo", a."IDFamilia", a."IDSubfamilia", m."IDAlmacen",
           coalesce(m."FechaInicio", m."Fecha") AS "FechaEntrega",
           coalesce(m."QPrev", 0) AS "QPrev", coalesce(m."QServida", 0) AS "QServida",
           coalesce(m."QPrev", 0) - coalesce(m."QServida", 0) AS "QPendiente"
      FROM "tbObraMaterial" m
      JOIN "tbObraCabecera" o ON o."IDObra" = m."IDObra"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = m."IDArticulo"
     WHERE coalesce(m."Expedible", false) = true AND m."IDArticulo" IS NOT NULL
       AND coalesce(m."QPrev", 0) > coalesce(m."QServida", 0);

-- The components of an article's structure with their data (Negocio's structure explosion).
CREATE VIEW "vNegEstructuraComponente" AS
    SELECT e."IDArticulo", e."IDComponente", a."DescArticulo" AS "DescComponente", a."IDTipo",
           coalesce(e."Cantidad", 0) AS "Cantidad", coalesce(a."Compra", false) AS "Compra",
           coalesce(a."Venta", false) AS "Venta", coalesce(a."Fabrica", false) AS "Fabrica"
      FROM "tbArticuloEstructura" e
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = e."IDComponente"
     WHERE e."IDComponente" <> '';

-- The suppliers of an article with their prices and group company data (purchase proposals).
CREATE VIEW "vDisponibilidadArticuloProveedor" AS
    SELECT ap."IDArticulo", ap."IDProveedor", p."DescProveedor", coalesce(ap."Precio", 0) AS "Precio",
           coalesce(ap."Dto1", 0) AS "Dto1", coalesce(ap."Dto2", 0) AS "Dto2", coalesce(ap."Dto3", 0) AS "Dto3",
           coalesce(ap."Predeterminado", false) AS "Predeterminado",
           coalesce(p."EmpresaGrupo", false) AS "EmpresaGrupo", p."BaseDatos"
      FROM "tbArticuloProveedor" ap
      JOIN "tbMaestroProveedor" p ON p."IDProveedor" = ap."IDProveedor";

-- MntoDisponibilidad's tabs, each by article: pending purchase lines (all, and the purchased
-- components' ones), production orders in progress (what they will make and what they consume),
-- delivery notes that have not yet updated the stock, lots and serial numbers in stock.
CREATE VIEW "VFrmMntoDispPedidoCompraPendiente" AS
    SELECT * FROM "vDisponibilidadPedidoCompra";

CREATE VIEW "vFrmMntoDispPedidosCompra" AS
    SELECT * FROM "vDisponibilidadPedidoCompra";

CREATE VIEW "vFrmMntoDispEntradaOF" AS
    SELECT o."IDOrden", o."NOrden", o."IDArticulo", o."IDAlmacen", o."Estado", o."FechaInicio", o."FechaFin",
           coalesce(o."QFabricar", 0) AS "QFabricar", coalesce(o."QFabricada", 0) AS "QFabricada",
           coalesce(o."QFabricar", 0) - coalesce(o."QFabricada", 0) AS "QPendiente"
      FROM "tbOrdenFabricacion" o
     WHERE coalesce(o."QFabricar", 0) > coalesce(o."QFabricada", 0);

CREATE VIEW "vFrmMntoDispConsumoOF" AS
    SELECT e."IDOrdenEstructura", e."IDOrden", o."NOrden", e."IDComponente" AS "IDArticulo",
           coalesce(e."IDAlmacen", o."IDAlmacen") AS "IDAlmacen", o."Estado",
           coalesce(e."FechaInicio", o."FechaInicio") AS "FechaInicio",
           coalesce(e."QNecesaria", 0) AS "QNecesaria", coalesce(e."QConsumida", 0) AS "QConsumida",
           coalesce(e."QNecesaria", 0) - coalesce(e."QConsumida", 0) AS "QPendiente"
      FROM "tbOrdenEstructura" e
      JOIN "tbOrdenFabricacion" o ON o."IDOrden" = e."IDOrden"
     WHERE coalesce(e."QNecesaria", 0) > coalesce(e."QConsumida", 0);

CREATE VIEW "vFrmMntoDispAlbaranVentaPendiente" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDCliente",
           l."IDArticulo", l."IDAlmacen", coalesce(l."QServida", 0) AS "QServida"
      FROM "tbAlbaranVentaLinea" l
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
     WHERE coalesce(l."EstadoStock", 0) = 0;

CREATE VIEW "vFrmMntoDispAlbaranCompraPendiente" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDProveedor",
           l."IDArticulo", l."IDAlmacen", coalesce(l."QServida", 0) AS "QServida"
      FROM "tbAlbaranCompraLinea" l
      JOIN "tbAlbaranCompraCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
     WHERE coalesce(l."EstadoStock", 0) = 0;

CREATE VIEW "VFrmMntoDisponibilidadLotes" AS
    SELECT "IDArticulo", "IDAlmacen", "Lote", "Ubicacion", coalesce("StockFisico", 0) AS "StockFisico", "FechaCaducidad"
      FROM "tbArticuloAlmacenLote"
     WHERE coalesce("StockFisico", 0) <> 0;

CREATE VIEW "VFrmMntoDisponibilidadNSerie" AS
    SELECT "IDArticulo", "NSerie", "IDAlmacen", "Ubicacion"
      FROM "tbArticuloNSerie"
     WHERE coalesce("Disponible", true) = true AND coalesce("Baja", false) = false;
