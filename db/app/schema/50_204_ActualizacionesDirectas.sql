-- 204 ActualizacionesDirectas: a purchase invoice linked to its import declaration (DUA), whose
-- payments it takes over (manual schedule), and the terms its schedule is made from.
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IDFacturaDUA" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "VencimientosManuales" boolean DEFAULT false;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IDCondicionPago" varchar(10);
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(10);
