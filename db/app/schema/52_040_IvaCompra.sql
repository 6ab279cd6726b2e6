-- 040 IvaCompra: the purchases VAT screen (CIIVACompra) reads one row per invoice (vCTLCIIVACompra:
-- its VAT in currency A, the VAT charged to oneself and the intra-community VAT summed from its
-- taxable bases) and one row per taxable base (vCTLCIIVACompraBasesImponibles), with what the
-- invoice says for the SII: sent or not (EnviarSII), its situation there, its special regime key
-- and invoice type key (code lists L3.2 and L2_RECI); CEE and Extranjero come from the supplier's
-- country. After 51_015 (tbFacturaCompraBaseImponible).
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IDFacturaRectificada" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IDFacturaImportacion" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "EnviarSII" boolean DEFAULT true;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "Situacion" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IDClaveRegimenEspecial" varchar(10);
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IDClaveTipoFactura" varchar(10);

CREATE OR REPLACE VIEW "vCTLCIIVACompra" AS
    SELECT c."IDFactura", c."NFactura", c."SuFactura", c."FechaFactura", c."IDProveedor", v."DescProveedor",
           v."CifProveedor", c."NFacturaIVA", c."IDEjercicio", c."IDContador", c."Estado", c."NDeclaracionIVA",
           c."AñoDeclaracionIVA", COALESCE(p."CEE", false) AS "CEE", COALESCE(p."Extranjero", false) AS "Extranjero",
           c."IDFacturaRectificada", c."IDFacturaImportacion", COALESCE(c."EnviarSII", true) AS "EnviarSII",
           c."Situacion", c."IDClaveRegimenEspecial", c."IDClaveTipoFactura",
           COALESCE(b."BaseImponibleA", 0) AS "BaseImponibleA", COALESCE(b."ImpIvaA", 0) AS "ImpIvaA",
           COALESCE(b."ImpREA", 0) AS "ImpREA", COALESCE(b."ImpSinRepercutirA", 0) AS "ImpSinRepercutirA",
           COALESCE(b."ImpIntrastatA", 0) AS "ImpIntrastatA", k."IdProcess"
      FROM "tbFacturaCompraCabecera" c
      LEFT JOIN "tbMaestroProveedor" v ON v."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = v."IDPais"
      LEFT JOIN (SELECT "IDFactura", SUM("BaseImponibleA") AS "BaseImponibleA", SUM("ImpIvaA") AS "ImpIvaA",
                        SUM("ImpREA") AS "ImpREA", SUM("ImpSinRepercutirA") AS "ImpSinRepercutirA",
                        SUM("ImpIntrastatA") AS "ImpIntrastatA"
                   FROM "tbFacturaCompraBaseImponible" GROUP BY "IDFactura") b ON b."IDFactura" = c."IDFactura"
      LEFT JOIN "xNumericCheck" k ON k."IdEnlace" = c."IDFactura";

CREATE OR REPLACE VIEW "vCTLCIIVACompraBasesImponibles" AS
    SELECT CAST(c."IDFactura" AS varchar) || '-' || bi."IDTipoIva" AS "IDBaseImponible",
           c."IDFactura", c."NFactura", c."SuFactura", c."FechaFactura", c."IDProveedor", v."DescProveedor",
           v."CifProveedor", c."NFacturaIVA", c."IDEjercicio", c."IDContador", c."Estado", c."NDeclaracionIVA",
           c."AñoDeclaracionIVA", COALESCE(p."CEE", false) AS "CEE", COALESCE(p."Extranjero", false) AS "Extranjero",
           c."IDFacturaRectificada", c."IDFacturaImportacion", COALESCE(c."EnviarSII", true) AS "EnviarSII",
           c."Situacion", c."IDClaveRegimenEspecial", c."IDClaveTipoFactura",
           bi."IDTipoIva" AS "IDTipoIVA", t."Tipo", t."TaxCode", bi."Factor",
           COALESCE(bi."BaseImponibleA", 0) AS "BaseImponibleA", COALESCE(bi."ImpIvaA", 0) AS "ImpIvaA",
           COALESCE(bi."ImpREA", 0) AS "ImpREA", COALESCE(bi."ImpSinRepercutirA", 0) AS "ImpSinRepercutirA",
           COALESCE(bi."ImpIntrastatA", 0) AS "ImpIntrastatA"
      FROM "tbFacturaCompraBaseImponible" bi
      JOIN "tbFacturaCompraCabecera" c ON c."IDFactura" = bi."IDFactura"
      LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = bi."IDTipoIva"
      LEFT JOIN "tbMaestroProveedor" v ON v."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = v."IDPais";
