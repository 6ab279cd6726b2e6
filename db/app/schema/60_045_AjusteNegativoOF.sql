-- 045 OrdenFabricacion: the movement types a user may choose by hand (Manual), and whether each
-- takes into stock or out of it (ClaseMovimiento: 0 input, 1 output): the negative adjustment of a
-- work order (frmAjusteNegativoOF) lists the manual output types for its article and the manual
-- input types for its components.
ALTER TABLE "tbMaestroTipoMovimiento" ADD COLUMN IF NOT EXISTS "Manual" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoMovimiento" ADD COLUMN IF NOT EXISTS "ClaseMovimiento" integer;
