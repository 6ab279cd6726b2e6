-- 054 RH: whether a Social Security contract type is in force (the master MntoContratoSS shows and
-- edits it as Vigente); the employee file's contract offers only the types in force.
ALTER TABLE "tbRHContratoSS" ADD COLUMN IF NOT EXISTS "Vigente" boolean NOT NULL DEFAULT true;
CREATE OR REPLACE VIEW "vRHMntoContratoSS" AS
    SELECT t.*
      FROM "tbRHContratoSS" t;
