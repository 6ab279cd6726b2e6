-- 078 Obra: the collections of a rental's deposit (FianzaAlquiler.ADDCobros) keep their rental
-- (Obra, IDObra) and the customer's delivery address.
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "Obra" integer;
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "IDDireccion" integer;
