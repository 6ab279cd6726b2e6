-- 011 Calidad, the dialogs of three screens' lines:
-- frmAMFEAcciones (MAMFE, a cause's "AbrirAccion"): the cause's recommended actions with their
-- responsible, and the actions adopted with their occurrence and risk priority number (NPR).
ALTER TABLE "tbAMFERecomendada" ADD COLUMN IF NOT EXISTS "IDResponsable" varchar(25);
ALTER TABLE "tbAMFEAdoptada"
    ADD COLUMN IF NOT EXISTS "Ocurrencia" integer DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "NPR" double precision DEFAULT 0;
CREATE VIEW "vFrmAMFERecomendada" AS
  SELECT a.*, r."DescResponsable"
    FROM "tbAMFERecomendada" a LEFT JOIN "tbMaestroResponsable" r ON r."IDResponsable" = a."IDResponsable";
CREATE VIEW "vFrmAMFEMntoAdoptada" AS SELECT a.* FROM "tbAMFEAdoptada" a;

-- frmProcedimientoChequeo (MAUDITPROC, a line's quality or implementation points): the line's
-- checks of that type with their points and differences.
CREATE VIEW "vfrmAuditoriaProcedimientoChequeo" AS
  SELECT c.*, ch."DescChequeo"
    FROM "tbAuditoriaProcedimientoChequeos" c LEFT JOIN "tbMaestroChequeo" ch ON ch."IDChequeo" = c."IDChequeo";

-- frmPacAcciones (MPAC, a planning element's actions): the actions of the plan's element line.
ALTER TABLE "tbPacElementoAccion" ADD COLUMN IF NOT EXISTS "IDPacElementoLinea" integer;
CREATE VIEW "VfrmPacElementoAccion" AS SELECT a.* FROM "tbPacElementoAccion" a;
