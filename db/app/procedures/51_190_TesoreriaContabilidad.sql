-- sp_RecuperarSaldoFechaDesglose (DiarioContable.RecuperarSaldoFechaDesglose): a customer's
-- collections pending at a date (invoiced by then, not collected on it), narrowed by its account
-- and holder when given and by the special flag (-1: either; 0 no, 1 yes), in due-date order.
-- 51_: after 50_073 and the 51_ schema files that add the columns it reads.
CREATE OR REPLACE FUNCTION sp_recuperarsaldofechadesglose(p_strcliente varchar, p_strccontable varchar, p_strtitulo varchar,
                                                          p_fecha timestamp, p_especial integer)
RETURNS TABLE ("IDCobro" integer, "IDClienteProveedor" varchar, "CCClienteProveedor" varchar, "Titulo" varchar,
               "IDFactura" integer, "NFactura" varchar, "SuFactura" varchar, "FechaVencimiento" timestamp, "Fecha" timestamp,
               "FechaContabilizacionFactura" timestamp, "ImpVencimientoA" double precision, "Especial" boolean, "IDPago" integer)
LANGUAGE sql STABLE AS $$
    SELECT c.idcobro, c.idcliente, c.ccontable, c.titulo, c.idfactura, c.nfactura, NULL::varchar, c.fechavencimiento,
           c.fechacobro, c.fechafactura, c.impvencimientoa, c.especial, NULL::integer
      FROM tbcobro c
     WHERE (coalesce(p_strcliente, '') = '' OR c.idcliente = p_strcliente)
       AND (coalesce(p_strccontable, '') = '' OR c.ccontable = p_strccontable)
       AND (coalesce(p_strtitulo, '') = '' OR c.titulo LIKE '%' || p_strtitulo || '%')
       AND c.fechafactura <= p_fecha
       AND (c.fechacobro IS NULL OR c.fechacobro > p_fecha)
       AND (coalesce(p_especial, -1) = -1 OR coalesce(c.especial, false) = (p_especial = 1))
     ORDER BY c.fechavencimiento, c.idcobro
$$;
