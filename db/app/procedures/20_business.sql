-- Procedures of the business foundation (part 174 General). Loaded after the names are folded to
-- lower case, so the bodies name tables and columns in lower case.

-- sp_DivisaCambio (Moneda, MonedaEntityInfo): the rates of a currency in force on a date, that is
-- the latest dated rate on or before it; no row when there is none.
CREATE OR REPLACE FUNCTION sp_divisacambio(p_idmoneda varchar, p_fecha timestamp)
RETURNS TABLE (idmoneda varchar, fecha timestamp, cambioa double precision, cambiob double precision)
LANGUAGE sql STABLE AS $$
    SELECT c.idmoneda, c.fecha, c.cambioa, c.cambiob
    FROM tbhistoricomoneda c
    WHERE c.idmoneda = p_idmoneda AND c.fecha <= p_fecha
    ORDER BY c.fecha DESC
    LIMIT 1
$$;
