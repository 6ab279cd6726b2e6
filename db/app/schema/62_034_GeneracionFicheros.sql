-- 034 GeneracionFicheros, the screens of the official and bank files: what the models' screens
-- read beside 072's tables (a model kept as a declaration, its print program and its information
-- file; the layout's column read from a file), the programs that show a model's information
-- (tbFicherosModeloInfo), the buildings the 347 declares (tbInmuebleCabecera) and the key of a
-- declaration's data (ID, the declaration's).
ALTER TABLE "tbFicherosModelo" ADD COLUMN IF NOT EXISTS "Declaracion" boolean DEFAULT false;
ALTER TABLE "tbFicherosModelo" ADD COLUMN IF NOT EXISTS "GenerarFichero" boolean DEFAULT true;
ALTER TABLE "tbFicherosModelo" ADD COLUMN IF NOT EXISTS "Impresion" boolean DEFAULT false;
ALTER TABLE "tbFicherosModelo" ADD COLUMN IF NOT EXISTS "Informe" varchar(255);
ALTER TABLE "tbFicherosModelo" ADD COLUMN IF NOT EXISTS "FicheroInfo" bytea;
ALTER TABLE "tbFicherosModeloDetalle" ADD COLUMN IF NOT EXISTS "CampoLectura" varchar(255);
ALTER TABLE "tbFicherosModeloDeclaracionDatos" ADD COLUMN IF NOT EXISTS "ID" integer;

CREATE TABLE IF NOT EXISTS "tbFicherosModeloInfo" (
    "IDModeloInfo" uuid NOT NULL PRIMARY KEY,
    "IDModelo" varchar(25),
    "Formulario" varchar(50),
    "Descripcion" varchar(255),
    "FiltroDeclarado" boolean DEFAULT false,
    "FiltroFechaDesde" boolean DEFAULT false,
    "FiltroFechaHasta" boolean DEFAULT false,
    "FiltroNDeclaracionIVA" boolean DEFAULT false,
    "FiltroAñoDeclaracionIVA" boolean DEFAULT false,
    "FiltroCEE" boolean DEFAULT false,
    "FiltroExtranjero" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbInmuebleCabecera" (
    "ID" integer NOT NULL PRIMARY KEY,
    "IDInmueble" varchar(25),
    "ReferenciaCatastral" varchar(25),
    "Situacion" integer DEFAULT 0,
    "TipoVia" varchar(5),
    "NombreVia" varchar(100),
    "TipoEnumeracion" varchar(5),
    "NumeroCasa" varchar(10),
    "CalificadorNumero" varchar(5),
    "Bloque" varchar(5),
    "Portal" varchar(5),
    "Escalera" varchar(5),
    "PlantaPiso" varchar(5),
    "Puerta" varchar(5),
    "Complemento" varchar(50),
    "LocalidadPoblacion" varchar(50),
    "Municipio" varchar(50),
    "CodigoMunicipio" varchar(10),
    "CodigoProvincia" varchar(5),
    "CodigoPostal" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The queries of the data a file declares (CIFich*): customers and suppliers with their tax
-- identity, the sales and purchase invoices with their keys for the declarations, the investment
-- goods' purchase lines and their VAT, and the sales invoices' list (FrmListaFact).
CREATE OR REPLACE VIEW "vFichClientes" AS
SELECT c."IDCliente", c."DescCliente", c."RazonSocial", c."CifCliente", c."IDPais", c."TipoDocIdentidad",
       c."NIFRepresentanteLegal", c."FacturaElectronica"
  FROM "tbMaestroCliente" c;

CREATE OR REPLACE VIEW "vFichProveedores" AS
SELECT p."IDProveedor", p."DescProveedor", p."RazonSocial", p."CifProveedor", p."IDPais", p."TipoDocIdentidad",
       NULL::varchar(25) AS "NIFRepresentanteLegal"
  FROM "tbMaestroProveedor" p;

CREATE OR REPLACE VIEW "vFichFacturasVenta" AS
SELECT f."IDFactura", f."NFactura", f."FechaFactura", f."IDCliente", f."CifCliente", f."RazonSocial", f."IDPais",
       f."TipoDocIdentidad", f."ClaveOperacion", f."TipoOperIntra", f."IDFacturaRectificada", f."BaseImponible",
       f."ImpIva", f."AñoDeclaracionIVA", f."NDeclaracionIVA"
  FROM "tbFacturaVentaCabecera" f;

CREATE OR REPLACE VIEW "vFichFacturasCompra" AS
SELECT f."IDFactura", f."NFactura", f."SuFactura", f."FechaFactura", f."IDProveedor", f."CifProveedor", f."IDPais",
       f."TipoDocIdentidad", f."ClaveOperacion", f."TipoOperIntra", f."IDFacturaRectificada", f."BaseImponible",
       f."ImpIVA", f."AñoDeclaracionIVA", f."NDeclaracionIVA", p."RazonSocial", s."DescPais"
  FROM "tbFacturaCompraCabecera" f
  LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = f."IDProveedor"
  LEFT JOIN "tbMaestroPais" s ON s."IDPais" = f."IDPais";

CREATE OR REPLACE VIEW "vFichActualizarIVASCompraInversion" AS
SELECT l."IDLineaFactura", l."IDFactura", f."NFactura", f."FechaFactura", f."IDProveedor", l."IDArticulo",
       l."DescArticulo", l."IDTipoIva" AS "IDTipoIVA", l."Importe", l."ImpIVA"
  FROM "tbFacturaCompraLinea" l
  JOIN "tbFacturaCompraCabecera" f ON f."IDFactura" = l."IDFactura";

CREATE OR REPLACE VIEW "vCtlCIFactVenta" AS
SELECT f."IDFactura", f."NFactura", f."FechaFactura", f."IDCliente", f."CifCliente", f."RazonSocial",
       f."BaseImponible", f."ImpIva"
  FROM "tbFacturaVentaCabecera" f;
