-- 081 Produccion: the work orders (tbOrdenFabricacion) with their materials (tbOrdenEstructura), their
-- operations (tbOrdenRuta), tools and origins; the production reports (tbOFControl) with their
-- consumption and output lines (tbOFControlEstructura), rejected and doubtful parts; the lots given to
-- an order's components; and the masters of 077 Negocio they rest on: work centres and their calendar,
-- the route operations of the articles (tbRuta) with their alternative centres, tools and
-- subcontractors, the miscellaneous costs of an article, and the centres' load forecast. Same
-- conventions as 10_maestros.sql.

-- The article columns a work order takes (081 OrdenFabricacion.CambioArticulo, ProcesoOF): how its
-- material leaves and its finished goods enter (ParamMaterial, ParamTerminado), its drawing level,
-- and whether it is made on a structure or route type (TipoEstructura, TipoRuta) or on its own.
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "ParamMaterial" integer DEFAULT 0;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "ParamTerminado" integer DEFAULT 0;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "NivelPlano" varchar(25);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "NivelModificacionPlan" varchar(25);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "TipoEstructura" boolean DEFAULT false;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDTipoEstructura" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "TipoRuta" boolean DEFAULT false;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDTipoRuta" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "PlazoFabricacion" double precision DEFAULT 0;

-- The stock history (077 HistoricoMovimiento), where no earlier part declares it (196 does too), and
-- the lot and location of a movement (077 ProcesoStocks.Entrada).
CREATE TABLE IF NOT EXISTS "tbHistoricoMovimiento" (
    "IDLineaMovimiento" integer NOT NULL PRIMARY KEY,
    "IDMovimiento" integer,
    "IDArticulo" varchar(25),
    "IDAlmacen" varchar(10),
    "FechaDocumento" timestamp,
    "IDTipoMovimiento" integer,
    "Cantidad" double precision DEFAULT 0,
    "PrecioA" double precision DEFAULT 0,
    "PrecioB" double precision DEFAULT 0,
    "Documento" varchar(50),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
ALTER TABLE "tbHistoricoMovimiento" ADD COLUMN IF NOT EXISTS "Lote" varchar(25);
ALTER TABLE "tbHistoricoMovimiento" ADD COLUMN IF NOT EXISTS "Ubicacion" varchar(25);

-- Work centres (077 Centro, CentroInfo).
CREATE TABLE IF NOT EXISTS "tbMaestroCentro" (
    "IDCentro" varchar(10) NOT NULL PRIMARY KEY,
    "DescCentro" varchar(100),
    "IDSeccion" varchar(10),
    "TasaEjecucionA" double precision DEFAULT 0,
    "TasaEjecucionB" double precision DEFAULT 0,
    "TasaPreparacionA" double precision DEFAULT 0,
    "TasaPreparacionB" double precision DEFAULT 0,
    "TasaManoObraA" double precision DEFAULT 0,
    "TasaManoObraB" double precision DEFAULT 0,
    "FactorAfectaPreparacion" boolean DEFAULT false,
    "Capacidad" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
-- (078 Obra declares the table too, with some of these columns.)
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "DescCentro" varchar(100);
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "IDSeccion" varchar(10);
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "TasaEjecucionA" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "TasaEjecucionB" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "TasaPreparacionA" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "TasaPreparacionB" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "TasaManoObraA" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "TasaManoObraB" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "FactorAfectaPreparacion" boolean DEFAULT false;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "Capacidad" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "FechaCreacionAudi" timestamp;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "FechaModificacionAudi" timestamp;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "UsuarioAudi" varchar(50);

-- A centre's working calendar: the kind of each day (TipoDia 0 a working day), its shift and the
-- factor its load runs at (081 CacheCalendarioCentro).
CREATE TABLE IF NOT EXISTS "tbCalendarioCentro" (
    "IDCentro" varchar(10) NOT NULL,
    "Fecha" timestamp NOT NULL,
    "TipoDia" integer DEFAULT 0,
    "IDTipoTurno" varchar(10),
    "Factor" double precision DEFAULT 1,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCentro", "Fecha")
);

-- The routes of an article (077 ArticuloRuta), one of them its main one.
CREATE TABLE IF NOT EXISTS "tbArticuloRuta" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDRuta" varchar(10) NOT NULL,
    "DescRuta" varchar(100),
    "Principal" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDRuta")
);

-- The route types (081 TipoRuta).
CREATE TABLE IF NOT EXISTS "tbTipoRuta" (
    "IDTipoRuta" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoRuta" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The operations of the routes (077 Ruta): of route IDRuta of an article, or of a route type.
CREATE TABLE IF NOT EXISTS "tbRuta" (
    "IDRutaOp" integer NOT NULL PRIMARY KEY,
    "IDArticulo" varchar(25),
    "IDRuta" varchar(10),
    "IDTipoRuta" varchar(10),
    "Secuencia" integer DEFAULT 0,
    "TipoOperacion" integer DEFAULT 0,
    "IDOperacion" varchar(10),
    "DescOperacion" varchar(100),
    "Critica" boolean DEFAULT false,
    "IDCentro" varchar(10),
    "FactorHombre" double precision DEFAULT 1,
    "FactorProduccion" double precision DEFAULT 1,
    "TiempoPrep" double precision DEFAULT 0,
    "UdTiempoPrep" integer DEFAULT 2,
    "TiempoEjecUnit" double precision DEFAULT 0,
    "UdTiempoEjec" integer DEFAULT 2,
    "CantidadTiempo" double precision DEFAULT 0,
    "CantidadTiempo100" double precision DEFAULT 0,
    "Rendimiento" double precision DEFAULT 100,
    "UdTiempo" integer DEFAULT 2,
    "IDUdProduccion" varchar(10),
    "Ciclo" boolean DEFAULT false,
    "TiempoCiclo" double precision DEFAULT 0,
    "UDTiempoCiclo" integer DEFAULT 2,
    "LoteCiclo" double precision DEFAULT 0,
    "SolapePor" double precision DEFAULT 0,
    "SolapeLote" double precision DEFAULT 0,
    "ControlProduccion" boolean DEFAULT true,
    "IDCContable" varchar(25),
    "IdDocumentoEspecificacion" integer,
    "PlazoSub" double precision DEFAULT 0,
    "UDTiempoPlazo" integer DEFAULT 1,
    "UDValoracion" double precision DEFAULT 1,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The alternative centres of a route operation (077 RutaAlternativo) and the tools of an operation,
-- at its centre or at an alternative one (077 RutaUtillaje, RutaUtillajeAlternativo).
CREATE TABLE IF NOT EXISTS "tbRutaAlternativo" (
    "ID" integer NOT NULL PRIMARY KEY,
    "IDRutaOp" integer,
    "IDCentro" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbRutaUtillaje" (
    "IDRutaOp" integer NOT NULL,
    "IDUtillaje" varchar(25) NOT NULL,
    "Texto" varchar(1000),
    "Critico" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDRutaOp", "IDUtillaje")
);
CREATE TABLE IF NOT EXISTS "tbRutaUtillajeAlternativo" (
    "ID" integer NOT NULL,
    "IDRutaOp" integer NOT NULL,
    "IDUtillaje" varchar(25) NOT NULL,
    "Texto" varchar(1000),
    "Critico" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("ID", "IDRutaOp", "IDUtillaje")
);

-- The trades of a route operation (081 RutaOficio).
CREATE TABLE IF NOT EXISTS "tbRutaOficio" (
    "IDRutaOp" integer NOT NULL,
    "IDOficio" varchar(10) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDRutaOp", "IDOficio")
);

-- The subcontractors of a centre (077 CentroProveedor), those of a route operation at a centre (081
-- RutaProveedor, one of them its main one) and their prices (081 RutaProveedorLinea).
CREATE TABLE IF NOT EXISTS "tbCentroProveedor" (
    "IDCentro" varchar(10) NOT NULL,
    "IDProveedor" varchar(25) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCentro", "IDProveedor")
);
CREATE TABLE IF NOT EXISTS "tbRutaProveedor" (
    "IDRutaOp" integer NOT NULL,
    "IDCentro" varchar(10) NOT NULL,
    "IDProveedor" varchar(25) NOT NULL,
    "Principal" boolean DEFAULT false,
    "PlazoSub" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDRutaOp", "IDCentro", "IDProveedor")
);
CREATE TABLE IF NOT EXISTS "tbRutaProveedorLinea" (
    "IDLineaRutaProveedor" integer NOT NULL PRIMARY KEY,
    "IDRutaOp" integer,
    "IDCentro" varchar(10),
    "IDProveedor" varchar(25),
    "QDesde" double precision DEFAULT 0,
    "Precio" double precision DEFAULT 0,
    "PrecioA" double precision DEFAULT 0,
    "PrecioB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The miscellaneous costs of an article (077 ArticuloVarios; Tipo: enumCosteVarios).
CREATE TABLE IF NOT EXISTS "tbArticuloVarios" (
    "IDArticuloVarios" integer NOT NULL PRIMARY KEY,
    "IDArticulo" varchar(25),
    "Tipo" integer DEFAULT 0,
    "Valor" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Work orders (081 OrdenFabricacion): Estado is enumofEstado; ParamMaterial and ParamTerminado say
-- when material leaves and finished goods enter (enumofParametrosSalida, enumofParametrosEntrada).
CREATE TABLE IF NOT EXISTS "tbOrdenFabricacion" (
    "IDOrden" integer NOT NULL PRIMARY KEY,
    "NOrden" varchar(25),
    "IDContador" varchar(10),
    "IDArticulo" varchar(25),
    "IDAlmacen" varchar(10),
    "IDCentroGestion" varchar(10),
    "Estado" integer DEFAULT 0,
    "Prioridad" integer DEFAULT 0,
    "QFabricar" double precision DEFAULT 0,
    "QFabricada" double precision DEFAULT 0,
    "QIniciada" double precision DEFAULT 0,
    "QRechazada" double precision DEFAULT 0,
    "QDudosa" double precision DEFAULT 0,
    "FechaCreacion" timestamp,
    "FechaInicio" timestamp,
    "FechaFin" timestamp,
    "FechaInicioProg" timestamp,
    "FechaFinProg" timestamp,
    "FechaInicioReal" timestamp,
    "FechaFinReal" timestamp,
    "IDEstructura" varchar(10),
    "IDTipoEstructura" varchar(10),
    "IDRuta" varchar(10),
    "IDTipoRuta" varchar(10),
    "ParamMaterial" integer DEFAULT 0,
    "ParamTerminado" integer DEFAULT 0,
    "NivelPlano" varchar(25),
    "Reproceso" boolean DEFAULT false,
    "OFOrigen" varchar(25),
    "Lote" varchar(25),
    "CosteMatA" double precision DEFAULT 0,
    "CosteOpeA" double precision DEFAULT 0,
    "CosteExtA" double precision DEFAULT 0,
    "CosteVarA" double precision DEFAULT 0,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The materials of an order (081 OrdenEstructura).
CREATE TABLE IF NOT EXISTS "tbOrdenEstructura" (
    "IDOrdenEstructura" integer NOT NULL PRIMARY KEY,
    "IDOrden" integer,
    "NOrden" varchar(25),
    "IDComponente" varchar(25),
    "IDAlmacen" varchar(10),
    "Cantidad" double precision DEFAULT 0,
    "Merma" double precision DEFAULT 0,
    "Secuencia" integer DEFAULT 0,
    "QNecesaria" double precision DEFAULT 0,
    "QConsumida" double precision DEFAULT 0,
    "IDEstrComp" integer,
    "HijoDeFantasma" integer,
    "IDUdMedidaProduccion" varchar(10),
    "CantidadProduccion" double precision DEFAULT 1,
    "Factor" double precision DEFAULT 1,
    "NoDescontar" boolean DEFAULT false,
    "FechaInicio" timestamp,
    "IDEstructura" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The operations of an order (081 OrdenRuta), copied from its route; the out-of-process operations
-- of doubtful parts hang from theirs (IDOrdenRutaPadre).
CREATE TABLE IF NOT EXISTS "tbOrdenRuta" (
    "IDOrdenRuta" integer NOT NULL PRIMARY KEY,
    "IDOrden" integer,
    "NOrden" varchar(25),
    "IDRutaOp" integer,
    "Secuencia" integer DEFAULT 0,
    "Estado" integer DEFAULT 0,
    "TipoOperacion" integer DEFAULT 0,
    "IDOperacion" varchar(10),
    "DescOperacion" varchar(100),
    "Critica" boolean DEFAULT false,
    "IDCentro" varchar(10),
    "IDProveedor" varchar(25),
    "FactorHombre" double precision DEFAULT 1,
    "FactorProduccion" double precision DEFAULT 1,
    "TiempoPrep" double precision DEFAULT 0,
    "UdTiempoPrep" integer DEFAULT 2,
    "TiempoEjecUnit" double precision DEFAULT 0,
    "UdTiempoEjec" integer DEFAULT 2,
    "CantidadTiempo" double precision DEFAULT 0,
    "CantidadTiempo100" double precision DEFAULT 0,
    "Rendimiento" double precision DEFAULT 100,
    "UdTiempo" integer DEFAULT 2,
    "UDValoracion" double precision DEFAULT 1,
    "IDUdProduccion" varchar(10),
    "Ciclo" boolean DEFAULT false,
    "TiempoCiclo" double precision DEFAULT 0,
    "UDTiempoCiclo" integer DEFAULT 2,
    "LoteCiclo" double precision DEFAULT 0,
    "SolapePor" double precision DEFAULT 0,
    "SolapeLote" double precision DEFAULT 0,
    "ControlProduccion" boolean DEFAULT true,
    "QFabricar" double precision DEFAULT 0,
    "QBuena" double precision DEFAULT 0,
    "QRechazada" double precision DEFAULT 0,
    "QDudosa" double precision DEFAULT 0,
    "QBuenaUdProduccion" double precision DEFAULT 0,
    "QRechazadaUdProduccion" double precision DEFAULT 0,
    "QDudosaUdProduccion" double precision DEFAULT 0,
    "QEnviada" double precision DEFAULT 0,
    "IDCContable" varchar(25),
    "IdDocumentoEspecificacion" integer,
    "PlazoSub" double precision DEFAULT 0,
    "UDTiempoPlazo" integer DEFAULT 1,
    "IDOrdenRutaPadre" integer,
    "FueraProceso" boolean DEFAULT false,
    "GestionDudosa" boolean DEFAULT false,
    "IDOFControlOrigen" integer,
    "IDIncidencia" varchar(25),
    "Desglosado" boolean DEFAULT false,
    "FechaInicio" timestamp,
    "FechaFin" timestamp,
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The tools of an order's operations (081 OrdenUtillaje).
CREATE TABLE IF NOT EXISTS "tbOrdenUtillaje" (
    "IDOrdenRutaUtillaje" integer NOT NULL PRIMARY KEY,
    "IDOrden" integer,
    "NOrden" varchar(25),
    "IDOrdenRuta" integer,
    "IDUtillaje" varchar(25),
    "IDAlmacen" varchar(10),
    "Texto" varchar(1000),
    "Critico" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The trades of an order's operations (081 OrdenRutaOficio).
CREATE TABLE IF NOT EXISTS "tbOrdenRutaOficio" (
    "IDOrdenRutaOficio" integer NOT NULL PRIMARY KEY,
    "IDOrdenRuta" integer,
    "IDOficio" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Where an order came from (081 OrdenFabricacionOrigen; TipoOrigen: enumofoTipoOrigen).
CREATE TABLE IF NOT EXISTS "tbOrdenFabricacionOrigen" (
    "IDOrdenOrigen" integer NOT NULL PRIMARY KEY,
    "IDOrden" integer,
    "TipoOrigen" integer,
    "IDOrigen" varchar(25),
    "NOrigen" varchar(50),
    "Cantidad" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The production reports (081 OFControl): the good, rejected and doubtful parts of an operation of an
-- order, in its unit and in the production unit, with the time worked.
CREATE TABLE IF NOT EXISTS "tbOFControl" (
    "IDOFControl" integer NOT NULL PRIMARY KEY,
    "IDOrden" integer,
    "NOrden" varchar(25),
    "IDOrdenRuta" integer,
    "Secuencia" integer,
    "IDArticulo" varchar(25),
    "IDCentro" varchar(10),
    "IDOperacion" varchar(10),
    "IDOperario" varchar(25),
    "IDHora" varchar(10),
    "FechaInicio" timestamp,
    "FechaFin" timestamp,
    "HoraInicio" timestamp,
    "HoraFin" timestamp,
    "QBuena" double precision DEFAULT 0,
    "QBuena2" double precision,
    "QBuenaUDProduccion" double precision DEFAULT 0,
    "QRechazada" double precision DEFAULT 0,
    "QRechazadaUDProduccion" double precision DEFAULT 0,
    "QDudosa" double precision DEFAULT 0,
    "QDudosaUDProduccion" double precision DEFAULT 0,
    "FactorProduccion" double precision DEFAULT 1,
    "FactorHombre" double precision DEFAULT 1,
    "THombre" double precision DEFAULT 0,
    "TMaquina" double precision DEFAULT 0,
    "TiempoParada" double precision DEFAULT 0,
    "ControlOFCompleta" boolean DEFAULT false,
    "IDCausaRechazo" varchar(10),
    "Texto" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The consumption and output lines of a report (081 OFControlEstructura): the quantity moved
-- (QMovimiento, a consumption below 0) and the stock movement that moved it.
CREATE TABLE IF NOT EXISTS "tbOFControlEstructura" (
    "IDOFControlEstructura" integer NOT NULL PRIMARY KEY,
    "IDOFControl" integer,
    "IDOrdenEstructura" integer,
    "IDComponente" varchar(25),
    "IDAlmacen" varchar(10),
    "QMovimiento" double precision DEFAULT 0,
    "QMovimiento2" double precision,
    "IDMovimiento" integer,
    "IDLineaMovimiento" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The rejected and doubtful parts of a report by cause (081 OFControlRechazo, OFControlDudosa).
CREATE TABLE IF NOT EXISTS "tbOFControlRechazo" (
    "IDOFControlRechazo" integer NOT NULL PRIMARY KEY,
    "IDOFControl" integer,
    "IDCausaRechazo" varchar(10),
    "QRechazada" double precision DEFAULT 0,
    "QRechazadaUdProduccion" double precision DEFAULT 0,
    "FactorProduccion" double precision DEFAULT 1,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbOFControlDudosa" (
    "IDOFControlDudosa" integer NOT NULL PRIMARY KEY,
    "IDOFControl" integer,
    "IDOrdenRuta" integer,
    "IDCausaRechazo" varchar(10),
    "QDudosa" double precision DEFAULT 0,
    "QDudosaUdProduccion" double precision DEFAULT 0,
    "FactorProduccion" double precision DEFAULT 1,
    "IDIncidencia" varchar(25),
    "IncidenciaInterna" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The lots given to an order's components (081 OrdenEstructuraLote): what of each was given
-- (Cantidad), consumed, and is pending to discount.
CREATE TABLE IF NOT EXISTS "tbOrdenEstructuraLote" (
    "IDOrdenEstructuraLote" integer NOT NULL PRIMARY KEY,
    "IDOrdenEstructura" integer,
    "IDOrden" integer,
    "Secuencia" integer,
    "Lote" varchar(25),
    "Ubicacion" varchar(25),
    "Cantidad" double precision DEFAULT 0,
    "CantidadConsumida" double precision DEFAULT 0,
    "QDescontar" double precision DEFAULT 0,
    "LoteInicial" varchar(25),
    "UbicacionInicial" varchar(25),
    "IDLineaMovimiento" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The capture files of the operations (081 TipoCaptura).
CREATE TABLE IF NOT EXISTS "tbMaestroTipoCaptura" (
    "IDCaptura" varchar(10) NOT NULL PRIMARY KEY,
    "DescCaptura" varchar(100),
    "Fichero1" varchar(300),
    "Fichero2" varchar(300),
    "FrecuenciaControl" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- A user's daily load forecast per centre (081 Programador.PlanificarCapacidadInfinita): capacity,
-- planned and real load (hours) and labour.
CREATE TABLE IF NOT EXISTS "tbPrevisionCentro" (
    "IdPrevCentro" integer NOT NULL PRIMARY KEY,
    "IDUsuario" uuid,
    "IDCentro" varchar(10),
    "Fecha" timestamp,
    "Mes" integer,
    "Semana" integer,
    "Capacidad" double precision DEFAULT 0,
    "CargaR" double precision DEFAULT 0,
    "CargaP" double precision DEFAULT 0,
    "ModR" double precision DEFAULT 0,
    "ModP" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The articles a work order can be made of (081 OrdenFabricacion.CambioArticulo, ArticuloCosteEstandar):
-- active articles made in the factory, with how they are made, their main structure (the article's
-- structure marked main, else its first one) and main route (likewise).
CREATE OR REPLACE VIEW "vNegOrdenFabricacionArticulo" AS
SELECT a."IDArticulo", a."DescArticulo", a."IDUDInterna", a."ParamMaterial", a."ParamTerminado", a."NivelPlano",
       coalesce(a."TipoEstructura", false) AS "TipoEstructura", a."IDTipoEstructura",
       coalesce((SELECT min(ae."IDEstructura") FROM "tbArticuloEstructura" ae
                  WHERE ae."IDArticulo" = a."IDArticulo" AND ae."Principal" = true AND ae."IDEstructura" <> ''),
                (SELECT min(e."IDEstructura") FROM "tbEstructura" e WHERE e."IDArticulo" = a."IDArticulo")) AS "IDEstructura",
       coalesce(a."TipoRuta", false) AS "TipoRuta", a."IDTipoRuta",
       coalesce((SELECT min(ar."IDRuta") FROM "tbArticuloRuta" ar WHERE ar."IDArticulo" = a."IDArticulo" AND ar."Principal" = true),
                (SELECT min(r."IDRuta") FROM "tbRuta" r WHERE r."IDArticulo" = a."IDArticulo")) AS "IDRuta"
  FROM "tbMaestroArticulo" a
 WHERE coalesce(a."Fabrica", false) = true AND coalesce(a."Activo", true) = true;

-- The lots given to an order's components with their article and warehouse and what of each is
-- still there to consume (081 OrdenEstructuraLote.GetLotes).
CREATE OR REPLACE VIEW "vNegOrdenEstructuraLote" AS
SELECT l.*, oe."IDComponente" AS "IDArticulo", coalesce(oe."IDAlmacen", o."IDAlmacen") AS "IDAlmacen",
       coalesce(l."Cantidad", 0) - coalesce(l."CantidadConsumida", 0) - coalesce(l."QDescontar", 0) AS "CantidadDisponible"
  FROM "tbOrdenEstructuraLote" l
  JOIN "tbOrdenEstructura" oe ON oe."IDOrdenEstructura" = l."IDOrdenEstructura"
  LEFT JOIN "tbOrdenFabricacion" o ON o."IDOrden" = oe."IDOrden";

-- Lots given to orders to return to the default warehouse (081 OrdenEstructuraLote.DesasignarLotes).
CREATE OR REPLACE VIEW "vNegDevolucionLotesOF" AS
SELECT l."IDOrdenEstructuraLote", l."IDOrdenEstructura", l."IDOrden", l."Lote", l."Ubicacion", l."Cantidad",
       l."LoteInicial", l."UbicacionInicial", oe."IDComponente", coalesce(oe."IDAlmacen", o."IDAlmacen") AS "IDAlmacen"
  FROM "tbOrdenEstructuraLote" l
  JOIN "tbOrdenEstructura" oe ON oe."IDOrdenEstructura" = l."IDOrdenEstructura"
  LEFT JOIN "tbOrdenFabricacion" o ON o."IDOrden" = oe."IDOrden";

-- The real cost of an order (081 OrdenFabricacion.CalcularCostesOF): its materials (the consumption
-- movements of its reports at their price, else the component's standard one), its operations (the hours of its reports at the
-- centres' rates) and its subcontracting (the purchase delivery lines of its operations).
CREATE OR REPLACE VIEW "vCTLCICosteRealMat" AS
SELECT c."IDOrden", ce."IDComponente", m."IDTipoMovimiento", -coalesce(m."Cantidad", 0) AS "Cantidad",
       -coalesce(m."Cantidad", 0) * coalesce(nullif(m."PrecioA", 0), a."PrecioEstandarA", 0) AS "Total"
  FROM "tbOFControlEstructura" ce
  JOIN "tbOFControl" c ON c."IDOFControl" = ce."IDOFControl"
  JOIN "tbHistoricoMovimiento" m ON m."IDLineaMovimiento" = ce."IDLineaMovimiento"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = m."IDArticulo";

CREATE OR REPLACE VIEW "vCTLCICosteRealOpe" AS
SELECT c."IDOrden", c."IDOFControl", c."IDCentro",
       coalesce(c."TMaquina", 0) * coalesce(ce."TasaEjecucionA", 0) + coalesce(c."THombre", 0) * coalesce(ce."TasaManoObraA", 0) AS "CosteOpe"
  FROM "tbOFControl" c
  LEFT JOIN "tbMaestroCentro" ce ON ce."IDCentro" = c."IDCentro";

CREATE OR REPLACE VIEW "vCTLCICosteRealSub" AS
SELECT r."IDOrden", l."IDLineaAlbaran", coalesce(l."ImporteA", 0) AS "ImporteA"
  FROM "tbAlbaranCompraLinea" l
  JOIN "tbOrdenRuta" r ON r."IDOrdenRuta" = l."IDOrdenRuta";

-- The reports already made, with their dates and centre: the real load of the centres (081
-- Programador.PlanificarCapacidadInfinita; the planned load, vNegPlanifCargaPrevCentro, is in
-- db/app/procedures/50_081_Produccion.sql, as it names the users of the system database).
CREATE OR REPLACE VIEW "vNegPlanifCargaRealCentro" AS
SELECT c."IDOFControl", c."IDCentro", c."FactorHombre",
       c."FechaInicio" + coalesce(c."HoraInicio"::time, time '00:00') AS "FechaInicio",
       c."FechaFin" + coalesce(c."HoraFin"::time, time '00:00') AS "FechaFin"
  FROM "tbOFControl" c
 WHERE c."IDCentro" IS NOT NULL;

-- The material requirements of the orders (081 OrdenEstructura.CalculoNecesidades): the components of
-- orders not ended, with what of them the order still needs, the stock of their warehouse, and
-- whether the component is bought (VNegCICalculoNecesidadCompra) or made (…Elaborados); the open
-- purchase order lines of an article (vNegPedidosAFabrica) and the open orders that make it
-- (vNegOfsExistentes); the empty result table (vCICalculoNecesidadesCompra).
CREATE OR REPLACE VIEW "VNegCICalculoNecesidadCompra" AS
SELECT oe."IDOrdenEstructura", oe."IDOrden", oe."IDComponente", c."DescArticulo", coalesce(oe."IDAlmacen", o."IDAlmacen") AS "IDAlmacen",
       al."DescAlmacen", coalesce(aa."StockFisico", 0) AS "StockFisico", coalesce(oe."Cantidad", 0) AS "Cantidad",
       coalesce(oe."Merma", 0) AS "Merma", coalesce(o."QFabricar", 0) AS "QFabricar", coalesce(o."QFabricada", 0) AS "QFabricada",
       coalesce(oe."QConsumida", 0) AS "QConsumida", o."Estado", o."NOrden", o."IDArticulo" AS "IDArticuloOrden"
  FROM "tbOrdenEstructura" oe
  JOIN "tbOrdenFabricacion" o ON o."IDOrden" = oe."IDOrden"
  JOIN "tbMaestroArticulo" c ON c."IDArticulo" = oe."IDComponente"
  LEFT JOIN "tbMaestroAlmacen" al ON al."IDAlmacen" = coalesce(oe."IDAlmacen", o."IDAlmacen")
  LEFT JOIN "tbArticuloAlmacen" aa ON aa."IDArticulo" = oe."IDComponente" AND aa."IDAlmacen" = coalesce(oe."IDAlmacen", o."IDAlmacen")
 WHERE o."Estado" NOT IN (4, 5, 10, 12) AND coalesce(c."Fabrica", false) = false;

CREATE OR REPLACE VIEW "VNegCICalculoNecesidadElaborados" AS
SELECT oe."IDOrdenEstructura", oe."IDOrden", oe."IDComponente", c."DescArticulo", coalesce(oe."IDAlmacen", o."IDAlmacen") AS "IDAlmacen",
       al."DescAlmacen", coalesce(aa."StockFisico", 0) AS "StockFisico", coalesce(oe."Cantidad", 0) AS "Cantidad",
       coalesce(oe."Merma", 0) AS "Merma", coalesce(o."QFabricar", 0) AS "QFabricar", coalesce(o."QFabricada", 0) AS "QFabricada",
       coalesce(oe."QConsumida", 0) AS "QConsumida", o."Estado", o."NOrden", o."IDArticulo" AS "IDArticuloOrden"
  FROM "tbOrdenEstructura" oe
  JOIN "tbOrdenFabricacion" o ON o."IDOrden" = oe."IDOrden"
  JOIN "tbMaestroArticulo" c ON c."IDArticulo" = oe."IDComponente"
  LEFT JOIN "tbMaestroAlmacen" al ON al."IDAlmacen" = coalesce(oe."IDAlmacen", o."IDAlmacen")
  LEFT JOIN "tbArticuloAlmacen" aa ON aa."IDArticulo" = oe."IDComponente" AND aa."IDAlmacen" = coalesce(oe."IDAlmacen", o."IDAlmacen")
 WHERE o."Estado" NOT IN (4, 5, 10, 12) AND coalesce(c."Fabrica", false) = true;

-- (the delivery date of a purchase order line)
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "FechaEntrega" timestamp;
CREATE OR REPLACE VIEW "vNegPedidosAFabrica" AS
SELECT l."IDArticulo", l."IDAlmacen", l."FechaEntrega",
       greatest(coalesce(l."QPedida", 0) - coalesce(l."QServida", 0), 0) AS "Cantidad"
  FROM "tbPedidoCompraLinea" l
 WHERE coalesce(l."QPedida", 0) > coalesce(l."QServida", 0);

CREATE OR REPLACE VIEW "vNegOfsExistentes" AS
SELECT o."IDOrden", o."NOrden", o."IDArticulo", o."IDAlmacen",
       greatest(coalesce(o."QFabricar", 0) - coalesce(o."QFabricada", 0), 0) AS "Cantidad"
  FROM "tbOrdenFabricacion" o
 WHERE o."Estado" NOT IN (4, 5, 10, 12);

CREATE OR REPLACE VIEW "vCICalculoNecesidadesCompra" AS
SELECT CAST(NULL AS varchar(25)) AS "IDArticulo", CAST(NULL AS varchar(300)) AS "DescArticulo",
       CAST(NULL AS varchar(10)) AS "IDAlmacen", CAST(NULL AS varchar(100)) AS "DescAlmacen",
       CAST(0 AS double precision) AS "QStocks", CAST(0 AS double precision) AS "QPedidos",
       CAST(0 AS double precision) AS "QNecesidad", CAST(0 AS double precision) AS "QNecesidadNeta",
       CAST(0 AS double precision) AS "QDisponible"
 WHERE false;

-- The components of the phantom articles (081 ProcesoOF.CrearComponentesArticuloFantasma): the lines
-- of a phantom article's main structure (the one marked main, else its first), which an order takes
-- in its place.
CREATE OR REPLACE VIEW "vNegArticuloFantasmaComponentes" AS
SELECT e."IDArticulo", e."IDEstrComp", e."IDComponente", coalesce(e."Cantidad", 0) AS "Cantidad",
       coalesce(e."Merma", 0) AS "Merma", CAST(NULL AS varchar(10)) AS "IDAlmacen"
  FROM "tbEstructura" e
  JOIN "tbMaestroArticulo" a ON a."IDArticulo" = e."IDArticulo"
 WHERE coalesce(a."Fantasma", false) = true
   AND e."IDEstructura" = coalesce((SELECT min(ae."IDEstructura") FROM "tbArticuloEstructura" ae
                                     WHERE ae."IDArticulo" = a."IDArticulo" AND ae."Principal" = true AND ae."IDEstructura" <> ''),
                                    (SELECT min(e2."IDEstructura") FROM "tbEstructura" e2 WHERE e2."IDArticulo" = a."IDArticulo"));
