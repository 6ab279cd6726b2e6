-- 214 RecepcionPedidos (the order receipt screen, not in the build yet: it needs 025's
-- frmVincularDAAAlbaran): what its business rules read already. The sales order line a purchase
-- order line became in the group's company that sells it (PedidoCompraLinea.SeguimientoPedidoVenta,
-- the receipt's multi-company information).
ALTER TABLE "tbPedidoVentaLinea" ADD COLUMN IF NOT EXISTS "IDLineaPedidoCompra" integer;

CREATE OR REPLACE VIEW "vNegSeguimientoPedidoVentaCompra" AS
    SELECT vl."IDLineaPedido", vl."IDLineaPedidoCompra", vl."IDPedido", vc."NPedido", vc."FechaPedido",
           pc."NPedido" AS "NPCPrincipal", vc."IDCliente", c."DescCliente",
           coalesce(c."EmpresaGrupo", false) AS "EmpresaGrupo", false AS "EntregaProveedor",
           vl."IDArticulo", vl."DescArticulo", vl."QPedida"
      FROM "tbPedidoVentaLinea" vl
      JOIN "tbPedidoVentaCabecera" vc ON vc."IDPedido" = vl."IDPedido"
      JOIN "tbPedidoCompraLinea" pl ON pl."IDLineaPedido" = vl."IDLineaPedidoCompra"
      JOIN "tbPedidoCompraCabecera" pc ON pc."IDPedido" = pl."IDPedido"
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = vc."IDCliente";

-- The order lines the receipt screen lists (VFrmMntoRecepcionPedidos): what is still to receive
-- (Pendiente, in the order's unit) and its quantity in the article's internal unit through the line's
-- factor (PendienteConFactor: 1 for the same unit, else the article's unit pair, 0 when there is
-- none), the delivery date (the one offered to change), the order's state and purchase type, the
-- article's lot, serial and stock management and units; TienePedidoVenta1 marks a line some group
-- company's sales order was made from.
CREATE OR REPLACE VIEW "VFrmMntoRecepcionPedidos" AS
    SELECT pl."IDLineaPedido", pl."IDPedido", pc."NPedido", pc."FechaPedido", pc."IDProveedor", p."DescProveedor",
           pc."IDTipoCompra", pl."IDArticulo", pl."DescArticulo", pl."IDAlmacen", pl."IDUdMedida",
           pl."QPedida", pl."QServida", pl."QPedida" - coalesce(pl."QServida", 0) AS "Pendiente", f."Factor",
           (pl."QPedida" - coalesce(pl."QServida", 0)) * f."Factor" AS "PendienteConFactor",
           CAST(NULL AS double precision) AS "QPendiente2", CAST(NULL AS double precision) AS "QInterna2",
           pl."FechaEntrega", pl."FechaEntrega" AS "FechaEntregaModificadoPedido", coalesce(pl."Estado", 0) AS "Estado",
           0 AS "TipoLineaCompra", CAST(NULL AS integer) AS "IDOrdenRuta", CAST(NULL AS integer) AS "IDOrdenLinea",
           coalesce(a."GestionStockPorLotes", false) AS "GestionStockPorLotes", coalesce(a."NSerieObligatorio", false) AS "NSerieObligatorio",
           CAST(NULL AS varchar(25)) AS "NSerie", coalesce(a."GestionStock", true) AS "GestionStock",
           a."IDUDInterna", a."IDUDInterna2",
           CAST(NULL AS integer) AS "IDObra", CAST(NULL AS varchar(25)) AS "NObra",
           CAST(NULL AS integer) AS "IDOrden", CAST(NULL AS varchar(25)) AS "NOrden", CAST(NULL AS varchar(10)) AS "IDCentroGestion",
           EXISTS (SELECT 1 FROM "tbPedidoVentaLinea" vl WHERE vl."IDLineaPedidoCompra" = pl."IDLineaPedido") AS "TienePedidoVenta1",
           false AS "TienePedidoVenta3"
      FROM "tbPedidoCompraLinea" pl
      JOIN "tbPedidoCompraCabecera" pc ON pc."IDPedido" = pl."IDPedido"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = pc."IDProveedor"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = pl."IDArticulo"
      CROSS JOIN LATERAL (
          SELECT CASE WHEN pl."IDUdMedida" IS NULL OR pl."IDUdMedida" = a."IDUDInterna" THEN 1
                      ELSE coalesce((SELECT u."Factor" FROM "tbArticuloUnidadAB" u
                                      WHERE u."IDArticulo" = pl."IDArticulo" AND u."IDUdMedidaA" = pl."IDUdMedida" AND u."IDUdMedidaB" = a."IDUDInterna"),
                                    (SELECT 1 / nullif(u."Factor", 0) FROM "tbArticuloUnidadAB" u
                                      WHERE u."IDArticulo" = pl."IDArticulo" AND u."IDUdMedidaA" = a."IDUDInterna" AND u."IDUdMedidaB" = pl."IDUdMedida"), 0)
                 END AS "Factor") f;

-- How the suppliers deliver (CIEstEstregaPed): each order line (Id: its order) with the date it was
-- promised, the date of its last receipt, the days that receipt came late (0 when on time or not yet
-- received), the quantities ordered and received, and the article's type and family.
CREATE OR REPLACE VIEW "vCtlCIEstadisticaEntregaPedido" AS
    SELECT pl."IDLineaPedido", pl."IDPedido" AS "Id", pc."NPedido", pc."FechaPedido", pc."IDProveedor", p."DescProveedor",
           pl."IDArticulo", pl."DescArticulo", a."IDTipo", a."IDFamilia", pl."FechaEntrega" AS "FechaEntregaPrevista",
           r."FechaUltimaEntrega",
           CASE WHEN r."FechaUltimaEntrega" IS NOT NULL AND pl."FechaEntrega" IS NOT NULL AND r."FechaUltimaEntrega" > pl."FechaEntrega"
                THEN CAST(date_part('day', r."FechaUltimaEntrega" - pl."FechaEntrega") AS integer) ELSE 0 END AS "DiasRetraso",
           pl."QPedida", pl."QServida", pl."QPedida" - coalesce(pl."QServida", 0) AS "QPendiente"
      FROM "tbPedidoCompraLinea" pl
      JOIN "tbPedidoCompraCabecera" pc ON pc."IDPedido" = pl."IDPedido"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = pc."IDProveedor"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = pl."IDArticulo"
      LEFT JOIN (SELECT l."IDLineaPedido", max(c."FechaAlbaran") AS "FechaUltimaEntrega"
                   FROM "tbAlbaranCompraLinea" l JOIN "tbAlbaranCompraCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
                  GROUP BY l."IDLineaPedido") r ON r."IDLineaPedido" = pl."IDLineaPedido";
