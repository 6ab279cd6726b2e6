-- 078 Obra: a project budget deleted (MGEPRE's delete; ObraPresupCabecera.BorrarPresupuesto, which
-- leaves the deleting to this procedure): its lines of every kind, its measurements, characteristics
-- and contacts, its jobs, and the budget itself.
CREATE OR REPLACE FUNCTION spborrarpresupuesto(p_idpresup integer)
RETURNS void
LANGUAGE sql AS $$
    DELETE FROM tbobrapresupmaterial WHERE idpresup = p_idpresup;
    DELETE FROM tbobrapresupmod WHERE idpresup = p_idpresup;
    DELETE FROM tbobrapresupcentro WHERE idpresup = p_idpresup;
    DELETE FROM tbobrapresupgasto WHERE idpresup = p_idpresup;
    DELETE FROM tbobrapresupvarios WHERE idpresup = p_idpresup;
    DELETE FROM tbobrapresupmedicion WHERE idpresup = p_idpresup;
    DELETE FROM tbobrapresupcaracteristica WHERE idpresup = p_idpresup;
    DELETE FROM tbobrapresupcontactos WHERE idpresup = p_idpresup;
    DELETE FROM tbobratrabajopresup WHERE idpresup = p_idpresup;
    DELETE FROM tbobrapresupcabecera WHERE idpresup = p_idpresup;
$$;
