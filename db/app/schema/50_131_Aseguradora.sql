-- 131 Aseguradora: the credit insurers (Aseguradora), the kinds of change of an insured risk
-- (TipoModificacionRiesgo) and the history of the customers' insured risk (HistoricoRiesgoCliente),
-- entities of 077 Negocio; the reasons of no insurance are 147's table. A customer names its
-- insurer, the capital it insures, its internal risk and the date of the risk, and whether it has
-- special conditions; the queries of the insured customers, of their collections, of the customers
-- whose pending collections exceed their insured capital, and of the insured risk by term.
CREATE TABLE "tbMaestroAseguradora" (
    "IDAseguradora" varchar(10) NOT NULL PRIMARY KEY,
    "DescAseguradora" varchar(100),
    "Telefono" varchar(25),
    "PersonaContacto" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMaestroTipoModificacionRiesgo" (
    "IDTipoModificacion" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoModificacion" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The reasons of no insurance (also declared, the same, by 147 CondicionPago).
CREATE TABLE IF NOT EXISTS "tbMaestroMotivoNoAsegurado" (
    "IDMotivo" varchar(10) NOT NULL PRIMARY KEY,
    "DescMotivo" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbHistoricoRiesgoCliente" (
    "ID" integer NOT NULL PRIMARY KEY,
    "IDCliente" varchar(25),
    "CIFCliente" varchar(25),
    "IDAseguradora" varchar(10),
    "IDTipoModificacion" varchar(10),
    "IDMotivoNoAsegurado" varchar(10),
    "FechaSolicitud" timestamp,
    "FechaConcedido" timestamp,
    "RiesgoSolicitado" double precision DEFAULT 0,
    "RiesgoConcedido" double precision DEFAULT 0,
    "Observaciones" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDAseguradora" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "LimiteCapitalAsegurado" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "RiesgoInterno" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "FechaRiesgo" timestamp;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDMotivoNoAsegurado" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "Especial" boolean DEFAULT false;

-- The insurers as their search lists them.
CREATE VIEW "frmMntoAseguradora" AS
    SELECT "IDAseguradora", "DescAseguradora", "Telefono", "PersonaContacto" FROM "tbMaestroAseguradora";

-- The history with the names of the customer, insurer, kind of change and reason.
CREATE VIEW "CIHistoricoRiesgoCliente" AS
    SELECT h.*, c."DescCliente", a."DescAseguradora", t."DescTipoModificacion", m."DescMotivo"
      FROM "tbHistoricoRiesgoCliente" h
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = h."IDCliente"
      LEFT JOIN "tbMaestroAseguradora" a ON a."IDAseguradora" = h."IDAseguradora"
      LEFT JOIN "tbMaestroTipoModificacionRiesgo" t ON t."IDTipoModificacion" = h."IDTipoModificacion"
      LEFT JOIN "tbMaestroMotivoNoAsegurado" m ON m."IDMotivo" = h."IDMotivoNoAsegurado";

-- The collections of the customers covered by an insurer (CIRiesgoAseg), with the abbreviation of
-- their currency.
CREATE VIEW "vctlCICobroContRiesgoClienteEntidadAseguradora" AS
    SELECT co."IDCobro", co."IDCliente", c."DescCliente", c."IDAseguradora", a."DescAseguradora",
           c."LimiteCapitalAsegurado", co."NFactura", f."FechaFactura", co."FechaVencimiento",
           co."ImpVencimiento" AS "ImpRiesgo", co."ImpVencimientoA" AS "ImpRiesgoA", co."Situacion",
           e."DescEstado" AS "DescSituacion", m."Abreviatura"
      FROM "tbCobro" co
      JOIN "tbMaestroCliente" c ON c."IDCliente" = co."IDCliente"
      JOIN "tbMaestroAseguradora" a ON a."IDAseguradora" = c."IDAseguradora"
      LEFT JOIN "tbFacturaVentaCabecera" f ON f."IDFactura" = co."IDFactura"
      LEFT JOIN "tbMaestroEstadoCobro" e ON e."IDEstado" = co."Situacion"
      LEFT JOIN "tbMaestroMoneda" m ON m."IDMoneda" = co."IDMoneda";

-- The insured customers with what they have pending to collect (not collected yet), and those whose
-- pending collections exceed the capital insured (frmSuperar).
CREATE VIEW "EntidadAseguradaRiesgoCliente" AS
    SELECT c."IDCliente", c."DescCliente", c."CifCliente", c."IDAseguradora", a."DescAseguradora", c."LimiteCapitalAsegurado",
           COALESCE((SELECT sum(co."ImpVencimiento") FROM "tbCobro" co
                      WHERE co."IDCliente" = c."IDCliente" AND co."FechaCobro" IS NULL), 0) AS "RiesgoPendiente"
      FROM "tbMaestroCliente" c JOIN "tbMaestroAseguradora" a ON a."IDAseguradora" = c."IDAseguradora";
CREATE VIEW "EntidadAseguradaRiesgoClienteSuperado" AS
    SELECT * FROM "EntidadAseguradaRiesgoCliente" WHERE "RiesgoPendiente" > "LimiteCapitalAsegurado";

-- Each due of the customers with its customer (account, legal name, special conditions), insurer and
-- the dates of its invoice and of its collection (Cobro.GetRiesgoAseguradoPlazo).
CREATE VIEW "vCIRiesgoAseguradoPlazo" AS
    SELECT co."IDCobro", co."IDCliente", c."DescCliente", c."CCCliente", c."RazonSocial" AS "Titulo", c."Especial",
           c."IDAseguradora", a."DescAseguradora", c."LimiteCapitalAsegurado", co."IDFactura", co."NFactura",
           f."FechaFactura" AS "FechaContabilizacionFactura", co."FechaVencimiento", co."FechaCobro" AS "Fecha",
           co."ImpVencimiento"
      FROM "tbCobro" co
      JOIN "tbMaestroCliente" c ON c."IDCliente" = co."IDCliente"
      LEFT JOIN "tbMaestroAseguradora" a ON a."IDAseguradora" = c."IDAseguradora"
      LEFT JOIN "tbFacturaVentaCabecera" f ON f."IDFactura" = co."IDFactura";
