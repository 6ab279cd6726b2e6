-- 184 TrazabilidadFactura (seguimiento, sales alias TFV): each sales invoice line with the delivery
-- note line it invoices, the order line that note served and the commercial offer (and its work)
-- the order line came from. ImporteFactura is the sum of the invoice's lines; Usuario is who made
-- the invoice.
CREATE OR REPLACE VIEW "VFrmTrazabilidadVenta" AS
    SELECT f."IDFactura", f."NFactura", f."FechaFactura", f."IDCliente" AS "IDClienteProveedor",
           c."DescCliente" AS "DescClienteProveedor", f."IDContador", f."UsuarioAudi" AS "Usuario",
           (SELECT SUM(t."Importe") FROM "tbFacturaVentaLinea" t WHERE t."IDFactura" = f."IDFactura") AS "ImporteFactura",
           a."IDAlbaran", a."NAlbaran", a."FechaAlbaran", fe."DescFormaEnvio", ce."DescCondicionEnvio",
           p."IDPedido", p."NPedido", p."FechaPedido", pl."IDLineaPedido", pl."IDArticulo", pl."DescArticulo",
           pl."QPedida", pl."QServida", COALESCE(pl."QPedida", 0) - COALESCE(pl."QServida", 0) AS "QPendiente",
           o."IDObra" AS "Obra", o."DescObra" AS "DescripcionObra", o."FechaObra", o."FechaInicio" AS "FechaInicioObra",
           oc."NumOferta" AS "Oferta", oc."IDOfertaComercial", oc."FechaOferta", oc."FechaEstado" AS "FechaAceptada",
           NULL::varchar(25) AS "Solicitante"
      FROM "tbFacturaVentaCabecera" f
      JOIN "tbFacturaVentaLinea" fl ON fl."IDFactura" = f."IDFactura"
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = f."IDCliente"
      LEFT JOIN "tbAlbaranVentaLinea" al ON al."IDLineaAlbaran" = fl."IDLineaAlbaran"
      LEFT JOIN "tbAlbaranVentaCabecera" a ON a."IDAlbaran" = al."IDAlbaran"
      LEFT JOIN "tbMaestroFormaEnvio" fe ON fe."IDFormaEnvio" = a."IDFormaEnvio"
      LEFT JOIN "tbMaestroCondicionEnvio" ce ON ce."IDCondicionEnvio" = a."IDCondicionEnvio"
      LEFT JOIN "tbPedidoVentaLinea" pl ON pl."IDLineaPedido" = al."IDLineaPedido"
      LEFT JOIN "tbPedidoVentaCabecera" p ON p."IDPedido" = pl."IDPedido"
      LEFT JOIN "tbOfertaComercialDetalle" od ON od."IDLineaOfertaDetalle" = pl."IDLineaOfertaDetalle"
      LEFT JOIN "tbOfertaComercialCabecera" oc ON oc."IDOfertaComercial" = od."IDOfertaComercial"
      LEFT JOIN "tbObraCabecera" o ON o."IDObra" = oc."IDObra";

-- The purchase side (alias TFC; the form's designer opens on it): each purchase invoice line with
-- the delivery note line it invoices (IDLineaAlbaran), the order line that note received and the
-- purchase request (and its work) the order line came from. The screen's first query, at load, runs on
-- this view before the screen takes its alias and reads the sales columns too, so they stand here empty.
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "IDLineaAlbaran" integer;
ALTER TABLE "tbAlbaranCompraCabecera" ADD COLUMN IF NOT EXISTS "SuFecha" timestamp;

CREATE OR REPLACE VIEW "VFrmTrazabilidadCompra" AS
    SELECT f."IDFactura", f."NFactura", f."FechaFactura", f."IDProveedor" AS "IDClienteProveedor",
           pr."DescProveedor" AS "DescClienteProveedor", f."IDContador", f."UsuarioAudi" AS "Usuario",
           (SELECT SUM(t."Importe") FROM "tbFacturaCompraLinea" t WHERE t."IDFactura" = f."IDFactura") AS "ImporteFactura",
           a."IDAlbaran", a."NAlbaran", a."FechaAlbaran", alm."DescAlmacen", a."SuAlbaran", a."SuFecha",
           p."IDPedido", p."NPedido", p."FechaPedido", pl."IDLineaPedido", pl."IDArticulo", pl."DescArticulo",
           pl."QPedida", pl."QServida", COALESCE(pl."QPedida", 0) - COALESCE(pl."QServida", 0) AS "QPendiente",
           o."IDObra" AS "Obra", o."DescObra" AS "DescripcionObra", o."FechaObra", o."FechaInicio" AS "FechaInicioObra",
           NULL::varchar(25) AS "Oferta", NULL::integer AS "IDOfertaComercial", NULL::timestamp AS "FechaOferta",
           NULL::timestamp AS "FechaAceptada",
           s."IDSolicitud" AS "Solicitud", s."FechaSolicitud", s."IDOperario" AS "Solicitante", op."DescOperario" AS "DescSolicitante",
           NULL::varchar(100) AS "DescFormaEnvio", NULL::varchar(100) AS "DescCondicionEnvio"
      FROM "tbFacturaCompraCabecera" f
      JOIN "tbFacturaCompraLinea" fl ON fl."IDFactura" = f."IDFactura"
      LEFT JOIN "tbMaestroProveedor" pr ON pr."IDProveedor" = f."IDProveedor"
      LEFT JOIN "tbAlbaranCompraLinea" al ON al."IDLineaAlbaran" = fl."IDLineaAlbaran"
      LEFT JOIN "tbAlbaranCompraCabecera" a ON a."IDAlbaran" = al."IDAlbaran"
      LEFT JOIN "tbMaestroAlmacen" alm ON alm."IDAlmacen" = al."IDAlmacen"
      LEFT JOIN "tbPedidoCompraLinea" pl ON pl."IDLineaPedido" = al."IDLineaPedido"
      LEFT JOIN "tbPedidoCompraCabecera" p ON p."IDPedido" = pl."IDPedido"
      LEFT JOIN "tbSolicitudCompraLinea" sl ON sl."IDLineaSolicitud" = pl."IDLineaSolicitud"
      LEFT JOIN "tbSolicitudCompraCabecera" s ON s."IDSolicitud" = sl."IDSolicitud"
      LEFT JOIN "tbMaestroOperario" op ON op."IDOperario" = s."IDOperario"
      LEFT JOIN "tbObraCabecera" o ON o."IDObra" = COALESCE(sl."IDObra", s."IDObra");
