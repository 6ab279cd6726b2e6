-- 025 frmVincularDAAAlbaran (opened by 214's order receipt when the parameter BODEGAS is on): the
-- DAA a purchase delivery note came with (IDDAA, NDAA and the agency's reference code, written by
-- the dialog's Aceptar) and the suppliers' excise numbers, on their addresses (IDCAE, the SYNOLOR
-- 071's EMCSGeneral.GetTipoDAAPorSYNOLOR finds a received DAA's supplier by).
ALTER TABLE "tbAlbaranCompraCabecera" ADD COLUMN IF NOT EXISTS "IDDAA" uuid;
ALTER TABLE "tbAlbaranCompraCabecera" ADD COLUMN IF NOT EXISTS "NDAA" varchar(25);
ALTER TABLE "tbAlbaranCompraCabecera" ADD COLUMN IF NOT EXISTS "AadReferenceCode" varchar(50);
ALTER TABLE "tbProveedorDireccion" ADD COLUMN IF NOT EXISTS "IDCAE" varchar(25);

-- The notes with the DAA each is linked to (the dialog's grid): the supplier with the excise number
-- of its first address that has one and that address, the first invoice of the note's lines, and
-- the DAA's number, shipping date, document, consignor and the supplier of the consignor's excise
-- number (ID: the DAA, the filter of the dialog opened for one DAA).
CREATE OR REPLACE VIEW "vEMCSVincularDAAAlbaranCompra" AS
    SELECT a."IDAlbaran", a."NAlbaran", a."FechaAlbaran", a."SuAlbaran", a."SuFecha" AS "SuFechaAlbaran",
           a."IDProveedor" AS "IDProveedorALB", p."DescProveedor", pd."IDCAE" AS "SYNOLORProveedorALB",
           coalesce(pd."Direccion", p."Direccion") AS "Direccion", coalesce(pd."CodPostal", p."CodPostal") AS "CodPostal",
           coalesce(pd."Poblacion", p."Poblacion") AS "Poblacion", pa."DescPais",
           f."IDFactura", f."NFactura", f."FechaFactura", f."SuFactura", f."SuFechaFactura",
           a."IDDAA" AS "ID", a."IDDAA", a."NDAA", a."AadReferenceCode", d."FechaDespacho" AS "FechaExpedicion",
           d."IDTipoDocumento", d."NumeroDocumento", dp."IDProveedor" AS "IDProveedorDAA", pv."DescProveedor" AS "DescProveedorDAA",
           d."SYNOLORExpedidor" AS "SYNOLORProveedorDAA", d."Expedidor", d."DireccionExpedidor", d."CodPostalExpedidor",
           d."PoblacionExpedidor"
      FROM "tbAlbaranCompraCabecera" a
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = a."IDProveedor"
      LEFT JOIN LATERAL (SELECT x.* FROM "tbProveedorDireccion" x
                          WHERE x."IDProveedor" = a."IDProveedor" AND x."IDCAE" IS NOT NULL
                          ORDER BY x."IDDireccion" LIMIT 1) pd ON true
      LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = coalesce(pd."IDPais", p."IDPais")
      LEFT JOIN LATERAL (SELECT fc.* FROM "tbFacturaCompraCabecera" fc
                          WHERE EXISTS (SELECT 1 FROM "tbFacturaCompraLinea" fl
                                         WHERE fl."IDFactura" = fc."IDFactura" AND fl."IDAlbaran" = a."IDAlbaran")
                          ORDER BY fc."IDFactura" LIMIT 1) f ON true
      LEFT JOIN "tbDaaCabecera" d ON d."IDDaa" = a."IDDAA"
      LEFT JOIN LATERAL (SELECT x."IDProveedor" FROM "tbProveedorDireccion" x
                          WHERE x."IDCAE" = d."SYNOLORExpedidor" ORDER BY x."IDDireccion" LIMIT 1) dp ON true
      LEFT JOIN "tbMaestroProveedor" pv ON pv."IDProveedor" = dp."IDProveedor";

-- The notes still without a DAA whose supplier has an excise number (those that need one).
CREATE OR REPLACE VIEW "vEMCSAlbaranCompraSinDAA" AS
    SELECT v.* FROM "vEMCSVincularDAAAlbaranCompra" v
     WHERE v."IDDAA" IS NULL AND v."SYNOLORProveedorALB" IS NOT NULL;

-- The DAAs received (DaaRecepcion) that no purchase note holds yet, with the supplier whose address
-- holds the consignor's excise number.
CREATE OR REPLACE VIEW "vEMCSDAASinAlbaranCompra" AS
    SELECT d."IDDaa" AS "ID", d."NDaa", d."AadReferenceCode", d."FechaDespacho" AS "FechaExpedicion",
           d."IDTipoDocumento", d."NumeroDocumento", dp."IDProveedor" AS "IDProveedorDAA", pv."DescProveedor" AS "DescProveedorDAA",
           d."SYNOLORExpedidor" AS "SYNOLORProveedorDAA", d."Expedidor", d."DireccionExpedidor", d."CodPostalExpedidor",
           d."PoblacionExpedidor"
      FROM "tbDaaCabecera" d
      LEFT JOIN LATERAL (SELECT x."IDProveedor" FROM "tbProveedorDireccion" x
                          WHERE x."IDCAE" = d."SYNOLORExpedidor" ORDER BY x."IDDireccion" LIMIT 1) dp ON true
      LEFT JOIN "tbMaestroProveedor" pv ON pv."IDProveedor" = dp."IDProveedor"
     WHERE d."DaaRecepcion" AND NOT EXISTS (SELECT 1 FROM "tbAlbaranCompraCabecera" a WHERE a."IDDAA" = d."IDDaa");
