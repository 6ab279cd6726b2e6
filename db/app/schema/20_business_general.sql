-- Tables of the business foundation (parts 174 General and 077 Negocio), with the columns their
-- business objects and callers use. Same conventions as 10_maestros.sql.

-- Application parameters (entity Parametro): one row per code, the value kept as text.
CREATE TABLE "tbParametro" (
    "IDParametro" varchar(10) NOT NULL PRIMARY KEY,
    "DescParametro" varchar(300),
    "Valor" varchar(1000),
    "Tipo" integer,
    "IDGrupo" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Currencies (entity Moneda; MonedaInfo, MonedaEntityInfo).
CREATE TABLE "tbMaestroMoneda" (
    "IDMoneda" varchar(10) NOT NULL PRIMARY KEY,
    "DescMoneda" varchar(100),
    "Abreviatura" varchar(10),
    "CodigoISO" varchar(3),
    "CambioA" double precision DEFAULT 1,
    "CambioB" double precision DEFAULT 1,
    "FechaCambio" timestamp,
    "NDecimalesImp" integer DEFAULT 2,
    "NDecimalesPrec" integer DEFAULT 2,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Dated exchange rates of a currency (entity HistoricoMoneda), read through sp_DivisaCambio.
CREATE TABLE "tbHistoricoMoneda" (
    "IDMoneda" varchar(10) NOT NULL REFERENCES "tbMaestroMoneda" ("IDMoneda"),
    "Fecha" timestamp NOT NULL,
    "CambioA" double precision,
    "CambioB" double precision,
    PRIMARY KEY ("IDMoneda", "Fecha")
);

-- Countries (entity Pais; PaisInfo).
CREATE TABLE "tbMaestroPais" (
    "IDPais" varchar(10) NOT NULL PRIMARY KEY,
    "DescPais" varchar(100),
    "Extranjero" boolean DEFAULT false,
    "CEE" boolean DEFAULT false,
    "CanariasCeutaMelilla" boolean DEFAULT false,
    "Abreviatura" varchar(10),
    "CodigoISO" varchar(2),
    "CodigoISOAlfa3" varchar(3),
    "SEPA" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Articles (entity Articulo; ArticuloInfo).
CREATE TABLE "tbMaestroArticulo" (
    "IDArticulo" varchar(25) NOT NULL PRIMARY KEY,
    "DescArticulo" varchar(300),
    "IDTipo" varchar(10),
    "IDFamilia" varchar(10),
    "IDSubfamilia" varchar(10),
    "IDUDInterna" varchar(10),
    "IDUDVenta" varchar(10),
    "IDUDCompra" varchar(10),
    "IDTipoIva" varchar(10),
    "PrecioEstandarA" double precision DEFAULT 0,
    "PrecioEstandarB" double precision DEFAULT 0,
    "GestionStock" boolean DEFAULT true,
    "GestionStockPorLotes" boolean DEFAULT false,
    "NSerieObligatorio" boolean DEFAULT false,
    "PlazoFabricacion" double precision DEFAULT 0,
    "AplicarLoteMRP" boolean DEFAULT false,
    "CapacidadDiaria" double precision DEFAULT 0,
    "LoteMinimo" double precision DEFAULT 0,
    "Activo" boolean DEFAULT true,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Factors between two units of an article (Articulo.FactorDobleUnidad).
CREATE TABLE "tbArticuloUnidadAB" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDUdMedidaA" varchar(10) NOT NULL,
    "IDUdMedidaB" varchar(10) NOT NULL,
    "Factor" double precision,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDUdMedidaA", "IDUdMedidaB")
);

-- Customers (entity Cliente; ClienteInfo).
CREATE TABLE "tbMaestroCliente" (
    "IDCliente" varchar(25) NOT NULL PRIMARY KEY,
    "DescCliente" varchar(300),
    "RazonSocial" varchar(300),
    "CifCliente" varchar(25),
    "IDPais" varchar(10),
    "IDMoneda" varchar(10),
    "IDFormaPago" varchar(10),
    "IDCondicionPago" varchar(10),
    "IDDiaPago" varchar(10),
    "IDFormaEnvio" varchar(10),
    "IDCondicionEnvio" varchar(10),
    "IDTarifa" varchar(10),
    "IDGrupoCliente" varchar(25),
    "GrupoDireccion" boolean DEFAULT false,
    "GrupoTarifa" boolean DEFAULT false,
    "Bloqueado" boolean DEFAULT false,
    "DtoComercial" double precision DEFAULT 0,
    "RiesgoConcedido" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Articles of a customer (Cliente.ComprobarBloqueoArticuloCliente).
CREATE TABLE "tbArticuloCliente" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDCliente" varchar(25) NOT NULL,
    "RefCliente" varchar(50),
    "DescRefCliente" varchar(300),
    "Bloqueado" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDCliente")
);

-- Suppliers (entity Proveedor; ProveedorInfo).
CREATE TABLE "tbMaestroProveedor" (
    "IDProveedor" varchar(25) NOT NULL PRIMARY KEY,
    "DescProveedor" varchar(300),
    "RazonSocial" varchar(300),
    "CifProveedor" varchar(25),
    "IDPais" varchar(10),
    "IDMoneda" varchar(10),
    "IDFormaPago" varchar(10),
    "IDCondicionPago" varchar(10),
    "IDDiaPago" varchar(10),
    "Bloqueado" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
