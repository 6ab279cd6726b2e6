-- 058 Subcontratacion: the external operations of the work orders still to send to their
-- subcontractor (EnvioASubContratacion), the subcontracting purchase order lines (CISubcontratacion)
-- and an operation's follow-up through its orders, delivery notes and invoices (Seguimiento). (After
-- 54_046, which gives the purchase order lines their work order columns.)
CREATE OR REPLACE VIEW "vCtlCIEnvioASubContratacion" AS
SELECT r."IDOrdenRuta", r."IDOrden", o."NOrden", o."IDArticulo", a."DescArticulo", o."IDAlmacen", o."IDCentroGestion",
       o."Estado", r."Secuencia", r."IDOperacion", r."DescOperacion", r."IDCentro", r."IDProveedor", p."DescProveedor",
       r."QFabricar", r."QEnviada", r."QFabricar" - r."QEnviada" AS "QPendiente",
       r."IDUdProduccion" AS "IDUDProduccion", r."FactorProduccion",
       (r."QFabricar" - r."QEnviada") * coalesce(nullif(r."FactorProduccion", 0), 1) AS "PendienteConFactor",
       a."IDUDInterna"
  FROM "tbOrdenRuta" r
  JOIN "tbOrdenFabricacion" o ON o."IDOrden" = r."IDOrden"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo"
  LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = r."IDProveedor"
 WHERE r."TipoOperacion" = 1;

CREATE OR REPLACE VIEW "VFrmCISubcontratacion" AS
SELECT l."IDLineaPedido", l."IDPedido", c."NPedido", c."FechaPedido", c."IDProveedor", p."DescProveedor", c."IDOperario",
       l."IDArticulo", l."DescArticulo", a."GestionStockPorLotes", l."IDAlmacen", l."TipoLineaCompra", l."Estado",
       l."QPedida", l."QServida", l."QPedida" - l."QServida" AS "Pendiente", l."FechaEntrega", l."Precio", l."Importe",
       l."IDOrden", o."NOrden", l."IDOrdenRuta", l."IDOrdenRuta" AS "IDOrdenLinea", l."Secuencia"
  FROM "tbPedidoCompraLinea" l
  JOIN "tbPedidoCompraCabecera" c ON c."IDPedido" = l."IDPedido"
  LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
  LEFT JOIN "tbOrdenFabricacion" o ON o."IDOrden" = l."IDOrden"
 WHERE l."IDOrdenRuta" IS NOT NULL;

CREATE OR REPLACE VIEW "frmSeguimiento" AS
SELECT o."IDOrden", o."NOrden", o."IDArticulo", a."DescArticulo", o."Estado", o."QFabricar", o."QFabricada"
  FROM "tbOrdenFabricacion" o
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo";

CREATE OR REPLACE VIEW "vFrmSeguimientoSubcontratacion" AS
SELECT r."IDOrden", r."IDOrdenRuta", r."IDOperacion", r."DescOperacion",
       pc."IDPedido", pc."NPedido", pc."FechaPedido", pp."DescProveedor" AS "DescProveedorPedido",
       pl."IDLineaPedido", pl."QPedida", pl."QServida" AS "QServidaPedido", pl."QPedida" - pl."QServida" AS "QPendiente",
       al."IDLineaAlbaran", al."QServida" AS "QServidaAlbaran", fl."IDLineaFactura",
       ac."IDAlbaran", ac."NAlbaran", ac."FechaAlbaran", pa."DescProveedor" AS "DescProveedorAlbaran",
       fc."IDFactura", fc."NFactura", fc."FechaFactura", pf."DescProveedor" AS "DescProveedorFactura",
       fc."SuFactura", fc."SuFechaFactura"
  FROM "tbOrdenRuta" r
  JOIN "tbPedidoCompraLinea" pl ON pl."IDOrdenRuta" = r."IDOrdenRuta"
  JOIN "tbPedidoCompraCabecera" pc ON pc."IDPedido" = pl."IDPedido"
  LEFT JOIN "tbMaestroProveedor" pp ON pp."IDProveedor" = pc."IDProveedor"
  LEFT JOIN "tbAlbaranCompraLinea" al ON al."IDLineaPedido" = pl."IDLineaPedido"
  LEFT JOIN "tbAlbaranCompraCabecera" ac ON ac."IDAlbaran" = al."IDAlbaran"
  LEFT JOIN "tbMaestroProveedor" pa ON pa."IDProveedor" = ac."IDProveedor"
  LEFT JOIN "tbFacturaCompraLinea" fl ON fl."IDLineaAlbaran" = al."IDLineaAlbaran"
  LEFT JOIN "tbFacturaCompraCabecera" fc ON fc."IDFactura" = fl."IDFactura"
  LEFT JOIN "tbMaestroProveedor" pf ON pf."IDProveedor" = fc."IDProveedor"
 ORDER BY r."IDOperacion", pc."IDPedido", ac."IDAlbaran", fc."IDFactura";
