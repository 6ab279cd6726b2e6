-- 066 BodegaSilicie: the establishment (its SYNOLOR, the warehouses' IDCAE) whose movements a load
-- took: the entries screen's load history (frmHistoricoCargaSilicie) lists the loads of the chosen one.
ALTER TABLE "tbBdgSilicieHistoricoCarga" ADD COLUMN IF NOT EXISTS "IDCAE" varchar(25);
