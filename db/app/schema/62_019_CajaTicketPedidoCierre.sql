-- 019 ControlCaja, the till's last jobs. The till's sale reads whether its customer pays the
-- equivalence surcharge (MntoTPV.DesglosarImporte: TieneRE of the header), so its view is made
-- again with it; the sales control's "Factura" (ControlVentas.CrearFactura) invoices only the sales
-- of a customer of the general invoicing (its TipoFacturacion).
DROP VIEW IF EXISTS "vFrmTPVVenta";
CREATE VIEW "vFrmTPVVenta" AS
    SELECT c.*, cl."DescCliente", o."DescOperario" AS "DescVendedorTPV", d."RazonSocial", v."DescOperario" AS "DescVendedor",
           coalesce(cl."TieneRE", false) AS "TieneRE", cl."TipoFacturacion"
      FROM "tbAlbaranVentaCabecera" c
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = c."IDVendedorTPV"
      LEFT JOIN "tbClienteDireccion" d ON d."IDDireccion" = c."IDDireccion"
      LEFT JOIN "tbMaestroOperario" v ON v."IDOperario" = c."IDVendedor"
     WHERE c."IDTPV" IS NOT NULL;

-- The till's order (MntoTPVPV, 086 ControlTPV.NuevaVentaPedido): the till and the seller that
-- took it; the orders' view reads the header's columns, so it is made again with them.
ALTER TABLE "tbPedidoVentaCabecera" ADD COLUMN IF NOT EXISTS "IDTPV" varchar(10);
ALTER TABLE "tbPedidoVentaCabecera" ADD COLUMN IF NOT EXISTS "IDVendedorTPV" varchar(10);

DROP VIEW IF EXISTS "frmMntoPedidoVenta";
CREATE VIEW "frmMntoPedidoVenta" AS
    SELECT pv.*, coalesce(c."EmpresaGrupo", false) AS "EmpresaGrupo", c."DescCliente"
      FROM "tbPedidoVentaCabecera" pv
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = pv."IDCliente";

-- Closing the till (frmSaldoFinalCajaTPV.LoadGridFormasPago) lists the till's or the centre's
-- payment methods by name, and keeps on the session how many operations and how much were taken
-- by card, by voucher and as the customer pays (SaveData).
ALTER TABLE "tbTPVCaja" ADD COLUMN IF NOT EXISTS "NumOperTarjeta" integer DEFAULT 0;
ALTER TABLE "tbTPVCaja" ADD COLUMN IF NOT EXISTS "ImpOperTarjeta" double precision DEFAULT 0;
ALTER TABLE "tbTPVCaja" ADD COLUMN IF NOT EXISTS "NumOperVale" integer DEFAULT 0;
ALTER TABLE "tbTPVCaja" ADD COLUMN IF NOT EXISTS "ImpOperVale" double precision DEFAULT 0;
ALTER TABLE "tbTPVCaja" ADD COLUMN IF NOT EXISTS "NumOperSegunClie" integer DEFAULT 0;
ALTER TABLE "tbTPVCaja" ADD COLUMN IF NOT EXISTS "ImpOperSegunClie" double precision DEFAULT 0;
DROP VIEW IF EXISTS "vFrmPCCentroGestFP";
CREATE VIEW "vFrmPCCentroGestFP" AS
    SELECT p."IDCentroGestion", p."IDMaquina", p."IDFormaPago", f."DescFormaPago", p."IDBancoPropio", p."PredContado", p."PredTarjeta", p."PredVale"
      FROM "tbPCCentroGestionFormaPago" p
      LEFT JOIN "tbMaestroFormaPago" f ON f."IDFormaPago" = p."IDFormaPago";
DROP VIEW IF EXISTS "vFrmCentroGestFP";
CREATE VIEW "vFrmCentroGestFP" AS
    SELECT c."IDCentroGestion", c."IDFormaPago", f."DescFormaPago", c."IDBancoPropio", c."PredContado", c."PredTarjeta", c."PredVale"
      FROM "tbCentroGestionFormaPago" c
      LEFT JOIN "tbMaestroFormaPago" f ON f."IDFormaPago" = c."IDFormaPago";

-- The ticket's lines keep the promotion a line takes part in (its promotion line) and the units of
-- it still to be given and at most (GestionArticuloTPV, MntoTPV.ComprobarEstadosPromocion); the
-- lines' view is made again with them.
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDPromocionLinea" integer;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "QPendientePromocion" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "QMaxPendientePromocion" double precision DEFAULT 0;

DROP VIEW IF EXISTS "vFrmMntoTPVAlbaranVentaLinea";
CREATE VIEW "vFrmMntoTPVAlbaranVentaLinea" AS
    SELECT l.*, coalesce(a."GestionStockPorLotes", false) AS "GestionStockPorLotes",
           (SELECT count(*) FROM "tbAlbaranVentaLote" lo WHERE lo."IDLineaAlbaran" = l."IDLineaAlbaran")::integer AS "NumLotesAsignados"
      FROM "tbAlbaranVentaLinea" l
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
