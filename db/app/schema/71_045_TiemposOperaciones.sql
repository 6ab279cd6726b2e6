-- 045 OrdenFabricacion: an order operation's external cost in the document's currency and in
-- currency B beside currency A's (70_073): 081 OrdenRuta sets the three from the supplier's route
-- price (Precio, PrecioA, PrecioB) and FrmTiemposOperaciones shows and edits CosteOperacionE.
ALTER TABLE "tbOrdenRuta" ADD COLUMN IF NOT EXISTS "CosteOperacionE" double precision;
ALTER TABLE "tbOrdenRuta" ADD COLUMN IF NOT EXISTS "CosteOperacionEB" double precision;
