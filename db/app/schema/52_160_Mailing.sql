-- 160 Mailing (CIEtiquetasMailing): the mailing labels' addresses of customers, suppliers and
-- representatives. Each row holds the partner's own address (Cab columns) and one of its
-- addresses (Dir columns, with its use: Envio, Factura, Giro and the default of each); a partner
-- without addresses gives one row whose Dir columns are empty. ID numbers the rows (the screen's
-- key field).
CREATE OR REPLACE VIEW "vFrmCIEtiquetasMailing" AS
    SELECT (row_number() OVER (ORDER BY m."Codigo", m."Tipo", m."PoblacionDir"))::integer AS "ID", m.*
      FROM (
    SELECT 'Cliente'::varchar(25) AS "Tipo", c."IDCliente" AS "Codigo", c."DescCliente" AS "Descripcion", c."IDZona", c."IDMercado",
           c."RazonSocial" AS "RazonSocialCab", c."Direccion" AS "DireccionCab", c."CodPostal" AS "CodPostalCab",
           c."Poblacion" AS "PoblacionCab", c."Provincia" AS "ProvinciaCab", pc."DescPais" AS "DescPaisCab",
           d."RazonSocial" AS "RazonSocialDir", d."Direccion" AS "DireccionDir", d."CodPostal" AS "CodPostalDir",
           d."Poblacion" AS "PoblacionDir", d."Provincia" AS "ProvinciaDir", pd."DescPais" AS "DescPaisDir",
           d."Envio", d."Factura", d."Giro", d."PredeterminadaEnvio", d."PredeterminadaFactura", d."PredeterminadaGiro"
      FROM "tbMaestroCliente" c
      LEFT JOIN "tbClienteDireccion" d ON d."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroPais" pc ON pc."IDPais" = c."IDPais"
      LEFT JOIN "tbMaestroPais" pd ON pd."IDPais" = d."IDPais"
    UNION ALL
    SELECT 'Proveedor', p."IDProveedor", p."DescProveedor", p."IDZona", NULL,
           p."RazonSocial", p."Direccion", p."CodPostal", p."Poblacion", p."Provincia", pp."DescPais",
           NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL
      FROM "tbMaestroProveedor" p LEFT JOIN "tbMaestroPais" pp ON pp."IDPais" = p."IDPais"
    UNION ALL
    SELECT 'Representante', r."IDRepresentante", r."DescRepresentante", r."IDZona", NULL,
           r."DescRepresentante", r."Direccion", r."CodPostal", r."Poblacion", r."Provincia", pr."DescPais",
           NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL
      FROM "tbMaestroRepresentante" r LEFT JOIN "tbMaestroPais" pr ON pr."IDPais" = r."IDPais") m;
