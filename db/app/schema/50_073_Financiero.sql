-- 073 Financiero (Business.Financiero): accounting. Fiscal years and their closing periods, the
-- chart of accounts and its analytic split, the journal (entries, their cost-centre lines, the
-- provisional journal), posting templates, predefined entries, budgets, balance reports, bank
-- statements (CSB43) and reconciliation, consolidation, cash journal, stock regularisation and
-- the public-sector bodies. Also the tables of the Negocio classes the postings read (collections,
-- payments, remittances, states, groupings, invoice types, fixed assets, article analytics), made
-- only if their own part's file has not. Columns are those the business code reads and writes.
-- Same conventions as 10_maestros.sql (quoted names in their own case).

-- The fiscal year (tbMaestroEjercicio) and the chart of accounts (tbPlanContable) are made by
-- 33_commonclasses_finance.sql; here the columns the accounting jobs add.
ALTER TABLE "tbPlanContable" ADD COLUMN IF NOT EXISTS "IDAgrupacion" varchar(10);

-- Closing periods of a fiscal year (entity Cierre): 0 the opening, 1..N the dated periods, N+1
-- the regularisation and N+2 the closing.
CREATE TABLE IF NOT EXISTS "tbMaestroCierre" (
    "IDEjercicio" varchar(10) NOT NULL,
    "IDMesCierre" integer NOT NULL,
    "DescMesCierre" varchar(100),
    "FechaDesde" timestamp,
    "FechaHasta" timestamp,
    "Secuencia" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEjercicio", "IDMesCierre")
);

-- The journal (entity DiarioContable): one row per line (apunte) of an entry (NAsiento) of a
-- year. ImpApunteA/B are signed (debit positive, credit negative), ImpDebe/ImpHaber unsigned;
-- Mes is the closing period of FechaApunte, MesCierre the period in which it was closed;
-- Mayor1..6 the first 1..6 digits of the account.
CREATE TABLE IF NOT EXISTS "tbDiarioContable" (
    "IDApunte" integer NOT NULL PRIMARY KEY,
    "IDEjercicio" varchar(10) NOT NULL,
    "NAsiento" integer NOT NULL,
    "FechaApunte" timestamp,
    "IDTipoApunte" integer DEFAULT 0,
    "IDCContable" varchar(25),
    "DescApunte" varchar(100),
    "DH" varchar(1),
    "ImpApunteA" double precision DEFAULT 0,
    "ImpApunteB" double precision DEFAULT 0,
    "ImpDebeA" double precision DEFAULT 0,
    "ImpHaberA" double precision DEFAULT 0,
    "ImpDebeB" double precision DEFAULT 0,
    "ImpHaberB" double precision DEFAULT 0,
    "IDMoneda" varchar(10),
    "ImpMoneda" double precision,
    "FechaValor" timestamp,
    "FechaIntroduccion" timestamp,
    "Mes" integer,
    "MesCierre" integer,
    "Mayor1" varchar(25),
    "Mayor2" varchar(25),
    "Mayor3" varchar(25),
    "Mayor4" varchar(25),
    "Mayor5" varchar(25),
    "Mayor6" varchar(25),
    "IDDocumento" integer,
    "NDocumento" varchar(25),
    "IDObra" integer,
    "NObra" varchar(25),
    "IDConcepto" varchar(10),
    "NContador" varchar(25),
    "Texto" text,
    "NumeroTexto" integer,
    "TipoGeneracion" integer DEFAULT 0,
    "ConciliacionAutomatica" boolean DEFAULT false,
    "ConciliacionManual" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE INDEX IF NOT EXISTS "IX_tbDiarioContable_Asiento" ON "tbDiarioContable" ("IDEjercicio", "NAsiento");
CREATE INDEX IF NOT EXISTS "IX_tbDiarioContable_Cuenta" ON "tbDiarioContable" ("IDEjercicio", "IDCContable");

-- The cost-centre split of a journal line (entity DiarioContableCentro): ImporteA/B signed like
-- the line's ImpApunteA/B.
CREATE TABLE IF NOT EXISTS "tbDiarioContableCentro" (
    "IDApunte" integer NOT NULL,
    "IDCentroCoste" varchar(25) NOT NULL,
    "IDCentroGestion" varchar(10),
    "Porcentaje" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDApunte", "IDCentroCoste")
);

-- The provisional journal (entity DiarioContableProvisional): lines simulated before posting.
CREATE TABLE IF NOT EXISTS "tbDiarioContableProvisional" (
    "IDApunte" integer NOT NULL PRIMARY KEY,
    "IDEjercicio" varchar(10),
    "NAsiento" integer,
    "FechaApunte" timestamp,
    "FechaValor" timestamp,
    "IDTipoApunte" integer DEFAULT 0,
    "IDCContable" varchar(25),
    "DescApunte" varchar(100),
    "DH" varchar(1),
    "ImpApunteA" double precision DEFAULT 0,
    "ImpApunteB" double precision DEFAULT 0,
    "ImpDebeA" double precision DEFAULT 0,
    "ImpHaberA" double precision DEFAULT 0,
    "ImpDebeB" double precision DEFAULT 0,
    "ImpHaberB" double precision DEFAULT 0,
    "IDDocumento" integer,
    "NDocumento" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The analytic split of an account of the chart (entity PlanContableAnalitico): the percentage
-- of each posted amount each cost centre takes.
CREATE TABLE IF NOT EXISTS "tbPlanContableAnalitica" (
    "IDEjercicio" varchar(10) NOT NULL,
    "IDCContable" varchar(25) NOT NULL,
    "IDCentroCoste" varchar(25) NOT NULL,
    "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEjercicio", "IDCContable", "IDCentroCoste")
);

-- The split the postings apply to an account (ProcesoContabilizacion.CrearAnaliticaDesdePlanContable).
CREATE OR REPLACE VIEW "vNegEnlaceContableCuentaAnalitica" AS
    SELECT a."IDEjercicio", a."IDCContable", a."IDCentroCoste", a."Porcentaje"
      FROM "tbPlanContableAnalitica" a;

-- Posting templates (entity PlantillaContabilizacion): per kind of posting (Tipo) and step
-- (IDMetodo) the account, side and description of the line; the rows marked Seleccion apply.
CREATE TABLE IF NOT EXISTS "tbPlantillaContabilizacion" (
    "IDPlantilla" varchar(25) NOT NULL,
    "Tipo" varchar(50) NOT NULL,
    "IDMetodo" varchar(50) NOT NULL,
    "IDCContable" varchar(25),
    "DH" varchar(1),
    "DescApunte" varchar(100),
    "Seleccion" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDPlantilla", "Tipo", "IDMetodo")
);

-- Predefined entries (entities AsientoPredeter, AsientoPredeterLinea, AsientoPredeterAnalitica).
CREATE TABLE IF NOT EXISTS "tbMaestroAsientoPredeter" (
    "IDTipoAsiento" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoAsiento" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbMaestroAsientoPredeterLinea" (
    "IDLinea" integer NOT NULL PRIMARY KEY,
    "IDTipoAsiento" varchar(10),
    "IDCContable" varchar(25),
    "DescApunte" varchar(100),
    "ImpDebe" double precision DEFAULT 0,
    "ImpHaber" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbMaestroAsientoPredeterAnalitica" (
    "IDLinea" integer NOT NULL,
    "IDCentroCoste" varchar(25) NOT NULL,
    "IDCentroGestion" varchar(10),
    "Importe" double precision DEFAULT 0,
    "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLinea", "IDCentroCoste")
);
-- The lines of a predefined entry with their split (PrcCrearAsientoReparto).
CREATE OR REPLACE VIEW "vFrmAsientoPredefinidoAnalitica" AS
    SELECT l."IDTipoAsiento", l."IDLinea", l."IDCContable", l."DescApunte", l."ImpDebe", l."ImpHaber",
           a."IDCentroCoste", a."IDCentroGestion", a."Importe", a."Porcentaje"
      FROM "tbMaestroAsientoPredeterLinea" l
      LEFT JOIN "tbMaestroAsientoPredeterAnalitica" a ON a."IDLinea" = l."IDLinea";

-- The analytic levels and their links (entities AnaliticaNivel1..5, AnaliticaR12..R45); the
-- cost centres joining them are 109's tbMaestroCentroCosteAnalitica.
CREATE TABLE IF NOT EXISTS "tbAnaliticaNivel1" ("IDAnalitica1" varchar(10) NOT NULL PRIMARY KEY, "DescAnalitica1" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbAnaliticaNivel2" ("IDAnalitica2" varchar(10) NOT NULL PRIMARY KEY, "DescAnalitica2" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbAnaliticaNivel3" ("IDAnalitica3" varchar(10) NOT NULL PRIMARY KEY, "DescAnalitica3" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbAnaliticaNivel4" ("IDAnalitica4" varchar(10) NOT NULL PRIMARY KEY, "DescAnalitica4" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbAnaliticaNivel5" ("IDAnalitica5" varchar(10) NOT NULL PRIMARY KEY, "DescAnalitica5" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbAnaliticaR12" ("IDAnalitica1" varchar(10) NOT NULL, "IDAnalitica2" varchar(10) NOT NULL,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAnalitica1", "IDAnalitica2"));
CREATE TABLE IF NOT EXISTS "tbAnaliticaR23" ("IDAnalitica2" varchar(10) NOT NULL, "IDAnalitica3" varchar(10) NOT NULL,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAnalitica2", "IDAnalitica3"));
CREATE TABLE IF NOT EXISTS "tbAnaliticaR34" ("IDAnalitica3" varchar(10) NOT NULL, "IDAnalitica4" varchar(10) NOT NULL,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAnalitica3", "IDAnalitica4"));
CREATE TABLE IF NOT EXISTS "tbAnaliticaR45" ("IDAnalitica4" varchar(10) NOT NULL, "IDAnalitica5" varchar(10) NOT NULL,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDAnalitica4", "IDAnalitica5"));

-- Budgets by account (entity CuentaPresupuestaria) and analytic budgets (PresupuestoAnaliticoCont).
CREATE TABLE IF NOT EXISTS "tbCuentaPresupuestaria" (
    "IDPresupuesto" integer NOT NULL PRIMARY KEY,
    "IDEjercicio" varchar(10),
    "IDCContable" varchar(25),
    "IDPeriodo" integer,
    "IDCentroCoste" varchar(25),
    "IDCentroGestion" varchar(10),
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbPresupuestoAnaliticoCont" (
    "IDPresupuesto" integer NOT NULL PRIMARY KEY,
    "IDEjercicio" varchar(10),
    "IDCContable" varchar(25),
    "IDAgrupacion" varchar(10),
    "IDCentroCoste" varchar(25),
    "IDCentroGestion" varchar(10),
    "IDPeriodo" integer,
    "TipoPresup" integer DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Balance reports (TipoBalance, PlantillaBalanceInforme), equity changes (CambioPatrimonio),
-- equity accounts (CuentasPatrimonio), income and expense states (EstadoIngresoGasto).
CREATE TABLE IF NOT EXISTS "tbTipoBalance" (
    "IDInforme" varchar(10) NOT NULL PRIMARY KEY,
    "DescInforme" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbPlantillaBalanceInforme" (
    "IDInforme" varchar(10) NOT NULL,
    "Secuencia" integer NOT NULL,
    "IDCContable" varchar(25),
    "DH" varchar(1),
    "Expresion" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDInforme", "Secuencia")
);
CREATE TABLE IF NOT EXISTS "tbMaestroCambioPatrimonio" (
    "IDCambioPatrimonio" varchar(10) NOT NULL PRIMARY KEY,
    "DescCambioPatrimonio" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbMaestroCuentasPatrimonio" (
    "IDCuentaPatrimonio" varchar(10) NOT NULL PRIMARY KEY,
    "DescCuentaPatrimonio" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbMaestroEstadoIngresoGasto" (
    "IDEstadoIngresoGasto" varchar(10) NOT NULL PRIMARY KEY,
    "DescEstadoIngresoGasto" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Stock regularisation (RegularizacionExistencias) and regularisation of groups 8 and 9
-- (Regularizacion8y9).
CREATE TABLE IF NOT EXISTS "tbRegularizacionExistencias" (
    "ID" integer NOT NULL PRIMARY KEY,
    "IDEjercicio" varchar(10),
    "IDMesCierre" integer,
    "IDArticulo" varchar(25),
    "IDAlmacen" varchar(10),
    "IDCCOrigen" varchar(25),
    "IDCCDestino" varchar(25),
    "ExistenciasInicialesA" double precision DEFAULT 0,
    "ExistenciasInicialesB" double precision DEFAULT 0,
    "ExistenciasFinalesA" double precision DEFAULT 0,
    "ExistenciasFinalesB" double precision DEFAULT 0,
    "NAsiento" integer,
    "Contabilizado" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbRegularizacion8y9" (
    "IDEjercicio" varchar(10) NOT NULL,
    "IDCCOrigen" varchar(25) NOT NULL,
    "IDCCDestino" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEjercicio", "IDCCOrigen")
);

-- Bank statements in CSB43 format (CSB43Cabecera, CSB43Movimientos, CSB43ConceptoComun,
-- CSB43ConceptoPropio, CSB43BancoPropioConceptos) and the bank reconciliation help
-- (AyudaConciliacionBancaria).
CREATE TABLE IF NOT EXISTS "tbCSB43Cabecera" (
    "IDCSB43" integer NOT NULL PRIMARY KEY,
    "IDBancoPropio" varchar(10),
    "IDBanco" varchar(10),
    "IDOficina" varchar(10),
    "Cuenta" varchar(25),
    "DigitoControl" varchar(2),
    "FechaInicial" timestamp,
    "FechaFinal" timestamp,
    "CodigoSaldo" integer,
    "ImporteSaldo" double precision DEFAULT 0,
    "ClaveDivisa" varchar(3),
    "Nombre" varchar(100),
    "NombreFichero" varchar(255),
    "Procesado" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbCSB43Movimientos" (
    "IDMovimiento" integer NOT NULL PRIMARY KEY,
    "IDCSB43" integer,
    "Linea" integer,
    "FechaOperacion" timestamp,
    "FechaValor" timestamp,
    "ConceptoComun" varchar(2),
    "ConceptoPropio" varchar(3),
    "DH" varchar(1),
    "Importe" double precision DEFAULT 0,
    "NDocumento" varchar(25),
    "Libre1" varchar(50),
    "Libre2" varchar(50),
    "Informacion" varchar(500),
    "IDApunte" integer,
    "IDCobro" integer,
    "IDPago" integer,
    "IDRemesa" integer,
    "Contabilizado" boolean DEFAULT false,
    "ConciliacionAutomatica" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbCSB43ConceptoComun" (
    "IDConceptoComun" varchar(2) NOT NULL PRIMARY KEY,
    "DescConceptoComun" varchar(100),
    "CContableContrapartida" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbCSB43ConceptoPropio" (
    "IDConceptoPropio" varchar(3) NOT NULL PRIMARY KEY,
    "DescConceptoPropio" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbCSB43BancoPropioConceptos" (
    "IDBancoPropio" varchar(10) NOT NULL,
    "IDConceptoComun" varchar(2) NOT NULL,
    "IDConceptoPropio" varchar(3) NOT NULL,
    "CContable" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDBancoPropio", "IDConceptoComun", "IDConceptoPropio")
);
CREATE TABLE IF NOT EXISTS "tbAyudaConciliacionBancaria" (
    "ID" integer NOT NULL PRIMARY KEY,
    "IDEjercicio" varchar(10),
    "IDCContable" varchar(25),
    "IDApunte" integer,
    "IDMovimiento" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Consolidation (Consolidacion): the companies and years a group year consolidates.
CREATE TABLE IF NOT EXISTS "tbMaestroConsolidacion" (
    "IDEjercicio" varchar(10) NOT NULL,
    "IDEmpresaConsolidacion" uuid NOT NULL,
    "IDBaseDatos" uuid,
    "IDEjercicioConsolidacion" varchar(10),
    "Porcentaje" double precision DEFAULT 100,
    "FechaUltimaConsolidacion" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEjercicio", "IDEmpresaConsolidacion")
);

-- Cash journal (DiarioCaja).
CREATE TABLE IF NOT EXISTS "tbDiarioCaja" (
    "IDDiarioCaja" integer NOT NULL PRIMARY KEY,
    "IDEjercicio" varchar(10),
    "FechaApunte" timestamp,
    "IDTipoMovimiento" integer,
    "IDBancoPropio" varchar(10),
    "IDCContable" varchar(25),
    "IDArticulo" varchar(25),
    "IDOperario" varchar(10),
    "DescApunte" varchar(100),
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "GeneraFactura" boolean DEFAULT false,
    "Contabilizado" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Public-sector bodies of the electronic invoice (OficinaContable, OrganoGestor,
-- OrganoProponente, UnidadTramitadora).
CREATE TABLE IF NOT EXISTS "tbOficinaContable" (
    "IDOficinaContable" varchar(25) NOT NULL PRIMARY KEY, "DescOficinaContable" varchar(100),
    "Nombre" varchar(100), "Apellido1" varchar(100), "Apellido2" varchar(100), "DireccionEspana" varchar(200),
    "CPEspana" varchar(10), "CiudadEspana" varchar(100), "ProvinciaEspana" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbOrganoGestor" (
    "IDOrganoGestor" varchar(25) NOT NULL PRIMARY KEY, "DescOrganoGestor" varchar(100),
    "Nombre" varchar(100), "Apellido1" varchar(100), "Apellido2" varchar(100), "DireccionEspana" varchar(200),
    "CPEspana" varchar(10), "CiudadEspana" varchar(100), "ProvinciaEspana" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbOrganoProponente" (
    "IDOrganoProponente" varchar(25) NOT NULL PRIMARY KEY, "DescOrganoProponente" varchar(100),
    "Nombre" varchar(100), "Apellido1" varchar(100), "Apellido2" varchar(100), "DireccionEspana" varchar(200),
    "CPEspana" varchar(10), "CiudadEspana" varchar(100), "ProvinciaEspana" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbUnidadTramitadora" (
    "IDUnidadTramitadora" varchar(25) NOT NULL PRIMARY KEY, "DescUnidadTramitadora" varchar(100),
    "Nombre" varchar(100), "Apellido1" varchar(100), "Apellido2" varchar(100), "DireccionEspana" varchar(200),
    "CPEspana" varchar(10), "CiudadEspana" varchar(100), "ProvinciaEspana" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));

-- The lines of the entries the deletion screen lists (DiarioContable.ObtenerAsientosEliminar):
-- only lines of no document and of no closing, regularisation, opening or settlement type.
CREATE OR REPLACE VIEW "vFrmBorrarApuntesDiarioContable" AS
    SELECT d."IDApunte", d."IDEjercicio", d."NAsiento", d."FechaApunte", d."IDTipoApunte", d."IDCContable",
           d."DescApunte", d."DH", d."ImpApunteA", d."ImpApunteB", d."ImpDebeA", d."ImpHaberA", d."Mes", d."MesCierre"
      FROM "tbDiarioContable" d
     WHERE d."IDDocumento" IS NULL AND COALESCE(d."IDTipoApunte", 0) NOT IN (10, 47, 48, 49);

-- The lines of an entry as the new-entry screen copies them (DiarioContable.CopiarAsiento).
CREATE OR REPLACE VIEW "vFrmAsientoNuevo" AS
    SELECT d.*, p."DescCContable"
      FROM "tbDiarioContable" d
      LEFT JOIN "tbPlanContable" p ON p."IDEjercicio" = d."IDEjercicio" AND p."IDCContable" = d."IDCContable";

-- Unbalanced entries of a year (DiarioContable.AsientosDescuadrados): by entry, and by entry and
-- date (an entry whose lines balance overall but not on each of its dates).
CREATE OR REPLACE VIEW "vNegDescuadreAsiento" AS
    SELECT d."IDEjercicio", d."NAsiento", MIN(d."FechaApunte") AS "FechaApunte", MIN(d."IDTipoApunte") AS "IDTipoApunte",
           SUM(d."ImpDebeA") AS "AcumDebeA", SUM(d."ImpHaberA") AS "AcumHaberA",
           SUM(d."ImpDebeA") - SUM(d."ImpHaberA") AS "DescuadreA"
      FROM "tbDiarioContable" d
     GROUP BY d."IDEjercicio", d."NAsiento"
    HAVING ROUND(CAST(SUM(d."ImpDebeA") - SUM(d."ImpHaberA") AS numeric), 2) <> 0;
CREATE OR REPLACE VIEW "vNegDescuadreAsientoFecha" AS
    SELECT d."IDEjercicio", d."NAsiento", d."FechaApunte", MIN(d."IDTipoApunte") AS "IDTipoApunte",
           SUM(d."ImpDebeA") AS "AcumDebeA", SUM(d."ImpHaberA") AS "AcumHaberA",
           SUM(d."ImpDebeA") - SUM(d."ImpHaberA") AS "DescuadreA"
      FROM "tbDiarioContable" d
     GROUP BY d."IDEjercicio", d."NAsiento", d."FechaApunte"
    HAVING ROUND(CAST(SUM(d."ImpDebeA") - SUM(d."ImpHaberA") AS numeric), 2) <> 0;

-- The accounts of the chart with their grouping (PresupuestoAnaliticoCont budgets by grouping).
CREATE OR REPLACE VIEW "vNegCuentasAgrupacion" AS
    SELECT p."IDEjercicio", p."IDCContable", p."DescCContable", p."IDAgrupacion"
      FROM "tbPlanContable" p
     WHERE p."IDAgrupacion" IS NOT NULL;

-- Ledger accounts on the masters the postings read (ClienteInfo, ProveedorInfo, ArticuloInfo,
-- TipoIva).
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCCliente" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCEfectosCliente" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCEfectosGestionCobros" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCAnticipo" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCFianza" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "CCRetencion" varchar(25);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "CCProveedor" varchar(25);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "CCEfectos" varchar(25);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "CCAnticipo" varchar(25);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "CCFianza" varchar(25);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "CCRetencion" varchar(25);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "CCVenta" varchar(25);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "CCCompra" varchar(25);
ALTER TABLE "tbMaestroTipoIva" ADD COLUMN IF NOT EXISTS "CContableRepercutido" varchar(25);
ALTER TABLE "tbMaestroTipoIva" ADD COLUMN IF NOT EXISTS "CContableSoportado" varchar(25);

-- The VAT declaration marks on the invoices (EjercicioContable.ActualizarCierre, DesdeclararFacturas).
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDEjercicio" varchar(10);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "NAsiento" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "FechaParaDeclaracion" timestamp;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "NDeclaracionIVA" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "AñoDeclaracionIVA" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "FechaDeclaracionIVA" timestamp;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IDEjercicio" varchar(10);
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "NAsiento" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "FechaParaDeclaracion" timestamp;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "NDeclaracionIVA" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "AñoDeclaracionIVA" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "FechaDeclaracionIVA" timestamp;

-- Tables of the Negocio classes the postings read, made only if their own part's file has not.
-- Collections and payments (Cobro, Pago, PagoPeriodico), their states (EstadoCobro, EstadoPago).
CREATE TABLE IF NOT EXISTS "tbCobro" (
    "IDCobro" integer NOT NULL PRIMARY KEY,
    "IDFactura" integer,
    "NFactura" varchar(25),
    "IDCliente" varchar(25),
    "IDPago" integer,
    "IDRemesa" integer,
    "IDBancoPropio" varchar(10),
    "IDFormaPago" varchar(10),
    "IDMoneda" varchar(10),
    "CambioA" double precision DEFAULT 1,
    "CambioB" double precision DEFAULT 1,
    "FechaVencimiento" timestamp,
    "FechaCobro" timestamp,
    "FechaParaDeclaracion" timestamp,
    "ImpVencimiento" double precision DEFAULT 0,
    "ImpVencimientoA" double precision DEFAULT 0,
    "ImpVencimientoB" double precision DEFAULT 0,
    "Situacion" integer DEFAULT 0,
    "Contabilizado" integer DEFAULT 0,
    "CContable" varchar(25),
    "EntregaACuenta" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbPago" (
    "IDPago" integer NOT NULL PRIMARY KEY,
    "IDFactura" integer,
    "NFactura" varchar(25),
    "IDProveedor" varchar(25),
    "IDCobro" integer,
    "IDRemesa" integer,
    "IDBancoPropio" varchar(10),
    "IDFormaPago" varchar(10),
    "IDMoneda" varchar(10),
    "CambioA" double precision DEFAULT 1,
    "CambioB" double precision DEFAULT 1,
    "FechaVencimiento" timestamp,
    "FechaPago" timestamp,
    "FechaParaDeclaracion" timestamp,
    "ImpVencimiento" double precision DEFAULT 0,
    "ImpVencimientoA" double precision DEFAULT 0,
    "ImpVencimientoB" double precision DEFAULT 0,
    "Situacion" integer DEFAULT 0,
    "Contabilizado" integer DEFAULT 0,
    "CContable" varchar(25),
    "EntregaACuenta" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbPagoPeriodico" (
    "IDPagoPeriodico" integer NOT NULL PRIMARY KEY,
    "IDProveedor" varchar(25),
    "DescPagoPeriodico" varchar(100),
    "CContable" varchar(25),
    "ImpVencimiento" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbMaestroEstadoCobro" (
    "IDEstado" integer NOT NULL PRIMARY KEY, "DescEstado" varchar(100), "IDAgrupacion" varchar(10),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbMaestroEstadoPago" (
    "IDEstado" integer NOT NULL PRIMARY KEY, "DescEstado" varchar(100), "IDAgrupacion" varchar(10),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
-- Groupings of accounts and documents (Agrupacion) and invoice types (TipoFactura).
CREATE TABLE IF NOT EXISTS "tbMaestroAgrupacion" (
    "IDAgrupacion" varchar(10) NOT NULL PRIMARY KEY, "DescAgrupacion" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbMaestroTipoFactura" (
    "IDTipoFactura" integer NOT NULL PRIMARY KEY, "DescTipoFactura" varchar(100), "IDAgrupacion" varchar(10),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
-- Remittances of collections and payments (Remesa, RemesaPago, RemesaCobroFacturaCompra) and banks
-- (Banco).
CREATE TABLE IF NOT EXISTS "tbRemesa" (
    "IDRemesa" integer NOT NULL PRIMARY KEY, "FechaRemesa" timestamp, "IDBancoPropio" varchar(10),
    "TipoRemesa" integer DEFAULT 0, "Contabilizado" integer DEFAULT 0, "NAsiento" integer, "IDEjercicio" varchar(10),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbRemesaPago" (
    "IDRemesa" integer NOT NULL PRIMARY KEY, "FechaRemesa" timestamp, "IDBancoPropio" varchar(10),
    "Contabilizado" integer DEFAULT 0, "NAsiento" integer, "IDEjercicio" varchar(10),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbRemesaCobroFacturaCompra" (
    "IDRemesa" integer NOT NULL, "IDCobro" integer NOT NULL, "IDFactura" integer,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDRemesa", "IDCobro"));
CREATE TABLE IF NOT EXISTS "tbMaestroBanco" (
    "IDBanco" varchar(10) NOT NULL PRIMARY KEY, "DescBanco" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
-- The cost-centre split of an article (ArticuloAnalitica), which the postings apply when the
-- analytic assignment is indirect.
CREATE TABLE IF NOT EXISTS "tbArticuloAnalitica" (
    "IDArticulo" varchar(25) NOT NULL, "IDCentroCoste" varchar(25) NOT NULL, "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDCentroCoste"));
-- Stock closings (CierreInventario).
CREATE TABLE IF NOT EXISTS "tbCierreInventario" (
    "IDCierre" integer NOT NULL PRIMARY KEY, "IDEjercicio" varchar(10), "IDMesCierre" integer, "FechaCierre" timestamp,
    "Contabilizado" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));

-- The collections returned (Situacion 3, Devuelto) out of a remittance: the collection as the journal's
-- lines of a customer remittance's return name it (IDDocumento) with its remittance (NRemesa), to which
-- CSB43Cabecera's automatic reconciliation links a bank charge.
CREATE OR REPLACE VIEW "vCSB43CobrosDevolucionesRemesas" AS
SELECT c."IDCobro" AS "IDDocumento", c."IDCobro", r."IDRemesa" AS "NRemesa", r."FechaRemesa", c."IDBancoPropio",
       c."FechaVencimiento", c."ImpVencimientoA"
  FROM "tbCobro" c JOIN "tbRemesa" r ON r."IDRemesa" = c."IDRemesa"
 WHERE c."Situacion" = 3;

-- The collections of the remittances with their remittance's kind (TipoRemesa, the negotiation
-- type the reconciliation screen shows): CSB43Cabecera's automatic reconciliation sums the unposted,
-- unsettled ones (Liquidado: collected or settled) of a remittance to link it to a bank credit.
CREATE OR REPLACE VIEW "vCSB43CobrosRemesas" AS
SELECT c."IDCobro", c."IDRemesa", c."IDBancoPropio", c."FechaVencimiento", c."ImpVencimientoA", c."Contabilizado",
       c."Situacion" IN (1, 9) AS "Liquidado", r."TipoRemesa" AS "IDTipoNegociacion"
  FROM "tbCobro" c JOIN "tbRemesa" r ON r."IDRemesa" = c."IDRemesa";
