-- 032 FacturaVenta: the columns the sales invoice screen (MntoFacturaVenta) shows and edits on the
-- invoice header (customer's name, address and tax id as invoiced, payment terms, discounts, manual
-- due dates and VAT, withholding, totals in the invoice's currency and in A and B, the VAT declaration
-- data, e-invoice files, notes) and on its lines (discounts, promotion, account, project, units);
-- cheques and cards a due date (tbCobro) is collected with; the customers' SEPA mandates.
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "CifCliente" varchar(25);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "RazonSocial" varchar(300);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "Direccion" varchar(300);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "CodPostal" varchar(10);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "Poblacion" varchar(100);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "Provincia" varchar(100);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDPais" varchar(10);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "Telefono" varchar(25);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "Fax" varchar(25);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDDireccion" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDDireccionFra" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "FechaVencimiento" timestamp;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDDiaPago" varchar(10);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDClienteBanco" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDBancoPropio" varchar(10);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "DtoFactura" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "DtoProntoPago" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "RecFinan" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDTipoAsiento" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "VencimientosManuales" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IVAManual" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "RetencionManual" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "BaseRetencion" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "TipoRetencion" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "Retencion" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpRetencionGarantia" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "FechaRetencion" timestamp;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDMandato" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ClaveOperacion" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDTipoOperIntra" varchar(10);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpRetencion" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpLineas" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpRE" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpRecFinan" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpPuntoVerde" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpLineasA" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpIvaA" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpREA" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpTotalA" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpRetencionA" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpLineasB" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "BaseImponibleB" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpIvaB" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpREB" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpRecFinanB" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpTotalB" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpRetencionB" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "Enviar347" boolean DEFAULT true;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "Enviar349" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "SectorServicios" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "OperacionTriangular" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "FechaDeclaracionManual" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "FechaOperacion" timestamp;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "EDI" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "GeneradoFichero" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDClienteInicial" varchar(25);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "DescAseguradora" varchar(100);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "EnviadaEntidadAseguradora" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "NumeroCopias" integer DEFAULT 1;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "Email" varchar(300);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDOperarioGestorCobro" varchar(25);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDProveedorGestorCobro" varchar(25);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "ComunicadoGestorCobro" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "FechaComunicacionGestorCobro" timestamp;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "TipoFactura" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDCentroCoste" varchar(25);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDMotivoNoAsegurado" varchar(10);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDUnidadTramitadora" varchar(25);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDOrganoGestor" varchar(25);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDOficinaContable" varchar(25);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "DirecFacturaPDF" varchar(500);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "DirecCorreoPDF" varchar(500);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "DirecFacturaXML" varchar(500);
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "Dto" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "DtoProntoPago" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDPedido" integer;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDLineaPedido" integer;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDPromocion" varchar(25);
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "Regalo" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "CContable" varchar(25);
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "RefCliente" varchar(50);
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "DescRefCliente" varchar(300);
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "Factor" double precision DEFAULT 1;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "QInterna" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "QInterna2" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDUDMedida" varchar(10);
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDUDInterna" varchar(10);
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDUDInterna2" varchar(10);
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10);
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDConcepto" varchar(25);
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDTipoLinea" varchar(10);
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "SeguimientoTarifa" text;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDOfertaComercial" integer;

CREATE TABLE IF NOT EXISTS "tbCheque" (
    "IDCheque" integer NOT NULL PRIMARY KEY,
    "NCheque" varchar(50),
    "Banco" varchar(100),
    "FechaCheque" timestamp,
    "Importe" double precision DEFAULT 0
);

CREATE TABLE IF NOT EXISTS "tbTarjeta" (
    "IDTarjeta" integer NOT NULL PRIMARY KEY,
    "NTarjeta" varchar(50),
    "Titular" varchar(100),
    "FechaCaducidad" timestamp,
    "Importe" double precision DEFAULT 0
);


CREATE TABLE IF NOT EXISTS "tbMaestroMandato" (
    "IDMandato" integer NOT NULL PRIMARY KEY,
    "IDCliente" varchar(25),
    "IDClienteBanco" integer,
    "DescMandato" varchar(300),
    "FechaFirma" timestamp,
    "Predeterminado" boolean DEFAULT false,
    "Caducado" boolean DEFAULT false,
    "Estado" integer DEFAULT 1,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
