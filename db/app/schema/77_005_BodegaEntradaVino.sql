-- 005 Bodega: the wine entries (BdgEntradaVino, 064's BdgEntradaVino*): wine bought or received on a
-- contract line, its split over vintages (tbBdgEntradaVinoAnada, 50_064), vineyards and varieties, its
-- analysis values and the deposits its wine goes into; the entries query (BdgCIGestionEntradasVino) and
-- the contracts' wine entries query (BdgCIContrato) list frmBdgCIEntradaVino.
CREATE TABLE IF NOT EXISTS "tbBdgEntradaVino" (
    "NEntrada" integer NOT NULL PRIMARY KEY,
    "IDContador" varchar(10),
    "Fecha" timestamp,
    "IDProveedor" varchar(25),
    "IDArticulo" varchar(25),
    "Lote" varchar(25),
    "Cantidad" numeric(23,8) DEFAULT 0,
    "IDEstadoVino" varchar(10),
    "Grado" numeric(23,8) DEFAULT 0,
    "DiasDeposito" integer DEFAULT 0,
    "DiasBarrica" integer DEFAULT 0,
    "DiasBotella" integer DEFAULT 0,
    "IDContratoLinea" uuid,
    "TipoPrecio" integer DEFAULT 0,
    "Precio" numeric(23,8) DEFAULT 0,
    "Importe" numeric(23,8) DEFAULT 0,
    "PrecioPorte" numeric(23,8) DEFAULT 0,
    "ImportePorte" numeric(23,8) DEFAULT 0,
    "Facturado" boolean DEFAULT false,
    "Matricula" varchar(25),
    "IDAlbaran" integer,
    "NDAA" varchar(25),
    "SYNOLORReceptor" varchar(25),
    "AadReferenceCode" varchar(25),
    "Texto" text,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgEntradaVinoDeposito" (
    "IDLinea" integer NOT NULL PRIMARY KEY,
    "NEntrada" integer NOT NULL,
    "IDDeposito" varchar(25),
    "IDBarrica" varchar(25),
    "IDArticulo" varchar(25),
    "Lote" varchar(25),
    "IDEstadoVino" varchar(10),
    "Cantidad" numeric(23,8) DEFAULT 0,
    "IDVino" uuid,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgEntradaVinoFinca" (
    "NEntrada" integer NOT NULL,
    "IDFinca" uuid NOT NULL,
    "Porcentaje" numeric(23,8) DEFAULT 0,
    "Cantidad" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("NEntrada", "IDFinca")
);
CREATE TABLE IF NOT EXISTS "tbBdgEntradaVinoVariedad" (
    "NEntrada" integer NOT NULL,
    "IDVariedad" varchar(10) NOT NULL,
    "Porcentaje" numeric(23,8) DEFAULT 0,
    "Cantidad" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("NEntrada", "IDVariedad")
);
CREATE TABLE IF NOT EXISTS "tbBdgEntradaVinoAnalisis" (
    "NEntrada" integer NOT NULL,
    "IDVariable" varchar(10) NOT NULL,
    "Valor" varchar(25),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("NEntrada", "IDVariable")
);
-- The item search (004's AdvArticulo, with 122's bar code) gives the item's unit and vintage as well: the
-- wine entry shows them for its item.
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDAnada" varchar(10);
CREATE OR REPLACE VIEW "AdvArticulo" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia", a."Activo",
           a."CodigoBarras", a."IDUDInterna", a."IDAnada"
      FROM "tbMaestroArticulo" a;
-- A receipt's lot lines name the wine entry they break down (the entry can't be deleted while they do).
ALTER TABLE "tbAlbaranCompraLote" ADD COLUMN IF NOT EXISTS "NEntrada" integer;

-- The entry with its supplier's name, its contract's number and its receipt's number.
CREATE OR REPLACE VIEW "frmBdgEntradaVino" AS
SELECT e.*, p."DescProveedor", c."NContrato", a."NAlbaran"
FROM "tbBdgEntradaVino" e
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = e."IDProveedor"
LEFT JOIN "tbBdgContratoLinea" cl ON cl."IDContratoLinea" = e."IDContratoLinea"
LEFT JOIN "tbBdgContrato" c ON c."IDContrato" = cl."IDContrato"
LEFT JOIN "tbAlbaranCompraCabecera" a ON a."IDAlbaran" = e."IDAlbaran";
CREATE OR REPLACE VIEW "frmBdgEntradaVinoDeposito" AS
SELECT l.*, d."DescDeposito", d."TipoDeposito", ar."DescArticulo"
FROM "tbBdgEntradaVinoDeposito" l
LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = l."IDDeposito"
LEFT JOIN "tbMaestroArticulo" ar ON ar."IDArticulo" = l."IDArticulo";
CREATE OR REPLACE VIEW "frmBdgEntradaVinoFinca" AS
SELECT l.*, f."CFinca", f."DescFinca" FROM "tbBdgEntradaVinoFinca" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca";
CREATE OR REPLACE VIEW "frmBdgEntradaVinoVariedad" AS
SELECT l.*, v."DescVariedad" FROM "tbBdgEntradaVinoVariedad" l LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = l."IDVariedad";
-- The values with their variable's kind, unit, limits, list and decimals (the grid grades each value).
CREATE OR REPLACE VIEW "frmBdgEntradaVinoAnalisis" AS
SELECT a.*, v."DescVariable", v."Abreviatura", v."TipoVariable", v."UdMedida", v."Lista", v."NDecimales",
       v."Minimo", v."Maximo"
FROM "tbBdgEntradaVinoAnalisis" a
LEFT JOIN "tbBdgVariable" v ON v."IDVariable" = a."IDVariable";
-- The contract lines a wine entry may be received on, with their contract's number and supplier.
CREATE OR REPLACE VIEW "advBdgContrato" AS
SELECT l."IDContratoLinea", c."NContrato", c."IDProveedor", c."Fecha", l."IDArticulo", ar."DescArticulo",
       l."Cantidad", l."QRecibida", l."Precio", l."TipoPrecio", l."PrecioPorte", l."Estado"
FROM "tbBdgContratoLinea" l
JOIN "tbBdgContrato" c ON c."IDContrato" = l."IDContrato"
LEFT JOIN "tbMaestroArticulo" ar ON ar."IDArticulo" = l."IDArticulo";
-- The entries as the queries list them: whether part of the quantity is still to go into deposits
-- (DepositosPendiente) and whether the entry has no analysis value yet (AnalisisPendiente).
CREATE OR REPLACE VIEW "frmBdgCIEntradaVino" AS
SELECT e."NEntrada", e."Fecha", e."IDProveedor", p."DescProveedor", e."IDArticulo", ar."DescArticulo", e."Lote",
       e."Cantidad", e."Grado", e."IDContratoLinea", c."NContrato", e."TipoPrecio", e."Precio", e."Importe",
       e."PrecioPorte", e."ImportePorte", e."Facturado", e."SYNOLORReceptor", e."NDAA",
       e."Cantidad" > COALESCE((SELECT sum(d."Cantidad") FROM "tbBdgEntradaVinoDeposito" d WHERE d."NEntrada" = e."NEntrada"), 0) AS "DepositosPendiente",
       NOT EXISTS (SELECT 1 FROM "tbBdgEntradaVinoAnalisis" a WHERE a."NEntrada" = e."NEntrada" AND COALESCE(a."Valor", '') <> '') AS "AnalisisPendiente"
FROM "tbBdgEntradaVino" e
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = e."IDProveedor"
LEFT JOIN "tbMaestroArticulo" ar ON ar."IDArticulo" = e."IDArticulo"
LEFT JOIN "tbBdgContratoLinea" cl ON cl."IDContratoLinea" = e."IDContratoLinea"
LEFT JOIN "tbBdgContrato" c ON c."IDContrato" = cl."IDContrato";
