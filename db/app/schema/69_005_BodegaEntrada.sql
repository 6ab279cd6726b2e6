-- 005 Bodega, the grape intake (BdgEntrada, 064's BdgEntrada*) and the growers' cards of each
-- harvest (BdgCartillista, BdgCartillistaVendimia) whose quotas the intake checks.
ALTER TABLE "tbBdgVendimia" ADD COLUMN IF NOT EXISTS "PrecioUvaT" numeric(23,8) DEFAULT 0;
ALTER TABLE "tbBdgVendimia" ADD COLUMN IF NOT EXISTS "PrecioUvaB" numeric(23,8) DEFAULT 0;

CREATE TABLE IF NOT EXISTS "tbBdgCartillista" (
    "IDCartillista" varchar(25) NOT NULL PRIMARY KEY,
    "DescCartillista" varchar(100),
    "IDProveedor" varchar(25),
    "IDExplotadorFincas" varchar(25),
    "CupoCartillaPor" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgCartillistaVendimia" (
    "IDCartillista" varchar(25) NOT NULL,
    "Vendimia" integer NOT NULL,
    "NCartilla" varchar(25),
    "HaT" numeric(23,8) DEFAULT 0, "HaB" numeric(23,8) DEFAULT 0,
    "MaxT" numeric(23,8) DEFAULT 0, "MaxB" numeric(23,8) DEFAULT 0,
    "DclrdT" numeric(23,8) DEFAULT 0, "DclrdB" numeric(23,8) DEFAULT 0,
    "EntrgdT" numeric(23,8) DEFAULT 0, "EntrgdB" numeric(23,8) DEFAULT 0,
    "ExtT" numeric(23,8) DEFAULT 0, "ExtB" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCartillista", "Vendimia")
);
CREATE TABLE IF NOT EXISTS "tbBdgCartillistaVendimiaVariedad" (
    "IDCartillista" varchar(25) NOT NULL, "Vendimia" integer NOT NULL, "IDVariedad" varchar(10) NOT NULL,
    "TipoVariedad" integer DEFAULT 0, "Maximo" numeric(23,8) DEFAULT 0,
    PRIMARY KEY ("IDCartillista", "Vendimia", "IDVariedad")
);
CREATE TABLE IF NOT EXISTS "tbBdgCartillistaVendimiaFinca" (
    "IDCartillista" varchar(25) NOT NULL, "Vendimia" integer NOT NULL, "IDFinca" uuid NOT NULL,
    "TipoVariedad" integer DEFAULT 0, "Maximo" numeric(23,8) DEFAULT 0,
    PRIMARY KEY ("IDCartillista", "Vendimia", "IDFinca")
);
CREATE TABLE IF NOT EXISTS "tbBdgCartillistaVendimiaMunicipio" (
    "IDCartillista" varchar(25) NOT NULL, "Vendimia" integer NOT NULL, "IDMunicipio" varchar(10) NOT NULL,
    "MaxT" numeric(23,8) DEFAULT 0, "MaxB" numeric(23,8) DEFAULT 0,
    PRIMARY KEY ("IDCartillista", "Vendimia", "IDMunicipio")
);

CREATE TABLE IF NOT EXISTS "tbBdgEntrada" (
    "IDEntrada" integer NOT NULL PRIMARY KEY,
    "NEntrada" varchar(25), "Vendimia" integer, "Fecha" timestamp, "Hora" timestamp,
    "IDProveedorFra" varchar(25), "IDProveedor" varchar(25), "IDCartillista" varchar(25), "NCartilla" varchar(25),
    "IDExplotadorFincas" varchar(25), "IDFinca" uuid, "IDMunicipio" varchar(10), "IDVariedad" varchar(10),
    "Bruto" numeric(23,8) DEFAULT 0, "Tara" numeric(23,8) DEFAULT 0, "Neto" numeric(23,8) DEFAULT 0,
    "BrutoB" numeric(23,8) DEFAULT 0, "Declarado" numeric(23,8) DEFAULT 0, "QDestrio" numeric(23,8) DEFAULT 0,
    "Peso" numeric(23,8) DEFAULT 0, "gradoteorico" numeric(23,8), "IDTipoRecogida" varchar(10),
    "IDTractor" varchar(10), "Matricula" varchar(25), "Envase" integer DEFAULT 0,
    "Portes" boolean DEFAULT false, "ImportePortes" numeric(23,8) DEFAULT 0, "IdBodega" varchar(10),
    "NOperarios" integer DEFAULT 0, "IDCuadrilla" varchar(10), "IDTransportista" varchar(10), "IDRemolque" varchar(10),
    "TieneAlbaranOrigen" boolean DEFAULT false, "SuAlbaranOrigen" varchar(25), "SuFechaAlbaranOrigen" timestamp,
    "PesoOrigen" numeric(23,8) DEFAULT 0,
    "KgPorCaja" numeric(23,8) DEFAULT 0, "KgPorPalet" numeric(23,8) DEFAULT 0, "PesoCaja" numeric(23,8) DEFAULT 0,
    "PesoPalet" numeric(23,8) DEFAULT 0, "PesoTotalCajas" numeric(23,8) DEFAULT 0, "PesoTotalPalets" numeric(23,8) DEFAULT 0,
    "PesoTotalEmbalaje" numeric(23,8) DEFAULT 0, "NumeroCajas" integer DEFAULT 0, "NumeroPalets" integer DEFAULT 0,
    "IDArticuloCaja" varchar(25), "IDArticuloPalet" varchar(25),
    "IDAnalisis" varchar(10), "GestionManualFacturacion" boolean DEFAULT false,
    "CosteKgUva" numeric(23,8) DEFAULT 0, "CosteKgUvaCalculada" boolean DEFAULT false,
    "IDDestinoProducto" varchar(10), "IDCategoriaProducto" varchar(10), "IDCartillistaConsejeria" varchar(25),
    "IDCliente" varchar(25), "Venta" boolean DEFAULT false, "Texto" text,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgEntradaAnalisis" (
    "IDLinea" integer NOT NULL PRIMARY KEY, "IDEntrada" integer NOT NULL, "IDAnalisis" varchar(10),
    "IDVariable" varchar(10), "Valor" varchar(25), "Orden" integer
);
CREATE TABLE IF NOT EXISTS "tbBdgEntradaVariedad" (
    "IDLinea" integer NOT NULL PRIMARY KEY, "IDEntrada" integer NOT NULL, "IDVariedad" varchar(10),
    "Porcentaje" numeric(23,8) DEFAULT 0, "Neto" numeric(23,8) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS "tbBdgEntradaFinca" (
    "IDLinea" integer NOT NULL PRIMARY KEY, "IDEntrada" integer NOT NULL, "IDFinca" uuid,
    "Porcentaje" numeric(23,8) DEFAULT 0, "Neto" numeric(23,8) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS "tbBdgEntradaCartillista" (
    "IDLinea" integer NOT NULL PRIMARY KEY, "IDEntrada" integer NOT NULL, "IDCartillista" varchar(25),
    "TipoVariedad" integer DEFAULT 0, "Porcentaje" numeric(23,8) DEFAULT 0, "Declarado" numeric(23,8) DEFAULT 0,
    "Talon" integer DEFAULT 0
);
CREATE TABLE IF NOT EXISTS "tbBdgEntradaFacturacion" (
    "IDEntradaFacturacion" uuid NOT NULL PRIMARY KEY, "IDEntrada" integer NOT NULL, "IDProveedor" varchar(25),
    "Tipo" integer DEFAULT 0, "TipoVariedad" integer DEFAULT 0, "Porcentaje" numeric(23,8) DEFAULT 0,
    "Declarado" numeric(23,8) DEFAULT 0, "IDLineaFactura" integer
);
CREATE TABLE IF NOT EXISTS "tbBdgEntradaDeposito" (
    "IDLinea" integer NOT NULL PRIMARY KEY, "IDEntrada" integer NOT NULL, "IDDeposito" varchar(10),
    "IDArticulo" varchar(25), "Cantidad" numeric(23,8) DEFAULT 0, "IDVino" uuid
);

CREATE OR REPLACE VIEW "frmBdgEntrada" AS
SELECT e.*, c."DescCartillista", f."CFinca", f."DescFinca", v."DescVariedad"
FROM "tbBdgEntrada" e
LEFT JOIN "tbBdgCartillista" c ON c."IDCartillista" = e."IDCartillista"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = e."IDFinca"
LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = e."IDVariedad";

CREATE OR REPLACE VIEW "frmBdgEntradaAnalisis" AS
SELECT a.*, v."DescVariable", v."Abreviatura", av."Minimo", av."Maximo", v."UdMedida" AS "DescUdMedida", v."TipoVariable", v."Lista"
FROM "tbBdgEntradaAnalisis" a
LEFT JOIN "tbBdgVariable" v ON v."IDVariable" = a."IDVariable"
LEFT JOIN "tbBdgAnalisisVariable" av ON av."IDAnalisis" = a."IDAnalisis" AND av."IDVariable" = a."IDVariable";
CREATE OR REPLACE VIEW "frmBdgEntradaVariedad" AS
SELECT l.*, v."DescVariedad" FROM "tbBdgEntradaVariedad" l LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = l."IDVariedad";
CREATE OR REPLACE VIEW "frmBdgEntradaFinca" AS
SELECT l.*, f."CFinca", f."DescFinca" FROM "tbBdgEntradaFinca" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca";
CREATE OR REPLACE VIEW "frmBdgEntradaCartillista" AS
SELECT l.*, c."DescCartillista", c."IDProveedor", cv."NCartilla"
FROM "tbBdgEntradaCartillista" l
LEFT JOIN "tbBdgCartillista" c ON c."IDCartillista" = l."IDCartillista"
LEFT JOIN "tbBdgEntrada" e ON e."IDEntrada" = l."IDEntrada"
LEFT JOIN "tbBdgCartillistaVendimia" cv ON cv."IDCartillista" = l."IDCartillista" AND cv."Vendimia" = e."Vendimia";
CREATE OR REPLACE VIEW "frmBdgEntradaFacturacion" AS SELECT * FROM "tbBdgEntradaFacturacion";
CREATE OR REPLACE VIEW "FrmBdgEntradaDeposito" AS
SELECT l.*, a."DescArticulo", d."Ocupacion", d."Capacidad", d."CapacidadKg" FROM "tbBdgEntradaDeposito" l
LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo" LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = l."IDDeposito";

-- What each grower declared in the intakes of each harvest (the cards' declared weights).
CREATE OR REPLACE VIEW "vBdgEntradaCartillistaVendimia" AS
SELECT l."IDCartillista", e."Vendimia", l."TipoVariedad", l."Declarado"
FROM "tbBdgEntradaCartillista" l JOIN "tbBdgEntrada" e ON e."IDEntrada" = l."IDEntrada";

CREATE OR REPLACE VIEW "frmBdgCartillistaVendimia" AS SELECT * FROM "tbBdgCartillistaVendimia";
CREATE OR REPLACE VIEW "frmBdgCartillistaVendimiaVariedad" AS
SELECT l.*, v."DescVariedad", l."Maximo" - COALESCE((SELECT SUM(d."Declarado") FROM "vBdgEntradaCartillistaVendimia" d
       WHERE d."IDCartillista" = l."IDCartillista" AND d."Vendimia" = l."Vendimia" AND d."TipoVariedad" = l."TipoVariedad"), 0) AS "Disponible",
       COALESCE((SELECT SUM(d."Declarado") FROM "vBdgEntradaCartillistaVendimia" d
       WHERE d."IDCartillista" = l."IDCartillista" AND d."Vendimia" = l."Vendimia" AND d."TipoVariedad" = l."TipoVariedad"), 0) AS "Declarado"
FROM "tbBdgCartillistaVendimiaVariedad" l LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = l."IDVariedad";
CREATE OR REPLACE VIEW "frmBdgCartillistaVendimiaFinca" AS
SELECT l.*, f."CFinca", f."DescFinca", 0::numeric AS "Declarado", l."Maximo" AS "Disponible"
FROM "tbBdgCartillistaVendimiaFinca" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca";
CREATE OR REPLACE VIEW "frmBdgCartillistaVendimiaMunicipio" AS
SELECT l.*, m."DescMunicipio", 0::numeric AS "DeclaradoTinta", 0::numeric AS "DeclaradoBlanca",
       l."MaxT" AS "DisponibleTinta", l."MaxB" AS "DisponibleBlanca"
FROM "tbBdgCartillistaVendimiaMunicipio" l LEFT JOIN "tbBdgMunicipio" m ON m."IDMunicipio" = l."IDMunicipio";

-- The wineries an intake is received at, the products' destinations and categories its combos list.
CREATE TABLE IF NOT EXISTS "tbBdgBodega" (
    "IdBodega" varchar(10) NOT NULL PRIMARY KEY, "DescBodega" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgMaestroDestinoProducto" (
    "IDDestinoProducto" varchar(10) NOT NULL PRIMARY KEY, "DescDestinoProducto" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgMaestroCategoriaProducto" (
    "IDCategoriaProducto" varchar(10) NOT NULL PRIMARY KEY, "DescCategoriaProducto" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);

-- The searches of the intake's header: varieties (with their grape type), analysis variables and
-- vineyards, all of them or those of a supplier or operator in a harvest.
CREATE OR REPLACE VIEW "advBdgVariedad" AS SELECT "IDVariedad", "DescVariedad", "TipoVariedad" FROM "tbBdgVariedad";
-- The analysis variables the intake's and the designs' grids offer to pick from (their advanced search).
CREATE OR REPLACE VIEW "advBdgVariable" AS SELECT * FROM "tbBdgVariable";
CREATE OR REPLACE VIEW "frmBdgFinca" AS SELECT * FROM "tbBdgFinca";
CREATE OR REPLACE VIEW "frmBdgFincaPorExplotadorFincas" AS
SELECT DISTINCT f.*, cv."Vendimia", c."IDCartillista", c."IDExplotadorFincas"
FROM "tbBdgFinca" f
JOIN "tbBdgCartillistaVendimiaFinca" cv ON cv."IDFinca" = f."IDFinca"
JOIN "tbBdgCartillista" c ON c."IDCartillista" = cv."IDCartillista";
CREATE OR REPLACE VIEW "frmBdgFincaPorProveedor" AS
SELECT DISTINCT f.*, cv."Vendimia", c."IDProveedor"
FROM "tbBdgFinca" f
JOIN "tbBdgCartillistaVendimiaFinca" cv ON cv."IDFinca" = f."IDFinca"
JOIN "tbBdgCartillista" c ON c."IDCartillista" = cv."IDCartillista";

-- The intakes query (BdgCIEntradas): a row for each grower's line of an intake, with the intake's
-- header, its vineyard's zone and holding and the grower's kind.
ALTER TABLE "tbBdgCartillista" ADD COLUMN IF NOT EXISTS "TipoCartillista" integer DEFAULT 0;
CREATE OR REPLACE VIEW "frmBdgCIEntradas" AS
SELECT l."IDLinea", l."IDEntrada", e."NEntrada", e."Vendimia", e."Fecha", e."IDProveedor", p."DescProveedor",
       l."IDCartillista", c."DescCartillista", c."TipoCartillista", c."IDExplotadorFincas",
       e."IDVariedad", v."DescVariedad", l."TipoVariedad", e."IDMunicipio", e."IDFinca", f."CFinca", f."DescFinca",
       f."IDZonaFinca", f."IDExplotacionFinca", e."IdBodega", e."IDTipoRecogida",
       e."Neto" * l."Porcentaje" / 100 AS "Neto", l."Declarado", e."gradoteorico" AS "Grado"
FROM "tbBdgEntradaCartillista" l
JOIN "tbBdgEntrada" e ON e."IDEntrada" = l."IDEntrada"
LEFT JOIN "tbBdgCartillista" c ON c."IDCartillista" = l."IDCartillista"
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = e."IDProveedor"
LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = e."IDVariedad"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = e."IDFinca";

-- The intakes queries by deposit, vineyard, variety and billing line: each line with its intake's
-- header (supplier and its market, grower, variety, vineyard and its zone, holding and farming data).
CREATE OR REPLACE VIEW "vBdgCIEntradaCabecera" AS
SELECT e."IDEntrada", e."NEntrada", e."Vendimia", e."Fecha", e."IDProveedor" AS "IDProveedorEntrada", p."DescProveedor",
       p."IDMercado", e."IDCartillista", c."DescCartillista", c."TipoCartillista", c."IDExplotadorFincas",
       e."IDVariedad" AS "IDVariedadEntrada", e."IDMunicipio", e."IDFinca" AS "IDFincaEntrada", e."IdBodega", e."IDTipoRecogida",
       e."Neto" AS "NetoEntrada", e."gradoteorico" AS "Grado"
FROM "tbBdgEntrada" e
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = e."IDProveedor"
LEFT JOIN "tbBdgCartillista" c ON c."IDCartillista" = e."IDCartillista";

CREATE OR REPLACE VIEW "frmBdgCIEntradasDeposito" AS
SELECT l."IDLinea", l."IDDeposito", l."IDArticulo", a."DescArticulo", l."Cantidad", l."IDVino", h.*,
       h."IDProveedorEntrada" AS "IDProveedor", h."IDVariedadEntrada" AS "IDVariedad", v."DescVariedad", v."TipoVariedad",
       h."IDFincaEntrada" AS "IDFinca", f."CFinca", f."DescFinca", f."IDZonaFinca", f."IDExplotacionFinca"
FROM "tbBdgEntradaDeposito" l
JOIN "vBdgCIEntradaCabecera" h ON h."IDEntrada" = l."IDEntrada"
LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = h."IDVariedadEntrada"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = h."IDFincaEntrada";

CREATE OR REPLACE VIEW "frmBdgCIEntradasFinca" AS
SELECT l."IDLinea", l."Porcentaje", l."Neto", h.*, h."IDProveedorEntrada" AS "IDProveedor",
       f."IDVariedad", v."DescVariedad", v."TipoVariedad", l."IDFinca", f."CFinca", f."DescFinca", f."IDZonaFinca",
       f."IDExplotacionFinca", f."IDMarco", f."IDRiego" AS "IDRiesgo", f."IDSuelo", f."IDPortaInjerto" AS "PortaInjerto",
       f."IDTipoViñedo"
FROM "tbBdgEntradaFinca" l
JOIN "vBdgCIEntradaCabecera" h ON h."IDEntrada" = l."IDEntrada"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca"
LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = f."IDVariedad";

CREATE OR REPLACE VIEW "frmBdgCIEntradasVariedad" AS
SELECT l."IDLinea", l."Porcentaje", l."Neto", h.*, h."IDProveedorEntrada" AS "IDProveedor",
       l."IDVariedad", v."DescVariedad", v."TipoVariedad", h."IDFincaEntrada" AS "IDFinca", f."CFinca", f."DescFinca",
       f."IDZonaFinca", f."IDExplotacionFinca"
FROM "tbBdgEntradaVariedad" l
JOIN "vBdgCIEntradaCabecera" h ON h."IDEntrada" = l."IDEntrada"
LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = l."IDVariedad"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = h."IDFincaEntrada";

CREATE OR REPLACE VIEW "frmBdgCIEntradasFacturacion" AS
SELECT l."IDEntradaFacturacion", l."Tipo", l."TipoVariedad", l."Porcentaje", l."Declarado", l."IDLineaFactura", h.*,
       h."NetoEntrada" * l."Porcentaje" / 100 AS "Neto",
       l."IDProveedor", pl."DescProveedor" AS "DescProveedorFactura",
       h."IDVariedadEntrada" AS "IDVariedad", v."DescVariedad", h."IDFincaEntrada" AS "IDFinca", f."CFinca", f."DescFinca",
       f."IDZonaFinca", f."IDExplotacionFinca"
FROM "tbBdgEntradaFacturacion" l
JOIN "vBdgCIEntradaCabecera" h ON h."IDEntrada" = l."IDEntrada"
LEFT JOIN "tbMaestroProveedor" pl ON pl."IDProveedor" = l."IDProveedor"
LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = h."IDVariedadEntrada"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = h."IDFincaEntrada";
