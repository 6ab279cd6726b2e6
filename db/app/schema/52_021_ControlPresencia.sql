-- 021 ControlPresencia (the attendance screens): the operators' clock card and PIN (CIControlPresencia,
-- MntoControlPresenciaPIN and MntoControlPresenciaSencillo find the operator by them), the clock
-- records with the operator's category and trade (CIPartesPresencia) and the description of the
-- reason of absence under the name the dedication screen's detail reads (CIDedicacion: its reason
-- column's search fills DescMotivoAusencia; its export reads it).

ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "TarjetaControl" varchar(13);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "PINControl" varchar(4);

CREATE OR REPLACE VIEW "vCIControlPresenciaDetalle" AS
    SELECT cp."IDControlPresencia", cp."IDOperario", o."DescOperario", cp."Fecha", cp."Hora", cp."Entrada",
           cp."MotivoAusencia", m."DescMotivo", coalesce(m."Computable", false) AS "Computable",
           m."DescMotivo" AS "DescMotivoAusencia"
      FROM "tbControlPresencia" cp
      JOIN "tbMaestroOperario" o ON o."IDOperario" = cp."IDOperario"
      LEFT JOIN "tbMotivoAusencia" m ON m."IDMotivo" = cp."MotivoAusencia";

CREATE OR REPLACE VIEW "vCIPartesPresencia" AS
    SELECT cp."IDControlPresencia", cp."IDOperario", o."DescOperario", o."IDCategoria", o."IDOficio",
           cp."Fecha", cp."Hora", cp."Entrada", cp."MotivoAusencia", m."DescMotivo"
      FROM "tbControlPresencia" cp
      JOIN "tbMaestroOperario" o ON o."IDOperario" = cp."IDOperario"
      LEFT JOIN "tbMotivoAusencia" m ON m."IDMotivo" = cp."MotivoAusencia";
