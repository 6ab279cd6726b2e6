-- 104 InformeTesoreria: the yearly declarations of operations with third parties (347) and of
-- intra-community operations (349): their printed lists (reports 347CLI, 347PRV, 349CLI, 349PRO)
-- and their files (Negocio's GenerarFicheros). Read from the invoices and their tax bases
-- (51_015_CierreIva.sql makes the base tables, hence this file's 52_ prefix).

-- The years of the declared invoices (the 349 year list) and the declaration numbers of a year.
CREATE OR REPLACE VIEW "frmDeclaracionNVenta" AS
    SELECT f."IDFactura", f."AñoDeclaracionIVA", f."NDeclaracionIVA"
      FROM "tbFacturaVentaCabecera" f;
CREATE OR REPLACE VIEW "frmDeclaracionNCompra" AS
    SELECT f."IDFactura", f."AñoDeclaracionIVA", f."NDeclaracionIVA"
      FROM "tbFacturaCompraCabecera" f;
CREATE OR REPLACE VIEW "frmDeclaracion347349" AS
    SELECT DISTINCT d."AñoDeclaracionIVA" AS "Declaracion"
      FROM (SELECT "AñoDeclaracionIVA" FROM "tbFacturaVentaCabecera"
            UNION ALL SELECT "AñoDeclaracionIVA" FROM "tbFacturaCompraCabecera") d
     WHERE d."AñoDeclaracionIVA" IS NOT NULL;

-- 347: the yearly total (tax base, VAT and surcharge, in currency A) of each customer (key B, sales)
-- and supplier (key A, purchases), by the calendar year of the invoice.
CREATE OR REPLACE VIEW "vNegDeclaracion347" AS
    SELECT 'B'::varchar(1) AS "Clave", CAST(EXTRACT(YEAR FROM f."FechaFactura") AS integer) AS "Año",
           f."IDCliente" AS "IDTercero", c."CifCliente" AS "NIF", COALESCE(c."RazonSocial", c."DescCliente") AS "RazonSocial",
           c."IDPais", SUM(b."BaseImponibleA" + b."ImpIvaA" + b."ImpREA") AS "Importe"
      FROM "tbFacturaVentaCabecera" f
      JOIN "tbFacturaVentaBaseImponible" b ON b."IDFactura" = f."IDFactura"
      JOIN "tbMaestroCliente" c ON c."IDCliente" = f."IDCliente"
     GROUP BY EXTRACT(YEAR FROM f."FechaFactura"), f."IDCliente", c."CifCliente", c."RazonSocial", c."DescCliente", c."IDPais"
    UNION ALL
    SELECT 'A'::varchar(1), CAST(EXTRACT(YEAR FROM f."FechaFactura") AS integer),
           f."IDProveedor", p."CifProveedor", COALESCE(p."RazonSocial", p."DescProveedor"),
           p."IDPais", SUM(b."BaseImponibleA" + b."ImpIvaA" + b."ImpREA")
      FROM "tbFacturaCompraCabecera" f
      JOIN "tbFacturaCompraBaseImponible" b ON b."IDFactura" = f."IDFactura"
      JOIN "tbMaestroProveedor" p ON p."IDProveedor" = f."IDProveedor"
     GROUP BY EXTRACT(YEAR FROM f."FechaFactura"), f."IDProveedor", p."CifProveedor", p."RazonSocial", p."DescProveedor", p."IDPais";

-- 349: the tax base (currency A) of each declared invoice with a customer (key E, deliveries) or a
-- supplier (key A, acquisitions) of another member state of the EU.
CREATE OR REPLACE VIEW "vNegDeclaracion349" AS
    SELECT 'E'::varchar(1) AS "Clave", f."AñoDeclaracionIVA" AS "Año", f."NDeclaracionIVA", f."IDFactura",
           f."IDCliente" AS "IDTercero", c."CifCliente" AS "NIF", COALESCE(c."RazonSocial", c."DescCliente") AS "RazonSocial",
           c."IDPais", pa."CodigoISO", (SELECT SUM(b."BaseImponibleA") FROM "tbFacturaVentaBaseImponible" b WHERE b."IDFactura" = f."IDFactura") AS "Importe"
      FROM "tbFacturaVentaCabecera" f
      JOIN "tbMaestroCliente" c ON c."IDCliente" = f."IDCliente"
      JOIN "tbMaestroPais" pa ON pa."IDPais" = c."IDPais"
     WHERE pa."CEE" = true AND pa."Extranjero" = true
    UNION ALL
    SELECT 'A'::varchar(1), f."AñoDeclaracionIVA", f."NDeclaracionIVA", f."IDFactura",
           f."IDProveedor", p."CifProveedor", COALESCE(p."RazonSocial", p."DescProveedor"),
           p."IDPais", pa."CodigoISO", (SELECT SUM(b."BaseImponibleA") FROM "tbFacturaCompraBaseImponible" b WHERE b."IDFactura" = f."IDFactura")
      FROM "tbFacturaCompraCabecera" f
      JOIN "tbMaestroProveedor" p ON p."IDProveedor" = f."IDProveedor"
      JOIN "tbMaestroPais" pa ON pa."IDPais" = p."IDPais"
     WHERE pa."CEE" = true AND pa."Extranjero" = true;
