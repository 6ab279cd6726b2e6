-- 040 IvaCompra: the purchase VAT book by invoice line (CIIVACompraLineas, CIIVACompraLineaIntracom:
-- vCtlCIIvaCompraLineas) and its reverse-charge lines (CIIVACompraInversion: vCtlCIIvaCompraInversion,
-- the lines whose VAT type charges VAT to oneself, IVASinRepercutir). Each line: its invoice's
-- number, date, supplier, counter, year, state and declaration; its account's use in the year's
-- chart (Compra, Venta, Gasto, Inversion: the screens' expense type filter); its VAT type; in
-- currency A its base (ImporteA), VAT (Factor), VAT charged to oneself (IVASinRepercutir), the
-- intra-community VAT (IVAIntrastat, for a supplier of a foreign EU country) and its total.
-- After 52_040_IvaCompra.sql.
CREATE OR REPLACE VIEW "vCtlCIIvaCompraLineas" AS
    SELECT l."IDLineaFactura", l."IDFactura", c."NFactura", c."SuFactura", c."FechaFactura", c."IDProveedor",
           v."DescProveedor", v."CifProveedor", c."NFacturaIVA", c."IDEjercicio", c."IDContador", c."Estado",
           c."NDeclaracionIVA", c."AñoDeclaracionIVA",
           COALESCE(p."CEE", false) AS "CEE", COALESCE(p."Extranjero", false) AS "Extranjero",
           l."IDArticulo", l."DescArticulo", l."IDCContable",
           COALESCE(pc."Compra", false) AS "Compra", COALESCE(pc."Venta", false) AS "Venta",
           COALESCE(pc."Gasto", false) AS "Gasto", COALESCE(pc."Inversion", false) AS "Inversion",
           l."IDTipoIva" AS "IDTipoIVA", COALESCE(t."Factor", 0) AS "Factor",
           COALESCE(l."ImporteA", 0) AS "BaseImponibleA",
           COALESCE(l."ImporteA", 0) * COALESCE(t."Factor", 0) / 100 AS "ImpIVAA",
           COALESCE(l."ImporteA", 0) * COALESCE(t."IVASinRepercutir", 0) / 100 AS "ImpISPA",
           CASE WHEN COALESCE(p."CEE", false) AND COALESCE(p."Extranjero", false)
                THEN COALESCE(l."ImporteA", 0) * COALESCE(t."IVAIntrastat", 0) / 100 ELSE 0 END AS "ImpIntrastatA",
           COALESCE(l."ImporteA", 0) * (1 + COALESCE(t."Factor", 0) / 100) AS "TotalA"
      FROM "tbFacturaCompraLinea" l
      JOIN "tbFacturaCompraCabecera" c ON c."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroProveedor" v ON v."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = v."IDPais"
      LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = l."IDTipoIva"
      LEFT JOIN "tbPlanContable" pc ON pc."IDEjercicio" = c."IDEjercicio" AND pc."IDCContable" = l."IDCContable";

CREATE OR REPLACE VIEW "vCtlCIIvaCompraInversion" AS
    SELECT * FROM "vCtlCIIvaCompraLineas" WHERE "ImpISPA" <> 0;

