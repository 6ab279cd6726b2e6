-- 036 ImpresionFacturasVenta: the sales invoices to print and to issue as electronic invoices
-- (MntoPrintFV): each invoice with its customer's electronic invoice permission
-- (FacturaElectronica), the address its files are mailed to (the invoice's, else the customer's),
-- the paths of its PDF and Facturae files, and Fichero, which files it has (the screen fills it).
CREATE OR REPLACE VIEW "frmMntoPrintFV" AS
SELECT f."IDFactura", f."NFactura", f."IDContador", f."FechaFactura", f."IDCliente",
       COALESCE(f."RazonSocial", c."RazonSocial", c."DescCliente") AS "RazonSocial", f."CifCliente",
       f."Estado", f."ImpTotal", COALESCE(f."NumeroCopias", c."NumeroCopias", 1) AS "NumeroCopias",
       COALESCE(c."FacturaElectronica", 0) AS "FacturaElectronica",
       COALESCE(f."Email", c."Email") AS "Email",
       f."DirecFacturaPDF", f."DirecCorreoPDF", f."DirecFacturaXML", 0 AS "Fichero"
  FROM "tbFacturaVentaCabecera" f
  LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = f."IDCliente";
