-- 072 Ficheros: the data of the reports that 034's declarations screen (MNTOFICHDECLA, "Ver Informe")
-- prints for a 347 of Gipuzkoa (347G) and a 349 model (FicherosModeloDetalle.ImprimirInformesFicheros),
-- called with the declaration's year, number and period, or with its dates and year
-- (ObtenerDatosInforme, by the model's PeriodoDeclaracion).

-- 347 of Gipuzkoa: the same parties and buildings as the 347 (sp_347datos, sp_347datosinmuebles).
CREATE OR REPLACE FUNCTION sp_347datosgipuzkoa(p_año integer, p_ndeclaracion integer, p_periodo varchar)
RETURNS TABLE ("ID" bigint, "ClaveOperacion" varchar, "NifDeclarado" varchar, "RazonSocial" varchar,
               "ImpOperaciones" double precision, "ImpInmuebles" double precision, "ImpOperacionesT1" double precision,
               "ImpOperacionesT2" double precision, "ImpOperacionesT3" double precision, "ImpOperacionesT4" double precision)
LANGUAGE sql STABLE AS $$
    SELECT * FROM sp_347datos(p_año, p_ndeclaracion, p_periodo)
$$;

CREATE OR REPLACE FUNCTION sp_347datosinmueblesgipuzkoa(p_año integer, p_ndeclaracion integer, p_periodo varchar)
RETURNS TABLE ("NifDeclarado" varchar, "ImpInmuebles" double precision)
LANGUAGE sql STABLE AS $$
    SELECT * FROM sp_347datosinmuebles(p_año, p_ndeclaracion, p_periodo)
$$;

-- 349: the intra-community operators of the declaration (vNegDeclaracion349's invoices of that year
-- and number, or dated between the two dates), each with its key (E deliveries, A acquisitions),
-- country, NIF and name, and the total of its tax bases. An invoice that rectifies one of another
-- declaration is not in it: it goes to the rectifications.
CREATE OR REPLACE FUNCTION sp_349operadoresintra(p_año integer, p_ndeclaracion integer, p_periodo varchar)
RETURNS TABLE ("Clave" varchar, "CodigoISO" varchar, "NIF" varchar, "RazonSocial" varchar, "BaseImponible" double precision)
LANGUAGE sql STABLE AS $$
    SELECT d.clave, d.codigoiso, d.nif, d.razonsocial, sum(d.importe)::double precision
      FROM vnegdeclaracion349 d
      LEFT JOIN tbfacturaventacabecera fv ON d.clave = 'E' AND fv.idfactura = d.idfactura
      LEFT JOIN tbfacturacompracabecera fc ON d.clave = 'A' AND fc.idfactura = d.idfactura
      LEFT JOIN vnegdeclaracion349 o ON o.clave = d.clave AND o.idfactura = coalesce(fv.idfacturarectificada, fc.idfacturarectificada)
     WHERE d.año = p_año AND d.ndeclaracioniva = p_ndeclaracion
       AND (o.idfactura IS NULL OR (o.año = d.año AND o.ndeclaracioniva = d.ndeclaracioniva))
     GROUP BY d.clave, d.codigoiso, d.nif, d.razonsocial
     ORDER BY d.clave, d.nif
$$;

CREATE OR REPLACE FUNCTION sp_349operadoresintra(p_desde timestamp, p_hasta timestamp, p_año integer)
RETURNS TABLE ("Clave" varchar, "CodigoISO" varchar, "NIF" varchar, "RazonSocial" varchar, "BaseImponible" double precision)
LANGUAGE sql STABLE AS $$
    SELECT d.clave, d.codigoiso, d.nif, d.razonsocial, sum(d.importe)::double precision
      FROM vnegdeclaracion349 d
      LEFT JOIN tbfacturaventacabecera fv ON d.clave = 'E' AND fv.idfactura = d.idfactura
      LEFT JOIN tbfacturacompracabecera fc ON d.clave = 'A' AND fc.idfactura = d.idfactura
      LEFT JOIN tbfacturaventacabecera ov ON d.clave = 'E' AND ov.idfactura = fv.idfacturarectificada
      LEFT JOIN tbfacturacompracabecera oc ON d.clave = 'A' AND oc.idfactura = fc.idfacturarectificada
     WHERE coalesce(fv.fechafactura, fc.fechafactura) BETWEEN p_desde AND p_hasta
       AND (coalesce(ov.fechafactura, oc.fechafactura) IS NULL OR coalesce(ov.fechafactura, oc.fechafactura) BETWEEN p_desde AND p_hasta)
     GROUP BY d.clave, d.codigoiso, d.nif, d.razonsocial
     ORDER BY d.clave, d.nif
$$;

-- The rectifications: for each operator and earlier declaration (year and number) whose invoices
-- the declaration's invoices rectify, the total it declared there (BaseImponibleDeclarada) and that
-- total with the rectifications added (BaseImponibleRectificada).
CREATE OR REPLACE FUNCTION sp_349operadoresintrarectificaciones(p_año integer, p_ndeclaracion integer, p_periodo varchar)
RETURNS TABLE ("Clave" varchar, "CodigoISO" varchar, "NIF" varchar, "RazonSocial" varchar, "EjercicioRectificado" integer,
               "PeriodoRectificado" integer, "BaseImponibleRectificada" double precision, "BaseImponibleDeclarada" double precision)
LANGUAGE sql STABLE AS $$
    WITH r AS (
        SELECT d.clave, d.codigoiso, d.nif, d.razonsocial, o.año, o.ndeclaracioniva, sum(d.importe) AS importe
          FROM vnegdeclaracion349 d
          LEFT JOIN tbfacturaventacabecera fv ON d.clave = 'E' AND fv.idfactura = d.idfactura
          LEFT JOIN tbfacturacompracabecera fc ON d.clave = 'A' AND fc.idfactura = d.idfactura
          JOIN vnegdeclaracion349 o ON o.clave = d.clave AND o.idfactura = coalesce(fv.idfacturarectificada, fc.idfacturarectificada)
         WHERE d.año = p_año AND d.ndeclaracioniva = p_ndeclaracion
           AND (o.año IS DISTINCT FROM d.año OR o.ndeclaracioniva IS DISTINCT FROM d.ndeclaracioniva)
         GROUP BY d.clave, d.codigoiso, d.nif, d.razonsocial, o.año, o.ndeclaracioniva
    )
    SELECT r.clave, r.codigoiso, r.nif, r.razonsocial, r.año, r.ndeclaracioniva,
           (t.declarada + r.importe)::double precision, t.declarada::double precision
      FROM r
      CROSS JOIN LATERAL (SELECT coalesce(sum(x.importe), 0) AS declarada FROM vnegdeclaracion349 x
                           WHERE x.clave = r.clave AND x.nif = r.nif AND x.año = r.año AND x.ndeclaracioniva = r.ndeclaracioniva) t
     ORDER BY r.clave, r.nif, r.año, r.ndeclaracioniva
$$;

CREATE OR REPLACE FUNCTION sp_349operadoresintrarectificaciones(p_desde timestamp, p_hasta timestamp, p_año integer)
RETURNS TABLE ("Clave" varchar, "CodigoISO" varchar, "NIF" varchar, "RazonSocial" varchar, "EjercicioRectificado" integer,
               "PeriodoRectificado" integer, "BaseImponibleRectificada" double precision, "BaseImponibleDeclarada" double precision)
LANGUAGE sql STABLE AS $$
    WITH r AS (
        SELECT d.clave, d.codigoiso, d.nif, d.razonsocial, o.año, o.ndeclaracioniva, sum(d.importe) AS importe
          FROM vnegdeclaracion349 d
          LEFT JOIN tbfacturaventacabecera fv ON d.clave = 'E' AND fv.idfactura = d.idfactura
          LEFT JOIN tbfacturacompracabecera fc ON d.clave = 'A' AND fc.idfactura = d.idfactura
          JOIN vnegdeclaracion349 o ON o.clave = d.clave AND o.idfactura = coalesce(fv.idfacturarectificada, fc.idfacturarectificada)
          LEFT JOIN tbfacturaventacabecera ov ON d.clave = 'E' AND ov.idfactura = o.idfactura
          LEFT JOIN tbfacturacompracabecera oc ON d.clave = 'A' AND oc.idfactura = o.idfactura
         WHERE coalesce(fv.fechafactura, fc.fechafactura) BETWEEN p_desde AND p_hasta
           AND coalesce(ov.fechafactura, oc.fechafactura) NOT BETWEEN p_desde AND p_hasta
         GROUP BY d.clave, d.codigoiso, d.nif, d.razonsocial, o.año, o.ndeclaracioniva
    )
    SELECT r.clave, r.codigoiso, r.nif, r.razonsocial, r.año, r.ndeclaracioniva,
           (t.declarada + r.importe)::double precision, t.declarada::double precision
      FROM r
      CROSS JOIN LATERAL (SELECT coalesce(sum(x.importe), 0) AS declarada FROM vnegdeclaracion349 x
                           WHERE x.clave = r.clave AND x.nif = r.nif AND x.año = r.año AND x.ndeclaracioniva = r.ndeclaracioniva) t
     ORDER BY r.clave, r.nif, r.año, r.ndeclaracioniva
$$;
