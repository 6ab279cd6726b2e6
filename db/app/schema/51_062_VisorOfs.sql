-- 062 VisorOfs: a centre's place among the viewer's rows (ProgOrden, which its save compares with the
-- row's place) is 0 until the viewer saves one.
ALTER TABLE "tbMaestroCentro" ALTER COLUMN "ProgOrden" SET DEFAULT 0;
