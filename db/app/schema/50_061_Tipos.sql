-- 061 Tipos: the small type masters (entities in 077 Negocio; their screens MntoImpuestos,
-- MntoTipoAlbaran, MntoTipoClasif, MntoTipoLinea, MntoTipoIva; the purchase and voucher types are
-- 068's and 126's tables) and the history of a VAT type's rates (HistoricoTipoIva, the dialog
-- FrmHistoricoTiposIVA of MntoTipoIva).
CREATE TABLE "tbMaestroImpuesto" (
    "IDImpuesto" varchar(10) NOT NULL PRIMARY KEY,
    "DescImpuesto" varchar(100),
    "Factor" double precision DEFAULT 0,
    "AplicarSobre" integer DEFAULT 0,
    "CCSoportado" varchar(25),
    "CCRepercutido" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMaestroTipoAlbaran" (
    "IDTipoAlbaran" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoAlbaran" varchar(100),
    "Facturable" boolean DEFAULT true,
    "Sistema" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMaestroTipoClasif" (
    "IDTipoClasif" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoClasif" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE VIEW "vFrmMntoTipoClasif" AS
    SELECT "IDTipoClasif", "DescTipoClasif", "FechaCreacionAudi", "FechaModificacionAudi", "UsuarioAudi"
      FROM "tbMaestroTipoClasif";

CREATE TABLE "tbMaestroTipoLinea" (
    "IDTipoLinea" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoLinea" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- A VAT type's other rates, its kind, its codes for e-invoices and tax agencies, its exemption
-- cause and its accounts (MntoTipoIva); SinRepercutir marks the types charged to oneself, whose
-- IVASinRepercutir the till takes for Factor (ControlVentas).
ALTER TABLE "tbMaestroTipoIva" ADD COLUMN IF NOT EXISTS "IVAIntrastat" double precision DEFAULT 0;
ALTER TABLE "tbMaestroTipoIva" ADD COLUMN IF NOT EXISTS "IVASinRepercutir" double precision DEFAULT 0;
ALTER TABLE "tbMaestroTipoIva" ADD COLUMN IF NOT EXISTS "SinRepercutir" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoIva" ADD COLUMN IF NOT EXISTS "Tipo" integer;
ALTER TABLE "tbMaestroTipoIva" ADD COLUMN IF NOT EXISTS "CodigoFacturae" integer;
ALTER TABLE "tbMaestroTipoIva" ADD COLUMN IF NOT EXISTS "TaxCode" integer;
ALTER TABLE "tbMaestroTipoIva" ADD COLUMN IF NOT EXISTS "CausaExencion" varchar(10);
ALTER TABLE "tbMaestroTipoIva" ADD COLUMN IF NOT EXISTS "CCSoportado" varchar(25);
ALTER TABLE "tbMaestroTipoIva" ADD COLUMN IF NOT EXISTS "CCRepercutido" varchar(25);

CREATE TABLE "tbHistoricoTipoIva" (
    "IDHistoricoTipoIva" integer NOT NULL PRIMARY KEY,
    "IDTipoIva" varchar(10) NOT NULL,
    "FechaDesde" timestamp,
    "FechaHasta" timestamp,
    "Factor" double precision DEFAULT 0,
    "IVARE" double precision DEFAULT 0,
    "IVAIntrastat" double precision DEFAULT 0,
    "IVASinRepercutir" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

