-- 034 GeneracionFicheros: the parties a 347 declaration of a year declares (072 ImprimirInforme347,
-- which MNTOGENCARTAS347's letters read): the yearly totals of vNegDeclaracion347 (key B
-- customers, A suppliers), and its buildings (none kept here).
CREATE OR REPLACE FUNCTION sp_347datos(p_año integer, p_ndeclaracion integer, p_periodo varchar)
RETURNS TABLE ("ID" bigint, "ClaveOperacion" varchar, "NifDeclarado" varchar, "RazonSocial" varchar,
               "ImpOperaciones" double precision, "ImpInmuebles" double precision, "ImpOperacionesT1" double precision,
               "ImpOperacionesT2" double precision, "ImpOperacionesT3" double precision, "ImpOperacionesT4" double precision)
LANGUAGE sql STABLE AS $$
    SELECT row_number() OVER (), v.clave, v.nif, v.razonsocial, v.importe::double precision, 0, NULL::double precision,
           NULL::double precision, NULL::double precision, NULL::double precision
      FROM vnegdeclaracion347 v
     WHERE v.año = p_año
$$;

CREATE OR REPLACE FUNCTION sp_347datosinmuebles(p_año integer, p_ndeclaracion integer, p_periodo varchar)
RETURNS TABLE ("NifDeclarado" varchar, "ImpInmuebles" double precision)
LANGUAGE sql STABLE AS $$
    SELECT NULL::varchar, NULL::double precision WHERE false
$$;
