-- 002 AlbaranVenta: the sales delivery note screen (MntoAlbaranVenta) and its queries: the
-- distributors' deliveries and their credit notes (CIGastosDistribucion), the notes whose freight,
-- dispatch or other purchase invoices are pending (CIGastosPendientes), the follow-up of the
-- articles sold (CISeguimientoArticulosVenta) and the carriers' notes (NotaTransportista).

-- The header's data the screen binds that the note did not keep yet.
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "AadReferenceCode" varchar(50);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "AlbaranValorado" boolean DEFAULT false;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "CertificadoCalidad" boolean DEFAULT false;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "DtoAlbaran" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "DtoProntoPago" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "EsAlbaranDeAbono" boolean DEFAULT false;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "GeneradoFichero" boolean DEFAULT false;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDAlbaranAbono" integer;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDCentroCoste" varchar(25);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDCondicionPago" varchar(10);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDDAABaseDatos" uuid;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDDireccionFra" integer;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDFacturaDespacho" integer;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDFacturaOtros" integer;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDFacturaPortes" integer;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDProveedorServicio" varchar(25);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDVendedor" varchar(10);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpAlbaran" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpRE" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "ImpRecFinan" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "ImporteUD" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "NAlbAcompa" varchar(25);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "NAnexo" varchar(25);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "NBultos" integer;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "NContenedor" varchar(25);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "NContenedores" integer;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "NDaa" varchar(25);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "NotaTransportista" varchar(25);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "NotaTransportistaBaseDatos" uuid;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "NumeroCopiasAlbaranes" integer DEFAULT 1;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "PedidoCliente" varchar(50);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "PesoBrutoManual" double precision;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "PesoNetoManual" double precision;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "PorcentajeLogistica" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "Precinto" varchar(50);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "PuertoAeropuerto" varchar(100);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "RecFinan" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "ResponsableExpedicion" varchar(100);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "SuAlbaran" varchar(25);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "UsuarioAnexo" varchar(50);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDEjercicio" varchar(10);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "Automatico" boolean DEFAULT false;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "Facturable" boolean DEFAULT true;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDTPV" varchar(10);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDAlmacen" varchar(10);

-- The customer's default project, which the note's project takes when the customer is chosen.
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDObra" integer;

-- The lines' data the screen's grid edits that the lines did not keep yet.
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "CContable" varchar(25);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "Dto" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "DtoProntoPago" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "Factor" double precision DEFAULT 1;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "Facturable" boolean DEFAULT true;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "FechaAlquiler" timestamp;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDPromocion" varchar(25);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IdOrdenLinea" integer;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IdLineaMaterial" integer;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "NumOferta" varchar(25);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "PedidoCliente" varchar(50);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "QServidaUd" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "Regalo" boolean DEFAULT false;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "Revision" varchar(10);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "SeguimientoTarifa" text;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "Ubicacion" varchar(25);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDTipoLinea" varchar(10);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "RefCliente" varchar(50);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "DescRefCliente" varchar(300);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(10);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDCondicionPago" varchar(10);
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDDireccionFra" integer;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "QEtiContenedor" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "QEtiEmbalaje" double precision DEFAULT 0;

-- The note screen's record: the note with its customer's name and tax code and the numbers of the
-- purchase invoices of its freight, dispatch and other expenses.
CREATE OR REPLACE VIEW "frmMntoAlbaranVenta" AS
    SELECT c.*, cl."DescCliente", cl."CifCliente", cl."Email",
           fp."NFactura" AS "NFacturaPortes", fd."NFactura" AS "NFacturaDespacho", fo."NFactura" AS "NFacturaOtros"
    FROM "tbAlbaranVentaCabecera" c
    LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
    LEFT JOIN "tbFacturaCompraCabecera" fp ON fp."IDFactura" = c."IDFacturaPortes"
    LEFT JOIN "tbFacturaCompraCabecera" fd ON fd."IDFactura" = c."IDFacturaDespacho"
    LEFT JOIN "tbFacturaCompraCabecera" fo ON fo."IDFactura" = c."IDFacturaOtros";

-- The credit line a line was credited by, which the screen's posting actions leave out (with the
-- permanent inventory).
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IdLineaAlbaranAbono" integer;

-- The till's retail price and amount of a line (019), which a return at the till copies from the
-- line it returns (GestionArticuloTPV.DevolucionArticuloAgrupador reads it through this view).
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "PVP" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "ImportePVP" double precision DEFAULT 0;

-- The note's lines: their article's lot and serial management, the lots they go out in, the project
-- and work they serve, and the state of their invoicing (estado).
CREATE OR REPLACE VIEW "VFrmMntoAlbaranVentaLinea" AS
    SELECT l.*, a."GestionStockPorLotes", a."NSerieObligatorio",
           (SELECT count(*) FROM "tbAlbaranVentaLote" lo WHERE lo."IDLineaAlbaran" = l."IDLineaAlbaran")::integer AS "Lotes",
           o."NObra", t."CodTrabajo", l."EstadoFactura" AS "estado", c."IDTPV"
    FROM "tbAlbaranVentaLinea" l
    JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
    LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
    LEFT JOIN "tbObraCabecera" o ON o."IDObra" = l."IDObra"
    LEFT JOIN "tbObraTrabajo" t ON t."IDTrabajo" = l."IDTrabajo";

-- The analytic split of the note's lines.
CREATE OR REPLACE VIEW "VfrmMntoAlbaranVentaAnalitica" AS
    SELECT an.*, l."IDAlbaran"
    FROM "tbAlbaranVentaAnalitica" an
    JOIN "tbAlbaranVentaLinea" l ON l."IDLineaAlbaran" = an."IDLineaAlbaran";

-- The sales invoices made from the note's lines.
CREATE OR REPLACE VIEW "vFrmMntoAlbaranVentaFacturasGeneradas" AS
    SELECT DISTINCT fl."IDAlbaran", f."IDFactura", f."NFactura", f."FechaFactura"
    FROM "tbFacturaVentaLinea" fl
    JOIN "tbFacturaVentaCabecera" f ON f."IDFactura" = fl."IDFactura";

-- The deliveries made through a distributor, with the credit note made for them and its invoice.
CREATE OR REPLACE VIEW "CIGastosDistribucion" AS
    SELECT c."IDAlbaran", c."IDAlbaran" AS "IDAlbaranEntrega", c."NAlbaran", c."FechaAlbaran", c."IDCliente",
           cl."DescCliente", c."IDClienteDistribuidor", d."DescCliente" AS "DescClienteDistribuidor",
           c."IDAlbaranAbono", ab."NAlbaran" AS "NAlbaranAbono",
           (SELECT max(fl."IDFactura") FROM "tbFacturaVentaLinea" fl WHERE fl."IDAlbaran" = c."IDAlbaranAbono") AS "IDFacturaAbono",
           c."ImpTotal", c."BaseImponible"
    FROM "tbAlbaranVentaCabecera" c
    JOIN "tbMaestroCliente" d ON d."IDCliente" = c."IDClienteDistribuidor"
    LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
    LEFT JOIN "tbAlbaranVentaCabecera" ab ON ab."IDAlbaran" = c."IDAlbaranAbono";

-- The notes whose freight, dispatch or other expenses have no purchase invoice yet.
CREATE OR REPLACE VIEW "vCTLCIFacturasGastoPendientes" AS
    SELECT c."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDCliente", cl."DescCliente",
           c."IDFacturaPortes", fp."NFactura" AS "NFacturaPortes", (c."IDFacturaPortes" IS NOT NULL) AS "FacturaPortes",
           c."IDFacturaDespacho", fd."NFactura" AS "NFacturaDespacho", (c."IDFacturaDespacho" IS NOT NULL) AS "FacturaDespacho",
           c."IDFacturaOtros", fo."NFactura" AS "NFacturaOtros", (c."IDFacturaOtros" IS NOT NULL) AS "FacturaOtros"
    FROM "tbAlbaranVentaCabecera" c
    LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
    LEFT JOIN "tbFacturaCompraCabecera" fp ON fp."IDFactura" = c."IDFacturaPortes"
    LEFT JOIN "tbFacturaCompraCabecera" fd ON fd."IDFactura" = c."IDFacturaDespacho"
    LEFT JOIN "tbFacturaCompraCabecera" fo ON fo."IDFactura" = c."IDFacturaOtros";

-- The articles sold, line by line with their lots, for their follow-up.
CREATE OR REPLACE VIEW "vFrmEstadisticaAVDetalladaSeguimiento" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDCliente", cl."DescCliente",
           cl."EmpresaGrupo", c."IDTipoAlbaran", ta."Facturable", l."IDArticulo", l."DescArticulo", a."IDTipo", a."IDFamilia",
           l."IDObra", l."IDTrabajo", lo."Lote", lo."Cantidad" AS "CantidadLote", l."QServida"
    FROM "tbAlbaranVentaLinea" l
    JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
    LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
    LEFT JOIN "tbMaestroTipoAlbaran" ta ON ta."IDTipoAlbaran" = c."IDTipoAlbaran"
    LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
    LEFT JOIN "tbAlbaranVentaLote" lo ON lo."IDLineaAlbaran" = l."IDLineaAlbaran";

-- The notes a carrier takes, with the carriers' note they are given.
CREATE OR REPLACE VIEW "vfrmNotaTransportista" AS
    SELECT c."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDCliente", cl."DescCliente", cl."CifCliente",
           c."IDFormaEnvio", c."NotaTransportista", c."NotaTransportistaBaseDatos", c."NDaa" AS "IDDAA", c."IDDAABaseDatos",
           c."EmpresaTransp", c."PesoBruto", c."PesoNeto"
    FROM "tbAlbaranVentaCabecera" c
    LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";

-- The quote lines a sales order or delivery note line can take its quote from (the lines grids'
-- NumOferta search): every line of the quote, with its quote's revision and customer.
DROP VIEW IF EXISTS "vFrmOfertaComercialDetalle";
CREATE VIEW "vFrmOfertaComercialDetalle" AS
    SELECT d.*, c."RevOferta", c."IDCliente"
      FROM "tbOfertaComercialDetalle" d
      JOIN "tbOfertaComercialCabecera" c ON c."IDOfertaComercial" = d."IDOfertaComercial";

-- Whether a carriage term's freight, dispatch and other costs are invoiced: the note's invoice boxes follow them.
ALTER TABLE "tbMaestroCondicionEnvio" ADD COLUMN IF NOT EXISTS "FacturaPortes" boolean DEFAULT false;
ALTER TABLE "tbMaestroCondicionEnvio" ADD COLUMN IF NOT EXISTS "FacturaDespacho" boolean DEFAULT false;
ALTER TABLE "tbMaestroCondicionEnvio" ADD COLUMN IF NOT EXISTS "FacturaOtros" boolean DEFAULT false;
