-- Tables and views the accounting, sales and project dialogs of CommonClasses read (AltaPlanContable,
-- RiesgoCliente, Analitica, Representantes, frmFacturacionProvisional, frmVerEntregasACuenta), where
-- no earlier schema file has them. Same conventions as 10_maestros.sql. Tables that belong to the
-- entities of other parts (073 Financiero, 102 Representantes, 016 Clientes) are made
-- only if their own file has not (IF NOT EXISTS), with the columns their business code uses.

-- Fiscal years (entity EjercicioContable, 073 Financiero; EjercicioContableInfo): dates, the digits
-- of auxiliary accounts and of the ledger levels made automatically (DigitosMayor1..6), closing
-- state, default year (per VAT book A or B, AIva), the currencies A and B.
CREATE TABLE IF NOT EXISTS "tbMaestroEjercicio" (
    "IDEjercicio" varchar(10) NOT NULL PRIMARY KEY,
    "DescEjercicio" varchar(100),
    "FechaDesde" timestamp,
    "FechaHasta" timestamp,
    "DigitosAuxiliar" integer DEFAULT 10,
    "DigitosPresupuestos" integer DEFAULT 0,
    "DigitosMayor1" boolean DEFAULT false,
    "DigitosMayor2" boolean DEFAULT false,
    "DigitosMayor3" boolean DEFAULT false,
    "DigitosMayor4" boolean DEFAULT false,
    "DigitosMayor5" boolean DEFAULT false,
    "DigitosMayor6" boolean DEFAULT false,
    "IDEjercicioAnterior" varchar(10),
    "UltimoMesCerrado" integer DEFAULT 0,
    "NAsiento" integer DEFAULT 0,
    "EjercicioCerrado" boolean DEFAULT false,
    "Predeterminado" boolean DEFAULT false,
    "Consolidacion" boolean DEFAULT false,
    "Eliminacion" boolean DEFAULT false,
    "IDEjercicioEliminacion" varchar(10),
    "AIva" boolean DEFAULT true,
    "VisibleDiario" boolean DEFAULT true,
    "UltimoNDeclaracion" integer DEFAULT 0,
    "UltimoAñoDeclaracion" integer DEFAULT 0,
    "UltimaFechaDeclaracion" timestamp,
    "IDEjercicioTributario" varchar(10),
    "EjercicioTributario" boolean DEFAULT false,
    "MonedaA" varchar(10),
    "MonedaB" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The chart of accounts of each fiscal year (entity PlanContable, 073 Financiero): an account of a
-- group company (Grupo) carries its NIF; Auxiliar marks a postable account; Analitica one whose
-- postings are broken down by cost centre.
CREATE TABLE IF NOT EXISTS "tbPlanContable" (
    "IDEjercicio" varchar(10) NOT NULL,
    "IDCContable" varchar(25) NOT NULL,
    "DescCContable" varchar(300),
    "Grupo" boolean DEFAULT false,
    "Eliminacion" boolean DEFAULT false,
    "NIFEmpresa" varchar(25),
    "Auxiliar" boolean DEFAULT false,
    "Analitica" boolean DEFAULT false,
    "IDContador" varchar(10),
    "IDDivisa" varchar(10),
    "FechaUltimaConciliacion" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEjercicio", "IDCContable")
);

-- An account with the auxiliary digits of its year (PlanContableInfo).
CREATE OR REPLACE VIEW "vNegPlanContableInfo" AS
    SELECT p."IDEjercicio", p."IDCContable", p."DescCContable", e."DigitosAuxiliar", p."Auxiliar",
           p."Analitica", p."IDContador", p."IDDivisa"
      FROM "tbPlanContable" p JOIN "tbMaestroEjercicio" e ON e."IDEjercicio" = p."IDEjercicio";

-- Credit risk of a customer: whether it is controlled (Riesgo) against the risk granted
-- (RiesgoConcedido, 20_business_general.sql).
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Riesgo" boolean DEFAULT false;

-- What a customer has pending against its risk, in currency A (Business.Negocio.RiesgoCliente): the
-- part not yet served of its open order lines (pending or partly served), its delivery note lines
-- not fully invoiced, and its invoices not posted yet.
CREATE OR REPLACE VIEW "vNegClienteRiesgo" AS
    SELECT c."IDCliente", c."DescCliente", COALESCE(c."Riesgo", false) AS "Riesgo",
           COALESCE(c."RiesgoConcedido", 0) AS "RiesgoConcedido",
           COALESCE((SELECT SUM(l."ImporteA" * (l."QPedida" - l."QServida") / l."QPedida")
                       FROM "tbPedidoVentaLinea" l JOIN "tbPedidoVentaCabecera" p ON p."IDPedido" = l."IDPedido"
                      WHERE p."IDCliente" = c."IDCliente" AND l."Estado" IN (0, 1)
                        AND l."QPedida" <> 0 AND l."QPedida" > l."QServida"), 0) AS "PdtePedidos",
           COALESCE((SELECT SUM(l."ImporteA")
                       FROM "tbAlbaranVentaLinea" l JOIN "tbAlbaranVentaCabecera" a ON a."IDAlbaran" = l."IDAlbaran"
                      WHERE a."IDCliente" = c."IDCliente" AND l."EstadoFactura" <> 2), 0) AS "PdteAlbaranes",
           COALESCE((SELECT SUM(l."ImporteA")
                       FROM "tbFacturaVentaLinea" l JOIN "tbFacturaVentaCabecera" f ON f."IDFactura" = l."IDFactura"
                      WHERE f."IDCliente" = c."IDCliente" AND f."Estado" = 0), 0) AS "PdteFacturas"
      FROM "tbMaestroCliente" c;

-- Sales representatives (entity Representante, 102 Representantes).
CREATE TABLE IF NOT EXISTS "tbMaestroRepresentante" (
    "IDRepresentante" varchar(10) NOT NULL PRIMARY KEY,
    "DescRepresentante" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The representatives of a customer and the commission percentage agreed with each (entity
-- ClienteRepresentante, 016 Clientes): for one article, or for any article (IDArticulo empty).
CREATE TABLE IF NOT EXISTS "tbClienteRepresentante" (
    "IDCliente" varchar(25) NOT NULL,
    "IDRepresentante" varchar(10) NOT NULL,
    "IDArticulo" varchar(25) NOT NULL DEFAULT '',
    "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCliente", "IDRepresentante", "IDArticulo")
);

-- The representatives of the lines of orders, delivery notes and invoices with their names (the
-- Representantes dialog).
CREATE OR REPLACE VIEW "VFrmMntoPedidoVentaRepresentante" AS
    SELECT r.*, m."DescRepresentante"
      FROM "tbPedidoVentaRepresentante" r LEFT JOIN "tbMaestroRepresentante" m ON m."IDRepresentante" = r."IDRepresentante";
CREATE OR REPLACE VIEW "VFrmMntoAlbaranVentaRepresentante" AS
    SELECT r.*, m."DescRepresentante"
      FROM "tbAlbaranVentaRepresentante" r LEFT JOIN "tbMaestroRepresentante" m ON m."IDRepresentante" = r."IDRepresentante";
CREATE OR REPLACE VIEW "VFrmMntoFacturaVentaRepresentante" AS
    SELECT r.*, m."DescRepresentante"
      FROM "tbFacturaVentaRepresentante" r LEFT JOIN "tbMaestroRepresentante" m ON m."IDRepresentante" = r."IDRepresentante";

-- Advance payments on account (entregas a cuenta, 028 EntregasACuenta) of a customer (Circuito 0,
-- sales) or a supplier (Circuito 1, purchases): kind (enumTipoEntrega: advance, deposit,
-- withholding), date, article, amount and the part already deducted in invoices (frmVerEntregasACuenta).
CREATE TABLE IF NOT EXISTS "tbEntregaCuenta" (
    "IDEntrega" integer NOT NULL PRIMARY KEY,
    "Circuito" integer NOT NULL DEFAULT 0,
    "TipoEntrega" integer DEFAULT 0,
    "FechaEntrega" timestamp,
    "IDCliente" varchar(25),
    "IDProveedor" varchar(25),
    "IDArticulo" varchar(25),
    "DescEntrega" varchar(300),
    "IDMoneda" varchar(10),
    "Importe" double precision DEFAULT 0,
    "ImporteFacturado" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
