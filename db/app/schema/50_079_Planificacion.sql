-- 079 Planificacion: the production and purchase planning (MRP) of each user. The parameters of a
-- user's runs (which sources enter the plan, grouping days, lots, safety stock, rejection); the
-- plan (one row per demand or supply of the sources: sales orders and programs, forecasts, work
-- orders and their materials, purchase orders, ...); the work store (the items reached, with their
-- stock, lot, lead times and structure level); the need records of the run; the needs one by one
-- and grouped by item and date, which the planning screens show and create orders from.

CREATE TABLE IF NOT EXISTS "tbPlanifParamFabricacion" (
    "IDUsuario" uuid NOT NULL PRIMARY KEY,
    "IncluirPrevisionesVenta" integer DEFAULT 0,
    "IncluirOrdenesCompra" integer DEFAULT 0,
    "IncluirProgramasVenta" integer DEFAULT 0,
    "IncluirPedidosVenta" integer DEFAULT 0,
    "IncluirOFs" integer DEFAULT 0,
    "IncluirOFsIntermedios" integer DEFAULT 0,
    "IncluirNecesidadesObra" integer DEFAULT 0,
    "IncluirNecesidadesMantenimiento" integer DEFAULT 0,
    "IncluirProgramasCompra" integer DEFAULT 0,
    "IncluirProgramasCompraIntermedios" integer DEFAULT 0,
    "IncluirNecesidadesPT" integer DEFAULT 0,
    "IncluirNecesidadesInt" integer DEFAULT 0,
    "IncluirSolicitudesTransferenciaPT" integer DEFAULT 0,
    "IncluirSolicitudesTransferenciaIntermedios" integer DEFAULT 0,
    "AgruparOrdenesEnCurso" integer DEFAULT 0,
    "AgruparNuevasOrdenes" integer DEFAULT 0,
    "NumeroPrevision" varchar(25),
    "CalculoSencillo" integer DEFAULT 0,
    "ImportarTablas" integer DEFAULT 0,
    "FechaHasta" timestamp,
    "DiasAgrupacion" integer DEFAULT 0,
    "UltimaPlanificacion" timestamp,
    "StockSeguridad" integer DEFAULT 0,
    "ConsiderarLote" integer DEFAULT 0,
    "Pec" integer DEFAULT 0,
    "PorcentajeRechazo" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbPlanifParamCompra" (
    "IDUsuario" uuid NOT NULL PRIMARY KEY,
    "IncluirPrevisionesVenta" integer DEFAULT 0,
    "IncluirOrdenesCompra" integer DEFAULT 0,
    "IncluirProgramasVenta" integer DEFAULT 0,
    "IncluirPedidosVenta" integer DEFAULT 0,
    "IncluirOFs" integer DEFAULT 0,
    "IncluirOFsIntermedios" integer DEFAULT 0,
    "IncluirOrdenesCompraIntermedios" integer DEFAULT 0,
    "IncluirSolicitudesCompra" integer DEFAULT 0,
    "IncluirNecesidadesObra" integer DEFAULT 0,
    "IncluirNecesidadesMantenimiento" integer DEFAULT 0,
    "IncluirProgramasCompra" integer DEFAULT 0,
    "IncluirProgramasCompraIntermedios" integer DEFAULT 0,
    "IncluirNecesidadesPT" integer DEFAULT 0,
    "IncluirNecesidadesInt" integer DEFAULT 0,
    "IncluirNecesidadesCompra" integer DEFAULT 0,
    "IncluirSolicitudesTransferenciaPT" integer DEFAULT 0,
    "IncluirSolicitudesTransferenciaIntermedios" integer DEFAULT 0,
    "IncluirSolicitudesTransferenciaCompra" integer DEFAULT 0,
    "AgruparOrdenesEnCurso" integer DEFAULT 0,
    "AgruparNuevasOrdenes" integer DEFAULT 0,
    "NumeroPrevision" varchar(25),
    "CalculoSencillo" integer DEFAULT 0,
    "ImportarTablas" integer DEFAULT 0,
    "FechaHasta" timestamp,
    "DiasAgrupacion" integer DEFAULT 0,
    "UltimaPlanificacion" timestamp,
    "StockSeguridad" integer DEFAULT 0,
    "ConsiderarLote" integer DEFAULT 0,
    "Pec" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbPlanifPlanFabricacion" (
    "IDLineaPlan" uuid NOT NULL PRIMARY KEY,
    "IDOrigen" integer NOT NULL DEFAULT 0,
    "Identificador" varchar(30),
    "IDDocumento" varchar(30),
    "NDocumento" varchar(30),
    "IDArticulo" varchar(25) NOT NULL,
    "IDCliente" varchar(25),
    "Cantidad" numeric(23,8) NOT NULL DEFAULT 0,
    "Fecha" timestamp,
    "CantidadOF" numeric(23,8) NOT NULL DEFAULT 0,
    "FechaFin" timestamp,
    "Tratado" integer,
    "IDUsuario" uuid NOT NULL
);

CREATE TABLE IF NOT EXISTS "tbPlanifPlanCompras" (
    "IDLineaPlan" uuid NOT NULL PRIMARY KEY,
    "IDOrigen" integer NOT NULL DEFAULT 0,
    "Identificador" varchar(30),
    "IDDocumento" varchar(30),
    "NDocumento" varchar(30),
    "IDArticulo" varchar(25) NOT NULL,
    "IDCliente" varchar(25),
    "Cantidad" numeric(23,8) NOT NULL DEFAULT 0,
    "Fecha" timestamp,
    "CantidadOF" numeric(23,8) NOT NULL DEFAULT 0,
    "FechaFin" timestamp,
    "Tratado" integer,
    "IDUsuario" uuid NOT NULL
);

CREATE TABLE IF NOT EXISTS "tbPlanifAlmacenTrabajoFabricacion" (
    "IDUsuario" uuid NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "IDAlmacen" varchar(10),
    "Stock" numeric(23,8) NOT NULL DEFAULT 0,
    "Neto" numeric(23,8) NOT NULL DEFAULT 0,
    "Bruto" numeric(23,8) NOT NULL DEFAULT 0,
    "EnCurso" numeric(23,8) NOT NULL DEFAULT 0,
    "Lote" numeric(23,8) NOT NULL DEFAULT 0,
    "Plazo" integer NOT NULL DEFAULT 0,
    "PlazoFabrica" numeric(23,8) NOT NULL DEFAULT 0,
    "PuntoPedido" numeric(23,8) NOT NULL DEFAULT 0,
    "Produccion" integer NOT NULL DEFAULT 0,
    "NivelMaximo" integer NOT NULL DEFAULT 0,
    "Tratar" integer NOT NULL DEFAULT 0,
    "StockSeguridad" numeric(23,8) NOT NULL DEFAULT 0,
    "Factor" integer NOT NULL DEFAULT 0,
    "FactorFabrica" numeric(23,8) NOT NULL DEFAULT 0,
    "PorcentajeRechazo" numeric(23,8) NOT NULL DEFAULT 0,
    "CapacidadDiaria" numeric(23,8) NOT NULL DEFAULT 0,
    "AplicarLoteMRP" boolean NOT NULL DEFAULT false,
    "Fantasma" boolean NOT NULL DEFAULT false,
    "KitVenta" boolean NOT NULL DEFAULT false,
    PRIMARY KEY ("IDUsuario", "IDArticulo")
);

CREATE TABLE IF NOT EXISTS "tbPlanifAlmacenTrabajoCompras" (
    "IDUsuario" uuid NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "IDProveedor" varchar(25),
    "IDUdCompra" varchar(25),
    "Stock" numeric(23,8) NOT NULL DEFAULT 0,
    "Neto" numeric(23,8) NOT NULL DEFAULT 0,
    "Bruto" numeric(23,8) NOT NULL DEFAULT 0,
    "EnCurso" numeric(23,8) NOT NULL DEFAULT 0,
    "Lote" numeric(23,8) NOT NULL DEFAULT 0,
    "Plazo" integer NOT NULL DEFAULT 0,
    "PlazoFabrica" numeric(23,8) NOT NULL DEFAULT 0,
    "PuntoPedido" numeric(23,8) NOT NULL DEFAULT 0,
    "Compra" integer NOT NULL DEFAULT 0,
    "Produccion" integer NOT NULL DEFAULT 0,
    "Comercial" integer NOT NULL DEFAULT 0,
    "NivelMaximo" numeric(23,8) NOT NULL DEFAULT 0,
    "Tratar" integer NOT NULL DEFAULT 0,
    "StockSeguridad" numeric(23,8) NOT NULL DEFAULT 0,
    "Factor" integer NOT NULL DEFAULT 0,
    "FactorFabrica" numeric(23,8) NOT NULL DEFAULT 0,
    "Fantasma" numeric(23,8) NOT NULL DEFAULT 0,
    "KitVenta" boolean NOT NULL DEFAULT false,
    PRIMARY KEY ("IDUsuario", "IDArticulo")
);

CREATE TABLE IF NOT EXISTS "tbPlanifTempFechasFabricacion" (
    "IDUsuario" uuid NOT NULL,
    "ID" integer NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "IDArticuloAnterior" varchar(25),
    "FechaNecesidad" timestamp NOT NULL,
    "Cantidad" numeric(23,8) NOT NULL DEFAULT 0,
    "CantidadNeta" numeric(23,8) NOT NULL DEFAULT 0,
    "CantidadUnitaria" numeric(23,8) NOT NULL DEFAULT 0,
    "IDOrigen" integer NOT NULL DEFAULT 0,
    "IDLineaPlan" uuid,
    "IDLineaNecesidad" integer,
    "AporteStock" integer NOT NULL DEFAULT 0,
    "Plazo" numeric(23,8) NOT NULL DEFAULT 0,
    PRIMARY KEY ("IDUsuario", "ID")
);

CREATE TABLE IF NOT EXISTS "tbPlanifTempFechasCompras" (
    "IDUsuario" uuid NOT NULL,
    "ID" integer NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "IDArticuloAnterior" varchar(25),
    "FechaNecesidad" timestamp NOT NULL,
    "Cantidad" numeric(23,8) NOT NULL DEFAULT 0,
    "CantidadNeta" numeric(23,8) NOT NULL DEFAULT 0,
    "CantidadUnitaria" numeric(23,8) NOT NULL DEFAULT 0,
    "IDOrigen" integer NOT NULL DEFAULT 0,
    "Origen" integer NOT NULL DEFAULT 0,
    "IDLineaPlan" uuid,
    "IDLineaNecesidad" integer,
    "AporteStock" integer NOT NULL DEFAULT 0,
    "Plazo" numeric(23,8) NOT NULL DEFAULT 0,
    PRIMARY KEY ("IDUsuario", "ID")
);

CREATE TABLE IF NOT EXISTS "tbPlanifNecesidadesFabricacion" (
    "IDNecesidad" serial PRIMARY KEY,
    "IDUsuario" uuid NOT NULL,
    "Origen" integer DEFAULT 0,
    "Identificador" varchar(30),
    "IDDocumento" varchar(30),
    "NDocumento" varchar(30),
    "IDArticulo" varchar(25) NOT NULL,
    "IDArticuloAnterior" varchar(25),
    "IDArticuloInicial" varchar(25),
    "IDCliente" varchar(25),
    "StockInicial" double precision DEFAULT 0,
    "StockFinal" double precision DEFAULT 0,
    "Cantidad" double precision DEFAULT 0,
    "CantidadNeta" double precision DEFAULT 0,
    "Necesidad" double precision DEFAULT 0,
    "OrigenPlanProductos" integer DEFAULT 0,
    "CreadaOrden" integer DEFAULT 0,
    "FechaFabricacion" timestamp,
    "FechaNecesidad" timestamp,
    "FechaEntrega" timestamp,
    "Semana" integer DEFAULT 0,
    "Mes" integer DEFAULT 0,
    "IDLineaPlan" uuid,
    "IDGrupo" integer DEFAULT 0,
    "Plazo" double precision DEFAULT 0
);

CREATE TABLE IF NOT EXISTS "tbPlanifNecesidadesFabricacionAgrup" (
    "IDUsuario" uuid NOT NULL,
    "IDGrupo" integer NOT NULL,
    "IDArticulo" varchar(25),
    "FechaNecesidad" timestamp,
    "FechaFabricacion" timestamp,
    "Plazo" double precision DEFAULT 0,
    "Bruto" double precision DEFAULT 0,
    "Neto" double precision DEFAULT 0,
    "EnCurso" double precision DEFAULT 0,
    "Stock" double precision DEFAULT 0,
    "StockFinal" double precision DEFAULT 0,
    "Necesidad" double precision DEFAULT 0,
    "Fabricar" double precision DEFAULT 0,
    PRIMARY KEY ("IDUsuario", "IDGrupo")
);

CREATE TABLE IF NOT EXISTS "tbPlanifNecesidadesCompra" (
    "IDNecesidad" serial PRIMARY KEY,
    "IDUsuario" uuid NOT NULL,
    "Origen" integer DEFAULT 0,
    "Identificador" varchar(30),
    "IDDocumento" varchar(30),
    "NDocumento" varchar(30),
    "IDArticulo" varchar(25) NOT NULL,
    "IDArticuloAnterior" varchar(25),
    "IDArticuloInicial" varchar(25),
    "IDCliente" varchar(25),
    "IDProveedor" varchar(25),
    "StockInicial" double precision DEFAULT 0,
    "StockFinal" double precision DEFAULT 0,
    "Cantidad" double precision DEFAULT 0,
    "CantidadNeta" double precision DEFAULT 0,
    "Necesidad" double precision DEFAULT 0,
    "FechaCompra" timestamp,
    "FechaNecesidad" timestamp,
    "FechaEntrega" timestamp,
    "Semana" integer DEFAULT 0,
    "Mes" integer DEFAULT 0,
    "IDLineaPlan" uuid,
    "IDGrupo" integer DEFAULT 0,
    "Plazo" double precision DEFAULT 0
);

CREATE TABLE IF NOT EXISTS "tbPlanifNecesidadesCompraAgrup" (
    "IDUsuario" uuid NOT NULL,
    "IDGrupo" integer NOT NULL,
    "IDArticulo" varchar(25),
    "FechaNecesidad" timestamp,
    "FechaCompra" timestamp,
    "FechaFabrica" timestamp,
    "Bruto" double precision DEFAULT 0,
    "Neto" double precision DEFAULT 0,
    "EnCurso" double precision DEFAULT 0,
    "Stock" double precision DEFAULT 0,
    "StockFinal" double precision DEFAULT 0,
    "Necesidad" double precision DEFAULT 0,
    "Comprar" double precision DEFAULT 0,
    PRIMARY KEY ("IDUsuario", "IDGrupo")
);

-- The safety stock of an item in a warehouse, which the planning nets against.
ALTER TABLE "tbArticuloAlmacen" ADD COLUMN IF NOT EXISTS "StockSeguridad" double precision DEFAULT 0;
