-- 040 IvaCompra: the intra-community invoices (CIIvaCompraIntracom, CIIVACompraLineaIntracom through
-- FacturaCompraCabecera.ObtenerDatosDeclaracionCompraIntracom): those of a supplier (customer) whose
-- country is a foreign member of the EU, with the declaration they were given.
CREATE OR REPLACE VIEW "vNegIvaCompraIntracomunitaria" AS
    SELECT c."IDFactura", c."NFactura", c."FechaFactura", c."IDProveedor", c."NDeclaracionIVA", c."AñoDeclaracionIVA",
           COALESCE(p."CEE", false) AND COALESCE(p."Extranjero", false) AS "CEE"
      FROM "tbFacturaCompraCabecera" c
      LEFT JOIN "tbMaestroProveedor" v ON v."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = v."IDPais";
CREATE OR REPLACE VIEW "vNegIvaVentaIntracomunitaria" AS
    SELECT c."IDFactura", c."NFactura", c."FechaFactura", c."IDCliente", c."NDeclaracionIVA", c."AñoDeclaracionIVA",
           COALESCE(p."CEE", false) AND COALESCE(p."Extranjero", false) AS "CEE"
      FROM "tbFacturaVentaCabecera" c
      LEFT JOIN "tbMaestroCliente" l ON l."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = l."IDPais";
