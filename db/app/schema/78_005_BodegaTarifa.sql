-- 005 BdgTarifa: a grape tariff's kind (enumBdgTipoTarifa), its formula, the analysis variable it
-- prices by and the price step of its grades, and its steps (064 BdgTarifa, BdgTarifaGrado).
ALTER TABLE "tbBdgTarifa" ADD COLUMN IF NOT EXISTS "TipoTarifa" integer,
                          ADD COLUMN IF NOT EXISTS "TextoFormula" text,
                          ADD COLUMN IF NOT EXISTS "IDVariable" varchar(10),
                          ADD COLUMN IF NOT EXISTS "IncPrecio" numeric(23,8);

CREATE TABLE IF NOT EXISTS "tbBdgTarifaGrado" (
    "IDTarifa" varchar(10) NOT NULL,
    "Grado" numeric(23,8) NOT NULL,
    "Precio" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTarifa", "Grado")
);
