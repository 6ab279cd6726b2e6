-- 202 Calibraciones: what the calibration screens (MntoEquiposContro, MntoCalibrInformes,
-- MntoCalibrFamilia, CIEquiposControl) read and write besides 067's tables.
-- The report's date is bound as Fecha by the report screen; 067 declared it FechaCalibracion
-- (VfrmUltimaCalibracion follows the rename).
ALTER TABLE "tbCalibracionInforme" RENAME COLUMN "FechaCalibracion" TO "Fecha";
ALTER TABLE "tbCalibracionInforme" ADD COLUMN IF NOT EXISTS "DescCalibracionInforme" varchar(300);
ALTER TABLE "tbCalibracionInforme" ADD COLUMN IF NOT EXISTS "Ubicacion" varchar(100);
ALTER TABLE "tbCalibracionInforme" ADD COLUMN IF NOT EXISTS "Trazabilidad" varchar(300);
ALTER TABLE "tbCalibracionInforme" ADD COLUMN IF NOT EXISTS "Incertidumbre" double precision DEFAULT 0;
ALTER TABLE "tbCalibracionEquipo" ADD COLUMN IF NOT EXISTS "Activo" boolean DEFAULT true;
ALTER TABLE "tbCalibracionEquipo" ADD COLUMN IF NOT EXISTS "Fabricante" varchar(100);
ALTER TABLE "tbCalibracionEquipo" ADD COLUMN IF NOT EXISTS "FechaCompra" timestamp;
ALTER TABLE "tbCalibracionEquipo" ADD COLUMN IF NOT EXISTS "EntradaFuncionamiento" timestamp;
ALTER TABLE "tbCalibracionEquipo" ADD COLUMN IF NOT EXISTS "Ubicacion" varchar(100);

-- The instruments with their family, last report and next calibration (CIEquiposControl): the next
-- one is the last report's date plus the period in months when that report was accepted, else the
-- last date itself (as 067 CalibracionEquipo.ObtenerProximaCalibracion).
CREATE OR REPLACE VIEW "VfrmCalibraciones" AS
SELECT e.*, f."DescCalibracionFamilia", u."UltimoInforme", u."UltimaFecha", i."NCalibracionInforme",
       CASE WHEN e."PeriodoCalibracion" IS NULL THEN NULL
            WHEN i."Aceptado" THEN u."UltimaFecha" + make_interval(months => e."PeriodoCalibracion")
            ELSE u."UltimaFecha" END AS "Proxima"
  FROM "tbCalibracionEquipo" e
  LEFT JOIN "tbMaestroCalibracionFamilia" f ON f."IDCalibracionFamilia" = e."IDCalibracionFamilia"
  LEFT JOIN "VfrmUltimaCalibracion" u ON u."IDCalibracionEquipo" = e."IDCalibracionEquipo"
  LEFT JOIN "tbCalibracionInforme" i ON i."IDCalibracionInforme" = u."UltimoInforme";
