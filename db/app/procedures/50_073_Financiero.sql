-- Procedures of 073 Financiero (accounting) the business code calls by name. Loaded after the names
-- are folded to lower case, so the bodies name tables and columns in lower case.

-- A filter composed by the engine (SqlFilterComposer: [Field] op value) as a PostgreSQL condition:
-- the brackets around names are dropped, so the names fold to the lower case of the tables.
CREATE OR REPLACE FUNCTION fin_filtro_where(p_where varchar)
RETURNS text
LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE WHEN coalesce(btrim(p_where), '') = '' THEN 'true'
                ELSE regexp_replace(p_where, '\[([^\]]*)\]', '\1', 'g') END
$$;

-- sp_MEPredeterminado (EjercicioContable.Predeterminado): the default year of book A (AIva) whose
-- dates hold the date, in the output column strEjercicio; no row when none. A year that is not a
-- tax year goes first, then the latest starting one.
CREATE OR REPLACE FUNCTION sp_mepredeterminado(p_dtfecha timestamp)
RETURNS TABLE ("strEjercicio" varchar)
LANGUAGE sql STABLE AS $$
    SELECT e.idejercicio
      FROM tbmaestroejercicio e
     WHERE coalesce(e.predeterminado, false) AND coalesce(e.aiva, false)
       AND e.fechadesde <= p_dtfecha AND e.fechahasta >= date_trunc('day', p_dtfecha)
     ORDER BY coalesce(e.ejerciciotributario, false), e.fechadesde DESC
     LIMIT 1
$$;

-- sp_MEPredeterminadoB (EjercicioContable.PredeterminadoB): the same for book B (AIva false).
CREATE OR REPLACE FUNCTION sp_mepredeterminadob(p_dtfecha timestamp)
RETURNS TABLE ("strEjercicio" varchar)
LANGUAGE sql STABLE AS $$
    SELECT e.idejercicio
      FROM tbmaestroejercicio e
     WHERE coalesce(e.predeterminado, false) AND NOT coalesce(e.aiva, false)
       AND e.fechadesde <= p_dtfecha AND e.fechahasta >= date_trunc('day', p_dtfecha)
     ORDER BY coalesce(e.ejerciciotributario, false), e.fechadesde DESC
     LIMIT 1
$$;

-- sp_ActualizarMayoresEjercicioContable (EjercicioContable.ActualizarMayores): when ledger level
-- p_nivel is switched on for a year, every account of the year longer than p_nivel digits gets
-- its ledger of its first p_nivel digits, if the chart lacks it, named after the first account
-- under it (as PlanContable.InsertarMayores does for new accounts). The caller reads the result as
-- a table (AdminData.Execute): the ledgers made.
CREATE OR REPLACE FUNCTION sp_actualizarmayoresejerciciocontable(p_idejercicio varchar, p_nivel integer)
RETURNS TABLE ("IDCContable" varchar)
LANGUAGE sql AS $$
    INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, fechacreacionaudi)
    SELECT DISTINCT ON (left(p.idccontable, p_nivel)) p.idejercicio, left(p.idccontable, p_nivel), p.descccontable, localtimestamp
      FROM tbplancontable p
     WHERE p.idejercicio = p_idejercicio AND length(p.idccontable) > p_nivel
       AND NOT EXISTS (SELECT 1 FROM tbplancontable m
                        WHERE m.idejercicio = p.idejercicio AND m.idccontable = left(p.idccontable, p_nivel))
     ORDER BY left(p.idccontable, p_nivel), p.idccontable
    RETURNING idccontable
$$;

-- sp_PCDeleteWhere (PlanContable.DeleteWhere): deletes the accounts of a year that the filter
-- (empty: all) selects.
CREATE OR REPLACE FUNCTION sp_pcdeletewhere(p_idejercicio varchar, p_where varchar)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    EXECUTE 'DELETE FROM tbplancontable WHERE idejercicio = $1 AND (' || fin_filtro_where(p_where) || ')'
        USING p_idejercicio;
END
$$;

-- sp_DCDeleteWhere (DiarioContable.DeleteWhereFilter): deletes the journal lines of a year that
-- the filter (empty: all) selects, with their cost-centre lines.
CREATE OR REPLACE FUNCTION sp_dcdeletewhere(p_idejercicio varchar, p_where varchar)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    EXECUTE 'DELETE FROM tbdiariocontablecentro WHERE idapunte IN (SELECT idapunte FROM tbdiariocontable'
         || ' WHERE idejercicio = $1 AND (' || fin_filtro_where(p_where) || '))'
        USING p_idejercicio;
    EXECUTE 'DELETE FROM tbdiariocontable WHERE idejercicio = $1 AND (' || fin_filtro_where(p_where) || ')'
        USING p_idejercicio;
END
$$;

-- sp_ObtenerSaldoCuenta (DiarioContable.CuentaSaldo): the balance of the journal lines of a year
-- that the filter selects, signed (debit minus credit), in currencies A and B, with its debit and
-- credit sums; one row, zero when no line matches.
CREATE OR REPLACE FUNCTION sp_obtenersaldocuenta(p_idejercicio varchar, p_where varchar)
RETURNS TABLE ("SaldoA" double precision, "SaldoB" double precision, "ImpDebeA" double precision,
               "ImpHaberA" double precision, "ImpDebeB" double precision, "ImpHaberB" double precision)
LANGUAGE plpgsql STABLE AS $$
BEGIN
    RETURN QUERY EXECUTE
        'SELECT coalesce(sum(impapuntea), 0)::double precision, coalesce(sum(impapunteb), 0)::double precision,'
     || ' coalesce(sum(impdebea), 0)::double precision, coalesce(sum(imphabera), 0)::double precision,'
     || ' coalesce(sum(impdebeb), 0)::double precision, coalesce(sum(imphaberb), 0)::double precision'
     || ' FROM tbdiariocontable WHERE idejercicio = $1 AND (' || fin_filtro_where(p_where) || ')'
        USING p_idejercicio;
END
$$;

-- sp_CopiaEjercicioContable (EjercicioContable.GenerarCopiaEjercicioContable): a new year as a copy
-- of another under a new id and description, with its entry counter at 1, open and not default.
CREATE OR REPLACE FUNCTION sp_copiaejerciciocontable(p_origen varchar, p_destino varchar, p_descripcion varchar)
RETURNS void
LANGUAGE plpgsql AS $$
DECLARE
    v_row tbmaestroejercicio%ROWTYPE;
BEGIN
    SELECT * INTO v_row FROM tbmaestroejercicio WHERE idejercicio = p_origen;
    IF NOT FOUND THEN
        RAISE EXCEPTION 'El Ejercicio % no existe.', p_origen;
    END IF;
    v_row.idejercicio := p_destino;
    v_row.descejercicio := coalesce(p_descripcion, v_row.descejercicio);
    v_row.nasiento := 1;
    v_row.ultimomescerrado := 0;
    v_row.ejerciciocerrado := false;
    v_row.predeterminado := false;
    v_row.fechacreacionaudi := localtimestamp;
    INSERT INTO tbmaestroejercicio SELECT (v_row).*;
    INSERT INTO tbmaestrocierre (idejercicio, idmescierre, descmescierre, fechadesde, fechahasta, secuencia, fechacreacionaudi)
    SELECT p_destino, idmescierre, descmescierre, fechadesde, fechahasta, secuencia, localtimestamp
      FROM tbmaestrocierre WHERE idejercicio = p_origen;
END
$$;

-- sp_CopiaPlanContable (PlanContable.GenerarCopiaPlanContable): the chart of one year copied into
-- another, without the accounts the destination already has.
CREATE OR REPLACE FUNCTION sp_copiaplancontable(p_origen varchar, p_destino varchar)
RETURNS void
LANGUAGE plpgsql AS $$
DECLARE
    v_cols text;
BEGIN
    SELECT string_agg(column_name, ', ' ORDER BY ordinal_position) INTO v_cols
      FROM information_schema.columns
     WHERE table_schema = current_schema() AND table_name = 'tbplancontable' AND column_name <> 'idejercicio';
    EXECUTE 'INSERT INTO tbplancontable (idejercicio, ' || v_cols || ') SELECT $2, ' || v_cols
         || ' FROM tbplancontable o WHERE o.idejercicio = $1 AND NOT EXISTS (SELECT 1 FROM tbplancontable d'
         || ' WHERE d.idejercicio = $2 AND d.idccontable = o.idccontable)'
        USING p_origen, p_destino;
    INSERT INTO tbplancontableanalitica (idejercicio, idccontable, idcentrocoste, porcentaje, fechacreacionaudi)
    SELECT p_destino, a.idccontable, a.idcentrocoste, a.porcentaje, localtimestamp
      FROM tbplancontableanalitica a
     WHERE a.idejercicio = p_origen
       AND NOT EXISTS (SELECT 1 FROM tbplancontableanalitica d
                        WHERE d.idejercicio = p_destino AND d.idccontable = a.idccontable AND d.idcentrocoste = a.idcentrocoste);
END
$$;

-- sp_CopiaDiarioContable (DiarioContable.GenerarCopiaDiarioContable): the journal of one year
-- copied into another, each line under a new autonumeric id, with its cost-centre lines.
CREATE OR REPLACE FUNCTION sp_copiadiariocontable(p_origen varchar, p_destino varchar)
RETURNS void
LANGUAGE plpgsql AS $$
DECLARE
    v_cols text;
BEGIN
    SELECT string_agg(column_name, ', ' ORDER BY ordinal_position) INTO v_cols
      FROM information_schema.columns
     WHERE table_schema = current_schema() AND table_name = 'tbdiariocontable'
       AND column_name NOT IN ('idapunte', 'idejercicio');
    CREATE TEMP TABLE fin_copia_apunte ON COMMIT DROP AS
        SELECT idapunte AS origen, xautonumericvalue() AS destino
          FROM tbdiariocontable WHERE idejercicio = p_origen;
    EXECUTE 'INSERT INTO tbdiariocontable (idapunte, idejercicio, ' || v_cols || ') SELECT c.destino, $2, ' || v_cols
         || ' FROM tbdiariocontable o JOIN fin_copia_apunte c ON c.origen = o.idapunte'
        USING p_origen, p_destino;
    INSERT INTO tbdiariocontablecentro (idapunte, idcentrocoste, idcentrogestion, porcentaje, importea, importeb, fechacreacionaudi)
    SELECT c.destino, a.idcentrocoste, a.idcentrogestion, a.porcentaje, a.importea, a.importeb, localtimestamp
      FROM tbdiariocontablecentro a JOIN fin_copia_apunte c ON c.origen = a.idapunte;
    DROP TABLE fin_copia_apunte;
END
$$;

-- sp_ActualizarSobreescribirPlanContable (PlanContable.ActualizarSobreescribirPlanContable): with
-- p_sobreescribir the destination chart is replaced by the origin's; with p_actualizar the
-- destination's accounts take the origin's description and flags and the accounts it lacks are
-- added.
CREATE OR REPLACE FUNCTION sp_actualizarsobreescribirplancontable(p_origen varchar, p_destino varchar,
                                                                  p_actualizar boolean, p_sobreescribir boolean)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    IF p_sobreescribir THEN
        DELETE FROM tbplancontableanalitica WHERE idejercicio = p_destino;
        DELETE FROM tbplancontable WHERE idejercicio = p_destino;
    ELSIF p_actualizar THEN
        UPDATE tbplancontable d
           SET descccontable = o.descccontable, grupo = o.grupo, eliminacion = o.eliminacion, nifempresa = o.nifempresa,
               auxiliar = o.auxiliar, analitica = o.analitica, idcontador = o.idcontador, iddivisa = o.iddivisa,
               idagrupacion = o.idagrupacion, fechamodificacionaudi = localtimestamp
          FROM tbplancontable o
         WHERE o.idejercicio = p_origen AND d.idejercicio = p_destino AND d.idccontable = o.idccontable;
    END IF;
    IF p_sobreescribir OR p_actualizar THEN
        PERFORM sp_copiaplancontable(p_origen, p_destino);
    END IF;
END
$$;

-- fNumAparicionesComunes (PlanContable.ExistenCuentasComunes): how many accounts two years share.
CREATE OR REPLACE FUNCTION fnumaparicionescomunes(p_ejercicio1 varchar, p_ejercicio2 varchar)
RETURNS integer
LANGUAGE sql STABLE AS $$
    SELECT count(*)::integer
      FROM tbplancontable a JOIN tbplancontable b ON b.idccontable = a.idccontable
     WHERE a.idejercicio = p_ejercicio1 AND b.idejercicio = p_ejercicio2
$$;

-- sp_ActualizarFacturasCierre (EjercicioContable.ActualizarCierre, with accounting): the posted
-- invoices (Estado <> 0) of the year (empty: every year) due for declaration up to the date and
-- not yet declared take the declaration number and year.
CREATE OR REPLACE FUNCTION sp_actualizarfacturascierre(p_dtmfechadecliva timestamp, p_stridejercicio varchar,
                                                       p_intnuevoanodecliva integer, p_intnuevondecliva integer)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    UPDATE tbfacturaventacabecera
       SET ndeclaracioniva = p_intnuevondecliva, "añodeclaracioniva" = p_intnuevoanodecliva, fechadeclaracioniva = p_dtmfechadecliva
     WHERE ndeclaracioniva IS NULL AND coalesce(estado, 0) <> 0
       AND coalesce(fechaparadeclaracion, fechafactura) <= p_dtmfechadecliva
       AND (coalesce(p_stridejercicio, '') = '' OR idejercicio = p_stridejercicio);
    UPDATE tbfacturacompracabecera
       SET ndeclaracioniva = p_intnuevondecliva, "añodeclaracioniva" = p_intnuevoanodecliva, fechadeclaracioniva = p_dtmfechadecliva
     WHERE ndeclaracioniva IS NULL AND coalesce(estado, 0) <> 0
       AND coalesce(fechaparadeclaracion, fechafactura) <= p_dtmfechadecliva
       AND (coalesce(p_stridejercicio, '') = '' OR idejercicio = p_stridejercicio);
END
$$;

-- sp_ActualizarFacturasCierreSinConta (the same without accounting): every invoice due for
-- declaration up to the date and not yet declared.
CREATE OR REPLACE FUNCTION sp_actualizarfacturascierresinconta(p_dtmfechadecliva timestamp,
                                                               p_intnuevoanodecliva integer, p_intnuevondecliva integer)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    UPDATE tbfacturaventacabecera
       SET ndeclaracioniva = p_intnuevondecliva, "añodeclaracioniva" = p_intnuevoanodecliva, fechadeclaracioniva = p_dtmfechadecliva
     WHERE ndeclaracioniva IS NULL AND coalesce(fechaparadeclaracion, fechafactura) <= p_dtmfechadecliva;
    UPDATE tbfacturacompracabecera
       SET ndeclaracioniva = p_intnuevondecliva, "añodeclaracioniva" = p_intnuevoanodecliva, fechadeclaracioniva = p_dtmfechadecliva
     WHERE ndeclaracioniva IS NULL AND coalesce(fechaparadeclaracion, fechafactura) <= p_dtmfechadecliva;
END
$$;
