-- 075 Mnto (Business.Mnto): maintenance. The assets (077 Negocio's Activo, its components and its
-- counters) and their masters (classes, categories, states, zones, cost centres, charge accounts,
-- fault points, projects), the work orders (MntoOT) with their states, types, priorities, routes,
-- actions, causes and defects, their planned lines (MntoOTPrevLinea) and control lines
-- (MntoOTControlLinea: labour, materials, contractors, expenses), the preventive plans
-- (PreventivoCabecera, the assets they apply to with their period or counter, their work lines and
-- materials), the usage counters and their readings, and the plan of preventive orders to generate
-- (MntoOTGeneraPreventivo). Also the labour masters of 174 General the orders price with (hour
-- types, trades, categories and their hourly prices). Keys of lines are autonumeric values
-- (AdminData.GetAutoNumeric); orders take their number (NROT) from a counter. Columns are those the
-- business code reads and writes. Same conventions as 10_maestros.sql (quoted names in their own
-- case).

-- Labour masters (174 General: Hora, Oficio, Categoria, HoraCategoria).
CREATE TABLE IF NOT EXISTS "tbMaestroHora" (
    "IDHora" varchar(10) NOT NULL PRIMARY KEY,
    "DescHora" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMaestroOficio" (
    "IDOficio" varchar(10) NOT NULL PRIMARY KEY,
    "DescOficio" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMaestroCategoria" (
    "IDCategoria" varchar(10) NOT NULL PRIMARY KEY,
    "DescCategoria" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The hourly prices of a category for an hour type, each from FechaDesde on: the cost
-- (PrecioHoraA) and the sale price (PrecioVentaA), in currency A.
CREATE TABLE IF NOT EXISTS "tbHoraCategoria" (
    "IDCategoria" varchar(10) NOT NULL,
    "IDHora" varchar(10) NOT NULL,
    "FechaDesde" timestamp NOT NULL,
    "PrecioHoraA" double precision DEFAULT 0,
    "PrecioVentaA" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCategoria", "IDHora", "FechaDesde")
);

-- What the maintenance code reads of the operators: their trade and category, and, for an external
-- operator (Externo), the contractor (supplier) he works for.
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDOficio" varchar(10);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDCategoria" varchar(10);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "IDProveedor" varchar(10);
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "Externo" boolean DEFAULT false;
-- The supplier's type (a contractor is of the type of the TPROVCONTR parameter) and the supplier an
-- article is bought from first (Principal).
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "IDTipoProveedor" varchar(10);
ALTER TABLE "tbArticuloProveedor" ADD COLUMN IF NOT EXISTS "Principal" boolean DEFAULT false;

-- Asset masters.
CREATE TABLE IF NOT EXISTS "tbMntoClaseActivo" (
    "IDClaseActivo" varchar(10) NOT NULL PRIMARY KEY,
    "DescClaseActivo" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMntoCategoriaActivo" (
    "IDCategoriaActivo" varchar(10) NOT NULL PRIMARY KEY,
    "DescCategoriaActivo" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The states of an asset; Color is the Win32 colour (BGR integer) its rows are painted with.
CREATE TABLE IF NOT EXISTS "tbMntoEstadoActivo" (
    "IDEstadoActivo" varchar(10) NOT NULL PRIMARY KEY,
    "DescEstadoActivo" varchar(100),
    "Color" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMntoZona" (
    "IDZona" varchar(10) NOT NULL PRIMARY KEY,
    "DescZona" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMntoCentroCoste" (
    "IDCentroCoste" varchar(10) NOT NULL PRIMARY KEY,
    "DescCentroCoste" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMntoCuentaCargo" (
    "IDCuentaCargo" varchar(10) NOT NULL PRIMARY KEY,
    "DescCuentaCargo" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Fault points, actions, causes and defects, each of a class of assets.
CREATE TABLE IF NOT EXISTS "tbMntoPuntoAveria" (
    "IDPuntoAveria" varchar(10) NOT NULL PRIMARY KEY,
    "DescPuntoAveria" varchar(100),
    "IDClaseActivo" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMntoAccionOT" (
    "IDAccionOT" varchar(10) NOT NULL PRIMARY KEY,
    "DescAccionOT" varchar(100),
    "IDClaseActivo" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMntoCausaOT" (
    "IDCausaOT" varchar(10) NOT NULL PRIMARY KEY,
    "DescCausaOT" varchar(100),
    "IDClaseActivo" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMntoDefecto" (
    "IDDefecto" varchar(10) NOT NULL PRIMARY KEY,
    "DescDefecto" varchar(100),
    "IDClaseActivo" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Maintenance projects, numbered by a counter.
CREATE TABLE IF NOT EXISTS "tbMntoProyecto" (
    "IDProyecto" varchar(25) NOT NULL PRIMARY KEY,
    "DescProyecto" varchar(300),
    "IDContador" varchar(10),
    "NumProyecto" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The assets (077 Negocio Activo): CosteParada is the cost of an hour of the asset stopped.
CREATE TABLE IF NOT EXISTS "tbMaestroActivo" (
    "IDActivo" varchar(25) NOT NULL PRIMARY KEY,
    "DescActivo" varchar(300),
    "IDClaseActivo" varchar(10),
    "IDCategoriaActivo" varchar(10),
    "IDEstadoActivo" varchar(10),
    "IDZona" varchar(10),
    "IDCentroCoste" varchar(10),
    "IDArticulo" varchar(25),
    "NSerie" varchar(50),
    "CosteParada" double precision DEFAULT 0,
    "FechaAlta" timestamp,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The components of an asset, themselves assets.
CREATE TABLE IF NOT EXISTS "tbActivoEstructura" (
    "IDActivo" varchar(25) NOT NULL,
    "IDActivoComponente" varchar(25) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDActivo", "IDActivoComponente")
);

-- The usage counters of an asset.
CREATE TABLE IF NOT EXISTS "tbActivoContador" (
    "IDActivoContador" integer NOT NULL PRIMARY KEY,
    "IDActivo" varchar(25),
    "IDContadorPrev" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Work order masters: states (Cierre: the state closes the order), types (Tipo: enumtoTipoOT,
-- 0 corrective, 1 preventive...), priorities and routes of orders.
CREATE TABLE IF NOT EXISTS "tbMntoOTEstado" (
    "IDEstadoOT" varchar(10) NOT NULL PRIMARY KEY,
    "DescEstadoOT" varchar(100),
    "Cierre" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMntoOTTipo" (
    "IDTipoOT" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoOT" varchar(100),
    "Tipo" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMntoOTPrioridad" (
    "IDPrioridad" integer NOT NULL PRIMARY KEY,
    "DescPrioridad" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMntoOTRuta" (
    "IDRutaOT" varchar(10) NOT NULL PRIMARY KEY,
    "DescRutaOT" varchar(100),
    "IDTipoOT" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Preventive plans and their usage counters.
CREATE TABLE IF NOT EXISTS "tbPreventivoCabecera" (
    "IDPreventivo" varchar(25) NOT NULL PRIMARY KEY,
    "DescPreventivo" varchar(300),
    "IDRutaOT" varchar(10),
    "TiempoPrev" double precision DEFAULT 0,
    "ParadaPrev" double precision DEFAULT 0,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- A counter: its last reading and date, whether each reading is counted from a reset (Resetear),
-- how many readings its slope (Pendiente, units a day) averages (Medidas; 0 all).
CREATE TABLE IF NOT EXISTS "tbPreventivoContador" (
    "IDContadorPrev" integer NOT NULL PRIMARY KEY,
    "DescContadorPrev" varchar(100),
    "Resetear" boolean DEFAULT false,
    "Medidas" integer DEFAULT 0,
    "Pendiente" double precision DEFAULT 0,
    "Fecha" timestamp,
    "UltimaMedida" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The readings of a counter: UltimaMedida the accumulated reading, MedidaReseteo the increment
-- over the previous one (0 marks a reset); the order and asset they were taken for.
CREATE TABLE IF NOT EXISTS "tbPreventivoContadorHist" (
    "IDHistoricoContador" integer NOT NULL PRIMARY KEY,
    "IDContadorPrev" integer,
    "Fecha" timestamp,
    "UltimaMedida" double precision DEFAULT 0,
    "MedidaReseteo" double precision DEFAULT 0,
    "IDOperario" varchar(10),
    "IDOT" integer,
    "NROT" varchar(25),
    "IDActivo" varchar(25),
    "IDActivoContador" integer,
    "IDLineaAlbaran" integer,
    "IDLineaAlbaranRetorno" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The assets a plan applies to (one line each, IDLineaActivo): by date (ContadorFecha 1: every
-- Periodo units of TipoPeriodo, 0 days, 1 weeks, 2 months, 3 years, from FechaInicio) or by
-- counter (ContadorFecha 0: every IntervaloContador units of the counter, no sooner than
-- PeriodoMinimo days and no later than PeriodoMaximo); Obligatorio and Criterio (1 counted from
-- the last intervention, 0 on fixed dates) as the planning reads them; the weekdays no order
-- falls on; the last intervention (FechaUltima, the order IDOT/NROT); the order on its route
-- (OrdenRuta) and the share of the plan's time it takes (Coeficiente); a contractor (ConContrata,
-- IDProveedor) when the plan is done by one.
CREATE TABLE IF NOT EXISTS "tbPreventivoActivo" (
    "IDLineaActivo" integer NOT NULL PRIMARY KEY,
    "IDPreventivo" varchar(25) NOT NULL,
    "IDActivo" varchar(25) NOT NULL,
    "ContadorFecha" integer DEFAULT 1,
    "FechaInicio" timestamp,
    "FechaUltima" timestamp,
    "IDOT" integer,
    "NROT" varchar(25),
    "Periodo" integer DEFAULT 0,
    "TipoPeriodo" integer DEFAULT 0,
    "IDContadorPrev" integer,
    "IntervaloContador" double precision DEFAULT 0,
    "PeriodoMinimo" integer DEFAULT 0,
    "PeriodoMaximo" integer,
    "Obligatorio" boolean DEFAULT false,
    "Planificar" boolean DEFAULT false,
    "Criterio" integer DEFAULT 0,
    "LunesExcluido" boolean DEFAULT false,
    "MartesExcluido" boolean DEFAULT false,
    "MiercolesExcluido" boolean DEFAULT false,
    "JuevesExcluido" boolean DEFAULT false,
    "ViernesExcluido" boolean DEFAULT false,
    "SabadoExcluido" boolean DEFAULT true,
    "DomingoExcluido" boolean DEFAULT true,
    "OrdenRuta" integer,
    "Coeficiente" double precision DEFAULT 0,
    "ConContrata" boolean DEFAULT false,
    "IDProveedor" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The work lines of a plan (shown on its orders as their operations).
CREATE TABLE IF NOT EXISTS "tbPreventivoLinea" (
    "IDLineaPreventivo" integer NOT NULL PRIMARY KEY,
    "IDPreventivo" varchar(25) NOT NULL,
    "IDCategoria" varchar(10),
    "IDOficio" varchar(10),
    "DescTrabajo" varchar(300),
    "QOperario" double precision DEFAULT 1,
    "TiempoOperario" double precision DEFAULT 1,
    "UdTiempo" integer DEFAULT 1,
    "TiempoParada" double precision DEFAULT 0,
    "TiempoParadaTotal" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The materials of an asset's plan line.
CREATE TABLE IF NOT EXISTS "tbPreventivoMaterial" (
    "IDLineaArticulo" integer NOT NULL PRIMARY KEY,
    "IDLineaActivo" integer NOT NULL,
    "IDArticulo" varchar(25),
    "QCantidad" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Work orders (MntoOT): IDOT the autonumeric key, NROT the number from its counter; the asset
-- (and component, fault point) it is for; its preventive plan and route; state, type, priority;
-- requested, planned (FechaRealizacion), started (FechaInicio: its earliest control line) and
-- closed dates; the currency and its rates; CosteParada, the cost of an hour of the asset stopped
-- (in the order's currency; CosteParadaA in A); the counter reading it was made at; the customer
-- and site work it is billed to.
CREATE TABLE IF NOT EXISTS "tbMntoOT" (
    "IDOT" integer NOT NULL PRIMARY KEY,
    "NROT" varchar(25),
    "IDContador" varchar(10),
    "DescOT" varchar(300),
    "IDActivo" varchar(25),
    "IDActivoComponente" varchar(25),
    "IDPuntoAveria" varchar(10),
    "IDPreventivo" varchar(25),
    "DescPreventivo" varchar(300),
    "IDRutaOT" varchar(10),
    "DescRutaOT" varchar(100),
    "OrdenRuta" integer,
    "Coeficiente" double precision,
    "IDEstadoOT" varchar(10),
    "IDTipoOT" varchar(10),
    "IDPrioridad" integer,
    "IDProyecto" varchar(25),
    "IDCuentaCargo" varchar(10),
    "IDOperarioSolicitante" varchar(10),
    "IDOperarioResponsable" varchar(10),
    "FechaSolicitud" timestamp,
    "HoraSolicitud" timestamp,
    "FechaRealizacion" timestamp,
    "HoraRealizacion" timestamp,
    "FechaInicio" timestamp,
    "FechaCierre" timestamp,
    "HoraCierre" timestamp,
    "FechaRevision" timestamp,
    "NumeroRevision" varchar(10),
    "Impresa" boolean DEFAULT false,
    "IDMoneda" varchar(10),
    "CambioA" double precision DEFAULT 1,
    "CambioB" double precision DEFAULT 1,
    "CosteParada" double precision DEFAULT 0,
    "CosteParadaA" double precision DEFAULT 0,
    "MedidaContador" double precision,
    "Facturable" boolean DEFAULT false,
    "EstadoFactura" integer DEFAULT 0,
    "IDCliente" varchar(10),
    "IDObra" integer,
    "IDTrabajo" integer,
    "IDFormaPago" varchar(10),
    "IDCondicionPago" varchar(10),
    "IDDiaPago" varchar(10),
    "Direccion" varchar(300),
    "Poblacion" varchar(100),
    "Provincia" varchar(100),
    "PersonaContacto" varchar(100),
    "TelefonoContacto" varchar(25),
    "CodigoParteExterno" varchar(25),
    "OTdeCampo" boolean DEFAULT false,
    "IDAlbaranRetorno" integer,
    "IDLineaAlbaranRetorno" integer,
    "Texto" varchar(4000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The actions, causes and defects of an order.
CREATE TABLE IF NOT EXISTS "tbMntoOTAccionOT" (
    "IDOTAccion" integer NOT NULL PRIMARY KEY,
    "IDOT" integer NOT NULL,
    "IDAccionOT" varchar(10),
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMntoOTCausaOT" (
    "IDOTCausa" integer NOT NULL PRIMARY KEY,
    "IDOT" integer NOT NULL,
    "IDCausaOT" varchar(10),
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMntoOTDefectoOT" (
    "IDOTDefecto" integer NOT NULL PRIMARY KEY,
    "IDOT" integer NOT NULL,
    "IDDefecto" varchar(10),
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The planned lines of an order (Tipo: enumOTTipoLineasPrev, 0 labour, 1 material, 2 contract,
-- 3 expense): labour by category, trade and hour type, QPrev operators of TiempoOperario each
-- (in UDTiempo, enumorTiempo) at TasaPrevModA an hour; material QPrev of an article at
-- TasaPrevMatA per UDValoracion units less three discounts; a contract (IDContrata, a supplier)
-- of its time, materials and other costs; an expense (IDGasto) of TasaPrevOtrosA. ImporteA is the
-- line's amount in currency A.
CREATE TABLE IF NOT EXISTS "tbMntoOTPrevLinea" (
    "IDMntoOTPrev" integer NOT NULL PRIMARY KEY,
    "IDOT" integer NOT NULL,
    "Tipo" integer NOT NULL DEFAULT 0,
    "IDCategoria" varchar(10),
    "DescCategoria" varchar(100),
    "IDOficio" varchar(10),
    "DescOficio" varchar(100),
    "IDHora" varchar(10),
    "QPrev" double precision DEFAULT 1,
    "TiempoOperario" double precision DEFAULT 0,
    "TiempoParada" double precision DEFAULT 0,
    "UDTiempo" integer,
    "TasaPrevModA" double precision DEFAULT 0,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDUDMedida" varchar(10),
    "IDProveedor" varchar(10),
    "DescProveedor" varchar(300),
    "TasaPrevMatA" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "UDValoracion" double precision DEFAULT 1,
    "IDContrata" varchar(10),
    "DescContrata" varchar(300),
    "IDGasto" varchar(10),
    "DescGasto" varchar(300),
    "TasaPrevOtrosA" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The control (actual) lines of an order (Tipo: enumOTTipoLineasControl, 0 labour, 1 material,
-- 2 contract, 3 expense): labour of an operator from Fecha/HoraInicio to FechaFin/HoraFin
-- (TiempoOperario in UDTiempo) at TasaModA an hour; material QConsumida from a warehouse at
-- PrecioMatA per UDValoracion units less three discounts, its stock state (EstadoStock:
-- enumavlEstadoStock, 0 pending, 1 moved, 2 without stock) and movement (IDMovimiento, the stock
-- history line); a contract of its time (TasaModA), materials (PrecioMatA) and other costs
-- (TasaOtrosA); an expense of TasaOtrosA. ImporteA is the cost in currency A; PrecioVentaA the
-- sale price (the cost raised by Margen, a percentage) and ImporteVentaA the sale amount;
-- Facturado once billed.
CREATE TABLE IF NOT EXISTS "tbMntoOTControlLinea" (
    "IDMntoOTControl" integer NOT NULL PRIMARY KEY,
    "IDOT" integer NOT NULL,
    "Tipo" integer NOT NULL DEFAULT 0,
    "Fecha" timestamp,
    "FechaFin" timestamp,
    "HoraInicio" timestamp,
    "HoraFin" timestamp,
    "UDTiempo" integer,
    "TiempoOperario" double precision DEFAULT 0,
    "IDOperario" varchar(10),
    "DescOperario" varchar(100),
    "IDOficio" varchar(10),
    "DescOficio" varchar(100),
    "IDCategoria" varchar(10),
    "DescCategoria" varchar(100),
    "IDHora" varchar(10),
    "TasaModA" double precision DEFAULT 0,
    "IDProveedor" varchar(10),
    "IDContrata" varchar(10),
    "DescContrata" varchar(300),
    "TasaOtrosA" double precision DEFAULT 0,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDUDMedida" varchar(10),
    "Lote" varchar(50),
    "IDEstadoActivo" varchar(10),
    "IDAlmacen" varchar(10),
    "DescAlmacen" varchar(100),
    "QConsumida" double precision DEFAULT 0,
    "PrecioMatA" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "UDValoracion" double precision DEFAULT 1,
    "EstadoStock" integer,
    "IDMovimiento" integer,
    "IDGasto" varchar(10),
    "DescGasto" varchar(300),
    "ImporteA" double precision DEFAULT 0,
    "Margen" double precision DEFAULT 0,
    "PrecioVentaA" double precision DEFAULT 0,
    "ImporteVentaA" double precision DEFAULT 0,
    "Facturado" boolean DEFAULT false,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The preventive orders the last planning run (MntoOTGeneraPreventivo.FPlanificacion) found due:
-- one row an asset, plan and date; the order generated from it, when one was (IDOT/NROT,
-- OTGenerada); whether it is to be launched (LanzarOT: the plan is mandatory).
CREATE TABLE IF NOT EXISTS "tbMntoOTGeneraPreventivo" (
    "IDOTPreventivo" integer NOT NULL PRIMARY KEY,
    "IDActivo" varchar(25),
    "DescActivo" varchar(300),
    "IDPreventivo" varchar(25),
    "DescPreventivo" varchar(300),
    "ParadaPrev" double precision DEFAULT 0,
    "TiempoPrev" double precision DEFAULT 0,
    "IDProveedor" varchar(10),
    "LanzarOT" boolean DEFAULT false,
    "OTGenerada" boolean DEFAULT false,
    "FechaRealizacion" timestamp,
    "FechaSolicitud" timestamp,
    "FechaUltimaSolicitud" timestamp,
    "IDPrioridad" integer,
    "IDRutaOT" varchar(10),
    "OrdenRuta" integer,
    "MedidaActual" double precision,
    "IDOT" integer,
    "NROT" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The plans the preventive planning reads: each asset's plan line with its plan and asset, and
-- the counter's last reading (MedidaActual).
CREATE OR REPLACE VIEW "vMntoGeneraOTPreventivo" AS
SELECT pa."IDLineaActivo", pa."IDPreventivo", pc."DescPreventivo", pa."IDActivo", a."DescActivo",
       pa."ContadorFecha", pa."FechaInicio", pa."FechaUltima", pa."Periodo", pa."TipoPeriodo",
       pa."IDContadorPrev", pa."IntervaloContador", pa."PeriodoMinimo", pa."PeriodoMaximo",
       pa."Obligatorio", pa."Criterio", pa."Planificar",
       pa."LunesExcluido", pa."MartesExcluido", pa."MiercolesExcluido", pa."JuevesExcluido",
       pa."ViernesExcluido", pa."SabadoExcluido", pa."DomingoExcluido",
       pc."ParadaPrev", pc."TiempoPrev", pa."IDProveedor", pc."IDRutaOT", pa."OrdenRuta",
       a."IDClaseActivo", a."IDZona", a."IDCentroCoste", c."UltimaMedida" AS "MedidaActual"
  FROM "tbPreventivoActivo" pa
  JOIN "tbPreventivoCabecera" pc ON pc."IDPreventivo" = pa."IDPreventivo"
  JOIN "tbMaestroActivo" a ON a."IDActivo" = pa."IDActivo"
  LEFT JOIN "tbPreventivoContador" c ON c."IDContadorPrev" = pa."IDContadorPrev";

-- The readings entered for the counters in a counter screen's process: the marked counters
-- (xNumericCheck, IdEnlace = IDContadorPrev) with the new reading (CantidadMarca1); the engine's
-- marks carry no date, so CantidadMarcaFecha2 is empty and the reading is dated today.
CREATE OR REPLACE VIEW "vCTLCIContMedida" AS
SELECT c."IDContadorPrev", c."DescContadorPrev", c."Resetear", c."Medidas", c."UltimaMedida",
       c."Fecha", c."Pendiente", x."IdProcess" AS "IDProcess", x."CantidadMarca1",
       CAST(NULL AS timestamp) AS "CantidadMarcaFecha2"
  FROM "tbPreventivoContador" c
  JOIN "xNumericCheck" x ON x."IdEnlace" = c."IDContadorPrev";

-- Expenses (078 Obra's Gasto), which the expense lines of the orders name.
CREATE TABLE IF NOT EXISTS "tbMaestroGasto" (
    "IDGasto" varchar(10) NOT NULL PRIMARY KEY,
    "DescGasto" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
