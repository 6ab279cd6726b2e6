-- 017 Configurador: sp_EstructuraConfigurableCtr (140 CfgEvaluadorCaracteristica.GetCaracteristicas
-- and CfgEvaluadorCondicion.GetCondicionesAcciones): copies into an evaluation what the configurable
-- item's structure (and route) define. With p_caracteristicas true, its characteristics (each with its
-- default as value); else its conditions (their formula in IDCaracteristica, as the evaluator reads it)
-- and actions (Tipo 0 of the structure, 1 of the route; the characteristic or field each one sets in
-- IDCaracteristica). What
-- the evaluation held of that kind before is replaced.
CREATE OR REPLACE FUNCTION sp_estructuraconfigurablectr(p_idevaluador integer, p_idarticulo varchar,
    p_idestructura varchar, p_idruta varchar, p_caracteristicas boolean)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    IF p_caracteristicas THEN
        DELETE FROM tbcfgevaluadorcaracteristica WHERE idevaluador = p_idevaluador;
        INSERT INTO tbcfgevaluadorcaracteristica (idevaluadorcaracteristica, idevaluador, idarticuloconfigurable,
               idcaracteristica, idcaracteristicapadre, caracteristicapadreinversa, idcomponente, idcomponentepadre,
               idestrcomp, nivel, niveltotal, tipocaracteristica, tipodato, tipovalor, idformula, valor, valormin,
               valormax, ordenaplicacion, obligatoria, significativaarticulo, modificar, visible, quitar)
        SELECT nextval('xautonumerico_seq')::integer, p_idevaluador, p_idarticulo, c.idcaracteristica,
               c.idcaracteristicapadre, coalesce(c.caracteristicapadreinversa, false), c.idcomponente, c.idpadre,
               c.idestrcomp, coalesce(c.nivel, 0), coalesce(c.nivel, 0), coalesce(c.tipocaracteristica, 0),
               coalesce(c.tipodato, 0), coalesce(c.tipovalor, 0), c.idformula, c.valorpredeterminado, c.valormin,
               c.valormax, coalesce(c.ordenaplicacion, 0), false, coalesce(c.significativaarticulo, false), true, true, false
          FROM tbcfgestructuracaracteristica c
         WHERE c.idpadre = p_idarticulo AND c.idestructura = p_idestructura
         ORDER BY c.nivel, c.ordenaplicacion, c.idestrcaracteristica;
        IF p_idruta IS NOT NULL THEN
            INSERT INTO tbcfgevaluadorcaracteristica (idevaluadorcaracteristica, idevaluador, idarticuloconfigurable,
                   idcaracteristica, idcomponente, idestrcomp, nivel, niveltotal, tipocaracteristica, tipodato, tipovalor,
                   modificar, visible, quitar)
            SELECT nextval('xautonumerico_seq')::integer, p_idevaluador, p_idarticulo, r.idcaracteristica, r.idarticulo,
                   r.idestrcomp, coalesce(r.nivel, 0), coalesce(r.nivel, 0), coalesce(r.tipocaracteristica, 0),
                   coalesce(r.tipodato, 0), coalesce(r.tipovalor, 0), true, true, false
              FROM tbcfgrutacaracteristica r
             WHERE r.idarticulo = p_idarticulo AND r.idruta = p_idruta
               AND NOT EXISTS (SELECT 1 FROM tbcfgevaluadorcaracteristica e
                                WHERE e.idevaluador = p_idevaluador AND e.idcaracteristica = r.idcaracteristica);
        END IF;
    ELSE
        DELETE FROM tbcfgevaluadorcondicion WHERE idevaluador = p_idevaluador;
        DELETE FROM tbcfgevaluadoraccion WHERE idevaluador = p_idevaluador;
        INSERT INTO tbcfgevaluadorcondicion (idevaluadorcondicion, idevaluador, idarticuloconfigurable, tipo,
               idestructuracond, idarticulo, idcomponente, idestrcomp, nivel, niveltotal, formulacondicion,
               idcaracteristica, configurable, quitar)
        SELECT nextval('xautonumerico_seq')::integer, p_idevaluador, p_idarticulo, 0, c.idestructuracond,
               p_idarticulo, c.idcomponente, c.idestrcomp, coalesce(c.nivel, 0), coalesce(c.nivel, 0),
               c.formulacondicion, c.formulacondicion, coalesce(a.configurable, false), false
          FROM tbcfgestructuracondicion c
          LEFT JOIN tbmaestroarticulo a ON a.idarticulo = c.idcomponente
         WHERE c.idpadre = p_idarticulo AND c.idestructura = p_idestructura;
        INSERT INTO tbcfgevaluadoraccion (idevaluadoraccion, idevaluador, idarticuloconfigurable, tipo,
               idestructuraaccion, idarticulo, idcomponente, idestrcomp, nivel, niveltotal, idcaracteristica,
               secuencia, tipoaccion, objetocampo, tipovalor, valor, formulacondicion, configurable, quitar)
        SELECT nextval('xautonumerico_seq')::integer, p_idevaluador, p_idarticulo, 0, c.idestructuraaccion,
               p_idarticulo, c.idcomponente, c.idestrcomp, coalesce(c.nivel, 0), coalesce(c.nivel, 0),
               coalesce(c.objetocaracteristica, c.objetocampo), coalesce(c.secuencia, 0), coalesce(c.tipoaccion, 0), c.objetocampo,
               coalesce(c.tipovalor, 0), c.valor, c.formulacondicion, coalesce(a.configurable, false), false
          FROM tbcfgestructuraaccion c
          LEFT JOIN tbmaestroarticulo a ON a.idarticulo = c.idcomponente
         WHERE c.idpadre = p_idarticulo AND c.idestructura = p_idestructura
         ORDER BY c.nivel, c.secuencia;
        IF p_idruta IS NOT NULL THEN
            INSERT INTO tbcfgevaluadorcondicion (idevaluadorcondicion, idevaluador, idarticuloconfigurable, tipo,
                   idrutacondicion, idarticulo, idcomponente, idestrcomp, idrutaop, idoperacion, descoperacion,
                   nivel, niveltotal, formulacondicion, idcaracteristica, configurable, quitar)
            SELECT nextval('xautonumerico_seq')::integer, p_idevaluador, p_idarticulo, 1, c.idrutacondicion,
                   p_idarticulo, c.idcomponente, c.idestrcomp, c.idrutaop, c.idoperacion, r.descoperacion,
                   coalesce(c.nivel, 0), coalesce(c.nivel, 0), c.formulacondicion, c.formulacondicion, false, false
              FROM tbcfgrutacondicion c
              LEFT JOIN tbruta r ON r.idrutaop = c.idrutaop
             WHERE c.idarticulo = p_idarticulo AND c.idruta = p_idruta;
            INSERT INTO tbcfgevaluadoraccion (idevaluadoraccion, idevaluador, idarticuloconfigurable, tipo,
                   idrutaaccion, idarticulo, idcomponente, idestrcomp, idrutaop, idoperacion, descoperacion, nivel,
                   niveltotal, idcaracteristica, secuencia, tipoaccion, objetocampo, tipovalor, valor,
                   formulacondicion, configurable, quitar)
            SELECT nextval('xautonumerico_seq')::integer, p_idevaluador, p_idarticulo, 1, c.idrutaaccion,
                   p_idarticulo, c.idcomponente, c.idestrcomp, c.idrutaop, c.idoperacion, r.descoperacion,
                   coalesce(c.nivel, 0), coalesce(c.nivel, 0), coalesce(c.objetocaracteristica, c.objetocampo), coalesce(c.secuencia, 0),
                   coalesce(c.tipoaccion, 0), c.objetocampo, coalesce(c.tipovalor, 0), c.valor, c.formulacondicion,
                   false, false
              FROM tbcfgrutaaccion c
              LEFT JOIN tbruta r ON r.idrutaop = c.idrutaop
             WHERE c.idarticulo = p_idarticulo AND c.idruta = p_idruta
             ORDER BY c.secuencia;
        END IF;
    END IF;
END
$$;
