-- 126 Contador: counters (entity Contador, 174 General; tbMaestroContador and tbEntidadContador
-- are declared in 21_business_foundation.sql). The counter screen MntoContador also keeps the
-- counter's range (ContadorIni, ContadorFin) and shows whether it numbers book A (AIva).
ALTER TABLE "tbMaestroContador" ADD COLUMN IF NOT EXISTS "ContadorIni" integer;
ALTER TABLE "tbMaestroContador" ADD COLUMN IF NOT EXISTS "ContadorFin" integer;
ALTER TABLE "tbMaestroContador" ADD COLUMN IF NOT EXISTS "AIva" boolean DEFAULT false;

-- The voucher types a counter may name (entity TipoComprobante, 077 Negocio; kept by 061's
-- MntoTipoComprobante).
CREATE TABLE IF NOT EXISTS "tbMaestroTipoComprobante" (
    "IDTipoComprobante" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoComprobante" varchar(100),
    "ClaveOperacion" integer,
    "Sistema" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
