-- 140 Configurador: sp_EstructuraInformeMultiNivel (CfgEstructuraCaracteristica.ImportarCaracteristicasArticulo,
-- which 017's structure screen, ANRTICULOCONFIG, runs with "Importacion" on the item itself): every
-- component line below the item in the structure, level by level as the screen's tree paints it
-- (the components of structure p_estructura, and below each one the components of its own structure
-- of that same code), with the structure line (IDEstrComp) and its level (1 under the item).
CREATE OR REPLACE FUNCTION sp_estructurainformemultinivel(p_articulo varchar, p_estructura varchar)
RETURNS TABLE ("IDEstrComp" integer, "IDArticulo" varchar, "IDComponente" varchar, "Cantidad" double precision, "Nivel" integer)
LANGUAGE sql STABLE AS $$
    WITH RECURSIVE e AS (
        SELECT s.idestrcomp, s.idarticulo, s.idcomponente, s.cantidad, 1 AS nivel, ARRAY[s.secuencia, s.idestrcomp] AS orden
          FROM tbestructura s
         WHERE s.idarticulo = p_articulo AND s.idestructura = p_estructura
        UNION ALL
        SELECT s.idestrcomp, s.idarticulo, s.idcomponente, s.cantidad, e.nivel + 1, e.orden || ARRAY[s.secuencia, s.idestrcomp]
          FROM e
          JOIN tbestructura s ON s.idarticulo = e.idcomponente AND s.idestructura = p_estructura
    )
    SELECT idestrcomp, idarticulo, idcomponente, cantidad, nivel FROM e ORDER BY orden
$$;
