-- 055 SII screens (after 52_040/52_151, which give the invoices EnviarSII, Situacion and the SII keys).
-- The sendings to the agency (tbSIIControlEnvio: one per message, with the files sent and received)
-- and their lines (tbSIIControlEnvioLinea: one per record sent, with the agency's answer for it; the
-- record is an issued invoice, a received one, an investment good, an intra-community operation, a
-- collection, a payment or a customer's cash collections of a year, with its issuer, number and date as
-- sent; their details name the program's elements a line stands for); the successor entities; what the
-- invoices' SII data screen (frmModificarDatosSII) keeps of each invoice; and the views the screens read:
-- the records to send (with their last sending) and the sendings of each kind of record.
CREATE TABLE IF NOT EXISTS "tbSIIControlEnvio" (
    "IDSIIControlEnvio" uuid NOT NULL PRIMARY KEY,
    "FechaEnvio" timestamp,
    "TipoOperacion" integer,
    "FicheroEnviado" varchar(500),
    "FicheroRecibido" varchar(500),
    "EstadoEnvio" integer,
    "CSV" varchar(100),
    "DescripcionError" varchar(4000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbSIIControlEnvioLinea" (
    "IDSIIControlEnvioLinea" uuid NOT NULL PRIMARY KEY,
    "IDSIIControlEnvio" uuid REFERENCES "tbSIIControlEnvio" ("IDSIIControlEnvio"),
    "IDFacturaVenta" integer,
    "IDFacturaCompra" integer,
    "IDFacturaInversion" integer,
    "IDFacturaIntracomunitaria" integer,
    "IDCobro" integer,
    "IDPago" integer,
    "IDFacturaCobro" integer,
    "IDFacturaPago" integer,
    "IDCobrosMetalico" varchar(100),
    "IDOpSeguro" integer,
    "IDElemento" varchar(100),
    "NFactura" varchar(60),
    "IDEmisor" varchar(25),
    "NombreRazon" varchar(120),
    "NumSerieFacturaEmisor" varchar(60),
    "FechaFacturaExpedicionEmisor" varchar(30),
    "Ejercicio" integer,
    "Periodo" varchar(2),
    "TipoOperacion" integer,
    "EstadoEnvio" integer,
    "EstadoRegistro" integer,
    "CodigoError" varchar(20),
    "DescripcionError" varchar(4000),
    "CSV" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbSIIControlEnvioLineaDetalle" (
    "IDSIIControlEnvioLineaDetalle" uuid NOT NULL PRIMARY KEY,
    "IDSIIControlEnvioLinea" uuid REFERENCES "tbSIIControlEnvioLinea" ("IDSIIControlEnvioLinea"),
    "IDElemento" varchar(100),
    "IDCobro" integer,
    "IDPago" integer,
    "CodigoError" varchar(20),
    "DescripcionError" varchar(4000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbSIIEntidadSucedida" (
    "NifEntidad" varchar(25) NOT NULL PRIMARY KEY,
    "NombreEntidad" varchar(120),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- What the invoices' SII data screen keeps of an invoice (the rest it shows, EnviarSII, the keys,
-- the document type and the declaration dates, the invoices have already).
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "Sustitutiva" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "Cupon" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "EmitidaPorTerceros" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "EmitidaPorTercerosDN" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "DevolucionIvaViajeros" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "CensadoAEAT" boolean DEFAULT true;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "NifEntidad" varchar(25);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "FechaRegContable" timestamp;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "Sustitutiva" boolean DEFAULT false;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "Cupon" boolean DEFAULT false;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "EmitidaPorTerceros" boolean DEFAULT false;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "EmitidaPorTercerosDN" boolean DEFAULT false;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "CensadoAEAT" boolean DEFAULT true;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "NifEntidad" varchar(25);
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "FechaRegContable" timestamp;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "FechaOperacion" timestamp;

-- The code lists as the SII queries screen (CIConsultasSII) reads them: the list (ID_LISTA) and the
-- value each line stands for (ID).
CREATE OR REPLACE VIEW "vSIICIListaCodigosLinea" AS
    SELECT l."IDLista" AS "ID_LISTA", l."SIIValorEnum" AS "ID", l."IDLista", l."IDCodigo", l."DescCodigo",
           l."SIIValorEnum"
    FROM "tbSIIListaCodigosLinea" l;

-- Each sending line with its sending, for every kind of record (the record's id in IDFactura), with the
-- invoice's number, date and party the screens filter by. A record not sent yet is pending its Alta
-- (TipoOperacion 0) in the views of the records below.
CREATE OR REPLACE VIEW "vSIIControlEnvioLineas" AS
    SELECT l."IDSIIControlEnvioLinea", l."IDSIIControlEnvio",
           COALESCE(l."IDFacturaVenta", l."IDFacturaCompra", l."IDFacturaInversion", l."IDFacturaIntracomunitaria",
                    l."IDFacturaCobro", l."IDFacturaPago") AS "IDFactura",
           l."IDFacturaVenta", l."IDFacturaCompra", l."IDFacturaInversion", l."IDFacturaIntracomunitaria",
           l."IDFacturaCobro", l."IDFacturaPago", l."IDCobro", l."IDPago", l."IDCobrosMetalico", COALESCE(l."NFactura", fv."NFactura", fc."NFactura") AS "NFactura",
           COALESCE(fv."FechaFactura", fc."SuFechaFactura", fc."FechaFactura") AS "FechaExpedicionFacturaEmisor",
           COALESCE(fv."RazonSocial", cl."RazonSocial", pr."RazonSocial", cm."RazonSocial") AS "RazonSocial",
           l."Ejercicio", l."Periodo",
           l."TipoOperacion", COALESCE(l."EstadoEnvio", e."EstadoEnvio") AS "EstadoEnvio", l."EstadoRegistro",
           l."CodigoError", COALESCE(l."DescripcionError", e."DescripcionError") AS "DescripcionError",
           COALESCE(l."CSV", e."CSV") AS "CSV", e."FechaEnvio", e."FicheroEnviado", e."FicheroRecibido",
           l."FechaCreacionAudi"
    FROM "tbSIIControlEnvioLinea" l
    JOIN "tbSIIControlEnvio" e ON e."IDSIIControlEnvio" = l."IDSIIControlEnvio"
    LEFT JOIN "tbFacturaVentaCabecera" fv ON fv."IDFactura" = COALESCE(l."IDFacturaVenta", l."IDFacturaCobro")
    LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = fv."IDCliente"
    LEFT JOIN "tbFacturaCompraCabecera" fc ON fc."IDFactura" = COALESCE(l."IDFacturaCompra", l."IDFacturaInversion", l."IDFacturaIntracomunitaria", l."IDFacturaPago")
    LEFT JOIN "tbMaestroProveedor" pr ON pr."IDProveedor" = fc."IDProveedor"
    LEFT JOIN "tbMaestroCliente" cm ON cm."IDCliente" = split_part(l."IDCobrosMetalico", '-', 1);

CREATE OR REPLACE VIEW "vSIIFECIExpertis" AS
    SELECT v.*, v."IDFacturaVenta"::varchar AS "ID" FROM "vSIIControlEnvioLineas" v WHERE v."IDFacturaVenta" IS NOT NULL;
CREATE OR REPLACE VIEW "vSIIFRCIExpertis" AS
    SELECT v.*, v."IDFacturaCompra"::varchar AS "ID" FROM "vSIIControlEnvioLineas" v WHERE v."IDFacturaCompra" IS NOT NULL;
CREATE OR REPLACE VIEW "vSIIFBICIExpertis" AS
    SELECT v.*, v."IDFacturaInversion"::varchar AS "ID" FROM "vSIIControlEnvioLineas" v WHERE v."IDFacturaInversion" IS NOT NULL;
CREATE OR REPLACE VIEW "vSIIFIntraCIExpertis" AS
    SELECT v.*, v."IDFacturaIntracomunitaria"::varchar AS "ID" FROM "vSIIControlEnvioLineas" v WHERE v."IDFacturaIntracomunitaria" IS NOT NULL;
-- A sending line of collections stands for an invoice (IDFacturaCobro); its details name the collections
-- (IDVencimiento: the collection, as CICobrosEmitidos filters the states of one).
CREATE OR REPLACE VIEW "vSIICobrosCIExpertis" AS
    SELECT v."IDSIIControlEnvioLinea", v."IDSIIControlEnvio", v."IDFactura", COALESCE(d."IDCobro", v."IDCobro") AS "IDCobro",
           COALESCE(d."IDCobro", v."IDCobro")::varchar AS "ID", v."NFactura", v."FechaExpedicionFacturaEmisor", v."RazonSocial",
           v."Ejercicio", v."Periodo", v."TipoOperacion", v."EstadoEnvio", v."EstadoRegistro", v."CodigoError",
           v."DescripcionError", v."CSV", v."FechaEnvio", v."FicheroEnviado", v."FicheroRecibido", v."FechaCreacionAudi",
           COALESCE(d."IDCobro", v."IDCobro") AS "IDVencimiento"
    FROM "vSIIControlEnvioLineas" v
    LEFT JOIN "tbSIIControlEnvioLineaDetalle" d ON d."IDSIIControlEnvioLinea" = v."IDSIIControlEnvioLinea"
    WHERE v."IDFacturaCobro" IS NOT NULL OR v."IDCobro" IS NOT NULL;
CREATE OR REPLACE VIEW "vSIICMetalicoCIExpertis" AS
    SELECT v.*, v."IDCobrosMetalico" AS "ID" FROM "vSIIControlEnvioLineas" v WHERE v."IDCobrosMetalico" IS NOT NULL;

-- Issued invoices to send, with their customer and the last sending of each (TipoOperacionFra,
-- SituacionFra and EstadoRegistro of that sending). Situacion (enumSIISituacion) is Erroneo once the
-- agency refused the last sending (EstadoRegistro Incorrecto), else what the invoice says (Valido
-- by default). A customer's cash collections of a year are Enviadas once the agency accepted them.
CREATE OR REPLACE VIEW "vSIIFacturasEmitidasConsultaSII" AS
    SELECT c."IDFactura", c."IDFactura"::varchar AS "ID", c."NFactura", c."FechaFactura",
           c."FechaFactura" AS "FechaExpedicionFacturaEmisor",
           CAST(EXTRACT(YEAR FROM c."FechaFactura") AS integer) AS "Ejercicio",
           lpad(CAST(EXTRACT(MONTH FROM c."FechaFactura") AS varchar), 2, '0') AS "Periodo",
           c."IDCliente", COALESCE(c."RazonSocial", cl."RazonSocial", cl."DescCliente") AS "RazonSocial",
           COALESCE(c."CifCliente", cl."CifCliente") AS "CifCliente", COALESCE(c."EnviarSII", true) AS "EnviarSII",
           CASE WHEN u."EstadoRegistro" = 2 THEN 0 ELSE COALESCE(c."Situacion", 1) END AS "Situacion", c."ImpTotal", COALESCE(u."TipoOperacion", 0) AS "TipoOperacion", u."TipoOperacion" AS "TipoOperacionFra",
           u."EstadoRegistro", u."EstadoRegistro" AS "SituacionFra", u."EstadoEnvio", u."FechaEnvio"
    FROM "tbFacturaVentaCabecera" c
    LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
    LEFT JOIN LATERAL (SELECT x."TipoOperacion", x."EstadoRegistro", x."EstadoEnvio", x."FechaEnvio"
                       FROM "vSIIControlEnvioLineas" x WHERE x."IDFacturaVenta" = c."IDFactura"
                       ORDER BY x."FechaEnvio" DESC NULLS LAST LIMIT 1) u ON true;

-- Received invoices of investment goods to send, with their supplier and their last sending.
CREATE OR REPLACE VIEW "vSIICIBienesInversion" AS
    SELECT c."IDFactura", c."IDFactura"::varchar AS "ID", c."NFactura", c."SuFactura", c."FechaFactura",
           COALESCE(c."SuFechaFactura", c."FechaFactura") AS "FechaExpedicionFacturaEmisor",
           CAST(EXTRACT(YEAR FROM c."FechaFactura") AS integer) AS "Ejercicio", '0A'::varchar AS "Periodo",
           c."IDProveedor", COALESCE(p."RazonSocial", p."DescProveedor") AS "RazonSocial",
           COALESCE(c."CifProveedor", p."CifProveedor") AS "CifProveedor", COALESCE(c."EnviarSII", true) AS "EnviarSII",
           CASE WHEN u."EstadoRegistro" = 2 THEN 0 ELSE COALESCE(c."Situacion", 1) END AS "Situacion", c."ImpTotal", COALESCE(u."TipoOperacion", 0) AS "TipoOperacion", u."TipoOperacion" AS "TipoOperacionFra",
           u."EstadoRegistro", u."EstadoRegistro" AS "SituacionFra", u."EstadoEnvio", u."FechaEnvio"
    FROM "tbFacturaCompraCabecera" c
    LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
    LEFT JOIN LATERAL (SELECT x."TipoOperacion", x."EstadoRegistro", x."EstadoEnvio", x."FechaEnvio"
                       FROM "vSIIControlEnvioLineas" x WHERE x."IDFacturaInversion" = c."IDFactura"
                       ORDER BY x."FechaEnvio" DESC NULLS LAST LIMIT 1) u ON true;

-- Collections of issued invoices to send (cash basis), with the invoice, the customer and their last sending.
CREATE OR REPLACE VIEW "vSIICICobrosEmitidas" AS
    SELECT co."IDCobro", co."IDCobro"::varchar AS "ID", co."IDFactura", co."NFactura", co."IDCliente",
           COALESCE(f."RazonSocial", cl."RazonSocial", cl."DescCliente") AS "RazonSocial",
           f."FechaFactura" AS "FechaExpedicionFacturaEmisor", co."FechaVencimiento", co."FechaCobro",
           co."ImpVencimiento", CAST(EXTRACT(YEAR FROM COALESCE(co."FechaCobro", co."FechaVencimiento")) AS integer) AS "Ejercicio",
           lpad(CAST(EXTRACT(MONTH FROM COALESCE(co."FechaCobro", co."FechaVencimiento")) AS varchar), 2, '0') AS "Periodo",
           CASE WHEN u."EstadoRegistro" = 2 THEN 0 ELSE COALESCE(f."Situacion", 1) END AS "Situacion", COALESCE(u."TipoOperacion", 0) AS "TipoOperacion", u."TipoOperacion" AS "TipoOperacionFra",
           u."EstadoRegistro", u."EstadoRegistro" AS "SituacionFra", u."EstadoEnvio", u."FechaEnvio"
    FROM "tbCobro" co
    JOIN "tbFacturaVentaCabecera" f ON f."IDFactura" = co."IDFactura"
    LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = co."IDCliente"
    LEFT JOIN LATERAL (SELECT x."TipoOperacion", x."EstadoRegistro", x."EstadoEnvio", x."FechaEnvio"
                       FROM "vSIICobrosCIExpertis" x WHERE x."IDCobro" = co."IDCobro"
                       ORDER BY x."FechaEnvio" DESC NULLS LAST LIMIT 1) u ON true;

-- A customer's collections of a year (cash collections are declared once a year per customer): the
-- record (ID = customer-year), the customer's identification, the amount and its last sending.
CREATE OR REPLACE VIEW "vSIICICobrosMetalico" AS
    SELECT g."IDCliente" || '-' || g."Ejercicio" AS "ID", g."IDCliente", g."Ejercicio", '0A'::varchar AS "Periodo",
           COALESCE(cl."RazonSocial", cl."DescCliente") AS "RazonSocial",
           cl."CifCliente" AS "ContraparteClaveIdentificacion", cl."TipoDocIdentidad" AS "ContraparteIDTipo",
           g."ImporteTotal", COALESCE(u."TipoOperacion", 0) AS "TipoOperacion", u."EstadoRegistro",
           CASE WHEN u."EstadoRegistro" = 0 THEN 1 ELSE 0 END AS "Situacion",
           u."EstadoEnvio", u."FechaEnvio"
    FROM (SELECT co."IDCliente", CAST(EXTRACT(YEAR FROM co."FechaCobro") AS integer) AS "Ejercicio",
                 SUM(co."ImpVencimiento") AS "ImporteTotal"
          FROM "tbCobro" co WHERE co."FechaCobro" IS NOT NULL AND co."IDCliente" IS NOT NULL
          GROUP BY co."IDCliente", CAST(EXTRACT(YEAR FROM co."FechaCobro") AS integer)) g
    LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = g."IDCliente"
    LEFT JOIN LATERAL (SELECT x."TipoOperacion", x."EstadoRegistro", x."EstadoEnvio", x."FechaEnvio"
                       FROM "vSIIControlEnvioLineas" x WHERE x."IDCobrosMetalico" = g."IDCliente" || '-' || g."Ejercicio"
                       ORDER BY x."FechaEnvio" DESC NULLS LAST LIMIT 1) u ON true;
CREATE OR REPLACE VIEW "vSIIFacturasEmitidasCobrosMetalicoConsultaExpertis" AS
    SELECT v.*, v."ID" AS "IDFactura" FROM "vSIICICobrosMetalico" v;

-- The invoices' SII data as frmModificarDatosSII shows and changes them.
CREATE OR REPLACE VIEW "vSIICIFacturasVenta" AS
    SELECT c."IDFactura", c."NFactura", c."FechaFactura", c."FechaFactura" AS "FechaExpedicionFacturaEmisor",
           c."IDCliente", COALESCE(c."RazonSocial", cl."RazonSocial", cl."DescCliente") AS "RazonSocial",
           COALESCE(c."CifCliente", cl."CifCliente") AS "CIFCliente", c."TipoDocIdentidad",
           COALESCE(c."EnviarSII", true) AS "EnviarSII", c."Situacion", c."IDClaveRegimenEspecial", c."IDClaveTipoFactura",
           c."IDFacturaRectificada", c."FechaDeclaracionManual", c."FechaOperacion", c."FechaParaDeclaracion",
           c."FechaRegContable", c."Sustitutiva", c."Cupon", c."EmitidaPorTerceros", c."EmitidaPorTercerosDN",
           c."DevolucionIvaViajeros", c."CensadoAEAT", c."NifEntidad", c."ImpTotal"
    FROM "tbFacturaVentaCabecera" c
    LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";
CREATE OR REPLACE VIEW "vSIICIFacturasCompra" AS
    SELECT c."IDFactura", c."NFactura", c."SuFactura", c."FechaFactura",
           COALESCE(c."SuFechaFactura", c."FechaFactura") AS "FechaExpedicionFacturaEmisor",
           c."IDProveedor", COALESCE(p."RazonSocial", p."DescProveedor") AS "RazonSocial",
           COALESCE(c."CifProveedor", p."CifProveedor") AS "CIFProveedor", c."TipoDocIdentidad",
           COALESCE(c."EnviarSII", true) AS "EnviarSII", c."Situacion", c."IDClaveRegimenEspecial", c."IDClaveTipoFactura",
           c."IDFacturaRectificada", c."FechaDeclaracionManual", c."FechaOperacion", c."FechaParaDeclaracion",
           c."FechaRegContable", c."Sustitutiva", c."Cupon", c."EmitidaPorTerceros", c."EmitidaPorTercerosDN",
           c."CensadoAEAT", c."NifEntidad", c."ImpTotal"
    FROM "tbFacturaCompraCabecera" c
    LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor";

-- The header of the messages sent (the company's data: the declarant), for a register (A0) and for a
-- change (A1) of the records held; version 1.1 of the contract (IDVersionSii 0).
CREATE OR REPLACE VIEW "vSIICabeceraAltas" AS
    SELECT d."CIF" AS "NIFDeclarante", NULL::varchar AS "NIFRepresentante", d."RazonSocial" AS "NombreRazon",
           0 AS "IDVersionSii", 0 AS "TipoComunicacion"
    FROM "tbDatosEmpresa" d;
CREATE OR REPLACE VIEW "vSIICabeceraModificaciones" AS
    SELECT d."CIF" AS "NIFDeclarante", NULL::varchar AS "NIFRepresentante", d."RazonSocial" AS "NombreRazon",
           0 AS "IDVersionSii", 1 AS "TipoComunicacion"
    FROM "tbDatosEmpresa" d;

-- The investment goods to declare (record ID = the received invoice's id, as the screen's grid): the
-- invoice's issuer (the supplier: its NIF, country and name), its number and date, the good (the first
-- line's description) and the yearly period of the record.
CREATE OR REPLACE VIEW "vSIIFBI" AS
    SELECT c."IDFactura"::varchar AS "ID", c."IDFactura", c."NFactura", c."IDProveedor",
           upper(COALESCE(c."SuFactura", c."NFactura")) AS "NumSerieFacturaEmisor",
           to_char(COALESCE(c."SuFechaFactura", c."FechaFactura"), 'DD-MM-YYYY') AS "FechaExpedicionFacturaEmisor",
           to_char(COALESCE(c."SuFechaFactura", c."FechaFactura"), 'DD-MM-YYYY') AS "FechaFacturaExpedicionEmisor",
           COALESCE(c."CifProveedor", p."CifProveedor") AS "ContraparteNIF",
           COALESCE(c."CifProveedor", p."CifProveedor") AS "ContraparteDocumentoID",
           pa."CodigoISO" AS "ContraparteCodigoISO", NULL::varchar AS "ContraparteClaveIdentificacion",
           COALESCE(c."CensadoAEAT", true) AS "CensadoAEAT",
           COALESCE(p."RazonSocial", p."DescProveedor") AS "ContraparteNombreRazon",
           COALESCE(p."RazonSocial", p."DescProveedor") AS "NombreRazon",
           CAST(EXTRACT(YEAR FROM c."FechaFactura") AS integer) AS "Ejercicio", '0A'::varchar AS "Periodo",
           COALESCE((SELECT l."DescArticulo" FROM "tbFacturaCompraLinea" l WHERE l."IDFactura" = c."IDFactura"
                     ORDER BY l."IDLineaFactura" LIMIT 1), c."NFactura") AS "IdentificacionBien",
           to_char(c."FechaFactura", 'DD-MM-YYYY') AS "FechaInicioUtilizacion", 100 AS "ProrrataAnualDefinitiva",
           NULL::numeric AS "RegularizacionAnualDeduccion", NULL::varchar AS "IdentificacionEntrega",
           NULL::numeric AS "RegDeduccionEfectuada"
    FROM "tbFacturaCompraCabecera" c
    LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
    LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = COALESCE(c."IDPais", p."IDPais");

-- A customer's cash collections of a year to declare (record ID = customer-year, as the screen's grid):
-- the counterpart (its NIF, country and name), the year, the yearly period and the amount.
CREATE OR REPLACE VIEW "vSIICMetalico" AS
    SELECT v."ID", v."IDCliente", v."Ejercicio", v."Periodo", v."ImporteTotal",
           cl."CifCliente" AS "ContraparteNIF", cl."CifCliente" AS "ContraparteDocumentoID",
           NULL::varchar AS "ContraparteNIFRepresentante", pa."CodigoISO" AS "ContraparteCodigoISO",
           NULL::varchar AS "ContraparteClaveIdentificacion", true AS "CensadoAEAT",
           v."RazonSocial" AS "ContraparteNombreRazon", v."RazonSocial" AS "NombreRazon"
    FROM "vSIICICobrosMetalico" v
    LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = v."IDCliente"
    LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = cl."IDPais";

-- The header of the collections' and payments' messages (the declarant, as the other headers).
CREATE OR REPLACE VIEW "vSIIDatosGeneralesCabecera" AS
    SELECT * FROM "vSIICabeceraAltas";

-- The collections of issued invoices to declare (cash basis): the invoice as issued by the company (its
-- NIF, the invoice's number and date) and each collection's date, amount and means (transfer by default,
-- or the customer's bank account).
CREATE OR REPLACE VIEW "vSIICobros" AS
    SELECT co."IDCobro", co."IDFactura", f."NFactura", upper(d."CIF") AS "IDEmisorFactura",
           upper(f."NFactura") AS "NumSerieFacturaEmisor",
           to_char(f."FechaFactura", 'DD-MM-YYYY') AS "FechaExpedicionFacturaEmisor",
           to_char(COALESCE(co."FechaCobro", co."FechaVencimiento"), 'DD-MM-YYYY') AS "Fecha",
           co."ImpVencimiento" AS "Importe", '01'::varchar AS "Medio",
           COALESCE(co."IDClienteBanco"::varchar, f."CifCliente") AS "Cuenta_O_Medio"
    FROM "tbCobro" co
    JOIN "tbFacturaVentaCabecera" f ON f."IDFactura" = co."IDFactura"
    CROSS JOIN (SELECT "CIF" FROM "tbDatosEmpresa" ORDER BY "ID" LIMIT 1) d;

-- The header of the queries to the agency (the declarant, as the other headers).
CREATE OR REPLACE VIEW "vSIICabeceraConsultaSII" AS
    SELECT * FROM "vSIICabeceraAltas";

-- The sending of issued (FE) and received (FR) invoices (084 SII_SuministroFacturasEmitidas /
-- SII_SuministroFacturasRecibidas). The part of the invoice for the SII: the period it is declared in
-- (its declaration date, else its date), whether it is posted and declared, and its party's document type.
CREATE OR REPLACE VIEW "vSIIFEIdentificacion" AS
    SELECT c."IDFactura",
           CAST(EXTRACT(YEAR FROM COALESCE(c."FechaParaDeclaracion", c."FechaFactura")) AS integer) AS "Ejercicio",
           lpad(CAST(EXTRACT(MONTH FROM COALESCE(c."FechaParaDeclaracion", c."FechaFactura")) AS varchar), 2, '0') AS "Periodo",
           CASE WHEN c."NAsiento" IS NULL THEN 0 ELSE 1 END AS "Contabilizado",
           CASE WHEN c."NDeclaracionIVA" IS NULL THEN 0 ELSE 1 END AS "Declarada",
           cl."TipoDocIdentidad" AS "TipoDocIdentidadCliente"
    FROM "tbFacturaVentaCabecera" c
    LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";
CREATE OR REPLACE VIEW "vSIIFRIdentificacion" AS
    SELECT c."IDFactura",
           CAST(EXTRACT(YEAR FROM COALESCE(c."FechaParaDeclaracion", c."FechaFactura")) AS integer) AS "Ejercicio",
           lpad(CAST(EXTRACT(MONTH FROM COALESCE(c."FechaParaDeclaracion", c."FechaFactura")) AS varchar), 2, '0') AS "Periodo",
           CASE WHEN c."NAsiento" IS NULL THEN 0 ELSE 1 END AS "Contabilizado",
           CASE WHEN c."NDeclaracionIVA" IS NULL THEN 0 ELSE 1 END AS "Declarada",
           p."TipoDocIdentidad" AS "TipoDocIdentidadProveedor", c."IDFacturaDUA" AS "IDFacturaAduana"
    FROM "tbFacturaCompraCabecera" c
    LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor";

-- An issued invoice's bases by VAT type, split into goods and services: the services' part of a base is the
-- amount of its lines of items whose type is a service (tbMaestroTipoArticulo.Servicio), the rest is goods.
CREATE OR REPLACE VIEW "vSIIFEBases" AS
    WITH s AS (SELECT l."IDFactura", l."IDTipoIva", SUM(l."ImporteA") AS "BaseImponible", SUM(l."ImpIva") AS "ImpIva"
               FROM "tbFacturaVentaLinea" l
               JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
               JOIN "tbMaestroTipoArticulo" ta ON ta."IDTipo" = a."IDTipo"
               WHERE ta."Servicio" GROUP BY l."IDFactura", l."IDTipoIva")
    SELECT b."IDFactura", b."IDTipoIva", false AS "Servicios", b."BaseImponible" - COALESCE(s."BaseImponible", 0) AS "BaseImponible",
           b."ImpIva" - COALESCE(s."ImpIva", 0) AS "ImpIva", b."ImpRE"
    FROM "tbFacturaVentaBaseImponible" b
    LEFT JOIN s ON s."IDFactura" = b."IDFactura" AND s."IDTipoIva" = b."IDTipoIva"
    WHERE b."BaseImponible" <> COALESCE(s."BaseImponible", 0)
    UNION ALL
    SELECT s."IDFactura", s."IDTipoIva", true, s."BaseImponible", s."ImpIva", 0 FROM s;

-- The issued invoices to declare: the company as issuer, the invoice's number and date, its customer as
-- counterpart (identified by the document type of the invoice or the customer), its keys (type F1 and general
-- regime 01 where the invoice has none), subject and not exempt (S1) or exempt where a base's VAT type has an
-- exemption cause, goods and services (by its bases), the invoice it corrects.
CREATE OR REPLACE VIEW "vSIIFE" AS
    SELECT c."IDFactura", c."NFactura", i."Ejercicio", i."Periodo", i."Contabilizado",
           upper(d."CIF") AS "IDEmisorFactura", upper(c."NFactura") AS "NumSerieFacturaEmisor",
           NULL::varchar AS "NumSerieFacturaEmisorResuFin",
           to_char(c."FechaFactura", 'DD-MM-YYYY') AS "FechaExpedicionFacturaEmisor",
           COALESCE(c."DevolucionIvaViajeros", false) AS "DevolucionIvaViajeros",
           COALESCE(c."IDClaveTipoFactura", 'F1') AS "TipoFactura",
           CASE WHEN c."IDFacturaRectificada" IS NOT NULL THEN 'I' END AS "TipoFacturaRectificativa",
           upper(r."NFactura") AS "IDFacturaRectFENS", to_char(r."FechaFactura", 'DD-MM-YYYY') AS "IDFacturaRectFEFE",
           NULL::numeric AS "BaseRectificada", NULL::numeric AS "CuotaRectificada", NULL::numeric AS "CuotaRecargoRectificado",
           to_char(c."FechaOperacion", 'DD-MM-YYYY') AS "FechaOperacion", c."ImpTotal" AS "ImporteTotal",
           COALESCE(c."IDClaveRegimenEspecial", '01') AS "ClaveREoT", NULL::varchar AS "ClaveREoT1", NULL::varchar AS "ClaveREoT2",
           NULL::varchar AS "NumRegistroAcuerdoFacturacion", NULL::numeric AS "BaseImponibleACoste",
           'Factura ' || c."NFactura" AS "DescripcionOperacion", NULL::numeric AS "ImporteTransmisionSujetoAIVA",
           NULL::varchar AS "EmitidaPorTerceros", NULL::varchar AS "EmitidaPorTercerosDN", NULL::varchar AS "VariosDestinatarios",
           NULL::varchar AS "Cupon", c."NifEntidad",
           COALESCE(c."RazonSocial", cl."RazonSocial", cl."DescCliente") AS "ContraparteNombreRazon",
           NULL::varchar AS "ContraparteNIFRepresentante",
           COALESCE(c."CifCliente", cl."CifCliente") AS "ContraparteNIF", COALESCE(c."CifCliente", cl."CifCliente") AS "ContraparteDocumentoID",
           pa."CodigoISO" AS "ContraparteCodigoISO",
           CASE WHEN COALESCE(c."TipoDocIdentidad", cl."TipoDocIdentidad") BETWEEN 2 AND 6
                THEN lpad(COALESCE(c."TipoDocIdentidad", cl."TipoDocIdentidad")::varchar, 2, '0') END AS "ContraparteClaveIdentificacion",
           COALESCE(c."CensadoAEAT", true) AS "CensadoAEAT",
           false AS "TieneInmuebles", COALESCE(x."Exento", false) AS "TieneExento", COALESCE(x."ExentoServicios", false) AS "TieneExentoServicios",
           NULL::numeric AS "ImporteNoSujetaOtros", NULL::numeric AS "ImporteNoSujetaTAI",
           NULL::numeric AS "ServiciosImporteNoSujetaOtros", NULL::numeric AS "ServiciosImporteNoSujetaTAI",
           'S1'::varchar AS "TipoNoExenta", CASE WHEN x."Servicios" THEN 'S1' END::varchar AS "ServiciosTipoNoExenta",
           NOT COALESCE(x."Servicios", false) OR x."Entrega" AS "Entrega", COALESCE(x."Servicios", false) AS "Servicios"
    FROM "tbFacturaVentaCabecera" c
    JOIN "vSIIFEIdentificacion" i ON i."IDFactura" = c."IDFactura"
    LEFT JOIN LATERAL (SELECT bool_or(b."Servicios") AS "Servicios", bool_or(NOT b."Servicios") AS "Entrega",
                              bool_or(NOT b."Servicios" AND t."CausaExencion" <> '') AS "Exento",
                              bool_or(b."Servicios" AND t."CausaExencion" <> '') AS "ExentoServicios"
                       FROM "vSIIFEBases" b LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva"
                       WHERE b."IDFactura" = c."IDFactura") x ON true
    LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
    LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = COALESCE(c."IDPais", cl."IDPais")
    LEFT JOIN "tbFacturaVentaCabecera" r ON r."IDFactura" = c."IDFacturaRectificada"
    CROSS JOIN (SELECT "CIF" FROM "tbDatosEmpresa" ORDER BY "ID" LIMIT 1) d
    WHERE COALESCE(c."EnviarSII", true);
-- Its VAT breakdown: each VAT type's rate, base and tax (and equivalence surcharge) of the invoice's bases
-- not exempt.
CREATE OR REPLACE VIEW "vSIIFEDesgloseIVA" AS
    SELECT b."IDFactura", b."IDTipoIva", t."Factor" AS "TipoImpositivo", b."BaseImponible", b."ImpIva" AS "CuotaRepercutida",
           NULLIF(t."IVARE", 0) AS "TipoRecargoEquivalencia", NULLIF(b."ImpRE", 0) AS "CuotaRecargoEquivalencia", false AS "Servicios"
    FROM "tbFacturaVentaBaseImponible" b
    LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva"
    WHERE COALESCE(t."CausaExencion", '') = '';
ALTER TABLE "tbSIIControlEnvioLinea" ADD COLUMN IF NOT EXISTS "NumSerieFacturaEmisorResuFin" varchar(60);

-- The further keys of special regime an invoice may carry and whether a purchase is an import (read by
-- the keys' filling before a sending, SIIGeneral.GetSQLActualizacionesMasivasCompra/Venta).
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDClaveRegimenEspecial1" varchar(10);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDClaveRegimenEspecial2" varchar(10);
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IDClaveRegimenEspecial1" varchar(10);
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IDClaveRegimenEspecial2" varchar(10);
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "Importacion" boolean DEFAULT false;

-- The import invoices (an invoice whose customs document, IDFacturaDUA, is another received invoice):
-- the customs invoice's number is the DUA's.
CREATE OR REPLACE VIEW "vSIIFRImportacion" AS
    SELECT c."IDFactura" AS "IDFacturaImportacion", c."IDFacturaDUA" AS "IDFacturaAduana",
           COALESCE(a."SuFactura", a."NFactura") AS "NumeroDUA", false AS "SoloDUA"
    FROM "tbFacturaCompraCabecera" c
    JOIN "tbFacturaCompraCabecera" a ON a."IDFactura" = c."IDFacturaDUA";

-- The received invoices to declare: the supplier as issuer and counterpart, its number and date, the
-- invoice's keys (type F1 and general regime 01 where it has none), its VAT deducted, with reverse charge (ISP)
-- where a base's VAT type is charged to oneself (IVASinRepercutir) and without it where another is.
CREATE OR REPLACE VIEW "vSIIFR" AS
    SELECT c."IDFactura", c."IDFactura"::varchar || '-' || COALESCE(i."IDFacturaAduana"::varchar, '') AS "IDFactDUA",
           i."IDFacturaAduana", im."NumeroDUA", c."NFactura", c."NReferencia", i."Ejercicio", i."Periodo", i."Contabilizado",
           upper(COALESCE(c."SuFactura", c."NFactura")) AS "NumSerieFacturaEmisor", NULL::varchar AS "NumSerieFacturaEmisorResuFin",
           to_char(COALESCE(c."SuFechaFactura", c."FechaFactura"), 'DD-MM-YYYY') AS "FechaExpedicionFacturaEmisor",
           COALESCE(c."IDClaveTipoFactura", 'F1') AS "TipoFactura",
           CASE WHEN c."IDFacturaRectificada" IS NOT NULL THEN 'I' END AS "TipoFacturaRectificativa",
           upper(COALESCE(r."SuFactura", r."NFactura")) AS "IDFacturaRectFENS",
           to_char(COALESCE(r."SuFechaFactura", r."FechaFactura"), 'DD-MM-YYYY') AS "IDFacturaRectFEFE",
           NULL::numeric AS "BaseRectificada", NULL::numeric AS "CuotaRectificada", NULL::numeric AS "CuotaRecargoRectificado",
           c."BaseImponible" AS "BaseImponibleA", c."ImpTotal" AS "ImporteTotal", c."ImpIVA" AS "CuotaDeducible",
           COALESCE(c."IDClaveRegimenEspecial", '01') AS "ClaveREoT", NULL::varchar AS "ClaveREoT1", NULL::varchar AS "ClaveREoT2",
           NULL::varchar AS "NumRegistroAcuerdoFacturacion", NULL::numeric AS "BaseImponibleACoste",
           'Factura ' || COALESCE(c."SuFactura", c."NFactura") AS "DescripcionOperacion",
           to_char(c."FechaOperacion", 'DD-MM-YYYY') AS "FechaOperacion",
           to_char(COALESCE(c."FechaRegContable", c."FechaFactura"), 'DD-MM-YYYY') AS "FechaRegContable",
           c."NifEntidad", COALESCE(p."RazonSocial", p."DescProveedor") AS "ContraparteNombreRazon",
           NULL::varchar AS "ContraparteNIFRepresentante",
           COALESCE(c."CifProveedor", p."CifProveedor") AS "ContraparteNIF", COALESCE(c."CifProveedor", p."CifProveedor") AS "ContraparteDocumentoID",
           pa."CodigoISO" AS "ContraparteCodigoISO", NULL::varchar AS "ContraparteClaveIdentificacion",
           COALESCE(c."CensadoAEAT", true) AS "CensadoAEAT", COALESCE(x."NoISP", true) AS "NoISP", COALESCE(x."ISP", false) AS "ISP"
    FROM "tbFacturaCompraCabecera" c
    JOIN "vSIIFRIdentificacion" i ON i."IDFactura" = c."IDFactura"
    LEFT JOIN LATERAL (SELECT bool_or(t."IVASinRepercutir" > 0) AS "ISP", bool_or(COALESCE(t."IVASinRepercutir", 0) = 0) AS "NoISP"
                       FROM "tbFacturaCompraBaseImponible" b LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva"
                       WHERE b."IDFactura" = c."IDFactura") x ON true
    LEFT JOIN "vSIIFRImportacion" im ON im."IDFacturaImportacion" = c."IDFactura"
    LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
    LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = COALESCE(c."IDPais", p."IDPais")
    LEFT JOIN "tbFacturaCompraCabecera" r ON r."IDFactura" = c."IDFacturaRectificada"
    WHERE COALESCE(c."EnviarSII", true);
-- Its VAT breakdown: each VAT type's rate, base and tax (and equivalence surcharge) of the invoice's bases
-- without reverse charge.
CREATE OR REPLACE VIEW "vSIIFRDesgloseIVA" AS
    SELECT b."IDFactura", b."IDTipoIva", t."Factor" AS "TipoImpositivo", b."BaseImponible", b."ImpIva" AS "CuotaSoportada",
           NULLIF(t."IVARE", 0) AS "TipoRecargoEquivalencia", NULLIF(b."ImpRE", 0) AS "CuotaRecargoEquivalencia",
           NULL::numeric AS "ImporteCompensacionREAGYP", NULL::numeric AS "PorcentCompensacionREAGYP"
    FROM "tbFacturaCompraBaseImponible" b
    LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva"
    WHERE COALESCE(t."IVASinRepercutir", 0) = 0;
