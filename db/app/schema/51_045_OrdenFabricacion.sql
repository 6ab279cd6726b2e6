-- 045 OrdenFabricacion: the work order screens. The order's location and notes, its operations'
-- quality analysis state (enumanaEstado) and their cause and account of non-quality (which the internal
-- incident an operation generates takes), and the views the screens read: the order with its
-- article, its materials, operations, their progress and tools; the factory situation, the closing
-- of orders, their real cost and the production reports' queries. (After 50_081, which creates the
-- work order tables.)
ALTER TABLE "tbOrdenFabricacion" ADD COLUMN IF NOT EXISTS "IDUbicacion" varchar(25);
ALTER TABLE "tbOrdenFabricacion" ADD COLUMN IF NOT EXISTS "Observaciones" varchar(1000);
ALTER TABLE "tbOrdenRuta" ADD COLUMN IF NOT EXISTS "EstadoAnalisis" integer DEFAULT 0;
ALTER TABLE "tbOrdenRuta" ADD COLUMN IF NOT EXISTS "IDCausa" varchar(25);
ALTER TABLE "tbOrdenRuta" ADD COLUMN IF NOT EXISTS "IDCuenta" varchar(25);

-- The work order screen (MntoOrdenFabricacion) and the orders' explosion.
CREATE OR REPLACE VIEW "frmMntoOrdenFabricacion" AS
SELECT o.*, a."DescArticulo", a."GestionStockPorLotes"
  FROM "tbOrdenFabricacion" o
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo";

-- The articles an order can make.
CREATE OR REPLACE VIEW "VFrmOrdenFabricacionArticulosFabrica" AS
SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."GestionStockPorLotes", a."IDTipoEstructura", a."IDTipoRuta"
  FROM "tbMaestroArticulo" a
 WHERE a."Fabrica" = true;

-- An order's materials.
CREATE OR REPLACE VIEW "vFrmOrdenFabricacionListaMateriales" AS
SELECT e.*, a."DescArticulo" AS "DescComponente", a."GestionStockPorLotes",
       e."QNecesaria" - e."QConsumida" AS "QPendiente"
  FROM "tbOrdenEstructura" e
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = e."IDComponente";

-- An order's operations.
CREATE OR REPLACE VIEW "VFrmOrdenFabricacionOperaciones" AS
SELECT r.*, c."DescCentro"
  FROM "tbOrdenRuta" r
  LEFT JOIN "tbMaestroCentro" c ON c."IDCentro" = r."IDCentro";

-- The progress of an order's operations: what was made good, rejected or doubtful, and what is left.
CREATE OR REPLACE VIEW "VFrmOrdenFabricacionOperacionesAvance" AS
SELECT r."IDOrdenRuta", r."IDOrden", r."NOrden", r."Secuencia", r."IDOperacion", r."DescOperacion", r."IDCentro",
       c."DescCentro", r."QFabricar", r."QBuena", r."QRechazada", r."QDudosa",
       r."QFabricar" - r."QBuena" AS "QPendiente", r."FechaInicio", r."FechaFin"
  FROM "tbOrdenRuta" r
  LEFT JOIN "tbMaestroCentro" c ON c."IDCentro" = r."IDCentro";

-- The tools of an order's operations.
CREATE OR REPLACE VIEW "vFrmOFUtillaje" AS
SELECT u.*, r."Secuencia", r."DescOperacion"
  FROM "tbOrdenUtillaje" u
  LEFT JOIN "tbOrdenRuta" r ON r."IDOrdenRuta" = u."IDOrdenRuta";

-- The winery operations made from an order (the work order screen's winery tab, read by order; the
-- winery parts that write them are not in the program, so it lists none).
CREATE TABLE IF NOT EXISTS "tbBdgOperacion" (
    "NOperacion" varchar(25) NOT NULL PRIMARY KEY,
    "IDOrden" integer,
    "Fecha" timestamp,
    "IDTipoOperacion" varchar(10),
    "DescOperacion" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The factory situation (CISituacionFabrica): each order with its article, what is still to make,
-- its critical centre; with the sales order and customer it came from (the Filtro view, one row per
-- sales order origin).
CREATE OR REPLACE VIEW "vCtlCISituacionFabrica" AS
SELECT o."IDOrden", o."NOrden", o."IDArticulo", a."DescArticulo", o."IDAlmacen", o."IDCentroGestion", o."Estado",
       o."Prioridad", o."QFabricar", o."QFabricada", o."QFabricar" - o."QFabricada" AS "QPendiente",
       o."FechaCreacion", o."FechaInicio", o."FechaFin",
       (SELECT r."IDCentro" FROM "tbOrdenRuta" r WHERE r."IDOrden" = o."IDOrden" AND r."Critica" = true
         ORDER BY r."Secuencia" LIMIT 1) AS "IDCentroCritico",
       CAST(NULL AS varchar(25)) AS "IDCliente", CAST(NULL AS varchar(100)) AS "DescCliente", CAST(NULL AS varchar(25)) AS "IDPedido"
  FROM "tbOrdenFabricacion" o
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo";

CREATE OR REPLACE VIEW "vCtlCISituacionFabricaFiltro" AS
SELECT s."IDOrden", s."NOrden", s."IDArticulo", s."DescArticulo", s."IDAlmacen", s."IDCentroGestion", s."Estado",
       s."Prioridad", s."QFabricar", s."QFabricada", s."QPendiente", s."FechaCreacion", s."FechaInicio", s."FechaFin",
       s."IDCentroCritico", p."IDCliente", c."DescCliente", p."NPedido" AS "IDPedido"
  FROM "vCtlCISituacionFabrica" s
  JOIN "tbOrdenFabricacionOrigen" g ON g."IDOrden" = s."IDOrden" AND g."TipoOrigen" = 0
  JOIN "tbPedidoVentaCabecera" p ON p."NPedido" = g."NOrigen"
  LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = p."IDCliente";

-- The factory situation by centre (CISituacionFabricaCentro): each operation of an order.
CREATE OR REPLACE VIEW "vCtlCISituacionFabricaCentro" AS
SELECT r."IDOrdenRuta", r."IDOrden", o."NOrden", o."IDArticulo", a."DescArticulo", o."Estado", r."Secuencia",
       r."IDOperacion", r."DescOperacion", r."IDCentro", c."DescCentro", r."QFabricar", r."QBuena",
       r."QFabricar" - r."QBuena" AS "QPendiente", o."FechaCreacion", o."FechaInicio", o."FechaFin"
  FROM "tbOrdenRuta" r
  JOIN "tbOrdenFabricacion" o ON o."IDOrden" = r."IDOrden"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo"
  LEFT JOIN "tbMaestroCentro" c ON c."IDCentro" = r."IDCentro";

-- The closing of orders (MntoCierreOF): each order and how much of it is made.
CREATE OR REPLACE VIEW "vfrmCierreOF" AS
SELECT o."IDOrden", o."NOrden", o."IDArticulo", a."DescArticulo", o."IDAlmacen", o."Estado", o."QFabricar", o."QFabricada",
       CASE WHEN o."QFabricar" > 0 THEN o."QFabricada" * 100 / o."QFabricar" ELSE 0 END AS "PorcenFinalizacion",
       o."FechaInicio", o."FechaFin", o."FechaFinReal"
  FROM "tbOrdenFabricacion" o
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo";

-- The real cost of the orders (CICosteRealOF) and of one order (MntoCosteRealOF).
CREATE OR REPLACE VIEW "vCtlCICosteRealOF" AS
SELECT o."IDOrden", o."NOrden", o."IDArticulo", a."DescArticulo", o."Estado", o."FechaCreacion", o."QFabricar", o."QFabricada",
       o."CosteMatA", o."CosteOpeA", o."CosteExtA", o."CosteVarA",
       o."CosteMatA" + o."CosteOpeA" + o."CosteExtA" + o."CosteVarA" AS "CosteTotalA",
       CASE WHEN o."QFabricada" > 0 THEN (o."CosteMatA" + o."CosteOpeA" + o."CosteExtA" + o."CosteVarA") / o."QFabricada" ELSE 0 END AS "CosteUnitarioA"
  FROM "tbOrdenFabricacion" o
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo";

CREATE OR REPLACE VIEW "frmMntoCosteRealOF" AS
SELECT f.*, f."CosteMatA" + f."CosteOpeA" + f."CosteExtA" + f."CosteVarA" AS "CosteTotalA"
  FROM "frmMntoOrdenFabricacion" f;

-- The production reports (MntoCIPartesTrabajo) and their rejected and doubtful parts.
CREATE OR REPLACE VIEW "vCtlCIPartesTrabajo" AS
SELECT p."IDOFControl", p."IDOrden", p."NOrden", o."IDArticulo", a."DescArticulo", o."Estado", p."Secuencia",
       p."IDOperacion", p."IDCentro", c."DescCentro", c."IDSeccion", s."DescSeccion", p."IDOperario",
       p."FechaInicio", p."FechaFin", p."QBuena", p."QRechazada", p."QDudosa", p."THombre", p."TMaquina",
       CAST(NULL AS varchar(25)) AS "IDIncidencia"
  FROM "tbOFControl" p
  JOIN "tbOrdenFabricacion" o ON o."IDOrden" = p."IDOrden"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo"
  LEFT JOIN "tbMaestroCentro" c ON c."IDCentro" = p."IDCentro"
  LEFT JOIN "tbMaestroSeccion" s ON s."IDSeccion" = c."IDSeccion";

CREATE OR REPLACE VIEW "vCtlCIPartesRechazo" AS
SELECT t."IDOFControl", t."IDOrden", t."NOrden", t."IDArticulo", t."DescArticulo", t."Estado", t."Secuencia",
       t."IDOperacion", t."IDCentro", t."DescCentro", t."IDSeccion", t."DescSeccion", t."IDOperario", t."FechaInicio",
       t."FechaFin", r."IDCausaRechazo", k."DescCausaRechazo", r."QRechazada", t."IDIncidencia"
  FROM "vCtlCIPartesTrabajo" t
  JOIN "tbOFControlRechazo" r ON r."IDOFControl" = t."IDOFControl"
  LEFT JOIN "tbMaestroCausaRechazo" k ON k."IDCausaRechazo" = r."IDCausaRechazo";

CREATE OR REPLACE VIEW "vCtlCIPartesDudosas" AS
SELECT t."IDOFControl", t."IDOrden", t."NOrden", t."IDArticulo", t."DescArticulo", t."Estado", t."Secuencia",
       t."IDOperacion", t."IDCentro", t."DescCentro", t."IDSeccion", t."DescSeccion", t."IDOperario", t."FechaInicio",
       t."FechaFin", d."IDCausaRechazo", k."DescCausaRechazo", d."QDudosa", d."IDIncidencia"
  FROM "vCtlCIPartesTrabajo" t
  JOIN "tbOFControlDudosa" d ON d."IDOFControl" = t."IDOFControl"
  LEFT JOIN "tbMaestroCausaRechazo" k ON k."IDCausaRechazo" = d."IDCausaRechazo";

-- The progress of the orders by operation (MntoCIAvanceOrden).
CREATE OR REPLACE VIEW "vCtlCIAvanceOrden" AS
SELECT r."IDOrdenRuta", r."IDOrden", o."NOrden", o."IDArticulo", a."DescArticulo", o."Estado", r."Secuencia",
       r."IDOperacion", r."DescOperacion", r."IDCentro", c."DescCentro", r."QFabricar", r."QBuena", r."QRechazada",
       r."QDudosa", r."QFabricar" - r."QBuena" AS "QPendiente",
       CASE WHEN r."QFabricar" > 0 THEN r."QBuena" * 100 / r."QFabricar" ELSE 0 END AS "PorcenAvance"
  FROM "tbOrdenRuta" r
  JOIN "tbOrdenFabricacion" o ON o."IDOrden" = r."IDOrden"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo"
  LEFT JOIN "tbMaestroCentro" c ON c."IDCentro" = r."IDCentro";

-- The sales orders sent to the factory (MntoCIPedidoAFabrica): each sales order origin of an order.
CREATE OR REPLACE VIEW "vCtlCIPedidosAFabrica" AS
SELECT g."IDOrdenOrigen", g."IDOrden", o."NOrden", o."IDArticulo", a."DescArticulo", o."Estado", g."NOrigen",
       g."NOrigen" AS "Pedido", g."Cantidad", p."IDCliente", cl."DescCliente", o."QFabricar", o."QFabricada",
       (SELECT r."IDCentro" FROM "tbOrdenRuta" r WHERE r."IDOrden" = o."IDOrden" ORDER BY r."Secuencia" LIMIT 1) AS "IDCentro",
       CAST(NULL AS varchar(100)) AS "DescCentro", o."FechaInicio", o."FechaFin"
  FROM "tbOrdenFabricacionOrigen" g
  JOIN "tbOrdenFabricacion" o ON o."IDOrden" = g."IDOrden"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo"
  LEFT JOIN "tbPedidoVentaCabecera" p ON p."NPedido" = g."NOrigen"
  LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = p."IDCliente"
 WHERE g."TipoOrigen" = 0;

-- The lots given to the orders' components (CIOrdenEstructuraLotes), with what its "Devolver Lotes"
-- moves back (081 OrdenEstructuraLote.GenerarTransferencia): the lot's article, where it is and what
-- of it is still there (QAsignada), the order's warehouse (IDAlmacenOF) and its initial lot, and
-- what its "Asignar Lotes a OF" hands to frmAsignarLotes: the line's needed quantity (QNecesaria)
-- and the component's stock in the line's warehouse (StockFisico).
CREATE OR REPLACE VIEW "VCIOrdenEstructuraLotes" AS
SELECT l."IDOrdenEstructuraLote", e."IDOrdenEstructura", e."IDOrden", o."NOrden", e."IDComponente" AS "IDArticulo", e."IDComponente",
       a."DescArticulo" AS "DescComponente", e."Secuencia", l."Lote", l."Ubicacion" AS "UbicacionOperacion",
       l."Cantidad", l."CantidadConsumida" AS "CantidadConsumidaLote", e."IDAlmacen",
       e."IDAlmacen" AS "IDAlmacenOF", l."Ubicacion", l."LoteInicial",
       coalesce(l."Cantidad", 0) - coalesce(l."CantidadConsumida", 0) AS "QAsignada",
       e."QNecesaria", coalesce(aa."StockFisico", 0) AS "StockFisico"
  FROM "tbOrdenEstructura" e
  JOIN "tbOrdenFabricacion" o ON o."IDOrden" = e."IDOrden"
  JOIN "tbOrdenEstructuraLote" l ON l."IDOrdenEstructura" = e."IDOrdenEstructura"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = e."IDComponente"
  LEFT JOIN "tbArticuloAlmacen" aa ON aa."IDArticulo" = e."IDComponente" AND aa."IDAlmacen" = e."IDAlmacen";

-- The changes of an order's operations (MntoModificaOf) and materials (MntoModificaMat): the order,
-- the reports of each of its operations, and the stock movements of a component whose document is
-- the order's number.
CREATE OR REPLACE VIEW "frmMntoModificaOf" AS
SELECT * FROM "frmMntoOrdenFabricacion";

CREATE OR REPLACE VIEW "frmMntoModificaMat" AS
SELECT * FROM "frmMntoOrdenFabricacion";

CREATE OR REPLACE VIEW "vMntoModificaOfControlOf" AS
SELECT p."IDOFControl", p."IDOrden", p."NOrden", p."IDOrdenRuta", r."IDRutaOp", p."Secuencia", p."IDOperacion",
       p."IDCentro", c."DescCentro", p."IDOperario", p."FechaInicio", p."FechaFin", p."QBuena", p."QRechazada",
       p."QDudosa", p."THombre", p."TMaquina"
  FROM "tbOFControl" p
  LEFT JOIN "tbOrdenRuta" r ON r."IDOrdenRuta" = p."IDOrdenRuta"
  LEFT JOIN "tbMaestroCentro" c ON c."IDCentro" = p."IDCentro";

CREATE OR REPLACE VIEW "vMntoModificaOfSalidasMat" AS
SELECT h."IDLineaMovimiento", h."IDArticulo", a."DescArticulo", h."IDAlmacen", h."FechaDocumento", h."IDTipoMovimiento",
       h."Cantidad", h."PrecioA", h."Documento", h."Lote", h."Ubicacion"
  FROM "tbHistoricoMovimiento" h
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = h."IDArticulo";

-- The cost analysis of an order (081 OrdenFabricacion.AnalisisDeCostes, MntoCosteRealOF's analysis
-- tab): its real cost and made quantity beside its article's standard and last cost (125 CosteStd).
CREATE OR REPLACE VIEW "vCTLCICosteRealAnalisis" AS
SELECT o."IDOrden", o."NOrden", o."IDArticulo", o."QFabricada",
       o."CosteMatA", o."CosteOpeA", o."CosteExtA", o."CosteVarA",
       c."CosteMatStdA", c."CosteOpeStdA", c."CosteExtStdA", c."CosteVarStdA",
       c."CosteMatUltA", c."CosteOpeUltA", c."CosteExtUltA", c."CosteVarUltA"
  FROM "tbOrdenFabricacion" o
  LEFT JOIN "tbArticuloCosteEstandar" c ON c."IDArticulo" = o."IDArticulo";

-- The labels of the production reports to print again (ReimpresionEtiqueta): each report's good
-- parts of its order's article, with the order's lot and drawing level and the article's pieces a box.
CREATE OR REPLACE VIEW "vCtlCIReimpresionEtiquetas" AS
SELECT p."IDOFControl", p."IDOrden", o."NOrden", o."IDArticulo", a."DescArticulo", o."Estado",
       coalesce(p."FechaFin", p."FechaInicio") AS "FechaMovimiento", p."QBuena" AS "Cantidad",
       o."Lote", o."NivelPlano", a."QEmbalaje", p."IDOperario" AS "IdOperario"
  FROM "tbOFControl" p
  JOIN "tbOrdenFabricacion" o ON o."IDOrden" = p."IDOrden"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo";

-- The material voucher (MntoValeMateriales): the components still to issue of the orders whose
-- material leaves by voucher (ParamMaterial), with their warehouse's stock.
CREATE OR REPLACE VIEW "vFrmValeMateriales" AS
SELECT e."IDOrdenEstructura", e."IDOrden", o."NOrden", o."IDArticulo", o."FechaInicio", o."ParamMaterial", o."Estado",
       e."IDComponente", c."DescArticulo" AS "DescComponente", e."IDAlmacen", e."QNecesaria", e."QConsumida",
       e."QNecesaria" - e."QConsumida" AS "QPendiente", c."GestionStockPorLotes", c."NSerieObligatorio",
       c."IDUDInterna2" AS "IDUdInterna2", coalesce(aa."StockFisico", 0) AS "StockFisico",
       CAST(0 AS double precision) AS "StockFisico2", CAST(0 AS double precision) AS "QDescontar",
       CAST(0 AS double precision) AS "QDescontar2", false AS "StockNegativo"
  FROM "tbOrdenEstructura" e
  JOIN "tbOrdenFabricacion" o ON o."IDOrden" = e."IDOrden"
  LEFT JOIN "tbMaestroArticulo" c ON c."IDArticulo" = e."IDComponente"
  LEFT JOIN "tbArticuloAlmacen" aa ON aa."IDArticulo" = e."IDComponente" AND aa."IDAlmacen" = e."IDAlmacen";
