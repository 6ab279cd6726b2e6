-- 016 Clientes: the customers (MntoClientes) with their addresses, banks, articles and price
-- scales, rates, family discounts, promotions, agents, holidays and observations; the kinds of
-- customer (MntoTiposCliente), the distributors of a customer (MntoClienteDistribuidor), the
-- customers blocked by risk (CIClientesBloqueados), the electronic invoice permissions
-- (CIActFactElecClientes) and the commercial query of a customer (CIComercial).

-- The customer's fields the maintenance shows (those other parts add too are declared alike, so
-- the screen's view carries them whichever file runs first).
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Activo" boolean DEFAULT true;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "AgrupAlbaran" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "AgrupAlbaranObra" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "AgrupFactura" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "AgrupFacturaObra" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "AgrupOT" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "AgrupOTObra" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "AgrupPedido" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "AlbaranValorado" boolean;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "BaseDatos" uuid;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCAnticipo" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCCliente" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCClientePdte" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCEfectosCliente" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCEfectosGestionCobros" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCFianza" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCRetencion" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CertificadoCalidad" boolean DEFAULT false;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "ClienteFactoring" boolean DEFAULT false;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CodPostal" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CondicionesEspPortes" text;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "DepartamentoEDI" varchar(50);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "DiaFacturacion" integer;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "DiasRetraso" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Direccion" varchar(300);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "DtoComercialLinea" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Email" varchar(100);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "EmpresaGrupo" boolean DEFAULT false;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "EnvioCompleto" boolean DEFAULT false;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "FacturaElectronica" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "FacturarTasaResiduos" boolean;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Fax" varchar(50);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "FechaAlta" timestamp;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "FianzaObligatoria" boolean;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "GenerarDaa" boolean DEFAULT false;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "GrupoArticulo" boolean DEFAULT false;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "GrupoFactura" boolean;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "GrupoPresupuesto" boolean DEFAULT false;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "GrupoRiesgo" boolean;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDAlmacenContenedor" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDAseguradora" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDBancoPropio" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDBuzonEDI" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDCAE" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDCCEfectosCartera" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDClasificacionObra" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDCNAE" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDConsignatario" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDConsignatarioPagador" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDContadorAbono" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDContadorCargo" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDContCodBarras" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDEDIFormato" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDIdioma" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDMercado" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDModoTransporte" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDMotivoNoAsegurado" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDOperario" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDOperarioBloqueo" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDProveedor" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDProveedorAsociado" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDTarifaAbono" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDTipoAsiento" integer;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDTipoCliente" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDTipoEtiquetaCaja" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDTipoEtiquetaContenedor" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDTipoIva" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDUDExpedicion" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDZona" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IVAReducido" boolean DEFAULT false;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "LimiteCapitalAsegurado" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "MargenAdelanto" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "MargenRetraso" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Movil" varchar(50);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "NIFRepresentanteLegal" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "NPolizaAseg" varchar(50);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "NumeroCopias" integer DEFAULT 1;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "NumeroCopiasAlbaranes" integer DEFAULT 1;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "PeriodoFacturacion" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Poblacion" varchar(100);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "PortesEspRetornos" boolean;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "PortesEspSalidas" boolean;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Prioridad" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Provincia" varchar(100);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "RefAseguradora" varchar(50);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "ReferenciaProveedor" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "RetencionIRPF" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "RiesgoInterno" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "FechaRiesgo" timestamp;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Especial" boolean DEFAULT false;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "SeccionEDI" varchar(50);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Telefono" varchar(50);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Telefono2" varchar(50);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "TextoBloqueo" text;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "TieneRE" boolean DEFAULT false;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "TipoDocIdentidad" integer;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "TipoFacturacion" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "TipoGeneracionSeguros" integer;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "VerificarEDI" integer DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Web" varchar(100);

CREATE TABLE IF NOT EXISTS "tbMaestroTipoCliente" (
    "IDTipoCliente" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoCliente" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Masters the customer's combos and searches read (declared here when no part has them).
CREATE TABLE IF NOT EXISTS "tbMaestroFormaPago" (
    "IDFormaPago" varchar(10) NOT NULL PRIMARY KEY,
    "DescFormaPago" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbMaestroCondicionEnvio" (
    "IDCondicionEnvio" varchar(10) NOT NULL PRIMARY KEY,
    "DescCondicionEnvio" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbMaestroIdioma" (
    "IDIdioma" varchar(10) NOT NULL PRIMARY KEY,
    "DescIdioma" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbMaestroModoTrasporte" (
    "IDModoTransporte" varchar(10) NOT NULL PRIMARY KEY,
    "DescModoTransporte" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbMaestroTipoEtiqueta" (
    "IDTipoEtiqueta" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoEtiqueta" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbEDIFormato" (
    "IDEDIFormato" varchar(10) NOT NULL PRIMARY KEY,
    "DescEDIFormato" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbMaestroMercado" (
    "IDMercado" varchar(10) NOT NULL PRIMARY KEY,
    "DescMercado" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbPromocionCabecera" (
    "IDPromocion" varchar(25) NOT NULL PRIMARY KEY,
    "DescPromocion" varchar(100),
    "FechaDesde" timestamp,
    "FechaHasta" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
-- EMCS codes (excise movements): the internal destination codes of an address (TipoCodigo 4).
CREATE TABLE IF NOT EXISTS "tbEMCSCodigos" (
    "IDCodigo" varchar(25) NOT NULL,
    "TipoCodigo" integer NOT NULL,
    "DescCodigo" varchar(200),
    PRIMARY KEY ("IDCodigo", "TipoCodigo")
);

-- The customer's details kept in the maintenance.
CREATE TABLE IF NOT EXISTS "tbClienteObservacion" (
    "IDLineaObservacion" integer NOT NULL PRIMARY KEY,
    "IDCliente" varchar(25) NOT NULL,
    "Entidad" varchar(100),
    "IDObservacion" varchar(25),
    "Observacion" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbClientePromocion" (
    "IDClientePromocion" integer NOT NULL PRIMARY KEY,
    "IDCliente" varchar(25) NOT NULL,
    "IDPromocion" varchar(25) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbClienteVacaciones" (
    "IDClienteVacaciones" integer NOT NULL PRIMARY KEY,
    "IDCliente" varchar(25) NOT NULL,
    "FechaDesde" timestamp,
    "FechaHasta" timestamp,
    "FechaAlternativa" timestamp,
    "Descripcion" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbHistoricoPreciosCliente" (
    "IDHistorico" integer NOT NULL PRIMARY KEY,
    "IDCliente" varchar(25) NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "FechaCambio" timestamp,
    "Precio" double precision DEFAULT 0,
    "PVP" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbHistoricoPreciosClienteQDesde" (
    "IDHistorico" integer NOT NULL PRIMARY KEY,
    "IDCliente" varchar(25) NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "QDesde" double precision DEFAULT 0,
    "FechaCambio" timestamp,
    "Precio" double precision DEFAULT 0,
    "PVP" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
-- The distributors a customer sells through (MntoClienteDistribuidor).
CREATE TABLE IF NOT EXISTS "tbClienteDistribuidor" (
    "IDCliente" varchar(25) NOT NULL,
    "IDClienteDistribuidor" varchar(25) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCliente", "IDClienteDistribuidor")
);

-- What the customer's grids show of its addresses and articles.
ALTER TABLE "tbClienteDireccion" ADD COLUMN IF NOT EXISTS "CifCliente" varchar(25);
ALTER TABLE "tbClienteDireccion" ADD COLUMN IF NOT EXISTS "DomicilioFiscal" boolean DEFAULT false;
ALTER TABLE "tbClienteDireccion" ADD COLUMN IF NOT EXISTS "EMCS" boolean DEFAULT false;
ALTER TABLE "tbClienteDireccion" ADD COLUMN IF NOT EXISTS "CodigoTipoDestino" integer;
ALTER TABLE "tbClienteDireccion" ADD COLUMN IF NOT EXISTS "TipoDestinoInterno" varchar(25);
-- The address's EMCS data (frmDatosEMCS, the address grid's "Datos EMCS").
ALTER TABLE "tbClienteDireccion" ADD COLUMN IF NOT EXISTS "DuracionTransporte" varchar(25);
ALTER TABLE "tbClienteDireccion" ADD COLUMN IF NOT EXISTS "EMCSDestinatario" boolean DEFAULT false;
ALTER TABLE "tbClienteDireccion" ADD COLUMN IF NOT EXISTS "EMCSLugarEntrega" boolean DEFAULT false;
ALTER TABLE "tbClienteDireccion" ADD COLUMN IF NOT EXISTS "EMCSAutoridadAgroalimentaria" varchar(25);
ALTER TABLE "tbClienteDireccion" ADD COLUMN IF NOT EXISTS "EMCSAduanaExportacion" varchar(25);
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "Activo" boolean DEFAULT true;
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "CodigoEDI" varchar(25);
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "IDUDExpedicion" varchar(10);
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "EstadoCivil" integer;
ALTER TABLE "tbObraPromoClienteComprador" ADD COLUMN IF NOT EXISTS "Regimen" integer;
-- A local of a development sold to a customer.
ALTER TABLE "tbObraPromoLocal" ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25);

CREATE VIEW "frmMntoClientes" AS
    SELECT c.*, o."DescOperario" AS "DescOperarioBloqueo"
      FROM "tbMaestroCliente" c
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = c."IDOperarioBloqueo";

CREATE VIEW "vfrmMntoClienteDireccion" AS
    SELECT d.*, p."DescPais", a."DescAlmacen"
      FROM "tbClienteDireccion" d
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = d."IDPais"
      LEFT JOIN "tbMaestroAlmacen" a ON a."IDAlmacen" = d."IDAlmacen";

CREATE VIEW "vfrmMntoClienteBanco" AS
    SELECT cb.*, b."DescBanco"
      FROM "tbClienteBanco" cb
      LEFT JOIN "tbMaestroBanco" b ON b."IDBanco" = cb."IDBanco";

CREATE VIEW "vfrmMntoClienteArticuloCliente" AS
    SELECT ac.*, a."DescArticulo", u."DescUdMedida" AS "DescUDExpedicion", od."NumOferta"
      FROM "tbArticuloCliente" ac
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = ac."IDArticulo"
      LEFT JOIN "tbMaestroUdMedida" u ON u."IDUdMedida" = ac."IDUDExpedicion"
      LEFT JOIN "tbOfertaComercialDetalle" od ON od."IDLineaOfertaDetalle" = ac."IDLineaOfertaDetalle";

CREATE VIEW "VMntoClienteFamiliaDescuento" AS
    SELECT cf.*, t."DescTipo", f."DescFamilia", od."NumOferta"
      FROM "tbClienteDescuentoFamilia" cf
      LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = cf."IDTipo"
      LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = cf."IDTipo" AND f."IDFamilia" = cf."IDFamilia"
      LEFT JOIN "tbOfertaComercialDetalle" od ON od."IDLineaOfertaDetalle" = cf."IDLineaOfertaDetalle";

CREATE VIEW "vfrmMntoClienteTarifa" AS
    SELECT ct.*, t."DescTarifa", od."NumOferta"
      FROM "tbClienteTarifa" ct
      LEFT JOIN "tbMaestroTarifa" t ON t."IDTarifa" = ct."IDTarifa"
      LEFT JOIN "tbOfertaComercialDetalle" od ON od."IDLineaOfertaDetalle" = ct."IDLineaOfertaDetalle";

CREATE VIEW "vfrmMntoClientePromocion" AS
    SELECT cp.*, p."DescPromocion", p."FechaDesde", p."FechaHasta"
      FROM "tbClientePromocion" cp
      LEFT JOIN "tbPromocionCabecera" p ON p."IDPromocion" = cp."IDPromocion";

-- The customer's agents: those for every article, and those for one article.
CREATE VIEW "vfrmMntoClienteRepresentante" AS
    SELECT cr.*, r."DescRepresentante"
      FROM "tbClienteRepresentante" cr
      LEFT JOIN "tbMaestroRepresentante" r ON r."IDRepresentante" = cr."IDRepresentante"
     WHERE COALESCE(cr."IDArticulo", '') = '';
CREATE VIEW "vfrmMntoClienteRepresentanteArticulo" AS
    SELECT cr.*, r."DescRepresentante", a."DescArticulo"
      FROM "tbClienteRepresentante" cr
      LEFT JOIN "tbMaestroRepresentante" r ON r."IDRepresentante" = cr."IDRepresentante"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = cr."IDArticulo"
     WHERE COALESCE(cr."IDArticulo", '') <> '';

CREATE VIEW "VFrmMntoClienteVacaciones" AS
    SELECT * FROM "tbClienteVacaciones";

CREATE VIEW "vfrmClienteObservacion" AS
    SELECT co.*, o."DescObservacion"
      FROM "tbClienteObservacion" co
      LEFT JOIN "tbMaestroObservacion" o ON o."IDObservacion" = co."IDObservacion";

CREATE VIEW "vFrmMntoClienteVentasRealizadas" AS
    SELECT * FROM "tbObraPromoLocal";

CREATE VIEW "vFrmMntoClienteCompradores" AS
    SELECT c.*, p."DescPais"
      FROM "tbObraPromoClienteComprador" c
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = c."IDPais";

-- The counters of the sales invoices, for the customer's series of credit and debit notes.
CREATE VIEW "vContadoresSeriesAbonoCargo" AS
    SELECT c."IDContador", c."DescContador", e."Entidad"
      FROM "tbMaestroContador" c
      JOIN "tbEntidadContador" e ON e."IDContador" = c."IDContador"
     WHERE e."Entidad" = 'FacturaVentaCabecera';

-- The distributors of each customer.
CREATE VIEW "frmMntoClienteDistribuidor" AS
    SELECT d.*, c."DescCliente", cd."DescCliente" AS "DescClienteDistribuidor"
      FROM "tbClienteDistribuidor" d
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = d."IDCliente"
      LEFT JOIN "tbMaestroCliente" cd ON cd."IDCliente" = d."IDClienteDistribuidor";

-- The customers whose risk or block the query lists: the risk granted against what they have
-- pending (vNegClienteRiesgo), whether it is exceeded, and their block.
CREATE VIEW "vCIClientesRiesgoBloqueoCltes" AS
    SELECT c."IDCliente", c."DescCliente", c."RazonSocial", c."CifCliente", c."Bloqueado", c."TextoBloqueo",
           c."IDOperarioBloqueo", c."Riesgo", c."RiesgoConcedido", c."IDAseguradora", c."LimiteCapitalAsegurado",
           c."IDMotivoNoAsegurado", c."FacturaElectronica", c."Activo",
           COALESCE(r."PdtePedidos", 0) AS "PdtePedidos", COALESCE(r."PdteAlbaranes", 0) AS "PdteAlbaranes",
           COALESCE(r."PdteFacturas", 0) AS "PdteFacturas",
           COALESCE(r."PdtePedidos", 0) + COALESCE(r."PdteAlbaranes", 0) + COALESCE(r."PdteFacturas", 0) AS "RiesgoConsumido",
           COALESCE(c."RiesgoConcedido", 0) - (COALESCE(r."PdtePedidos", 0) + COALESCE(r."PdteAlbaranes", 0) + COALESCE(r."PdteFacturas", 0)) AS "RiesgoDisponible",
           (COALESCE(c."Riesgo", false) AND COALESCE(r."PdtePedidos", 0) + COALESCE(r."PdteAlbaranes", 0) + COALESCE(r."PdteFacturas", 0) > COALESCE(c."RiesgoConcedido", 0)) AS "RiesgoSuperado",
           -- ... and what 115's CIBloqueoCltes reads: the block's operator, the risk left to use
           -- (none without risk control) and whether it is exceeded (1) or not (0).
           o."DescOperario" AS "DescOperarioBloqueo",
           CASE WHEN COALESCE(c."Riesgo", false)
                THEN COALESCE(c."RiesgoConcedido", 0) - (COALESCE(r."PdtePedidos", 0) + COALESCE(r."PdteAlbaranes", 0) + COALESCE(r."PdteFacturas", 0))
                ELSE 0 END AS "PorAplicar",
           CASE WHEN COALESCE(c."Riesgo", false) AND COALESCE(r."PdtePedidos", 0) + COALESCE(r."PdteAlbaranes", 0) + COALESCE(r."PdteFacturas", 0) > COALESCE(c."RiesgoConcedido", 0)
                THEN 1 ELSE 0 END AS "Excedido",
           -- the rented material pending to invoice of the last risk analysis, and the live risk
           -- (its collections not collected yet).
           NULLIF(a."PdteFacturarMatAlquilado", '')::double precision AS "PdteFacturarMatAlquilado",
           COALESCE((SELECT SUM(co."ImpVencimientoA") FROM "tbCobro" co
                      WHERE co."IDCliente" = c."IDCliente" AND co."FechaCobro" IS NULL), 0) AS "RiesgoVivo"
      FROM "tbMaestroCliente" c
      LEFT JOIN "vNegClienteRiesgo" r ON r."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = c."IDOperarioBloqueo"
      LEFT JOIN "tbClienteAnalisisRiesgo" a ON a."IDCliente" = c."IDCliente";

-- The commercial query of a customer: its offers' lines and what they were ordered as, and its offers.
CREATE VIEW "VfrmClientesConsultaComerciales" AS
    SELECT oc."IDCliente", oc."IDOfertaComercial", oc."NumOferta", oc."FechaOferta", od."IDLineaOfertaDetalle",
           od."IDArticulo", od."DescDetalle", od."Precio", od."Dto1", od."Dto2", od."Dto3",
           pl."IDPedido", pc."NPedido", pc."FechaPedido", pl."QPedida"
      FROM "tbOfertaComercialCabecera" oc
      JOIN "tbOfertaComercialDetalle" od ON od."IDOfertaComercial" = oc."IDOfertaComercial"
      LEFT JOIN "tbPedidoVentaLinea" pl ON pl."IDLineaOfertaDetalle" = od."IDLineaOfertaDetalle"
      LEFT JOIN "tbPedidoVentaCabecera" pc ON pc."IDPedido" = pl."IDPedido";
CREATE VIEW "vfrmclienteconsultacomercialesoferta" AS
    SELECT oc."IDCliente", oc."IDOfertaComercial", oc."NumOferta", oc."RevOferta", oc."DescOfertaComercial",
           oc."FechaOferta", oc."IDEstadoOferta", oc."ImpOfertaVenta"
      FROM "tbOfertaComercialCabecera" oc;
-- The rates the query shows.
CREATE VIEW "frmMntoTarifa" AS
    SELECT * FROM "tbMaestroTarifa";
