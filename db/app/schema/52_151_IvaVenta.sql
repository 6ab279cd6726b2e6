-- 151 IvaVenta: the sales VAT screen (CIIVAVenta) reads one row per invoice (vCtlCIIvaVenta: its
-- VAT, equivalence and financial surcharges in currency A, summed from its taxable bases) and one
-- row per taxable base (vCTLCIIVAVentaBasesImponibles), with what the invoice says for the SII: sent
-- or not (EnviarSII), its situation there, its special regime key and invoice type key (code lists
-- L3.1 and L2_EMI of tbSIIListaCodigosLinea); CEE and Extranjero come from the customer's country.
-- After 51_015 (tbFacturaVentaBaseImponible).
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDFacturaRectificada" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "EnviarSII" boolean DEFAULT true;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "Situacion" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDClaveRegimenEspecial" varchar(10);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDClaveTipoFactura" varchar(10);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpRecFinanA" double precision DEFAULT 0;

CREATE OR REPLACE VIEW "vCtlCIIvaVenta" AS
    SELECT c."IDFactura", c."NFactura", c."FechaFactura", c."IDCliente", l."DescCliente", l."CifCliente",
           c."IDEjercicio", c."IDContador", c."Estado", c."NDeclaracionIVA", c."AñoDeclaracionIVA",
           COALESCE(p."CEE", false) AS "CEE", COALESCE(p."Extranjero", false) AS "Extranjero",
           c."IDFacturaRectificada", COALESCE(c."EnviarSII", true) AS "EnviarSII", c."Situacion",
           c."IDClaveRegimenEspecial", c."IDClaveTipoFactura",
           COALESCE(b."BaseImponibleA", 0) AS "BaseImponibleA", COALESCE(b."ImpIvaA", 0) AS "ImpIvaA",
           COALESCE(b."ImpREA", 0) AS "ImpREA", COALESCE(c."ImpRecFinanA", 0) AS "ImpRecFinanA", k."IdProcess"
      FROM "tbFacturaVentaCabecera" c
      LEFT JOIN "tbMaestroCliente" l ON l."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = l."IDPais"
      LEFT JOIN (SELECT "IDFactura", SUM("BaseImponibleA") AS "BaseImponibleA", SUM("ImpIvaA") AS "ImpIvaA",
                        SUM("ImpREA") AS "ImpREA"
                   FROM "tbFacturaVentaBaseImponible" GROUP BY "IDFactura") b ON b."IDFactura" = c."IDFactura"
      LEFT JOIN "xNumericCheck" k ON k."IdEnlace" = c."IDFactura";

CREATE OR REPLACE VIEW "vCTLCIIVAVentaBasesImponibles" AS
    SELECT CAST(c."IDFactura" AS varchar) || '-' || bi."IDTipoIva" AS "IDBaseImponible",
           c."IDFactura", c."NFactura", c."FechaFactura", c."IDCliente", l."DescCliente", l."CifCliente",
           c."IDEjercicio", c."IDContador", c."Estado", c."NDeclaracionIVA", c."AñoDeclaracionIVA",
           COALESCE(p."CEE", false) AS "CEE", COALESCE(p."Extranjero", false) AS "Extranjero",
           c."IDFacturaRectificada", COALESCE(c."EnviarSII", true) AS "EnviarSII", c."Situacion",
           c."IDClaveRegimenEspecial", c."IDClaveTipoFactura",
           bi."IDTipoIva" AS "IDTipoIVA", t."Tipo", t."TaxCode", bi."Factor",
           COALESCE(bi."BaseImponibleA", 0) AS "BaseImponibleA", COALESCE(bi."ImpIvaA", 0) AS "ImpIvaA",
           COALESCE(bi."ImpREA", 0) AS "ImpREA"
      FROM "tbFacturaVentaBaseImponible" bi
      JOIN "tbFacturaVentaCabecera" c ON c."IDFactura" = bi."IDFactura"
      LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = bi."IDTipoIva"
      LEFT JOIN "tbMaestroCliente" l ON l."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = l."IDPais";
