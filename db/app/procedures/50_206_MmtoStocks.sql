-- 206 MmtoStocks: the functions the stock valuation's SQL calls (077
-- ActualizacionPrecio.CalculoStockAValorar, prefixed with the schema that Comunes.GetEsquemaBD reads).

-- SQL Server's SCHEMA_NAME(): the default schema of the connection.
CREATE OR REPLACE FUNCTION schema_name()
RETURNS varchar LANGUAGE sql STABLE AS $$
    SELECT CAST(current_schema() AS varchar);
$$;

-- The stock movement that values an article in a warehouse at a date (yyyyMMdd): its last movement
-- up to the end of that day; 0 when it has none.
CREATE OR REPLACE FUNCTION fmovimientoavalorar(p_fecha varchar, p_idarticulo varchar, p_idalmacen varchar)
RETURNS integer LANGUAGE sql STABLE AS $$
    SELECT coalesce((SELECT m.idlineamovimiento FROM tbhistoricomovimiento m
                      WHERE m.idarticulo = p_idarticulo AND m.idalmacen = p_idalmacen
                        AND m.fechadocumento < to_date(p_fecha, 'YYYYMMDD') + 1
                      ORDER BY m.fechadocumento DESC, m.idlineamovimiento DESC LIMIT 1), 0);
$$;

-- The factor that turns a quantity of an article in unit A into unit B: 1 for the same unit, the
-- article's factor between the two (tbArticuloUnidadAB, either way round), else p_defecto.
CREATE OR REPLACE FUNCTION ffactorarticuloab(p_idarticulo varchar, p_idudmedidaa varchar, p_idudmedidab varchar, p_defecto double precision)
RETURNS double precision LANGUAGE sql STABLE AS $$
    SELECT CASE WHEN p_idudmedidaa = p_idudmedidab THEN 1
                ELSE coalesce((SELECT u.factor FROM tbarticulounidadab u
                                WHERE u.idarticulo = p_idarticulo AND u.idudmedidaa = p_idudmedidaa AND u.idudmedidab = p_idudmedidab),
                              (SELECT 1 / nullif(u.factor, 0) FROM tbarticulounidadab u
                                WHERE u.idarticulo = p_idarticulo AND u.idudmedidaa = p_idudmedidab AND u.idudmedidab = p_idudmedidaa),
                              p_defecto) END;
$$;
