-- 004 frmAddEstructura / frmArticuloEstructura: an item's structure is also a row of its own in
-- tbArticuloEstructura (IDArticulo, IDEstructura, DescEstructura, IDRuta, Principal, FechaVigencia)
-- with no component (IDComponente ''); the component rows of a structure are keyed by it too.
ALTER TABLE "tbArticuloEstructura" ADD COLUMN IF NOT EXISTS "FechaVigencia" timestamp;
UPDATE "tbArticuloEstructura" SET "IDEstructura" = '' WHERE "IDEstructura" IS NULL;
ALTER TABLE "tbArticuloEstructura" ALTER COLUMN "IDEstructura" SET DEFAULT '',
    ALTER COLUMN "IDEstructura" SET NOT NULL, ALTER COLUMN "IDComponente" SET DEFAULT '',
    DROP CONSTRAINT "tbArticuloEstructura_pkey", ADD PRIMARY KEY ("IDArticulo", "IDEstructura", "IDComponente");
