-- 019 ControlCaja (the till): what the invoicing of its tickets (077 PrcFacturacionGeneral,
-- PrcActualizarFactura) and the invoice it prints (FacturaVentaCabecera.GenerarFacturaTPV) keep:
-- the invoice's totals, payment method and terms; each line's delivery note, VAT type and VAT,
-- discounts and valuation unit. The line type new lines take by default (TipoLinea.TipoLineaPorDefecto).
-- Whether a payment method is a card (FormaPago.EsTarjeta, 086 TPVMasterData).
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "BaseImponible" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpIva" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpTotal" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(10);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDCondicionPago" varchar(10);
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDAlbaran" integer;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDTipoIva" varchar(10);
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "ImpIva" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "Dto1" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "Dto2" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "Dto3" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "UdValoracion" double precision DEFAULT 1;
ALTER TABLE "tbMaestroTipoLinea" ADD COLUMN IF NOT EXISTS "Predeterminado" boolean DEFAULT false;
ALTER TABLE "tbMaestroFormaPago" ADD COLUMN IF NOT EXISTS "Tarjeta" boolean DEFAULT false;
