-- Procedures of the consolidation the consolidation dialog (023 frmEliminacionConsolidacion) runs
-- through 073 Consolidacion (ProcesoConsolidacionDiario, ProcesoEliminacionDiario). Lower-case
-- bodies. A company's journal is read in its own database; PostgreSQL reaches only the current one,
-- so a company of another database stops the process with its name.

-- standin.consolidacion_es_local: whether a company's database (its ID, or its name as 073's
-- GetDataBaseName gives it, "[server].db" or "db") is the current database.
CREATE OR REPLACE FUNCTION standin.consolidacion_es_local(p_idbbdd uuid, p_nombre varchar, p_idactual uuid)
RETURNS boolean
LANGUAGE sql AS $$
    SELECT (p_idactual IS NOT NULL AND p_idbbdd = p_idactual)
        OR lower(regexp_replace(coalesce(p_nombre, ''), '^\[[^\]]*\]\.', '')) IN (lower(current_database()), '[' || lower(current_database()) || ']')
$$;

-- standin.consolidacion_filtro: the engine's composed filter (T-SQL: [Name] identifiers) as a
-- condition here (bare names, which PostgreSQL folds as it folded the tables' names); none: all.
CREATE OR REPLACE FUNCTION standin.consolidacion_filtro(p_filtro varchar)
RETURNS text
LANGUAGE sql AS $$
    SELECT coalesce(nullif(trim(regexp_replace(coalesce(p_filtro, ''), '\[([A-Za-z_][A-Za-z0-9_]*)\]', '\1', 'g')), ''), 'true')
$$;

-- standin.consolidacion_copiar_apuntes: writes the lines of a company's year into a group year with
-- the company's share (p_porcentaje, %) of each amount, from the counter's new IDs, each with its
-- cost-centre split; the lines carry the company's database, ID and year. p_solo_eliminacion: only
-- the lines on accounts the group year's chart flags Eliminacion (intercompany balances), reversed
-- and flagged Eliminacion. Returns the lines written.
CREATE OR REPLACE FUNCTION standin.consolidacion_copiar_apuntes(p_destino varchar, p_idbbdd uuid, p_origen varchar,
                                                               p_porcentaje double precision, p_solo_eliminacion boolean)
RETURNS integer
LANGUAGE plpgsql AS $$
DECLARE
    s record;
    v_id integer;
    v_f double precision := coalesce(p_porcentaje, 100) / 100.0;
    v_n integer := 0;
BEGIN
    IF p_solo_eliminacion THEN
        v_f := -v_f;
    END IF;
    FOR s IN SELECT d.* FROM tbdiariocontable d
              WHERE d.idejercicio = p_origen
                AND (NOT p_solo_eliminacion OR EXISTS (SELECT 1 FROM tbplancontable p
                                                        WHERE p.idejercicio = p_destino AND p.idccontable = d.idccontable
                                                          AND coalesce(p.eliminacion, false)))
              ORDER BY d.idapunte
    LOOP
        v_id := nextval('xautonumerico_seq')::integer;
        INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, idtipoapunte, idccontable, descapunte, dh,
                                      impapuntea, impapunteb, impdebea, imphabera, impdebeb, imphaberb, idmoneda, impmoneda,
                                      fechavalor, fechaintroduccion, mes, mescierre, mayor1, mayor2, mayor3, mayor4, mayor5, mayor6,
                                      ndocumento, idobra, nobra, idconcepto, texto, tipogeneracion, oficial,
                                      idbbddconsolidacion, idempresaconsolidacion, idejercicioconsolidacion, eliminacion)
        VALUES (v_id, p_destino, s.nasiento, s.fechaapunte, s.idtipoapunte, s.idccontable, s.descapunte,
                CASE WHEN p_solo_eliminacion THEN CASE s.dh WHEN 'D' THEN 'H' ELSE 'D' END ELSE s.dh END,
                coalesce(s.impapuntea, 0) * v_f, coalesce(s.impapunteb, 0) * v_f,
                CASE WHEN p_solo_eliminacion THEN coalesce(s.imphabera, 0) ELSE coalesce(s.impdebea, 0) END * abs(v_f),
                CASE WHEN p_solo_eliminacion THEN coalesce(s.impdebea, 0) ELSE coalesce(s.imphabera, 0) END * abs(v_f),
                CASE WHEN p_solo_eliminacion THEN coalesce(s.imphaberb, 0) ELSE coalesce(s.impdebeb, 0) END * abs(v_f),
                CASE WHEN p_solo_eliminacion THEN coalesce(s.impdebeb, 0) ELSE coalesce(s.imphaberb, 0) END * abs(v_f),
                s.idmoneda, s.impmoneda * v_f, s.fechavalor, now(), s.mes, s.mescierre,
                s.mayor1, s.mayor2, s.mayor3, s.mayor4, s.mayor5, s.mayor6,
                s.ndocumento, s.idobra, s.nobra, s.idconcepto, s.texto, s.tipogeneracion, s.oficial,
                p_idbbdd, upper(p_idbbdd::text), p_origen, p_solo_eliminacion OR coalesce(s.eliminacion, false));
        INSERT INTO tbdiariocontablecentro (idapunte, idcentrocoste, idcentrogestion, porcentaje, importea, importeb)
        SELECT v_id, c.idcentrocoste, c.idcentrogestion, c.porcentaje, c.importea * v_f, c.importeb * v_f
          FROM tbdiariocontablecentro c WHERE c.idapunte = s.idapunte;
        v_n := v_n + 1;
    END LOOP;
    RETURN v_n;
END
$$;

-- standin.consolidacion_borrar_apuntes: removes the lines a group year took from a company's year
-- (p_solo_eliminacion: only its eliminating lines), with their cost-centre splits.
CREATE OR REPLACE FUNCTION standin.consolidacion_borrar_apuntes(p_destino varchar, p_idbbdd uuid, p_origen varchar,
                                                                p_solo_eliminacion boolean)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    DELETE FROM tbdiariocontablecentro c
     USING tbdiariocontable d
     WHERE c.idapunte = d.idapunte AND d.idejercicio = p_destino AND d.idbbddconsolidacion = p_idbbdd
       AND d.idejercicioconsolidacion = p_origen AND (NOT p_solo_eliminacion OR coalesce(d.eliminacion, false));
    DELETE FROM tbdiariocontable d
     WHERE d.idejercicio = p_destino AND d.idbbddconsolidacion = p_idbbdd
       AND d.idejercicioconsolidacion = p_origen AND (NOT p_solo_eliminacion OR coalesce(d.eliminacion, false));
END
$$;

-- sp_ProcesoConsolidacionDiario: the group year's journal takes again the lines of each company year
-- the filter chooses (a filter on the master: IDEjercicio, IDEmpresaConsolidacion,
-- IDEjercicioConsolidacion) at the company's percentage; the group year's own elimination year, in
-- the current database (p_dborigen, p_dbactual, p_dbactualdesc), is a source at 100% beside the
-- master's rows. The master rows consolidated keep the date.
CREATE OR REPLACE FUNCTION sp_procesoconsolidaciondiario(p_idejercicio varchar, p_dborigen uuid, p_dbactual varchar,
                                                         p_dbactualdesc varchar, p_filtro varchar)
RETURNS void
LANGUAGE plpgsql AS $$
DECLARE
    r record;
BEGIN
    FOR r IN EXECUTE
        'SELECT * FROM (SELECT m.idejercicio, m.idempresaconsolidacion, m.idejercicioconsolidacion, m.porcentaje,
                               m.databasenameconsolidacion, m.descempresaconsolidacion, true AS maestro
                          FROM tbmaestroconsolidacion m
                        UNION ALL
                        SELECT e.idejercicio, $1, e.idejercicioeliminacion, 100, $2, $3, false
                          FROM tbmaestroejercicio e
                         WHERE e.idejercicio = $4 AND e.idejercicioeliminacion IS NOT NULL
                           AND NOT EXISTS (SELECT 1 FROM tbmaestroconsolidacion m
                                            WHERE m.idejercicio = e.idejercicio AND m.idempresaconsolidacion = $1
                                              AND m.idejercicioconsolidacion = e.idejercicioeliminacion)) fuentes
          WHERE ' || standin.consolidacion_filtro(p_filtro)
        USING p_dborigen, p_dbactual, p_dbactualdesc, p_idejercicio
    LOOP
        IF NOT standin.consolidacion_es_local(r.idempresaconsolidacion, r.databasenameconsolidacion, p_dborigen) THEN
            RAISE EXCEPTION 'La base de datos % (%) no está accesible desde %.', r.databasenameconsolidacion,
                r.descempresaconsolidacion, p_dbactual;
        END IF;
        PERFORM standin.consolidacion_borrar_apuntes(p_idejercicio, r.idempresaconsolidacion, r.idejercicioconsolidacion, false);
        PERFORM standin.consolidacion_copiar_apuntes(p_idejercicio, r.idempresaconsolidacion, r.idejercicioconsolidacion,
                                                     r.porcentaje, false);
        IF r.maestro THEN
            UPDATE tbmaestroconsolidacion SET fechaultimaconsolidacion = now()
             WHERE idejercicio = r.idejercicio AND idempresaconsolidacion = r.idempresaconsolidacion
               AND idejercicioconsolidacion = r.idejercicioconsolidacion;
        END IF;
    END LOOP;
END
$$;

-- sp_ProcesoEliminacionDiario: the elimination year's journal takes again, for each company year the
-- filter chooses on the master, the reverse of its lines on the accounts the elimination year's
-- chart flags Eliminacion (intercompany balances), at the company's percentage, flagged Eliminacion;
-- its other lines (entered by hand) stay.
CREATE OR REPLACE FUNCTION sp_procesoeliminaciondiario(p_idejercicioeliminacion varchar, p_dbactual varchar, p_filtro varchar)
RETURNS void
LANGUAGE plpgsql AS $$
DECLARE
    r record;
BEGIN
    FOR r IN EXECUTE
        'SELECT m.idejercicio, m.idempresaconsolidacion, m.idejercicioconsolidacion, m.porcentaje,
                m.databasenameconsolidacion, m.descempresaconsolidacion
           FROM tbmaestroconsolidacion m WHERE ' || standin.consolidacion_filtro(p_filtro)
    LOOP
        IF NOT standin.consolidacion_es_local(r.idempresaconsolidacion, r.databasenameconsolidacion, NULL) THEN
            RAISE EXCEPTION 'La base de datos % (%) no está accesible desde %.', r.databasenameconsolidacion,
                r.descempresaconsolidacion, p_dbactual;
        END IF;
        PERFORM standin.consolidacion_borrar_apuntes(p_idejercicioeliminacion, r.idempresaconsolidacion, r.idejercicioconsolidacion, true);
        PERFORM standin.consolidacion_copiar_apuntes(p_idejercicioeliminacion, r.idempresaconsolidacion, r.idejercicioconsolidacion,
                                                     r.porcentaje, true);
    END LOOP;
END
$$;
