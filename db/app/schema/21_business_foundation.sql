-- More tables of the business foundation (parts 174 General and 077 Negocio): counters, operators,
-- users' management centres, units and their factors, the article's suppliers and warehouses.
-- Same conventions as 10_maestros.sql.

-- Article columns read by ArticuloInfo (purchase rules, second unit).
ALTER TABLE "tbMaestroArticulo"
    ADD COLUMN "IDUDInterna2" varchar(10),
    ADD COLUMN "UDValoracion" double precision DEFAULT 1,
    ADD COLUMN "Compra" boolean DEFAULT true,
    ADD COLUMN "Venta" boolean DEFAULT true,
    ADD COLUMN "Fabrica" boolean DEFAULT false,
    ADD COLUMN "Fantasma" boolean DEFAULT false,
    ADD COLUMN "Configurable" boolean DEFAULT false,
    ADD COLUMN "GestionPorNumeroSerie" boolean DEFAULT false;

-- Counters (entity Contador): Contador is the next number to give; Texto its prefix, Longitud its
-- digits; Numerico counters give the bare number.
CREATE TABLE "tbMaestroContador" (
    "IDContador" varchar(10) NOT NULL PRIMARY KEY,
    "DescContador" varchar(100),
    "Texto" varchar(10),
    "Contador" integer DEFAULT 1,
    "Longitud" integer DEFAULT 0,
    "Numerico" boolean DEFAULT false,
    "IDTipoComprobante" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The counters each entity may use, and its default one (entity EntidadContador).
CREATE TABLE "tbEntidadContador" (
    "Entidad" varchar(100) NOT NULL,
    "IDContador" varchar(10) NOT NULL REFERENCES "tbMaestroContador" ("IDContador"),
    "Predeterminado" boolean DEFAULT false,
    PRIMARY KEY ("Entidad", "IDContador")
);

-- Operators (entity Operario); IDUsuario is the program user the operator stands for.
CREATE TABLE "tbMaestroOperario" (
    "IDOperario" varchar(10) NOT NULL PRIMARY KEY,
    "DescOperario" varchar(100),
    "IDUsuario" uuid,
    "IDCentroGestion" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Management centres and warehouses.
CREATE TABLE "tbMaestroCentroGestion" (
    "IDCentroGestion" varchar(10) NOT NULL PRIMARY KEY,
    "DescCentroGestion" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMaestroAlmacen" (
    "IDAlmacen" varchar(10) NOT NULL PRIMARY KEY,
    "DescAlmacen" varchar(100),
    "IDCentroGestion" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The management centres of each user (entity UsuarioCentroGestion).
CREATE TABLE "tbUsuarioCentroGestion" (
    "IDUsuario" uuid NOT NULL,
    "IDCentroGestion" varchar(10) NOT NULL,
    "Predeterminado" boolean DEFAULT false,
    PRIMARY KEY ("IDUsuario", "IDCentroGestion")
);

-- Units, their generic factors (entity UnidadAB: a quantity in A times Factor gives it in B).
CREATE TABLE "tbMaestroUdMedida" (
    "IDUdMedida" varchar(10) NOT NULL PRIMARY KEY,
    "DescUdMedida" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbUnidadAB" (
    "IDUdMedidaA" varchar(10) NOT NULL,
    "IDUdMedidaB" varchar(10) NOT NULL,
    "Factor" double precision,
    PRIMARY KEY ("IDUdMedidaA", "IDUdMedidaB")
);

-- Payment conditions and days.
CREATE TABLE "tbMaestroCondicionPago" (
    "IDCondicionPago" varchar(10) NOT NULL PRIMARY KEY,
    "DescCondicionPago" varchar(100),
    "DtoProntoPago" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMaestroDiaPago" (
    "IDDiaPago" varchar(10) NOT NULL PRIMARY KEY,
    "DescDiaPago" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The article's suppliers (entity ArticuloProveedor; ArticuloProveedorInfo) and their quantity
-- scales (ProcesoCompra.TarifaCompra).
CREATE TABLE "tbArticuloProveedor" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDProveedor" varchar(25) NOT NULL,
    "RefProveedor" varchar(50),
    "IDUDCompra" varchar(10),
    "UdValoracion" double precision DEFAULT 1,
    "Precio" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "PlazoEntrega" double precision DEFAULT 0,
    "LoteMinimo" double precision DEFAULT 0,
    "Predeterminado" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDProveedor")
);

CREATE TABLE "tbArticuloProveedorLinea" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDProveedor" varchar(25) NOT NULL,
    "QDesde" double precision NOT NULL,
    "Precio" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    PRIMARY KEY ("IDArticulo", "IDProveedor", "QDesde")
);

-- The article's warehouses (entity ArticuloAlmacen), its default one marked.
CREATE TABLE "tbArticuloAlmacen" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDAlmacen" varchar(10) NOT NULL,
    "Predeterminado" boolean DEFAULT false,
    "StockFisico" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDAlmacen")
);
