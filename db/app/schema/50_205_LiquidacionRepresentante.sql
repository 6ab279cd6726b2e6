-- 205 LiquidacionRepresentante: the settlements of the agents' commissions (LiquidacionRepresentante,
-- 077, made by its Liquidacion) and the invoice lines' agents LiquidRepres lists
-- (tbFacturaVentaRepresentante, 22_business_documents) with their invoice, customer, article and what
-- is left to settle of the commission (ImpALiquidar).
CREATE TABLE "tbLiquidacionRepresentante" (
    "IDLiquidacion" integer NOT NULL PRIMARY KEY,
    "IDRepresentante" varchar(10),
    "FechaLiquidacion" timestamp,
    "ImporteLiquidacion" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE VIEW "VFrmLiquidacionRepresentante" AS
    SELECT r."MarcaRepresentante", r."IDLineaFactura", l."IDFactura", f."NFactura", f."FechaFactura", f."IDContador",
           f."Estado", f."IDCliente", c."DescCliente", l."IDArticulo", l."DescArticulo", l."Importe",
           r."IDRepresentante", rp."DescRepresentante", r."Porcentaje", r."Comision", r."EstadoComision",
           r."IDLiquidacion", r."ImporteLiquidado",
           COALESCE(r."Comision", 0) - COALESCE(r."ImporteLiquidado", 0) AS "ImpALiquidar",
           q."FechaLiquidacion"
      FROM "tbFacturaVentaRepresentante" r
      JOIN "tbFacturaVentaLinea" l ON l."IDLineaFactura" = r."IDLineaFactura"
      JOIN "tbFacturaVentaCabecera" f ON f."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = f."IDCliente"
      LEFT JOIN "tbMaestroRepresentante" rp ON rp."IDRepresentante" = r."IDRepresentante"
      LEFT JOIN "tbLiquidacionRepresentante" q ON q."IDLiquidacion" = r."IDLiquidacion";
