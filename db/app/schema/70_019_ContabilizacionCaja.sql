-- 019 ControlCaja: the cash movements marked in frmSalidaMovCaja and frmSalidaMovCajaTPV (their
-- grid's server checks, under one IDProcess) that can't be posted: posted already, or of a closed
-- fiscal year.
CREATE OR REPLACE VIEW "CtlCIControlCajaContValidacion" AS
SELECT k."IdProcess" AS "IDProcess", d."IDDiarioCaja", d."IDEjercicio", d."Contabilizado"
  FROM "xNumericCheck" k
  JOIN "tbDiarioCaja" d ON d."IDDiarioCaja" = k."IdEnlace"
  LEFT JOIN "tbMaestroEjercicio" e ON e."IDEjercicio" = d."IDEjercicio"
 WHERE coalesce(d."Contabilizado", 0) <> 0 OR coalesce(e."EjercicioCerrado", false);
