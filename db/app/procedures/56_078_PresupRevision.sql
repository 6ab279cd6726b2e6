-- Procedures of 078 ObraPresupCabecera's new revision of a budget (MGEPRE "Nueva Revisión
-- Presupuesto": RevisionTrabajoPresup, ActualizaTrabajoPresup): every work of the budget and its
-- lines are copied to the new budget, each with the new id the caller took. A copy keeps every
-- column of its origin (also those later files add) but its ids, and is new for the audit columns.

-- sp_CopiaTrabajoPresup: the work p_idtrabajopresup as p_idtrabajonuevo of the budget p_idpresup.
-- Its parent is the copy already made of its parent (the new budget's work of the parent's code);
-- the copies already made of its children take it as theirs, whatever the order works come in.
CREATE OR REPLACE FUNCTION sp_copiatrabajopresup(p_idpresup integer, p_idtrabajopresup integer, p_idtrabajonuevo integer)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    INSERT INTO tbobratrabajopresup
    SELECT (jsonb_populate_record(t, jsonb_build_object(
                'idtrabajopresup', p_idtrabajonuevo, 'idpresup', p_idpresup, 'idtrabajo', NULL,
                'idtrabajopresuppadre', coalesce((SELECT n.idtrabajopresup FROM tbobratrabajopresup o
                                                    JOIN tbobratrabajopresup n ON n.idpresup = p_idpresup AND n.codtrabajo = o.codtrabajo
                                                   WHERE o.idtrabajopresup = t.idtrabajopresuppadre LIMIT 1), t.idtrabajopresuppadre),
                'fechacreacionaudi', localtimestamp, 'fechamodificacionaudi', NULL))).*
      FROM tbobratrabajopresup t WHERE t.idtrabajopresup = p_idtrabajopresup;

    UPDATE tbobratrabajopresup SET idtrabajopresuppadre = p_idtrabajonuevo
     WHERE idpresup = p_idpresup AND idtrabajopresuppadre = p_idtrabajopresup;
END $$;

-- sp_ActualizaTrabajoPresup: once every work is copied, the amounts of a work of the new budget are
-- taken again from its lines and its children, up to its root (as sprecalcularpresupuestotrabajo),
-- rounded to the decimals of currency A (parameter MONINTA).
CREATE OR REPLACE FUNCTION sp_actualizatrabajopresup(p_idtrabajopresup integer)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    PERFORM obra_recalcular_trabajopresup(p_idtrabajopresup,
        coalesce((SELECT m.ndecimalesimp FROM tbmaestromoneda m
                   WHERE m.idmoneda = (SELECT p.valor FROM tbparametro p WHERE p.idparametro = 'MONINTA')), 2), true);
END $$;

-- sp_CopiaPresup<Kind>: the budget line p_idlinea as p_idlineanueva of the work p_idtrabajo of the
-- budget p_idpresup.
CREATE OR REPLACE FUNCTION sp_copiapresupmaterial(p_idpresup integer, p_idlinea integer, p_idtrabajo integer, p_idlineanueva integer)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbobrapresupmaterial
    SELECT (jsonb_populate_record(l, jsonb_build_object('idlineamaterial', p_idlineanueva, 'idpresup', p_idpresup, 'idtrabajopresup', p_idtrabajo,
                                                        'fechacreacionaudi', localtimestamp, 'fechamodificacionaudi', NULL))).*
      FROM tbobrapresupmaterial l WHERE l.idlineamaterial = p_idlinea
$$;

CREATE OR REPLACE FUNCTION sp_copiapresupmod(p_idpresup integer, p_idlinea integer, p_idtrabajo integer, p_idlineanueva integer)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbobrapresupmod
    SELECT (jsonb_populate_record(l, jsonb_build_object('idlineamod', p_idlineanueva, 'idpresup', p_idpresup, 'idtrabajopresup', p_idtrabajo,
                                                        'fechacreacionaudi', localtimestamp, 'fechamodificacionaudi', NULL))).*
      FROM tbobrapresupmod l WHERE l.idlineamod = p_idlinea
$$;

CREATE OR REPLACE FUNCTION sp_copiapresupcentro(p_idpresup integer, p_idlinea integer, p_idtrabajo integer, p_idlineanueva integer)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbobrapresupcentro
    SELECT (jsonb_populate_record(l, jsonb_build_object('idlineacentro', p_idlineanueva, 'idpresup', p_idpresup, 'idtrabajopresup', p_idtrabajo,
                                                        'fechacreacionaudi', localtimestamp, 'fechamodificacionaudi', NULL))).*
      FROM tbobrapresupcentro l WHERE l.idlineacentro = p_idlinea
$$;

CREATE OR REPLACE FUNCTION sp_copiapresupgasto(p_idpresup integer, p_idlinea integer, p_idtrabajo integer, p_idlineanueva integer)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbobrapresupgasto
    SELECT (jsonb_populate_record(l, jsonb_build_object('idlineagasto', p_idlineanueva, 'idpresup', p_idpresup, 'idtrabajopresup', p_idtrabajo,
                                                        'fechacreacionaudi', localtimestamp, 'fechamodificacionaudi', NULL))).*
      FROM tbobrapresupgasto l WHERE l.idlineagasto = p_idlinea
$$;

CREATE OR REPLACE FUNCTION sp_copiapresupvarios(p_idpresup integer, p_idlinea integer, p_idtrabajo integer, p_idlineanueva integer)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbobrapresupvarios
    SELECT (jsonb_populate_record(l, jsonb_build_object('idlineavarios', p_idlineanueva, 'idpresup', p_idpresup, 'idtrabajopresup', p_idtrabajo,
                                                        'fechacreacionaudi', localtimestamp, 'fechamodificacionaudi', NULL))).*
      FROM tbobrapresupvarios l WHERE l.idlineavarios = p_idlinea
$$;
