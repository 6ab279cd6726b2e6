-- Procedures of 201 Consolidacion the business code calls by name (lower-case bodies).

-- sp_ActualizarAutonumeric: moves the shared counter on to the value given (the IDs a bulk load
-- took), never back.
CREATE OR REPLACE FUNCTION sp_actualizarautonumeric(p_valor integer)
RETURNS void
LANGUAGE sql AS $$
    SELECT setval('xautonumerico_seq', greatest(p_valor, (SELECT last_value FROM xautonumerico_seq)::integer))
$$;

-- sp_GenerarDiarioDestino: writes the staging lines into the consolidated year's journal, under
-- their group account and in the consolidation currency, with the staging line's IDApunte. Lines
-- on a group account flagged Eliminacion (intercompany balances) are eliminated: they don't reach
-- the consolidated journal.
CREATE OR REPLACE FUNCTION sp_generardiariodestino(p_idejercicio varchar)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, idtipoapunte, idccontable,
                                  descapunte, dh, impdebea, imphabera, impapuntea, mes, mescierre,
                                  ndocumento, fechaintroduccion)
    SELECT m.idapunte, p_idejercicio, coalesce(m.nasiento, 0), m.fechaapunte, coalesce(m.idtipoapunte, 0),
           coalesce(m.idpgc, m.idccontable), m.descapunte,
           CASE WHEN coalesce(m.impdebea, 0) <> 0 THEN 'D' ELSE 'H' END,
           coalesce(m.impdebea, 0), coalesce(m.imphabera, 0), coalesce(m.impdebea, 0) - coalesce(m.imphabera, 0),
           m.mes, m.mes, m.documento, now()
      FROM tbconsolidadcmaniobra m
      LEFT JOIN tbconsolidapgc g ON g.idpgc = coalesce(m.idpgc, m.idccontable)
     WHERE NOT coalesce(g.eliminacion, false)
$$;

-- sp_GenerarDiarioOrigen: writes the staging lines of a spreadsheet import into the company's own
-- year, under its local accounts and amounts (new IDs from the shared counter).
CREATE OR REPLACE FUNCTION sp_generardiarioorigen(p_idejercicio varchar)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, idtipoapunte, idccontable,
                                  descapunte, dh, impdebea, imphabera, impapuntea, mes, mescierre,
                                  ndocumento, fechaintroduccion)
    SELECT nextval('xautonumerico_seq')::integer, p_idejercicio, coalesce(m.nasiento, 0), m.fechaapunte,
           coalesce(m.idtipoapunte, 0), m.idccontable, m.descapunte,
           CASE WHEN coalesce(m.impdebepais, 0) <> 0 THEN 'D' ELSE 'H' END,
           coalesce(m.impdebepais, 0), coalesce(m.imphaberpais, 0), coalesce(m.impdebepais, 0) - coalesce(m.imphaberpais, 0),
           m.mes, m.mes, m.documento, now()
      FROM tbconsolidadcmaniobra m
     WHERE m.idejercicio = p_idejercicio
$$;

-- sp_ActualizaCambioDiario: a new exchange rate for the consolidated year: the journal lines of
-- the closed months PeriodoD..PeriodoH are converted again (from the rate applied so far to the
-- new one) and the year's consolidation row keeps the new rate and its date.
CREATE OR REPLACE FUNCTION sp_actualizacambiodiario(p_idejercicio varchar, p_periodod integer, p_periodoh integer,
                                                    p_cambio double precision, p_fecha timestamp, p_anio integer)
RETURNS void
LANGUAGE plpgsql AS $$
DECLARE
    v_anterior double precision;
BEGIN
    SELECT coalesce(nullif(cambioaplicado, 0), 1) INTO v_anterior FROM tbconsolidaejercicio WHERE año = p_anio;
    v_anterior := coalesce(v_anterior, 1);
    UPDATE tbdiariocontable
       SET impdebea = round((impdebea * p_cambio / v_anterior)::numeric, 2),
           imphabera = round((imphabera * p_cambio / v_anterior)::numeric, 2),
           impapuntea = round((impdebea * p_cambio / v_anterior)::numeric, 2) - round((imphabera * p_cambio / v_anterior)::numeric, 2)
     WHERE idejercicio = p_idejercicio AND mescierre BETWEEN p_periodod AND p_periodoh;
    UPDATE tbconsolidaejercicio
       SET cambioaplicado = p_cambio, fechacambio = coalesce(p_fecha, fechacambio)
     WHERE año = p_anio;
END
$$;
