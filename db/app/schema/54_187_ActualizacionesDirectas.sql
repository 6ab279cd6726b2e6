-- 187 ActualizacionesDirectas: views over columns that later parts add (SuFactura, ImpTotal).

-- The DUA invoices a purchase invoice may be linked to (AsociarFacturaDUA's picker).
CREATE VIEW "advFacturaCompraDUA" AS
    SELECT f."IDFactura", f."NFactura", f."FechaFactura", f."IDProveedor", p."DescProveedor", f."SuFactura",
           f."Estado", f."FechaParaDeclaracion", f."NReferencia", f."ImpTotal"
      FROM "tbFacturaCompraCabecera" f
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = f."IDProveedor";

-- The tax bases of a purchase invoice (CIFichDUA's grid, saved as FacturaCompraBaseImponible).
CREATE VIEW "vFrmMntoFacturaCompraBasesImponibles" AS
    SELECT b."IDFactura", b."IDTipoIva", b."BaseImponible", b."BaseImponibleA", b."Factor", b."ImpIva",
           b."ImpIvaA", b."ImpRE", b."ImpREA", b."ImpSinRepercutirA", b."ImpIntrastatA"
      FROM "tbFacturaCompraBaseImponible" b;
