-- 005 Bodega, the growers' screen (BdgCartillista): the grower's data, group, tariffs and origin prices,
-- and its cards' breakdowns of each harvest by municipality (hectares and yields of red and white
-- grapes), vineyard (its surface, yield and operator) and variety, with their masters' names.
ALTER TABLE "tbBdgCartillista" ADD COLUMN IF NOT EXISTS "Talon" varchar(25);
ALTER TABLE "tbBdgCartillista" ADD COLUMN IF NOT EXISTS "IDGrupo" varchar(10);
ALTER TABLE "tbBdgCartillista" ADD COLUMN IF NOT EXISTS "IDTarifaT" varchar(10);
ALTER TABLE "tbBdgCartillista" ADD COLUMN IF NOT EXISTS "IDTarifaB" varchar(10);
ALTER TABLE "tbBdgCartillista" ADD COLUMN IF NOT EXISTS "PrecioOrigenT" numeric(23,8) DEFAULT 0;
ALTER TABLE "tbBdgCartillista" ADD COLUMN IF NOT EXISTS "PrecioOrigenB" numeric(23,8) DEFAULT 0;
ALTER TABLE "tbBdgCartillista" ADD COLUMN IF NOT EXISTS "CifCartillista" varchar(25);
ALTER TABLE "tbBdgCartillista" ADD COLUMN IF NOT EXISTS "Direccion" varchar(100);
ALTER TABLE "tbBdgCartillista" ADD COLUMN IF NOT EXISTS "CodPostal" varchar(10);
ALTER TABLE "tbBdgCartillista" ADD COLUMN IF NOT EXISTS "Poblacion" varchar(100);
ALTER TABLE "tbBdgCartillista" ADD COLUMN IF NOT EXISTS "Provincia" varchar(100);
ALTER TABLE "tbBdgCartillista" ADD COLUMN IF NOT EXISTS "Telefono" varchar(25);
ALTER TABLE "tbBdgCartillistaVendimiaMunicipio" ADD COLUMN IF NOT EXISTS "HaT" numeric(23,8) DEFAULT 0;
ALTER TABLE "tbBdgCartillistaVendimiaMunicipio" ADD COLUMN IF NOT EXISTS "HaB" numeric(23,8) DEFAULT 0;
ALTER TABLE "tbBdgCartillistaVendimiaMunicipio" ADD COLUMN IF NOT EXISTS "RdtoT" numeric(23,8) DEFAULT 100;
ALTER TABLE "tbBdgCartillistaVendimiaMunicipio" ADD COLUMN IF NOT EXISTS "RdtoB" numeric(23,8) DEFAULT 100;
ALTER TABLE "tbBdgCartillistaVendimiaFinca" ADD COLUMN IF NOT EXISTS "Superficie" numeric(23,8) DEFAULT 0;
ALTER TABLE "tbBdgCartillistaVendimiaFinca" ADD COLUMN IF NOT EXISTS "Rdto" numeric(23,8) DEFAULT 100;
ALTER TABLE "tbBdgCartillistaVendimiaFinca" ADD COLUMN IF NOT EXISTS "IDExplotadorFincas" varchar(25);

CREATE OR REPLACE VIEW "frmBdgCartillista" AS
SELECT c.*, g."DescGrupo", tt."DescTarifa" AS "DescTarifaT", tb."DescTarifa" AS "DescTarifaB", e."DescExplotadorFincas"
FROM "tbBdgCartillista" c
LEFT JOIN "tbBdgGrupo" g ON g."IDGrupo" = c."IDGrupo"
LEFT JOIN "tbBdgTarifa" tt ON tt."IDTarifa" = c."IDTarifaT"
LEFT JOIN "tbBdgTarifa" tb ON tb."IDTarifa" = c."IDTarifaB"
LEFT JOIN "tbBdgExplotadorFincas" e ON e."IDExplotadorFincas" = c."IDExplotadorFincas";

CREATE OR REPLACE VIEW "frmBdgCartillistaMunicipio" AS
SELECT l.*, m."DescMunicipio"
FROM "tbBdgCartillistaVendimiaMunicipio" l LEFT JOIN "tbBdgMunicipio" m ON m."IDMunicipio" = l."IDMunicipio";

CREATE OR REPLACE VIEW "frmBdgCartillistaFinca" AS
SELECT l.*, f."CFinca", f."DescFinca", f."IDMunicipio", m."DescMunicipio", e."DescExplotadorFincas"
FROM "tbBdgCartillistaVendimiaFinca" l
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca"
LEFT JOIN "tbBdgMunicipio" m ON m."IDMunicipio" = f."IDMunicipio"
LEFT JOIN "tbBdgExplotadorFincas" e ON e."IDExplotadorFincas" = l."IDExplotadorFincas";

CREATE OR REPLACE VIEW "frmBdgCartillistaVariedad" AS
SELECT l.*, v."DescVariedad"
FROM "tbBdgCartillistaVendimiaVariedad" l LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = l."IDVariedad";

-- The operators the grower's header searches (advExplotadorFincas).
CREATE OR REPLACE VIEW "tbBdgMaestroExplotadorFincas" AS SELECT * FROM "tbBdgExplotadorFincas";
