-- 081 OrdenFabricacion.ExplosionComponentesOF (045 MntoOFsComponentes, GENOFCOMP): the components
-- made in the factory of a work order, exploded down the main structures of those made in the
-- factory in turn. The first level is the order's own materials (tbOrdenEstructura, their QNecesaria);
-- a lower one needs its parent's QNecesaria times its quantity a unit (the line's quantity over the
-- quantity it is given for). Each row is numbered (id, a parent before its children) under its parent
-- (idpadre, 0 on the first level), in the material's warehouse (else the component's default one,
-- else its parent's), with its stock there, what orders made from this one's components already hold
-- of it (QOfsExplosionadas: their origins of kind Componentes, NOrigen the order's number) and what
-- is left to make (QAFabricar), and what the lead time is worked from (the article's, its minimum
-- lot the warehouse's else its own).
CREATE OR REPLACE FUNCTION sp_generacionofcomponente(p_idorden integer)
RETURNS TABLE ("id" integer, "idpadre" integer, "IDArticuloPadre" varchar, "IDComponente" varchar, "DescArticulo" varchar,
               "Nivel" integer, "IDAlmacen" varchar, "StockFisico" double precision, "QNecesaria" double precision,
               "QAFabricar" double precision, "QOfsExplosionadas" double precision, "PlazoFabricacion" double precision,
               "AplicarLoteMRP" boolean, "LoteMinimo" double precision, "CapacidadDiaria" double precision,
               "TipoEstructura" boolean, "IDTipoEstructura" varchar, "IDEstructura" varchar)
LANGUAGE sql STABLE AS $$
    WITH RECURSIVE ex (ruta, idarticulopadre, idcomponente, nivel, idalmacen, qnecesaria) AS (
        SELECT ARRAY[oe.idordenestructura], o.idarticulo, oe.idcomponente, 1,
               coalesce(oe.idalmacen, (SELECT d.idalmacen FROM tbarticuloalmacen d
                                        WHERE d.idarticulo = oe.idcomponente AND coalesce(d.predeterminado, false) LIMIT 1), o.idalmacen),
               CAST(coalesce(oe.qnecesaria, 0) AS double precision)
          FROM tbordenestructura oe
          JOIN tbordenfabricacion o ON o.idorden = oe.idorden
          JOIN tbmaestroarticulo c ON c.idarticulo = oe.idcomponente
         WHERE oe.idorden = p_idorden AND coalesce(c.fabrica, false)
        UNION ALL
        SELECT ex.ruta || e.idestrcomp, ex.idcomponente, e.idcomponente, ex.nivel + 1,
               coalesce((SELECT d.idalmacen FROM tbarticuloalmacen d
                          WHERE d.idarticulo = e.idcomponente AND coalesce(d.predeterminado, false) LIMIT 1), ex.idalmacen),
               CAST(ex.qnecesaria * coalesce(e.cantidad, 0) / coalesce(nullif(e.cantidadproduccion, 0), 1) AS double precision)
          FROM ex
          JOIN tbarticuloestructura ae ON ae.idarticulo = ex.idcomponente AND coalesce(ae.principal, false)
          JOIN tbestructura e ON e.idarticulo = ae.idarticulo AND e.idestructura = ae.idestructura
                             AND e.idcomponente = ae.idcomponente
          JOIN tbmaestroarticulo c ON c.idarticulo = e.idcomponente
         WHERE coalesce(c.fabrica, false) AND ex.nivel < 20
    ), num AS (
        SELECT ex.*, CAST(row_number() OVER (ORDER BY ex.ruta) AS integer) AS id FROM ex
    )
    SELECT n.id, coalesce(pa.id, 0), n.idarticulopadre, n.idcomponente, a.descarticulo, n.nivel, n.idalmacen,
           CAST(coalesce(aa.stockfisico, 0) AS double precision), n.qnecesaria,
           greatest(n.qnecesaria - x.q, 0), x.q, CAST(coalesce(a.plazofabricacion, 0) AS double precision),
           coalesce(a.aplicarlotemrp, false), CAST(coalesce(nullif(aa.loteminimo, 0), a.loteminimo, 0) AS double precision),
           CAST(coalesce(a.capacidaddiaria, 0) AS double precision), coalesce(a.tipoestructura, false), a.idtipoestructura,
           (SELECT ae.idestructura FROM tbarticuloestructura ae
             WHERE ae.idarticulo = n.idcomponente AND coalesce(ae.principal, false) LIMIT 1)
      FROM num n
      LEFT JOIN num pa ON pa.ruta = n.ruta[1:array_length(n.ruta, 1) - 1]
      JOIN tbmaestroarticulo a ON a.idarticulo = n.idcomponente
      LEFT JOIN tbarticuloalmacen aa ON aa.idarticulo = n.idcomponente AND aa.idalmacen = n.idalmacen
      CROSS JOIN LATERAL (
            SELECT CAST(coalesce(sum(g.cantidad), 0) AS double precision) AS q
              FROM tbordenfabricacionorigen g
              JOIN tbordenfabricacion oc ON oc.idorden = g.idorden
             WHERE g.tipoorigen = 2 AND oc.idarticulo = n.idcomponente
               AND g.norigen = (SELECT op.norden FROM tbordenfabricacion op WHERE op.idorden = p_idorden)) x
     ORDER BY n.id
$$;
