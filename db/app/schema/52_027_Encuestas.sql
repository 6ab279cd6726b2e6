-- 027 Encuestas (MntoEncuestasSatisfaccion): the satisfaction surveys of a customer, a supplier or
-- a CRM company (account), their dimensions with the mean valuation of each, and the answers of
-- a dimension, each with a free text.
ALTER TABLE "tbRHEncuestaRespuestas" ADD COLUMN IF NOT EXISTS "Texto" text;

CREATE OR REPLACE VIEW "frmMntoEncuestaSatisfaccion" AS
    SELECT e."IDEncuesta", e."IDTipoEncuesta", t."DescTipoEncuesta", e."Tipo", e."Fecha", e."Objetivo", e."Estado", e."Anonima",
           e."IDCliente", e."IDProveedor", e."IDEmpresa"
      FROM "tbRHEncuesta" e
      LEFT JOIN "tbRHTipoEncuesta" t ON t."IDTipoEncuesta" = e."IDTipoEncuesta";

CREATE OR REPLACE VIEW "frmMntoEncuestaSatisfaccionDimensiones" AS
    SELECT e."IDEncuesta", e."IDTipoEncuesta", d."IDDimension", d."DescDimension",
           (SELECT AVG(r."Valoracion") FROM "tbRHEncuestaRespuestas" r
             WHERE r."IDEncuesta" = e."IDEncuesta" AND r."IDDimension" = d."IDDimension") AS "Valoracion"
      FROM "tbRHEncuesta" e JOIN "tbRHEncuestaDimension" d ON d."IDTipoEncuesta" = e."IDTipoEncuesta";

CREATE OR REPLACE VIEW "frmMntoEncuestaSatisfaccionResultados" AS
    SELECT r."IdEncuestaRespuesta", r."IDEncuesta", r."IDDimension", r."IDPregunta", q."DescPregunta",
           r."IDResultado", r."Valoracion", r."Texto"
      FROM "tbRHEncuestaRespuestas" r LEFT JOIN "tbRHEncuestaPregunta" q ON q."IDPregunta" = r."IDPregunta";
