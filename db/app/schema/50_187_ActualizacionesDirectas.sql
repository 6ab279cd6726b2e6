-- 187 ActualizacionesDirectas: direct updates of the customers' and the invoices' fiscal data (the
-- identity document, its type and country, the VAT books' operation keys) and the customs (DUA)
-- invoices' screen; the invoice picker's view of the DUA invoices and the tax bases of a purchase
-- invoice.
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "CifCliente" varchar(25);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "TipoDocIdentidad" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDPais" varchar(10);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ClaveOperacion" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "TipoOperIntra" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "CifProveedor" varchar(25);
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "TipoDocIdentidad" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IDPais" varchar(10);
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "ClaveOperacion" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "TipoOperIntra" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "NReferencia" varchar(25);
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "FechaDeclaracionManual" boolean DEFAULT false;
