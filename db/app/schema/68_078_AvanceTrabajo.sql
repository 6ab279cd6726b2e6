-- 078 Obra: what a work's progress periods read (AvanceTrabajo). The planned quantity their planned
-- progress is shared from (GenerarPeriodos), and each certification line of a work with its
-- certification's date and type (ActualizarAvanceReal puts its quantity in the period of that date).
CREATE OR REPLACE VIEW "vNegTrabajoAvancePrevisto" AS
  SELECT t."IDTrabajo", t."IDObra", t."QPrev"
    FROM "tbObraTrabajo" t;

CREATE OR REPLACE VIEW "vNegObrasActualizarAvanceReal" AS
  SELECT ct."IDTrabajo", c."FechaCreacion", coalesce(ct."IDTipoCertificacion", c."TipoCertificacion") AS "TipoCertificacion",
         ct."QPI", ct."QPrev"
    FROM "tbObraCertificacionTrabajo" ct
    JOIN "tbObraCertificacion" c ON c."IDCertificacion" = ct."IDCertificacion";
