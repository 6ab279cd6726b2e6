-- 156 Expediciones (58_: after the parts that give the sales orders, their lines and the group's
-- purchase-sale traces the columns these views read).
-- The order lines to ship (MntoExpediciones): with the order's customer, delivery address and its
-- deposit warehouse, the article's stock flags, the stock of the line's warehouse and the quantities
-- the user marks (CantidadMarca1 in the line's unit, CantidadMarca2 in the second unit, CantidadMarca3
-- in the shipping unit, CantidadMarcaFecha2 the delivery date). A line is shippable (Expedible) when
-- its article keeps no stock or the stock covers what is pending.
DROP VIEW IF EXISTS "frmMntoExpedicionesIntercambios";
DROP VIEW IF EXISTS "FrmMntoExpediciones";
CREATE VIEW "FrmMntoExpediciones" AS
    SELECT l."IDLineaPedido", l."IDPedido", c."NPedido", c."FechaPedido", c."IDCliente", cl."DescCliente",
           l."IDArticulo", coalesce(l."DescArticulo", a."DescArticulo") AS "DescArticulo", ac."RefCliente",
           l."IDAlmacen", coalesce(l."Estado", 0) AS "Estado", l."FechaEntrega",
           coalesce(l."QPedida", 0) AS "QPedida", coalesce(l."QServida", 0) AS "QServida",
           coalesce(l."QPedida", 0) - coalesce(l."QServida", 0) AS "Pendiente",
           coalesce(l."Factor", 1) AS "Factor", CAST(1 AS double precision) AS "FactorConversion",
           coalesce(l."QPedida", 0) - coalesce(l."QServida", 0) AS "PendientexFactor",
           l."IDUDInterna", a."IDUDInterna2", l."QInterna2",
           CAST(NULL AS double precision) AS "QPendiente2",
           coalesce(ac."IDUDExpedicion", cl."IDUDExpedicion") AS "IDUDExpedicion",
           coalesce(a."GestionStock", false) AS "GestionStock",
           coalesce(a."GestionStockPorLotes", false) AS "GestionStockPorLotes",
           coalesce(a."NSerieObligatorio", false) AS "NSerieObligatorio",
           coalesce(a."Kit", false) AS "KitVenta", coalesce(a."Activo", true) AS "Activo",
           coalesce(cl."Bloqueado", false) AS "Bloqueado", coalesce(al."Bloqueado", false) AS "BloqueadoAlmacen",
           coalesce(l."Confirmado", false) AS "Confirmado",
           coalesce(aa."StockFisico", 0) AS "StockFisico",
           (NOT coalesce(a."GestionStock", false) OR coalesce(aa."StockFisico", 0) >= coalesce(l."QPedida", 0) - coalesce(l."QServida", 0)) AS "Expedible",
           (d."IDAlmacen" IS NOT NULL) AS "Deposito",
           c."IDDireccionEnvio", c."IDClienteDistribuidor", c."AgrupAlbaran", coalesce(c."EnvioCompleto", false) AS "EnvioCompleto",
           c."FechaAviso", l."FechaPreparacion", coalesce(l."IDCentroGestion", c."IDCentroGestion") AS "IDCentroGestion",
           (l."IDLineaPCPrincipal" IS NOT NULL) AS "TienePedidoCompra2", false AS "EsPedidoVenta3",
           CAST(NULL AS double precision) AS "CantidadMarca1", CAST(NULL AS double precision) AS "CantidadMarca2",
           CAST(NULL AS double precision) AS "CantidadMarca3", CAST(NULL AS timestamp) AS "CantidadMarcaFecha2",
           coalesce(c."Intercambio", false) AS "Intercambio", coalesce(c."EntregaDomicilio", false) AS "EntregaDomicilio",
           c."Prioridad", d."Direccion"
      FROM "tbPedidoVentaLinea" l
      JOIN "tbPedidoVentaCabecera" c ON c."IDPedido" = l."IDPedido"
      JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbArticuloCliente" ac ON ac."IDArticulo" = l."IDArticulo" AND ac."IDCliente" = c."IDCliente"
      LEFT JOIN "tbArticuloAlmacen" aa ON aa."IDArticulo" = l."IDArticulo" AND aa."IDAlmacen" = l."IDAlmacen"
      LEFT JOIN "tbMaestroAlmacen" al ON al."IDAlmacen" = l."IDAlmacen"
      LEFT JOIN "tbClienteDireccion" d ON d."IDDireccion" = c."IDDireccionEnvio";

-- The exchanges' screen lists the same lines (and filters the exchanges).
CREATE VIEW "frmMntoExpedicionesIntercambios" AS
    SELECT * FROM "FrmMntoExpediciones";

-- The deposit consumptions (Consumos): the lines of orders shipped to a deposit warehouse (their
-- delivery address's), with the stock of that warehouse (IDAlmacenEnvio); yes/no as 0/1, as the
-- screen's filters compare them.
DROP VIEW IF EXISTS "VFrmMntoExpedicionesConsumo";
CREATE VIEW "VFrmMntoExpedicionesConsumo" AS
    SELECT l."IDLineaPedido", l."IDPedido", c."NPedido", c."IDCliente", cl."DescCliente",
           l."IDArticulo", coalesce(l."DescArticulo", a."DescArticulo") AS "DescArticulo", ac."RefCliente",
           l."IDAlmacen", d."IDAlmacen" AS "IDAlmacenEnvio", coalesce(l."Estado", 0) AS "Estado", l."FechaEntrega",
           coalesce(l."QPedida", 0) AS "QPedida", coalesce(l."QServida", 0) AS "QServida",
           coalesce(l."QPedida", 0) - coalesce(l."QServida", 0) AS "Pendiente",
           coalesce(l."Factor", 1) AS "Factor", CAST(1 AS double precision) AS "FactorConversion",
           coalesce(l."QPedida", 0) - coalesce(l."QServida", 0) AS "PendienteXFactor",
           CAST(CASE WHEN coalesce(a."GestionStockPorLotes", false) THEN 1 ELSE 0 END AS integer) AS "GestionStockPorLotes",
           CAST(CASE WHEN coalesce(a."NSerieObligatorio", false) THEN 1 ELSE 0 END AS integer) AS "NSerieObligatorio",
           CAST(CASE WHEN coalesce(l."Confirmado", false) THEN 1 ELSE 0 END AS integer) AS "Confirmado",
           coalesce(aa."StockFisico", 0) AS "StockFisico",
           CAST(CASE WHEN coalesce(aa."StockFisico", 0) >= coalesce(l."QPedida", 0) - coalesce(l."QServida", 0) THEN 1 ELSE 0 END AS integer) AS "Expedible",
           c."IDDireccionEnvio",
           CAST(NULL AS double precision) AS "CantidadMarca1", CAST(NULL AS double precision) AS "CantidadMarca2",
           CAST(NULL AS timestamp) AS "CantidadMarcaFecha2"
      FROM "tbPedidoVentaLinea" l
      JOIN "tbPedidoVentaCabecera" c ON c."IDPedido" = l."IDPedido"
      JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      JOIN "tbClienteDireccion" d ON d."IDDireccion" = c."IDDireccionEnvio" AND d."IDAlmacen" IS NOT NULL
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbArticuloCliente" ac ON ac."IDArticulo" = l."IDArticulo" AND ac."IDCliente" = c."IDCliente"
      LEFT JOIN "tbArticuloAlmacen" aa ON aa."IDArticulo" = l."IDArticulo" AND aa."IDAlmacen" = d."IDAlmacen";

-- The group's purchase-sale trace of a sales order line (the shipments' multi-company information).
DROP VIEW IF EXISTS "vNegGRPTrazaPVLinea";
CREATE VIEW "vNegGRPTrazaPVLinea" AS
    SELECT g."IDLineaPCPrincipal", g."IDPCPrincipal", pc."NPedido" AS "NPCPrincipal", pc."IDProveedor", p."DescProveedor",
           coalesce(p."EmpresaGrupo", false) AS "EmpresaGrupo", coalesce(pv."EntregaProveedor", false) AS "EntregaProveedor",
           g."IDPVPrincipal", pv."NPedido" AS "NPVPrincipal", g."IDLineaPVPrincipal",
           CAST(NULL AS varchar(100)) AS "DescBaseDatosPrincipal", CAST(NULL AS varchar(200)) AS "DatosEmpresa",
           g."IDBDSecundaria", CAST(NULL AS varchar(100)) AS "DescBaseDatosSecundaria",
           g."IDPVSecundaria", g."NPVSecundaria", CAST(NULL AS integer) AS "IDLineaPVSecundaria",
           CAST(NULL AS varchar(25)) AS "Empresa", CAST(NULL AS varchar(100)) AS "DescEmpresa"
      FROM "tbGRPPedidoVentaCompraLinea" g
      JOIN "tbPedidoCompraCabecera" pc ON pc."IDPedido" = g."IDPCPrincipal"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = pc."IDProveedor"
      LEFT JOIN "tbPedidoVentaCabecera" pv ON pv."IDPedido" = g."IDPVPrincipal";

-- The lots in stock of the articles compatible with an ordered one (frmArtCodifComp).
DROP VIEW IF EXISTS "vFrmArtCodifComp";
CREATE VIEW "vFrmArtCodifComp" AS
    SELECT c."IDArticulo" AS "IDArticuloOrigen", l."IDArticulo", a."DescArticulo", l."IDAlmacen", l."Lote", l."Ubicacion",
           l."StockFisico", coalesce(c."Factor", 1) AS "Factor"
      FROM "tbArticuloCompatible" c
      JOIN "tbArticuloAlmacenLote" l ON l."IDArticulo" = c."IDArticuloCompatible"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
     WHERE coalesce(l."StockFisico", 0) > 0;

-- The delivery notes the ticked lines can be added to ("Añadir a Albarán existente"): the search
-- filters them by the grouped orders' header values (AlbaranPedidoEnAlbaranExistente.CrearFiltroPedidoAlbaran);
-- the second one is offered when the orders group their notes by order.
DROP VIEW IF EXISTS "vAsignarPedidoAlbaranVenta";
CREATE VIEW "vAsignarPedidoAlbaranVenta" AS
    SELECT a.*, c."DescCliente"
      FROM "tbAlbaranVentaCabecera" a
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = a."IDCliente";
DROP VIEW IF EXISTS "vAsignarPedidoAlbaranVentaAgrupPedido";
CREATE VIEW "vAsignarPedidoAlbaranVentaAgrupPedido" AS
    SELECT * FROM "vAsignarPedidoAlbaranVenta";
