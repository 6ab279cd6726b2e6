-- 005 Bodega: the wine purchase contracts (BdgContrato, 064 BdgContrato/BdgContratoLinea): the header with its
-- counter, supplier, payment, price type (TipoPrecioContrato) and freight price; its lines, each an article
-- with its quantity, price, price type, freight price, state (EstadoLineaContrato) and quantity received.
CREATE TABLE IF NOT EXISTS "tbBdgContrato" (
    "IDContrato" uuid NOT NULL PRIMARY KEY,
    "NContrato" varchar(25) NOT NULL,
    "IDContador" varchar(10),
    "IDProveedor" varchar(25),
    "Fecha" timestamp,
    "IDFormaPago" varchar(10),
    "IDCondicionPago" varchar(10),
    "TipoPrecio" integer DEFAULT 0,
    "PrecioPorte" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgContratoLinea" (
    "IDContratoLinea" uuid NOT NULL PRIMARY KEY,
    "IDContrato" uuid NOT NULL REFERENCES "tbBdgContrato" ("IDContrato") ON DELETE CASCADE,
    "IDArticulo" varchar(25),
    "Cantidad" numeric(23,8) DEFAULT 0,
    "Precio" numeric(23,8) DEFAULT 0,
    "TipoPrecio" integer DEFAULT 0,
    "PrecioPorte" numeric(23,8) DEFAULT 0,
    "Estado" integer DEFAULT 0,
    "QRecibida" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
-- The contract's lines as its grid lists them, with each article's name.
CREATE OR REPLACE VIEW "frmBdgContratoLinea" AS
SELECT l."IDContratoLinea", l."IDContrato", l."IDArticulo", a."DescArticulo", l."Cantidad", l."Precio", l."TipoPrecio",
       l."PrecioPorte", l."Estado", l."QRecibida"
FROM "tbBdgContratoLinea" l
LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
