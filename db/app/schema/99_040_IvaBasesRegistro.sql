-- 040 frmIvas: the taxable bases of one invoice (CIIVACOMPRA's and CIIVACINVERSION's "Ivas" button,
-- the intra-community book's bases) with the VAT type's description, in the document's currency
-- and in currency A; the purchases' intra-community VAT (ImpIntrastat) at the type's IVAIntrastat.
CREATE OR REPLACE VIEW "vCtlCIIVACompraBasesImp" AS
    SELECT b."IDFactura", b."IDTipoIva", t."DescTipoIva", b."BaseImponible", b."BaseImponibleA", b."ImpIva", b."ImpIvaA",
           COALESCE(b."BaseImponible", 0) * COALESCE(t."IVAIntrastat", 0) / 100 AS "ImpIntrastat", b."ImpIntrastatA"
      FROM "tbFacturaCompraBaseImponible" b
      LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva";

CREATE OR REPLACE VIEW "vCtlCIIVAVentaBaseImp" AS
    SELECT b."IDFactura", b."IDTipoIva", t."DescTipoIva", b."BaseImponible", b."BaseImponibleA", b."ImpIva", b."ImpIvaA",
           CAST(0 AS double precision) AS "ImpIntrastat", CAST(0 AS double precision) AS "ImpIntrastatA"
      FROM "tbFacturaVentaBaseImponible" b
      LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva";
