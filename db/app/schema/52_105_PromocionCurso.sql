-- 105 PromocionCurso: the promotions in force for every customer (MntoPromocionCurso lists the
-- promotions of tbPromocionCabecera, 016, marked general, in their order). After 51_016, which
-- declares the table.
ALTER TABLE "tbPromocionCabecera" ADD COLUMN IF NOT EXISTS "PromocionGeneral" boolean DEFAULT false;
ALTER TABLE "tbPromocionCabecera" ADD COLUMN IF NOT EXISTS "Orden" integer DEFAULT 0;
