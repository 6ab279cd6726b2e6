-- 145 BancosPropios: the own banks (tbMaestroBancoPropio, made by 50_012 with its key and name: here
-- the columns its screen keeps), their interest periods (yield) and interest brackets, their bank
-- statement concepts, credit policies, guarantee lines with their guarantees and fee brackets, the
-- guarantees received from suppliers, the banks' financial methods, the file models (factoring, confirming,
-- transfers) and the classes and states of guarantee.
-- Same conventions as 10_maestros.sql (quoted names in their own case).

ALTER TABLE "tbMaestroBancoPropio" ADD COLUMN IF NOT EXISTS "IDBanco" varchar(10),
    ADD COLUMN IF NOT EXISTS "Sucursal" varchar(10), ADD COLUMN IF NOT EXISTS "DigitoControl" varchar(2),
    ADD COLUMN IF NOT EXISTS "NCuenta" varchar(25), ADD COLUMN IF NOT EXISTS "NCuentaExtranjero" varchar(50),
    ADD COLUMN IF NOT EXISTS "PrefijoIBAN" varchar(4), ADD COLUMN IF NOT EXISTS "CodigoIBAN" varchar(34),
    ADD COLUMN IF NOT EXISTS "Swift" varchar(11), ADD COLUMN IF NOT EXISTS "Domicilio" varchar(300),
    ADD COLUMN IF NOT EXISTS "Telefono" varchar(25), ADD COLUMN IF NOT EXISTS "Fax" varchar(25),
    ADD COLUMN IF NOT EXISTS "PersonaContacto" varchar(100), ADD COLUMN IF NOT EXISTS "IDMoneda" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDProveedor" varchar(25), ADD COLUMN IF NOT EXISTS "Caja" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "CContable" varchar(25), ADD COLUMN IF NOT EXISTS "CEfectosDescontados" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDCContableTalon" varchar(25), ADD COLUMN IF NOT EXISTS "IDCContableAnticipo" varchar(25),
    ADD COLUMN IF NOT EXISTS "SufijoRemesas" varchar(3), ADD COLUMN IF NOT EXISTS "TipoTrans" varchar(10),
    ADD COLUMN IF NOT EXISTS "Confirming" boolean DEFAULT false, ADD COLUMN IF NOT EXISTS "TipoConfirming" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDClienteConfirming" varchar(25), ADD COLUMN IF NOT EXISTS "Factoring" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "TipoFactoring" varchar(10), ADD COLUMN IF NOT EXISTS "IDClienteFactoring" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDContadorFactoring" varchar(10), ADD COLUMN IF NOT EXISTS "TextoFactoringFacturae" text,
    ADD COLUMN IF NOT EXISTS "LimitePoliza" double precision DEFAULT 0, ADD COLUMN IF NOT EXISTS "InteresPoliza" double precision DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "InteresNoDisponibilidad" double precision DEFAULT 0, ADD COLUMN IF NOT EXISTS "InteresExcedido" double precision DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "InteresMinimo" double precision DEFAULT 0, ADD COLUMN IF NOT EXISTS "ComApertura" double precision DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "AperturaMinimo" double precision DEFAULT 0, ADD COLUMN IF NOT EXISTS "ComEstudio" double precision DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "EstudioMinimo" double precision DEFAULT 0, ADD COLUMN IF NOT EXISTS "ComCancelacion" double precision DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "GastoFijo" double precision DEFAULT 0, ADD COLUMN IF NOT EXISTS "GastoMinimo" double precision DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "FechaApertura" timestamp, ADD COLUMN IF NOT EXISTS "FechaFinalizacion" timestamp,
    ADD COLUMN IF NOT EXISTS "MesesCargo" integer DEFAULT 0, ADD COLUMN IF NOT EXISTS "PagoIntereses" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "CarenciaConIntereses" boolean DEFAULT false, ADD COLUMN IF NOT EXISTS "BaseCalculo" integer DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "Texto" text;

-- The own bank as its screen reads it (MntoBancosPropios, Rendimientos).
CREATE OR REPLACE VIEW "frmMntoBancosPropios" AS
    SELECT b.* FROM "tbMaestroBancoPropio" b;

-- The interest periods of an own bank (entity BancoPropioRendimiento): the yearly percentage in
-- force from FechaDesde.
CREATE TABLE IF NOT EXISTS "tbBancoPropioRendimiento" (
    "IDBancoPropio" varchar(10) NOT NULL,
    "FechaDesde" timestamp NOT NULL,
    "Interes" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDBancoPropio", "FechaDesde")
);
-- The interest brackets of an own bank's policy (entity BancoPropioIntereses).
CREATE TABLE IF NOT EXISTS "tbBancoPropioIntereses" (
    "IDBancoPropioInteres" integer NOT NULL PRIMARY KEY,
    "IDBancoPropio" varchar(10),
    "ImporteDesde" double precision DEFAULT 0,
    "ImporteHasta" double precision DEFAULT 0,
    "Interes" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);

-- The bank statement (CSB 43) concepts: the kind of entry each generates and its counterpart.
ALTER TABLE "tbCSB43ConceptoComun" ADD COLUMN IF NOT EXISTS "IDTipoApunte" integer;
ALTER TABLE "tbCSB43BancoPropioConceptos" ADD COLUMN IF NOT EXISTS "IDTipoApunte" integer,
    ADD COLUMN IF NOT EXISTS "CContableContrapartida" varchar(25);

-- Credit policies (entity PolizaCredito) and their list (CIPolizaCredito).
CREATE TABLE IF NOT EXISTS "tbMaestroPolizaCredito" (
    "IDPolizaCredito" integer NOT NULL PRIMARY KEY,
    "IDBancoPropio" varchar(10),
    "LimitePoliza" double precision DEFAULT 0,
    "InteresPoliza" double precision DEFAULT 0,
    "InteresNoDisponibilidad" double precision DEFAULT 0,
    "InteresExcedido" double precision DEFAULT 0,
    "ComApertura" double precision DEFAULT 0,
    "AperturaMinimo" double precision DEFAULT 0,
    "ComEstudio" double precision DEFAULT 0,
    "EstudioMinimo" double precision DEFAULT 0,
    "ComCancelacion" double precision DEFAULT 0,
    "FechaApertura" timestamp,
    "FechaFinalizacion" timestamp,
    "MesesCargo" integer DEFAULT 0,
    "Texto" text,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE OR REPLACE VIEW "vCIPolizaCredito" AS
    SELECT p."IDPolizaCredito", p."IDBancoPropio", b."DescBancoPropio", p."LimitePoliza", p."InteresPoliza",
           p."FechaApertura", p."FechaFinalizacion"
      FROM "tbMaestroPolizaCredito" p
      LEFT JOIN "tbMaestroBancoPropio" b ON b."IDBancoPropio" = p."IDBancoPropio";

-- Classes and states of guarantee (ClaseAval, EstadoAval).
CREATE TABLE IF NOT EXISTS "tbMaestroAvalClase" (
    "IDAvalClase" varchar(10) NOT NULL PRIMARY KEY, "DescAvalClase" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbMaestroAvalEstado" (
    "IDAvalEstado" varchar(10) NOT NULL PRIMARY KEY, "DescAvalEstado" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));

-- Guarantee lines of an own bank (LineaAvalCabecera), their guarantees (LineaAvalLinea) and fee
-- brackets (LineaAvalIntereses).
CREATE TABLE IF NOT EXISTS "tbMaestroLineaAvalCabecera" (
    "IDLineaAval" integer NOT NULL PRIMARY KEY,
    "IDBanco" varchar(10),
    "NumAval" varchar(25),
    "ImpAval" double precision DEFAULT 0,
    "FechaApertura" timestamp,
    "FechaFinalizacion" timestamp,
    "ComApertura" double precision DEFAULT 0,
    "AperturaMinimo" double precision DEFAULT 0,
    "ComEstudio" double precision DEFAULT 0,
    "EstudioMinimo" double precision DEFAULT 0,
    "MesesCargo" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbMaestroLineaAvalLinea" (
    "IDLineaAvalLinea" integer NOT NULL PRIMARY KEY,
    "IDLineaAval" integer,
    "IDAvalClase" varchar(10),
    "IDObra" integer,
    "ImpAval" double precision DEFAULT 0,
    "IDAvalEstado" varchar(10),
    "FechaEmision" timestamp,
    "FechaVencimiento" timestamp,
    "Texto" text,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE OR REPLACE VIEW "vLineaAvalLinea" AS
    SELECT l.*, c."DescAvalClase", e."DescAvalEstado", o."DescObra"
      FROM "tbMaestroLineaAvalLinea" l
      LEFT JOIN "tbMaestroAvalClase" c ON c."IDAvalClase" = l."IDAvalClase"
      LEFT JOIN "tbMaestroAvalEstado" e ON e."IDAvalEstado" = l."IDAvalEstado"
      LEFT JOIN "tbObraCabecera" o ON o."IDObra" = l."IDObra";
CREATE TABLE IF NOT EXISTS "tbMaestroLineaAvalIntereses" (
    "IDLineaAvalInteres" integer NOT NULL PRIMARY KEY,
    "IDLineaAval" integer,
    "ImporteDesde" double precision DEFAULT 0,
    "ImporteHasta" double precision DEFAULT 0,
    "Porcentaje" double precision DEFAULT 0,
    "Minimo" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);

-- Guarantees received from suppliers (AvalProveedor); IDEstado: enumEstAvalProv.
CREATE TABLE IF NOT EXISTS "tbAvalProveedor" (
    "IDAvalProveedor" integer NOT NULL PRIMARY KEY,
    "IDProveedor" varchar(25),
    "IDObra" integer,
    "Importe" double precision DEFAULT 0,
    "FechaVencimiento" timestamp,
    "IDEstado" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE OR REPLACE VIEW "vMntoAvalProveedor" AS
    SELECT a.*, p."DescProveedor", o."NObra", o."DescObra"
      FROM "tbAvalProveedor" a
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = a."IDProveedor"
      LEFT JOIN "tbObraCabecera" o ON o."IDObra" = a."IDObra";

-- The financial methods of each own bank (BancoPropioFormFinanc): how its leasing and loan
-- instalments are worked out (interest applied, instalment, first and later instalments' split,
-- update of the payments).
CREATE TABLE IF NOT EXISTS "tbBancoPropioFormFinanc" (
    "IDBancoPropio" varchar(10) NOT NULL PRIMARY KEY,
    "fCalculoInteresAplicado" varchar(100),
    "fCalculoCuota" varchar(100),
    "fDesglosePrimeraCuota" varchar(100),
    "fDesgloseSucesivasCuotas" varchar(100),
    "fActualizacionpagos" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE OR REPLACE VIEW "vFrmBancoPropioFormulasFinancieras" AS
    SELECT f.*, b."DescBancoPropio"
      FROM "tbBancoPropioFormFinanc" f
      LEFT JOIN "tbMaestroBancoPropio" b ON b."IDBancoPropio" = f."IDBancoPropio";

-- File models chosen on the own bank (ModeloFactoring, ModeloConfirming, ModeloTransferencia).
CREATE TABLE IF NOT EXISTS "tbModeloFactoring" (
    "Tipo" varchar(10) NOT NULL PRIMARY KEY, "Descripcion" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbModeloConfirming" (
    "Tipo" varchar(10) NOT NULL PRIMARY KEY, "Descripcion" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbModeloTransferencia" (
    "Tipo" varchar(10) NOT NULL PRIMARY KEY, "Descripcion" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));

-- The kinds of journal entry (enumDiarioTipoApunte) as CommonMembers.ConstruirEnumeradoTipoApunte
-- lists them for the bank statement concepts; Sistema: made by the program only.
CREATE TABLE IF NOT EXISTS "tbMaestroTipoApunte" (
    "IDTipoApunte" integer NOT NULL PRIMARY KEY, "DescTipoApunte" varchar(100), "Sistema" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
