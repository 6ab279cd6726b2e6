-- 073 Financiero: the posting of the cash movements (PrcContabilizacionCaja and its entry,
-- PrcCrearAsientoCaja, as 019's frmSalidaMovCaja hands them to CISIMUCONT from TPVGV's
-- configuration, and PrcAddApuntesCaja on its Aceptar). The accounts the view leaves empty are the
-- Caja templates' (db/app/seed/70_073_ContabilizacionCaja.sql).

-- The entry a movement was posted in (PrcAddApuntesCaja.ActualizarDiarioCaja).
ALTER TABLE "tbDiarioCaja" ADD COLUMN IF NOT EXISTS "NAsiento" integer;

-- The movements marked for a run (xNumericCheck under the run's IDProcess): the movement's own
-- account (Cuenta) and amount in currency A against its own bank's account (CuentaBP). A movement
-- already posted gives Contabilizado 0, which the posting leaves out; any other is to post (1).
CREATE OR REPLACE VIEW "SimulacionContableCaja" AS
SELECT k."IdProcess" AS "IDProcess", d."IDDiarioCaja", d."IDDiarioCaja" AS "IDDocumento", d."FechaApunte", d."DescApunte",
       d."IDCContable" AS "Cuenta", b."CContable" AS "CuentaBP", d."IDBancoPropio", d."ImporteA",
       CASE WHEN coalesce(d."Contabilizado", 0) = 1 THEN 0 ELSE 1 END AS "Contabilizado"
  FROM "xNumericCheck" k
  JOIN "tbDiarioCaja" d ON d."IDDiarioCaja" = k."IdEnlace"
  LEFT JOIN "tbMaestroBancoPropio" b ON b."IDBancoPropio" = d."IDBancoPropio";
