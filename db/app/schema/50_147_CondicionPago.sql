-- 147 CondicionPago: payment conditions (entity CondicionPago, 077 Negocio; tbMaestroCondicionPago
-- is declared in 21_business_foundation.sql) with their instalments (entity CondicionPagoLinea,
-- 077 Negocio) and the reason of no insurance they may name (entity MotivoNoAsegurado, 077 Negocio);
-- screen MntoCondicionPago.
ALTER TABLE "tbMaestroCondicionPago" ADD COLUMN IF NOT EXISTS "RecFinan" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCondicionPago" ADD COLUMN IF NOT EXISTS "IDMotivoNoAsegurado" varchar(10);

CREATE TABLE "tbCondicionPagoLinea" (
    "IDCondicionPago" varchar(10) NOT NULL REFERENCES "tbMaestroCondicionPago" ("IDCondicionPago"),
    "Periodo" integer NOT NULL,
    "TipoPeriodo" varchar(4) DEFAULT 'd',
    "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCondicionPago", "Periodo")
);

CREATE TABLE IF NOT EXISTS "tbMaestroMotivoNoAsegurado" (
    "IDMotivo" varchar(10) NOT NULL PRIMARY KEY,
    "DescMotivo" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The instalments of the condition shown.
CREATE VIEW "VFrmMntoCondicionPagoLinea" AS
    SELECT "IDCondicionPago", "Periodo", "TipoPeriodo", "Porcentaje", "FechaCreacionAudi", "FechaModificacionAudi", "UsuarioAudi"
    FROM "tbCondicionPagoLinea";
