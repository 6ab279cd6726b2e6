-- 040 IvaCompra: the VAT differences query (CIIvaConsultaDiferencias), on the purchase invoices
-- (vCtlCIIvaCompraConsultaDiferencias) or the sales ones (vCtlCIIvaVentaConsultaDiferencias): each
-- invoice's date, the date it is declared for (FechaParaDeclaracion), its last due date (of its
-- payments, tbPago, or collections, tbCobro) and the days from each of the two to the declaration
-- date (none while the invoice has no declaration date or no dues).
CREATE OR REPLACE VIEW "vCtlCIIvaCompraConsultaDiferencias" AS
    SELECT c."IDFactura", c."NFactura", c."FechaFactura", c."FechaParaDeclaracion", v."FechaUltimoVto", c."Situacion",
           CAST(c."FechaParaDeclaracion" AS date) - CAST(c."FechaFactura" AS date) AS "DifConFechaFactura",
           CAST(c."FechaParaDeclaracion" AS date) - CAST(v."FechaUltimoVto" AS date) AS "DifConFechaUltimoVto"
      FROM "tbFacturaCompraCabecera" c
      LEFT JOIN (SELECT "IDFactura", MAX("FechaVencimiento") AS "FechaUltimoVto"
                   FROM "tbPago" GROUP BY "IDFactura") v ON v."IDFactura" = c."IDFactura";
CREATE OR REPLACE VIEW "vCtlCIIvaVentaConsultaDiferencias" AS
    SELECT c."IDFactura", c."NFactura", c."FechaFactura", c."FechaParaDeclaracion", v."FechaUltimoVto", c."Situacion",
           CAST(c."FechaParaDeclaracion" AS date) - CAST(c."FechaFactura" AS date) AS "DifConFechaFactura",
           CAST(c."FechaParaDeclaracion" AS date) - CAST(v."FechaUltimoVto" AS date) AS "DifConFechaUltimoVto"
      FROM "tbFacturaVentaCabecera" c
      LEFT JOIN (SELECT "IDFactura", MAX("FechaVencimiento") AS "FechaUltimoVto"
                   FROM "tbCobro" GROUP BY "IDFactura") v ON v."IDFactura" = c."IDFactura";
