-- 151 IvaVenta: the self-billed sales invoices (CIIVAVentaAutoFactura): the sales invoices of a
-- customer that invoices itself on our behalf (its invoicing type TipoFacturacion is
-- enummcTipoFacturacion.mcAutoFacturacion = 1, 51_016), as the sales VAT book shows them
-- (vCtlCIIvaVenta, with the process that checked them, xNumericCheck, for its Seleccionado filter).
-- After 52_151_IvaVenta.sql.
CREATE OR REPLACE VIEW "vCtlCIIVAVentaAutofactura" AS
    SELECT v.*
      FROM "vCtlCIIvaVenta" v
      JOIN "tbMaestroCliente" l ON l."IDCliente" = v."IDCliente"
     WHERE COALESCE(l."TipoFacturacion", 0) = 1;

