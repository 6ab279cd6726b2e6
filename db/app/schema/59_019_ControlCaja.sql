-- 019 ControlCaja: the till's session (tbTPVCaja) keeps the seller who opened it (FrmSelCentroGest
-- writes it; the cash counts of CIArqueoCajaTPV read it back from the session's row).
ALTER TABLE "tbTPVCaja" ADD COLUMN IF NOT EXISTS "IDVendedorTPV" varchar(10);
