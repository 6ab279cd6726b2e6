-- 004 Articulos, its route screens (MntoTiposRuta, FrmOperacionInterna/Externa, frmRutaParametro,
-- frmRutaOficio, frmRutaUtillaje, CIActPrecioEstandarSubcProv): the parameters of the route
-- operations and of the operations, and the views the screens read. Loaded after 081's tables
-- (tbRuta, tbRutaProveedor, tbRutaProveedorLinea, tbRutaOficio) that the views rest on.

-- The parameters of a route operation (077 RutaParametro).
CREATE TABLE IF NOT EXISTS "tbRutaParametro" (
    "ID" integer NOT NULL PRIMARY KEY,
    "IDRutaOp" integer,
    "IDParametro" varchar(25),
    "Secuencia" integer DEFAULT 0,
    "DescParametro" varchar(100),
    "Valor" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The parameters an operation offers, with their usual value (077 OperacionDetalle).
CREATE TABLE IF NOT EXISTS "tbOperacionDetalle" (
    "IDParametro" varchar(25) NOT NULL PRIMARY KEY,
    "IDOperacion" varchar(10),
    "DescParametro" varchar(100),
    "Valor" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The subcontractor of an external operation keeps its valuation unit, production unit and lead
-- time unit (FrmOperacionExterna's supplier grid).
ALTER TABLE "tbRutaProveedor" ADD COLUMN IF NOT EXISTS "UdValoracion" double precision DEFAULT 1;
ALTER TABLE "tbRutaProveedor" ADD COLUMN IF NOT EXISTS "IDUDProduccion" varchar(10);
ALTER TABLE "tbRutaProveedor" ADD COLUMN IF NOT EXISTS "UDTiempoPlazo" integer DEFAULT 1;

-- The operations of the routes with their centre's description (MntoTiposRuta, the article's routes).
CREATE OR REPLACE VIEW "vFrmArticuloRuta" AS
SELECT r."IDRutaOp", r."IDArticulo", r."IDRuta", r."IDTipoRuta", r."Secuencia", r."TipoOperacion", r."IDOperacion",
       r."DescOperacion", r."Critica", r."IDCentro", c."DescCentro", r."FactorHombre", r."FactorProduccion",
       r."TiempoPrep", r."UdTiempoPrep", r."TiempoEjecUnit", r."UdTiempoEjec", r."CantidadTiempo", r."UdTiempo",
       r."IDUdProduccion", r."Ciclo", r."ControlProduccion", r."IDCContable", r."IdDocumentoEspecificacion" AS "IDDocumentoEspecificacion"
  FROM "tbRuta" r
  LEFT JOIN "tbMaestroCentro" c ON c."IDCentro" = r."IDCentro";

-- The subcontractors of an external operation (FrmOperacionExterna) and their prices.
CREATE OR REPLACE VIEW "vFrmMntoTiposRutaProveedorExterna" AS
SELECT p."IDRutaOp", p."IDCentro", p."IDProveedor", v."DescProveedor", p."Principal", p."PlazoSub", p."UDTiempoPlazo",
       p."UdValoracion", p."IDUDProduccion"
  FROM "tbRutaProveedor" p
  LEFT JOIN "tbMaestroProveedor" v ON v."IDProveedor" = p."IDProveedor";

CREATE OR REPLACE VIEW "vFrmMntoTiposRutaProveedorExternaTarifa" AS
SELECT l."IDLineaRutaProveedor", l."IDRutaOp", l."IDCentro", l."IDProveedor", l."QDesde", l."Precio", l."PrecioA", l."PrecioB"
  FROM "tbRutaProveedorLinea" l;

-- The trades of a route operation (frmRutaOficio).
CREATE OR REPLACE VIEW "vFrmMntoRutaOficio" AS
SELECT o."IDRutaOp", o."IDOficio", m."DescOficio"
  FROM "tbRutaOficio" o
  LEFT JOIN "tbMaestroOficio" m ON m."IDOficio" = o."IDOficio";

-- The subcontracting prices the update screen ticks (CIActPrecioEstandarSubcProv), keyed by their line.
CREATE OR REPLACE VIEW "vFrmCIActualizarPrecioSubcProveedor" AS
SELECT l."IDLineaRutaProveedor" AS "ID", r."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", r."IDRuta",
       r."Secuencia", r."IDOperacion", r."DescOperacion", l."IDCentro", l."IDProveedor", v."DescProveedor",
       l."QDesde", l."Precio", r."IDCContable"
  FROM "tbRutaProveedorLinea" l
  JOIN "tbRuta" r ON r."IDRutaOp" = l."IDRutaOp"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = r."IDArticulo"
  LEFT JOIN "tbMaestroProveedor" v ON v."IDProveedor" = l."IDProveedor";

-- A supplier with its currency's exchange rates (081 RutaProveedorLinea.AsignarPrecios turns a
-- subcontracting price into the A and B currencies with them).
CREATE OR REPLACE VIEW "vNegProveedorMoneda" AS
SELECT p."IDProveedor", p."IDMoneda", m."CambioA", m."CambioB"
  FROM "tbMaestroProveedor" p
  JOIN "tbMaestroMoneda" m ON m."IDMoneda" = p."IDMoneda";

-- The machine occupation of an internal route operation (FrmOperacionInterna).
ALTER TABLE "tbRuta" ADD COLUMN IF NOT EXISTS "OcupacionMaquina" double precision DEFAULT 0;

-- The parameters of a route operation (frmRutaParametro) and its tools (frmRutaUtillaje).
CREATE OR REPLACE VIEW "vFrmMntoActiculoRutaParametro" AS
SELECT p."ID", p."IDRutaOp", p."IDParametro", p."Secuencia", p."DescParametro", p."Valor"
  FROM "tbRutaParametro" p;

CREATE OR REPLACE VIEW "vFrmMntoRutaUtillaje" AS
SELECT u."IDRutaOp", u."IDUtillaje", u."Texto", u."Critico"
  FROM "tbRutaUtillaje" u;

CREATE OR REPLACE VIEW "vFrmMntoRutaUtillajeAlternativo" AS
SELECT u."ID", u."IDRutaOp", u."IDUtillaje", u."Texto", u."Critico"
  FROM "tbRutaUtillajeAlternativo" u;
