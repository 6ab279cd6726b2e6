-- 178 EstadisticaRetencion: the withholding (IRPF) statistics of payments (CtlPagoReten) and of
-- collections (CtlCobroReten). An invoice withholds RetencionIRPF percent of its taxable base
-- (tbFactura*BaseImponible, 015); the base and the withholding are spread over the invoice's
-- payments (collections) in proportion to their amounts, and each payment (collection) is listed
-- by its due date. Purchases say which kind of withholding (TipoRetencion, enum TipoRetencionIRPF)
-- and which invoice type they are; a supplier who is a representative (tbMaestroRepresentante's
-- IDProveedor) is marked EsRepresentante. Same conventions as 10_maestros.sql.
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IDTipoFactura" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "RetencionIRPF" double precision DEFAULT 0;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "TipoRetencion" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "RetencionIRPF" double precision DEFAULT 0;

CREATE OR REPLACE VIEW "vCtlCIEstadisticaRetencionPago" AS
    SELECT p."IDPago", c."IDFactura", c."NFactura", c."FechaFactura", c."IDProveedor", v."DescProveedor", v."CifProveedor",
           c."IDTipoFactura", EXISTS (SELECT 1 FROM "tbMaestroRepresentante" r WHERE r."IDProveedor" = c."IDProveedor") AS "EsRepresentante",
           c."TipoRetencion", c."RetencionIRPF", p."FechaVencimiento", p."ImpVencimientoA",
           b."BaseImponibleA" * p."ImpVencimientoA" / t."TotalA" AS "BaseImponibleA",
           b."BaseImponibleA" * c."RetencionIRPF" / 100 * p."ImpVencimientoA" / t."TotalA" AS "ImpRetencionA"
      FROM "tbPago" p
      JOIN "tbFacturaCompraCabecera" c ON c."IDFactura" = p."IDFactura"
      JOIN (SELECT "IDFactura", SUM("BaseImponibleA") AS "BaseImponibleA" FROM "tbFacturaCompraBaseImponible" GROUP BY "IDFactura") b
        ON b."IDFactura" = c."IDFactura"
      JOIN (SELECT "IDFactura", SUM("ImpVencimientoA") AS "TotalA" FROM "tbPago" GROUP BY "IDFactura") t
        ON t."IDFactura" = c."IDFactura" AND t."TotalA" <> 0
      LEFT JOIN "tbMaestroProveedor" v ON v."IDProveedor" = c."IDProveedor"
     WHERE COALESCE(c."RetencionIRPF", 0) <> 0;

CREATE OR REPLACE VIEW "vCtlCIEstadisticaRetencionCobro" AS
    SELECT o."IDCobro", c."IDFactura", c."NFactura", c."FechaFactura", c."IDCliente", l."DescCliente", l."CifCliente",
           c."RetencionIRPF", o."FechaVencimiento", o."ImpVencimientoA",
           b."BaseImponibleA" * o."ImpVencimientoA" / t."TotalA" AS "BaseImponibleA",
           b."BaseImponibleA" * c."RetencionIRPF" / 100 * o."ImpVencimientoA" / t."TotalA" AS "ImpRetencionA"
      FROM "tbCobro" o
      JOIN "tbFacturaVentaCabecera" c ON c."IDFactura" = o."IDFactura"
      JOIN (SELECT "IDFactura", SUM("BaseImponibleA") AS "BaseImponibleA" FROM "tbFacturaVentaBaseImponible" GROUP BY "IDFactura") b
        ON b."IDFactura" = c."IDFactura"
      JOIN (SELECT "IDFactura", SUM("ImpVencimientoA") AS "TotalA" FROM "tbCobro" GROUP BY "IDFactura") t
        ON t."IDFactura" = c."IDFactura" AND t."TotalA" <> 0
      LEFT JOIN "tbMaestroCliente" l ON l."IDCliente" = c."IDCliente"
     WHERE COALESCE(c."RetencionIRPF", 0) <> 0;
