-- 019 ControlCaja, the till's new sale: the ticket's resource (MntoTPV's IDRecurso, the resource
-- the sale is served at) and the price list of a till's order (MntoTPVPV's cboTarifa). The views of
-- the two screens read the header's columns, so they are made again with them; the till's sale also
-- shows the name of its address (RazonSocial) and of its seller (DescVendedor).
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDRecurso" varchar(25);
ALTER TABLE "tbPedidoVentaCabecera" ADD COLUMN IF NOT EXISTS "IDTarifa" varchar(10);

DROP VIEW IF EXISTS "vFrmTPVVenta";
CREATE VIEW "vFrmTPVVenta" AS
    SELECT c.*, cl."DescCliente", o."DescOperario" AS "DescVendedorTPV", d."RazonSocial", v."DescOperario" AS "DescVendedor"
      FROM "tbAlbaranVentaCabecera" c
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = c."IDVendedorTPV"
      LEFT JOIN "tbClienteDireccion" d ON d."IDDireccion" = c."IDDireccion"
      LEFT JOIN "tbMaestroOperario" v ON v."IDOperario" = c."IDVendedor"
     WHERE c."IDTPV" IS NOT NULL;

DROP VIEW IF EXISTS "frmMntoPedidoVenta";
CREATE VIEW "frmMntoPedidoVenta" AS
    SELECT pv.*, coalesce(c."EmpresaGrupo", false) AS "EmpresaGrupo", c."DescCliente"
      FROM "tbPedidoVentaCabecera" pv
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = pv."IDCliente";

-- The columns the till writes on a line it adds (GestionArticuloTPV.InsertarArticuloIntro): its
-- price list, retail price and amount, loyalty points used, quantity ordered and delivery date.
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "FechaEntrega" timestamp;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDTarifa" varchar(10);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "PVP" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "ImportePVP" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "PuntosUtilizados" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "QPedida" double precision DEFAULT 0;
-- A line the till adds as a return keeps the ticket line it returns (frmDevolucionTPV).
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDLineaAlbaranDevolucion" integer;

-- The ticket's lines with what the till's lot check reads (MntoTPV.ComprobarLoteArticulo): whether
-- the line's article is managed by lots and how many lots the line has been given.
DROP VIEW IF EXISTS "vFrmMntoTPVAlbaranVentaLinea";
CREATE VIEW "vFrmMntoTPVAlbaranVentaLinea" AS
    SELECT l.*, coalesce(a."GestionStockPorLotes", false) AS "GestionStockPorLotes",
           (SELECT count(*) FROM "tbAlbaranVentaLote" lo WHERE lo."IDLineaAlbaran" = l."IDLineaAlbaran")::integer AS "NumLotesAsignados"
      FROM "tbAlbaranVentaLinea" l
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
