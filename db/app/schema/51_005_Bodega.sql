-- 005 Bodega (51_: after 116's 50_ file, which declares the analysis variables): what 005's
-- BdgVariable edits besides: the colours of its range's ends, its calibration, the columns it is
-- read from in the FOSS analysers' files (CodigoFoss; ColFossUva for grapes, ColFossVino for wine)
-- and the decimals it is shown with.
ALTER TABLE "tbBdgVariable" ADD COLUMN IF NOT EXISTS "ColorMinimo" integer;
ALTER TABLE "tbBdgVariable" ADD COLUMN IF NOT EXISTS "ColorMaximo" integer;
ALTER TABLE "tbBdgVariable" ADD COLUMN IF NOT EXISTS "Calibracion" varchar(100);
ALTER TABLE "tbBdgVariable" ADD COLUMN IF NOT EXISTS "CodigoFoss" varchar(25);
ALTER TABLE "tbBdgVariable" ADD COLUMN IF NOT EXISTS "ColFossUva" varchar(25);
ALTER TABLE "tbBdgVariable" ADD COLUMN IF NOT EXISTS "ColFossVino" varchar(25);
ALTER TABLE "tbBdgVariable" ADD COLUMN IF NOT EXISTS "NDecimales" integer;
