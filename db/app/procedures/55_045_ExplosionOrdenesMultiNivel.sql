-- sp_OrdenFabricacionMultiNivel (081 OrdenFabricacionOrigen.ObtenerOrigenes; 045 MntoExplosionOrdenes,
-- MEXPLOSIONOF): the tree of a work order and the orders made from it, through each order's parent
-- order (OFOrigen, which the components' orders take). Rows come parent before children, numbered (id);
-- on an explosion (p_implosion 0) the order is the root (Nivel 0) and every other row's Nivel is its
-- parent's id; on an implosion (p_implosion 1) the order comes first and above it the orders it was
-- made from, up to the first, each row's Nivel being its parent's id plus one (1 on the first row).
CREATE OR REPLACE FUNCTION sp_ordenfabricacionmultinivel(p_idorden integer, p_implosion integer)
RETURNS TABLE ("id" integer, "Nivel" integer, "IDOrden" integer, "NOrden" varchar, "IDArticulo" varchar,
               "DescArticulo" varchar, "Cantidad" double precision)
LANGUAGE sql STABLE AS $$
    WITH RECURSIVE t (ruta, idorden) AS (
        SELECT ARRAY[o.idorden], o.idorden FROM tbordenfabricacion o WHERE o.idorden = p_idorden
        UNION ALL
        SELECT t.ruta || o.idorden, o.idorden
          FROM t JOIN tbordenfabricacion o
            ON CASE WHEN p_implosion = 1 THEN o.idorden::varchar = (SELECT x.oforigen FROM tbordenfabricacion x WHERE x.idorden = t.idorden)
                    ELSE o.oforigen = t.idorden::varchar END
         WHERE array_length(t.ruta, 1) < 20 AND NOT o.idorden = ANY (t.ruta)
    ), num AS (
        SELECT t.*, CAST(row_number() OVER (ORDER BY t.ruta) AS integer) AS id FROM t
    )
    SELECT n.id, coalesce(p.id, 0) + p_implosion, o.idorden, o.norden, o.idarticulo, a.descarticulo, o.qfabricar
      FROM num n
      JOIN tbordenfabricacion o ON o.idorden = n.idorden
      LEFT JOIN tbmaestroarticulo a ON a.idarticulo = o.idarticulo
      LEFT JOIN num p ON p.ruta = n.ruta[1:array_length(n.ruta, 1) - 1]
     ORDER BY n.id
$$;
