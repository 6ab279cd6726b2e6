-- 123 ConsultaPV: the sales order lines query (screen MntoConsultaPV, program CPV): each order
-- line with its order, customer (and the customer's group), item type and family, quantities
-- pending and the line's state (EstadoLinea, enumpvlEstado).
CREATE VIEW "VFrmMntoConsultaPedidosVenta" AS
SELECT l."IDLineaPedido", l."IDPedido", c."NPedido", c."FechaPedido", c."IDCliente", cl."DescCliente",
       cl."IDGrupoCliente" AS "IDClienteGrupo", l."IDArticulo", l."DescArticulo", a."IDTipo", a."IDFamilia",
       l."IDAlmacen", l."QPedida", l."QServida", COALESCE(l."QPedida", 0) - COALESCE(l."QServida", 0) AS "QPendiente",
       l."Precio", l."Importe", l."Estado" AS "EstadoLinea", l."FechaEntrega", c."IDCentroGestion"
FROM "tbPedidoVentaLinea" l
JOIN "tbPedidoVentaCabecera" c ON c."IDPedido" = l."IDPedido"
LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
