-- 084 SII: the views its services read besides those of 53_055 (after it, since they are built on its views and
-- on the columns it gives the invoices): the cancellations of each kind of record, the details of the issued and
-- received invoices' messages (keys, breakdowns, imports, reverse charge), the travellers' headers, the
-- intra-community operations, the payments of received invoices and the insurance operations.

-- A cancellation's header reads its declarant (the company, as vSIICabeceraAltas gives it) from the rows it
-- cancels. The cancellation of an investment good: its record as vSIIFBI gives it.
CREATE OR REPLACE VIEW "vSIIFBIBajaSII" AS
    SELECT b."ID", b."IDFactura", b."NFactura", b."NumSerieFacturaEmisor", b."FechaExpedicionFacturaEmisor",
           b."ContraparteNIF", b."ContraparteDocumentoID", b."ContraparteCodigoISO", b."ContraparteClaveIdentificacion",
           b."CensadoAEAT", b."ContraparteNombreRazon", b."Ejercicio", b."Periodo", b."IdentificacionBien",
           h."NIFDeclarante", h."NIFRepresentante", h."NombreRazon", h."IDVersionSii"
    FROM "vSIIFBI" b
    CROSS JOIN (SELECT * FROM "vSIICabeceraAltas" LIMIT 1) h;

-- The cancellation of a customer's cash collections of a year: its record as vSIICMetalico gives it.
CREATE OR REPLACE VIEW "vSIICMetalicoBajaSII" AS
    SELECT m."ID", m."IDCliente", m."Ejercicio", m."Periodo", m."ContraparteNIF", m."ContraparteDocumentoID",
           m."ContraparteNIFRepresentante", m."ContraparteCodigoISO", m."ContraparteClaveIdentificacion", m."CensadoAEAT",
           m."ContraparteNombreRazon", h."NIFDeclarante", h."NIFRepresentante", h."NombreRazon", h."IDVersionSii"
    FROM "vSIICMetalico" m
    CROSS JOIN (SELECT * FROM "vSIICabeceraAltas" LIMIT 1) h;

-- The cancellation of an issued invoice (also one already sent, which vSIIFE no longer lists): the company as
-- issuer, the invoice's number and date and the period it was declared in.
CREATE OR REPLACE VIEW "vSIIFEBajaSII" AS
    SELECT c."IDFactura", c."NFactura", i."Ejercicio", i."Periodo", i."Contabilizado",
           upper(h."NIFDeclarante") AS "IDEmisorFactura", upper(c."NFactura") AS "NumSerieFacturaEmisor",
           NULL::varchar AS "NumSerieFacturaEmisorResuFin", to_char(c."FechaFactura", 'DD-MM-YYYY') AS "FechaExpedicionFacturaEmisor",
           h."NIFDeclarante", h."NIFRepresentante", h."NombreRazon", h."IDVersionSii"
    FROM "tbFacturaVentaCabecera" c
    JOIN "vSIIFEIdentificacion" i ON i."IDFactura" = c."IDFactura"
    CROSS JOIN (SELECT * FROM "vSIICabeceraAltas" LIMIT 1) h;

-- The cancellation of a received invoice (also one already sent): the supplier as issuer, its number and date.
CREATE OR REPLACE VIEW "vSIIFRBajaSII" AS
    SELECT c."IDFactura", c."NFactura", i."Ejercicio", i."Periodo", i."Contabilizado",
           upper(COALESCE(c."SuFactura", c."NFactura")) AS "NumSerieFacturaEmisor", NULL::varchar AS "NumSerieFacturaEmisorResuFin",
           to_char(COALESCE(c."SuFechaFactura", c."FechaFactura"), 'DD-MM-YYYY') AS "FechaExpedicionFacturaEmisor",
           COALESCE(p."RazonSocial", p."DescProveedor") AS "ContraparteNombreRazon",
           COALESCE(c."CifProveedor", p."CifProveedor") AS "ContraparteNIF", COALESCE(c."CifProveedor", p."CifProveedor") AS "ContraparteDocumentoID",
           pa."CodigoISO" AS "ContraparteCodigoISO", NULL::varchar AS "ContraparteClaveIdentificacion",
           COALESCE(c."CensadoAEAT", true) AS "CensadoAEAT",
           h."NIFDeclarante", h."NIFRepresentante", h."NombreRazon", h."IDVersionSii"
    FROM "tbFacturaCompraCabecera" c
    JOIN "vSIIFRIdentificacion" i ON i."IDFactura" = c."IDFactura"
    LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
    LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = COALESCE(c."IDPais", p."IDPais")
    CROSS JOIN (SELECT * FROM "vSIICabeceraAltas" LIMIT 1) h;

-- The headers of the travellers' VAT refunds: their register (A5) and their change (A6).
CREATE OR REPLACE VIEW "vSIICabeceraAltasViajeros" AS
    SELECT h."NIFDeclarante", h."NIFRepresentante", h."NombreRazon", h."IDVersionSii", 3 AS "TipoComunicacion"
    FROM "vSIICabeceraAltas" h;
CREATE OR REPLACE VIEW "vSIICabeceraModificacionesViajeros" AS
    SELECT h."NIFDeclarante", h."NIFRepresentante", h."NombreRazon", h."IDVersionSii", 4 AS "TipoComunicacion"
    FROM "vSIICabeceraAltas" h;

-- What an issued invoice without special regime key is given one by (SII_SuministroFacturasEmitidas
-- .GetClavesRegimenEspecial): an export (a customer outside the EU), the company's VAT group, IGIC (a customer in
-- the Canaries, Ceuta or Melilla), cash-basis VAT, its leased properties (none: see vSIIFEInmuebles) and the
-- retention withheld.
CREATE OR REPLACE VIEW "vSIIFEClavesRegEspecial" AS
    SELECT c."IDFactura", COALESCE(pa."Extranjero" AND NOT pa."CEE", false) AS "Exportacion",
           COALESCE(d."Grupo", '') <> '' AS "Grupo", COALESCE(pa."CanariasCeutaMelilla", false) AS "IGIC",
           COALESCE(c."IVACaja", false) AS "IVACaja", 0 AS "Arrendamiento", c."ImpRetencion" AS "ArrendamientoRetencion"
    FROM "tbFacturaVentaCabecera" c
    LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
    LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = COALESCE(c."IDPais", cl."IDPais")
    CROSS JOIN (SELECT "Grupo" FROM "tbDatosEmpresa" ORDER BY "ID" LIMIT 1) d;

-- The properties of an issued invoice (their situation and cadastral reference): the program links no
-- property to an invoice (034's buildings, tbInmuebleCabecera, name no invoice or customer), so none has any.
CREATE OR REPLACE VIEW "vSIIFEInmuebles" AS
    SELECT NULL::integer AS "IDFactura", NULL::varchar AS "SituacionInmueble", NULL::varchar AS "ReferenciaCatastral"
    WHERE false;

-- The VAT breakdown of goods (Servicios false) and services, not exempt, of an invoice broken down by kind of
-- operation (a foreign customer's).
CREATE OR REPLACE VIEW "vSIIFEDesgloseIVAServicios" AS
    SELECT b."IDFactura", b."Servicios", t."Factor" AS "TipoImpositivo", b."BaseImponible", b."ImpIva" AS "CuotaRepercutida",
           CASE WHEN NOT b."Servicios" THEN NULLIF(t."IVARE", 0) END AS "TipoRecargoEquivalencia",
           CASE WHEN NOT b."Servicios" THEN NULLIF(b."ImpRE", 0) END AS "CuotaRecargoEquivalencia"
    FROM "vSIIFEBases" b
    LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva"
    WHERE COALESCE(t."CausaExencion", '') = '';

-- The exempt part of an issued invoice: by exemption cause (of its bases' VAT types), the goods' and the
-- services' bases.
CREATE OR REPLACE VIEW "vSIIFETipoDesglose" AS
    SELECT b."IDFactura",
           CASE WHEN bool_or(NOT b."Servicios") THEN t."CausaExencion" END AS "CausaExencion",
           SUM(CASE WHEN NOT b."Servicios" THEN b."BaseImponible" END) AS "BaseImponibleSujetaExenta",
           CASE WHEN bool_or(b."Servicios") THEN t."CausaExencion" END AS "ServiciosCausaExencion",
           SUM(CASE WHEN b."Servicios" THEN b."BaseImponible" END) AS "ServiciosBISujetaExenta"
    FROM "vSIIFEBases" b
    JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva"
    WHERE t."CausaExencion" <> ''
    GROUP BY b."IDFactura", t."CausaExencion";

-- What a received invoice without special regime key is given one by (SII_SuministroFacturasRecibidas
-- .GetClavesRegimenEspecial): a compensation of the special agrarian regime (a base of VAT type AGP), IGIC (a
-- supplier in the Canaries, Ceuta or Melilla), an intra-community acquisition (a supplier of another member
-- state), the company's VAT group, cash-basis VAT and leases (none: the program links no property to an invoice).
CREATE OR REPLACE VIEW "vSIIFRClavesRegEspecial" AS
    SELECT c."IDFactura",
           CASE WHEN EXISTS (SELECT 1 FROM "tbFacturaCompraBaseImponible" b JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva"
                             WHERE b."IDFactura" = c."IDFactura" AND t."Tipo" = 8) THEN 1 ELSE 0 END AS "AGP",
           COALESCE(pa."CanariasCeutaMelilla", false) AS "IGIC",
           CASE WHEN pa."Extranjero" AND pa."CEE" THEN 1 ELSE 0 END AS "Intracomunitaria",
           COALESCE(d."Grupo", '') <> '' AS "Grupo", COALESCE(c."IVACaja", false) AS "IVACaja", 0 AS "Arrendamiento"
    FROM "tbFacturaCompraCabecera" c
    LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
    LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = COALESCE(c."IDPais", p."IDPais")
    CROSS JOIN (SELECT "Grupo" FROM "tbDatosEmpresa" ORDER BY "ID" LIMIT 1) d;

-- The VAT of an import (vSIIFRImportacion): the bases of its customs invoice (the DUA).
CREATE OR REPLACE VIEW "vSIIFRDesgloseIVADUA" AS
    SELECT im."IDFacturaImportacion", im."IDFacturaAduana", t."Factor" AS "TipoImpositivoDUA", b."BaseImponible" AS "BaseImponibleDUA",
           b."ImpIva" AS "ImpIVADUA", NULLIF(t."IVARE", 0) AS "TipoRecargoEquivalenciaDUA", NULLIF(b."ImpRE", 0) AS "ImpREDUA"
    FROM "vSIIFRImportacion" im
    JOIN "tbFacturaCompraBaseImponible" b ON b."IDFactura" = im."IDFacturaAduana"
    LEFT JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva";

-- The reverse charge (ISP) of a received invoice: its bases whose VAT type is charged to oneself, at that rate.
CREATE OR REPLACE VIEW "vSIIFRISP" AS
    SELECT b."IDFactura", t."IVASinRepercutir" AS "TipoImpositivo", b."BaseImponible",
           COALESCE(NULLIF(b."ImpSinRepercutirA", 0), b."BaseImponible" * t."IVASinRepercutir" / 100) AS "CuotaSoportada",
           NULL::numeric AS "TipoRecargoEquivalencia", NULL::numeric AS "CuotaRecargoEquivalencia"
    FROM "tbFacturaCompraBaseImponible" b
    JOIN "tbMaestroTipoIva" t ON t."IDTipoIva" = b."IDTipoIva"
    WHERE t."IVASinRepercutir" > 0;

-- The intra-community operations to declare (record ID = the received invoice's id, as vSIIFIntraCIExpertis):
-- the received invoices of a kind of intra-community operation (TipoOperIntra: A, goods sent for an expert's
-- report or repair; B, sales on consignment), their supplier as issuer and counterpart (identified by the
-- document type of the invoice or the supplier), who sent the goods (R, remitente), its member state and
-- address, and the goods (the first line's description).
CREATE OR REPLACE VIEW "vSIIFIntra" AS
    SELECT c."IDFactura"::varchar AS "ID", c."IDFactura", c."NFactura", true AS "Compra", i."Ejercicio", i."Periodo",
           upper(COALESCE(c."SuFactura", c."NFactura")) AS "NumSerieFacturaEmisor",
           to_char(COALESCE(c."SuFechaFactura", c."FechaFactura"), 'DD-MM-YYYY') AS "FechaExpedicionFacturaEmisor",
           COALESCE(p."RazonSocial", p."DescProveedor") AS "ContraparteNombreRazon", NULL::varchar AS "ContraparteNIFRepresentante",
           COALESCE(c."CifProveedor", p."CifProveedor") AS "ContraparteNIF", COALESCE(c."CifProveedor", p."CifProveedor") AS "ContraparteDocumentoID",
           pa."CodigoISO" AS "ContraparteCodigoISO",
           CASE WHEN COALESCE(c."TipoDocIdentidad", p."TipoDocIdentidad") BETWEEN 2 AND 6
                THEN lpad(COALESCE(c."TipoDocIdentidad", p."TipoDocIdentidad")::varchar, 2, '0') END AS "ContraparteClaveIdentificacion",
           COALESCE(c."CensadoAEAT", true) AS "CensadoAEAT",
           CASE c."TipoOperIntra" WHEN 0 THEN 'A' WHEN 1 THEN 'B' END AS "TipoOperacion", 'R'::varchar AS "ClaveDeclarado",
           pa."CodigoISO" AS "EstadoMiembro", NULL::varchar AS "PlazoOperacion",
           COALESCE((SELECT l."DescArticulo" FROM "tbFacturaCompraLinea" l WHERE l."IDFactura" = c."IDFactura"
                     ORDER BY l."IDLineaFactura" LIMIT 1), 'Factura ' || c."NFactura") AS "IdentificacionBien",
           concat_ws(', ', p."Direccion", p."CodPostal", p."Poblacion") AS "DireccionOperador", NULL::varchar AS "FacturasODocumentacion"
    FROM "tbFacturaCompraCabecera" c
    JOIN "vSIIFRIdentificacion" i ON i."IDFactura" = c."IDFactura"
    LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
    LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = COALESCE(c."IDPais", p."IDPais")
    WHERE c."TipoOperIntra" IS NOT NULL;
CREATE OR REPLACE VIEW "vSIIFIntraBajaSII" AS
    SELECT o.*, h."NIFDeclarante", h."NIFRepresentante", h."NombreRazon", h."IDVersionSii"
    FROM "vSIIFIntra" o
    CROSS JOIN (SELECT * FROM "vSIICabeceraAltas" LIMIT 1) h;

-- The payments of received invoices to declare (cash basis): the invoice as its supplier issued it and each
-- payment's date, amount and means (transfer by default, or the company's bank).
CREATE OR REPLACE VIEW "vSIIPagos" AS
    SELECT pg."IDPago", pg."IDFactura", c."NFactura", upper(COALESCE(c."SuFactura", c."NFactura")) AS "NumSerieFacturaEmisor",
           to_char(COALESCE(c."SuFechaFactura", c."FechaFactura"), 'DD-MM-YYYY') AS "FechaExpedicionFacturaEmisor",
           COALESCE(p."RazonSocial", p."DescProveedor") AS "ContraparteNombreRazon",
           COALESCE(c."CifProveedor", p."CifProveedor") AS "ContraparteNIF", COALESCE(c."CifProveedor", p."CifProveedor") AS "ContraparteDocumentoID",
           pa."CodigoISO" AS "ContraparteCodigoISO", NULL::varchar AS "ContraparteClaveIdentificacion",
           COALESCE(c."CensadoAEAT", true) AS "CensadoAEAT",
           to_char(COALESCE(pg."FechaPago", pg."FechaVencimiento"), 'DD-MM-YYYY') AS "Fecha", pg."ImpVencimiento" AS "Importe",
           '01'::varchar AS "Medio", COALESCE(pg."IDBancoPropio"::varchar, c."CifProveedor", p."CifProveedor") AS "Cuenta_O_Medio"
    FROM "tbPago" pg
    JOIN "tbFacturaCompraCabecera" c ON c."IDFactura" = pg."IDFactura"
    LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
    LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = COALESCE(c."IDPais", p."IDPais");

-- The insurance operations (an insurer's premiums and indemnities of a counterpart in a year) and their
-- cancellation: the program keeps none (no table holds an insurer's operations; 131's insurers are the
-- customers' credit insurers).
CREATE OR REPLACE VIEW "vSIIOperacionesSeguros" AS
    SELECT NULL::varchar AS "ID", NULL::integer AS "Ejercicio", NULL::varchar AS "Periodo", NULL::varchar AS "ClaveOperacion",
           NULL::numeric AS "ImporteTotal", NULL::varchar AS "ContraparteNombreRazon", NULL::varchar AS "ContraparteNIFRepresentante",
           NULL::varchar AS "ContraparteNIF", NULL::varchar AS "ContraparteDocumentoID", NULL::varchar AS "ContraparteCodigoISO",
           NULL::varchar AS "ContraparteClaveIdentificacion", NULL::boolean AS "CensadoAEAT"
    WHERE false;
CREATE OR REPLACE VIEW "vSIIOperacionesSegurosBajaSII" AS
    SELECT o.*, h."NIFDeclarante", h."NIFRepresentante", h."NombreRazon", h."IDVersionSii"
    FROM "vSIIOperacionesSeguros" o
    CROSS JOIN (SELECT * FROM "vSIICabeceraAltas" LIMIT 1) h;
