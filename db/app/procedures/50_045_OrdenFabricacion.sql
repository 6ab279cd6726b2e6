-- 045 OrdenFabricacion: the work in progress at a date (CIInventarioEnCurso, through 081
-- OrdenRuta.InventarioEnCurso): each operation of the orders not finished by that date (no real end,
-- or one after it) with what it had taken in by then at real cost: the material its reports consumed
-- (their stock movements), its reports' machine and labour time at its centre's rates, and the
-- delivery notes of its subcontracting; and their total. p_filtro is the engine's composed filter
-- over the result's columns (FechaInicio, IDArticulo, IDOrden, IDTipo, IDFamilia, IDSubFamilia); none:
-- every operation. No date: today.
CREATE OR REPLACE FUNCTION spofsinventarioencursoafecha(p_fecha timestamp, p_filtro varchar)
RETURNS TABLE ("IDOrdenRuta" integer, "IDOrden" integer, "NOrden" varchar, "IDArticulo" varchar, "DescArticulo" varchar,
               "IDTipo" varchar, "IDFamilia" varchar, "IDSubFamilia" varchar, "FechaInicio" timestamp, "Secuencia" integer,
               "IDOperacion" varchar, "DescOperacion" varchar, "TipoOperacion" integer, "QFabricar" double precision,
               "QBuena" double precision, "ValorRealMP" double precision, "ValorRealOpe" double precision,
               "ValorRealSubc" double precision, "ValorRealTotal" double precision)
LANGUAGE plpgsql AS $$
DECLARE
    v_fecha timestamp := coalesce(p_fecha, current_date + 1);
    v_filtro text := coalesce(nullif(trim(regexp_replace(regexp_replace(coalesce(p_filtro, ''),
                              '\[([A-Za-z_][A-Za-z0-9_]*)\]', '"\1"', 'g'), 'N''', '''', 'g')), ''), 'true');
BEGIN
    RETURN QUERY EXECUTE format($q$
        SELECT * FROM (
            SELECT r.idordenruta, r.idorden, o.norden, o.idarticulo, a.descarticulo, a.idtipo, a.idfamilia, a.idsubfamilia,
                   o.fechainicio, r.secuencia, r.idoperacion, r.descoperacion, r.tipooperacion, r.qfabricar, r.qbuena,
                   mp.valor, op.valor, sb.valor, mp.valor + op.valor + sb.valor
              FROM tbordenruta r
              JOIN tbordenfabricacion o ON o.idorden = r.idorden
              LEFT JOIN tbmaestroarticulo a ON a.idarticulo = o.idarticulo
              CROSS JOIN LATERAL (
                    SELECT coalesce(sum(-m.cantidad * coalesce(nullif(m.precioa, 0), ma.precioestandara, 0)), 0)::double precision AS valor
                      FROM tbofcontrol c
                      JOIN tbofcontrolestructura ce ON ce.idofcontrol = c.idofcontrol
                      JOIN tbhistoricomovimiento m ON m.idlineamovimiento = ce.idlineamovimiento
                      LEFT JOIN tbmaestroarticulo ma ON ma.idarticulo = m.idarticulo
                     WHERE c.idordenruta = r.idordenruta AND m.fechadocumento < $1) mp
              CROSS JOIN LATERAL (
                    SELECT coalesce(sum(coalesce(c.tmaquina, 0) * coalesce(ct.tasaejecuciona, 0)
                                      + coalesce(c.thombre, 0) * coalesce(ct.tasamanoobraa, 0)), 0)::double precision AS valor
                      FROM tbofcontrol c
                      LEFT JOIN tbmaestrocentro ct ON ct.idcentro = c.idcentro
                     WHERE c.idordenruta = r.idordenruta AND c.fechainicio < $1) op
              CROSS JOIN LATERAL (
                    SELECT coalesce(sum(l.importea), 0)::double precision AS valor
                      FROM tbalbarancompralinea l
                      JOIN tbalbarancompracabecera ac ON ac.idalbaran = l.idalbaran
                     WHERE l.idordenruta = r.idordenruta AND ac.fechaalbaran < $1) sb
             WHERE o.fechainicio < $1 AND (o.fechafinreal IS NULL OR o.fechafinreal >= $1)
        ) AS x ("IDOrdenRuta", "IDOrden", "NOrden", "IDArticulo", "DescArticulo", "IDTipo", "IDFamilia", "IDSubFamilia",
                "FechaInicio", "Secuencia", "IDOperacion", "DescOperacion", "TipoOperacion", "QFabricar", "QBuena",
                "ValorRealMP", "ValorRealOpe", "ValorRealSubc", "ValorRealTotal")
         WHERE %s
         ORDER BY "IDOrden", "Secuencia"$q$, v_filtro)
    USING v_fecha;
END
$$;
