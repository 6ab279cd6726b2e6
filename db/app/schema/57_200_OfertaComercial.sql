-- 200 OfertaComercial: the commercial quote screen (MntoOfertas) with its detail grids, the quotes'
-- queries (by year, the treatment of their lines) and the masters of concepts, states and types.
-- (57_: the record views take c.* of tables that later files alter.)

-- The quote's data the screen binds that the quote did not keep yet: its commercial discount, its
-- validity and delivery terms, its text, and whether its validity is the consumed quantity.
ALTER TABLE "tbOfertaComercialCabecera" ADD COLUMN IF NOT EXISTS "DtoComercial" double precision DEFAULT 0;
ALTER TABLE "tbOfertaComercialCabecera" ADD COLUMN IF NOT EXISTS "FechaValidez" timestamp;
ALTER TABLE "tbOfertaComercialCabecera" ADD COLUMN IF NOT EXISTS "PlazoEntrega" varchar(100);
ALTER TABLE "tbOfertaComercialCabecera" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbOfertaComercialCabecera" ADD COLUMN IF NOT EXISTS "VigenciaQConsumida" boolean DEFAULT false;

-- The quote screen's record: the quote with its customer's name and address, and its currency's
-- abbreviation and decimals.
CREATE OR REPLACE VIEW "frmOfertaContrato" AS
    SELECT c.*, cl."DescCliente", cl."CifCliente", cl."Direccion", cl."CodPostal", cl."Poblacion", cl."Provincia", cl."Email",
           m."Abreviatura", m."NDecimalesImp", m."NDecimalesPrec"
      FROM "tbOfertaComercialCabecera" c
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroMoneda" m ON m."IDMoneda" = c."IDMoneda";

-- The mails a quote can be sent to (MntoOfertas "Enviar Oferta por E-Mail", EnviarMail): its
-- customer's address's and its company's.
CREATE OR REPLACE VIEW "frmOfertaContratoDireccion" AS
    SELECT o."IDOfertaComercial", d."Email" AS "EmailCliente", e."Email" AS "EmailEmpresa"
      FROM "tbOfertaComercialCabecera" o
      LEFT JOIN "tbClienteDireccion" d ON d."IDDireccion" = o."IDDireccionCliente"
      LEFT JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = o."IDEmpresa";

-- The quote's detail lines by kind: discounts by article type or family (no article, no budget),
-- tariffs (IDTarifa), budgets (IDPresupuesto), and the price scales of a line.
CREATE OR REPLACE VIEW "vFrmMntoOfertaComercialDescuento" AS
    SELECT d.* FROM "tbOfertaComercialDetalle" d
     WHERE d."IDArticulo" IS NULL AND d."IDPresupuesto" IS NULL AND d."IDTarifa" IS NULL;
CREATE OR REPLACE VIEW "vFrmMntoOfertaComercialTarifa" AS
    SELECT d.* FROM "tbOfertaComercialDetalle" d WHERE d."IDTarifa" IS NOT NULL;
CREATE OR REPLACE VIEW "vFrmMntoOfertaComercialPresupuesto" AS
    SELECT d.* FROM "tbOfertaComercialDetalle" d WHERE d."IDPresupuesto" IS NOT NULL;
CREATE OR REPLACE VIEW "vFrmMntoOfertaComercialPrecio" AS
    SELECT p.*, d."IDOfertaComercial" FROM "tbOfertaComercialDetallePrecio" p
      JOIN "tbOfertaComercialDetalle" d ON d."IDLineaOfertaDetalle" = p."IDLineaOfertaDetalle";
CREATE OR REPLACE VIEW "vFrmMntoOfertaComercialDocumento" AS
    SELECT o.* FROM "tbOfertaComercialDocumento" o;

-- The quotes by the year of their date: each quote of a customer and company, its amount (in
-- currency A) under the month of its date ("1" .. "12") and in the year's total (Saldo).
CREATE OR REPLACE VIEW "vCIOfertaComercialPorEjercicio" AS
    SELECT c."IDOfertaComercial", c."NumOferta", c."RevOferta", c."DescOfertaComercial", c."FechaOferta",
           CAST(date_part('year', c."FechaOferta") AS integer) AS "Año", c."IDEstadoOferta", e."DescEstado",
           c."IDTipoOferta", c."IDCliente", cl."DescCliente", c."IDEmpresa", em."DescEmpresa", c."ImpOfertaVenta", c."ImpOfertaVentaA",
           c."ImpCosteOferta", c."MargenOfertaTrabajo",
           CASE WHEN date_part('month', c."FechaOferta") = 1 THEN c."ImpOfertaVentaA" ELSE 0 END AS "1",
           CASE WHEN date_part('month', c."FechaOferta") = 2 THEN c."ImpOfertaVentaA" ELSE 0 END AS "2",
           CASE WHEN date_part('month', c."FechaOferta") = 3 THEN c."ImpOfertaVentaA" ELSE 0 END AS "3",
           CASE WHEN date_part('month', c."FechaOferta") = 4 THEN c."ImpOfertaVentaA" ELSE 0 END AS "4",
           CASE WHEN date_part('month', c."FechaOferta") = 5 THEN c."ImpOfertaVentaA" ELSE 0 END AS "5",
           CASE WHEN date_part('month', c."FechaOferta") = 6 THEN c."ImpOfertaVentaA" ELSE 0 END AS "6",
           CASE WHEN date_part('month', c."FechaOferta") = 7 THEN c."ImpOfertaVentaA" ELSE 0 END AS "7",
           CASE WHEN date_part('month', c."FechaOferta") = 8 THEN c."ImpOfertaVentaA" ELSE 0 END AS "8",
           CASE WHEN date_part('month', c."FechaOferta") = 9 THEN c."ImpOfertaVentaA" ELSE 0 END AS "9",
           CASE WHEN date_part('month', c."FechaOferta") = 10 THEN c."ImpOfertaVentaA" ELSE 0 END AS "10",
           CASE WHEN date_part('month', c."FechaOferta") = 11 THEN c."ImpOfertaVentaA" ELSE 0 END AS "11",
           CASE WHEN date_part('month', c."FechaOferta") = 12 THEN c."ImpOfertaVentaA" ELSE 0 END AS "12",
           c."ImpOfertaVentaA" AS "Saldo"
      FROM "tbOfertaComercialCabecera" c
      LEFT JOIN "tbOfertaComercialEstado" e ON e."IDEstado" = c."IDEstadoOferta"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroEmpresa" em ON em."IDEmpresa" = c."IDEmpresa";

-- The quotes' lines to treat: to launch as sales or purchases, or to update the customer with.
CREATE OR REPLACE VIEW "vFrmOfertaComercialTratamiento" AS
    SELECT d.*, c."RevOferta", c."DescOfertaComercial", c."FechaOferta", c."IDCliente",
           cl."DescCliente", c."IDEstadoOferta", c."IDEmpresa", c."IDUsuario"
      FROM "tbOfertaComercialDetalle" d
      JOIN "tbOfertaComercialCabecera" c ON c."IDOfertaComercial" = d."IDOfertaComercial"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";

-- The masters.
CREATE OR REPLACE VIEW "vFrmOfertaComercialConcepto" AS SELECT * FROM "tbOfertaComercialConcepto";
CREATE OR REPLACE VIEW "vFrmOfertaComercialEstado" AS SELECT * FROM "tbOfertaComercialEstado";
CREATE OR REPLACE VIEW "vFrmOfertaComercialTipo" AS SELECT * FROM "tbOfertaComercialTipo";

-- The quote screen's article lines (196's view) with the rest of the line's columns its grid shows.
CREATE OR REPLACE VIEW "vFrmMntoOfertaComercialArticulo" AS
    SELECT d."IDLineaOfertaDetalle", d."IDOfertaComercial", d."IDConcepto", d."IDArticulo", d."DescDetalle",
           d."IDUDVenta", d."UDValoracion", d."QEstimadaConsumo", d."Precio", d."PrecioA", d."CosteUnitario",
           d."CosteUnitarioA", d."Dto1", d."Dto2", d."Dto3", d."Dto", d."ImpOfertaVenta", d."ImpCosteOferta",
           d."MargenOfertaTrabajo", d."IDEvaluador", d."IDProveedor", d."IDTipoIva",
           d."NumOferta",
           d."IDLineaOfertaComercial",
           d."IDTipo",
           d."IDFamilia",
           d."IDTarifa",
           d."OrdenTarifa",
           d."IDPresupuesto",
           d."NPresupuesto",
           d."RefCliente",
           d."DescRefCliente",
           d."Revision",
           d."Configurable",
           d."PrecioB",
           d."CosteUnitarioB",
           d."CosteProveedor",
           d."CosteUdInterna",
           d."IDMonedaProveedor",
           d."DtoComp1",
           d."DtoComp2",
           d."DtoComp3",
           d."ImpOfertaVentaA",
           d."ImpOfertaVentaB",
           d."ImpCosteOfertaA",
           d."ImpCosteOfertaB",
           d."ActualizarCliente",
           d."LanzarCompra",
           d."LanzarVenta",
           d."EstadoCliente",
           d."EstadoCompra",
           d."EstadoVenta",
           d."IDEstadoLineaOferta",
           d."FechaEntrega",
           d."FechaCreacionAudi",
           d."FechaModificacionAudi",
           d."UsuarioAudi"
      FROM "tbOfertaComercialDetalle" d
     WHERE d."IDArticulo" IS NOT NULL;
