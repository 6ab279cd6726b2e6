-- 073 Financiero: the functions the currency regularisation's SQL calls (DiarioContable.GetCambioDivisa,
-- GetSqlRegularizacionDivisas; CIREGDIV), prefixed with the schema that Comunes.GetEsquemaBD reads.

-- A currency's rate to currency A at a date (yyyyMMdd): its last historic rate up to that day, else
-- the currency's own.
CREATE OR REPLACE FUNCTION fdivisacambio(p_iddivisa varchar, p_fecha varchar)
RETURNS numeric LANGUAGE sql STABLE AS $$
    SELECT coalesce((SELECT h.cambioa FROM tbhistoricomoneda h
                      WHERE h.idmoneda = p_iddivisa AND h.fecha < to_date(p_fecha, 'YYYYMMDD') + 1
                      ORDER BY h.fecha DESC LIMIT 1),
                    (SELECT m.cambioa FROM tbmaestromoneda m WHERE m.idmoneda = p_iddivisa));
$$;

-- Whether an account's regularisation is reversed at the start of the next period (DobleAsiento of
-- the account in the chart).
CREATE OR REPLACE FUNCTION fccontabledobleasiento(p_idccontable varchar)
RETURNS boolean LANGUAGE sql STABLE AS $$
    SELECT coalesce(bool_or(p.dobleasiento), false) FROM tbplancontable p WHERE p.idccontable = p_idccontable;
$$;
