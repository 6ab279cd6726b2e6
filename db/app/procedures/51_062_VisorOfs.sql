-- 062 VisorOfs: the work orders' time-line (087 Visor reads these views). Made after the names are
-- folded (bodies and columns in lower case, as the engine's filters name them).

-- The operations of the work orders with their order (its number, state as EstadoOF, item, the order
-- it was exploded from as OFOrigen, its end as the date it is due), their centre, times and dates
-- (the order's when the operation has none yet). 087 lists those of the orders whose state is
-- enumofEstado.Cerrada and not broken down (Desglosado).
CREATE OR REPLACE VIEW vcf_operaciones AS
SELECT r.idordenruta, r.idorden, o.norden, r.idrutaop, r.secuencia, coalesce(r.estado, 0) AS estado,
       coalesce(o.estado, 0) AS estadoof, coalesce(r.tipooperacion, 0) AS tipooperacion, coalesce(r.critica, false) AS critica,
       r.idcentro, coalesce(r.ciclo, false) AS ciclo, coalesce(r.loteciclo, 0) AS loteciclo,
       coalesce(r.tiempociclo, 0) AS tiempociclo, coalesce(r.udtiempociclo, 0) AS udtiempociclo,
       coalesce(r.tiempoejecunit, 0) AS tiempoejecunit, coalesce(r.udtiempoejec, 0) AS udtiempoejec,
       coalesce(r.tiempoprep, 0) AS tiempoprep, coalesce(r.udtiempoprep, 0) AS udtiempoprep,
       coalesce(r.plazosub, 0) AS plazosub, coalesce(r.udtiempoplazo, 0) AS udtiempoplazo,
       coalesce(r.solapepor, 0) AS solapepor, coalesce(r.solapelote, 0) AS solapelote,
       coalesce(r.qfabricar, o.qfabricar, 0) AS qfabricar, coalesce(r.qbuena, 0) AS qbuena,
       coalesce(r.fechainicio, o.fechainicio, current_date) AS fechainicio,
       coalesce(r.fechafin, o.fechafin, o.fechainicio, current_date) AS fechafin,
       o.idarticulo, o.fechafin AS fechaentrega, coalesce(r.desglosado, false) AS desglosado,
       CASE WHEN o.oforigen ~ '^[0-9]+$' THEN o.oforigen::integer ELSE o.idorden END AS oforigen,
       coalesce(o.prioridad, 0) AS prioridad, o.fechainicio AS fechainicioof, o.fechafin AS fechafinof,
       r.idoperacion, r.descoperacion, coalesce(r.factorhombre, 1) AS factorhombre,
       coalesce(r.factorproduccion, 1) AS factorproduccion, coalesce(r.cantidadtiempo, 0) AS cantidadtiempo,
       coalesce(r.udtiempo, 0) AS udtiempo, r.idudproduccion, r.idccontable, coalesce(r.rendimiento, 100) AS rendimiento
  FROM tbordenruta r
  JOIN tbordenfabricacion o ON o.idorden = r.idorden;

-- The sales order lines still to make, each with the operations of its item's routes (Principal: the
-- route marked main), what is left to serve as the quantity to make, at the line's delivery date.
CREATE OR REPLACE VIEW vcf_pedidos AS
SELECT l.idlineapedido, l.idpedido, c.npedido, coalesce(l.estado, 0) AS estado, coalesce(ar.principal, false) AS principal,
       r.idrutaop, r.secuencia, coalesce(r.tipooperacion, 0) AS tipooperacion, coalesce(r.critica, false) AS critica, r.idcentro,
       coalesce(r.ciclo, false) AS ciclo, coalesce(r.loteciclo, 0) AS loteciclo, coalesce(r.tiempociclo, 0) AS tiempociclo,
       coalesce(r.udtiempociclo, 0) AS udtiempociclo, coalesce(r.tiempoejecunit, 0) AS tiempoejecunit,
       coalesce(r.udtiempoejec, 0) AS udtiempoejec, coalesce(r.tiempoprep, 0) AS tiempoprep,
       coalesce(r.udtiempoprep, 0) AS udtiempoprep, coalesce(r.plazosub, 0) AS plazosub,
       coalesce(r.udtiempoplazo, 0) AS udtiempoplazo, coalesce(r.solapepor, 0) AS solapepor,
       coalesce(r.solapelote, 0) AS solapelote,
       greatest(coalesce(l.qpedida, 0) - coalesce(l.qservida, 0), 0) AS qfabricar, 0 AS qbuena,
       l.idarticulo, coalesce(l.fechaentrega, c.fechapedido) AS fechaentrega,
       coalesce(l.fechaentrega, c.fechapedido) AS fechainicio, coalesce(l.fechaentrega, c.fechapedido) AS fechafin,
       0 AS prioridad
  FROM tbpedidoventalinea l
  JOIN tbpedidoventacabecera c ON c.idpedido = l.idpedido
  JOIN tbarticuloruta ar ON ar.idarticulo = l.idarticulo
  JOIN tbruta r ON r.idarticulo = ar.idarticulo AND r.idruta = ar.idruta
 WHERE r.idcentro IS NOT NULL
   AND coalesce(l.qpedida, 0) > coalesce(l.qservida, 0);

-- The working periods of the centres: each working day (TipoDia 0) with the hours of its shift.
CREATE OR REPLACE VIEW vcf_calendariocentros AS
SELECT c.idcentro, c.fecha, t.inicio, t.fin, coalesce(c.factor, 1) AS factor
  FROM tbcalendariocentro c
  JOIN tbtipoturnolinea t ON t.idtipoturno = c.idtipoturno
 WHERE coalesce(c.tipodia, 0) = 0;

-- The alternative centres of a route's operations (tbRutaAlternativo).
CREATE OR REPLACE VIEW vcf_centrosalternativos AS
SELECT a.idrutaop, a.idcentro, ce.desccentro
  FROM tbrutaalternativo a
  LEFT JOIN tbmaestrocentro ce ON ce.idcentro = a.idcentro;

CREATE OR REPLACE VIEW vcf_articulos AS
SELECT a.idarticulo, a.descarticulo FROM tbmaestroarticulo a;
