-- 141 ConsultaPC: the purchase order lines query (screen MntoConsultaPC, program CPC): each order
-- line with its order, supplier (and whether it is a group company), item type, family and
-- subfamily, quantities served and pending and the line's state (Estado, enumpclEstado).
CREATE VIEW "VFrmMntoConsultaPedidosCompra" AS
SELECT l."IDLineaPedido", l."IDPedido", c."NPedido", c."FechaPedido", c."IDProveedor", p."DescProveedor",
       COALESCE(p."EmpresaGrupo", false) AS "EmpresaGrupo", l."IDArticulo", l."DescArticulo", a."IDTipo", a."IDFamilia",
       a."IDSubfamilia" AS "IDSubFamilia", l."IDAlmacen", l."QPedida", l."QServida",
       COALESCE(l."QPedida", 0) - COALESCE(l."QServida", 0) AS "QPendiente", l."Precio", l."Importe", l."Estado",
       l."FechaEntrega", CAST(NULL AS integer) AS "IdObra"
FROM "tbPedidoCompraLinea" l
JOIN "tbPedidoCompraCabecera" c ON c."IDPedido" = l."IDPedido"
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
