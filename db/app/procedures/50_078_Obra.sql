-- Procedures of 078 Obra (projects, budgets, certifications) the business code calls by name. Loaded
-- after the names are folded to lower case, so the bodies name tables and columns in lower case.
-- Amounts are rounded to the decimals of currency A the callers pass (p_ndecimales).

-- Whether margins are taken on the sale price (parameter MARGBRUTO, as 174's Parametro.Logico
-- reads it) or on the cost.
CREATE OR REPLACE FUNCTION obra_margenbruto()
RETURNS boolean
LANGUAGE sql STABLE AS $$
    SELECT coalesce((SELECT upper(btrim(valor)) IN ('S', 'SI', 'SÍ', 'Y', 'YES', 'TRUE', 'VERDADERO', '1')
                       FROM tbparametro WHERE idparametro = 'MARGBRUTO'), false)
$$;

-- The margin of a sale amount over its cost (Comunes.CalcularMargen): on the sale price or on the
-- cost, as MARGBRUTO says; 0 when that base is 0.
CREATE OR REPLACE FUNCTION obra_margen(p_venta double precision, p_coste double precision)
RETURNS double precision
LANGUAGE sql STABLE AS $$
    SELECT CASE WHEN obra_margenbruto() THEN
                     CASE WHEN coalesce(p_venta, 0) = 0 THEN 0 ELSE (p_venta - coalesce(p_coste, 0)) / p_venta * 100 END
                ELSE CASE WHEN coalesce(p_coste, 0) = 0 THEN 0 ELSE (coalesce(p_venta, 0) - p_coste) / p_coste * 100 END
           END
$$;

CREATE OR REPLACE FUNCTION obra_round(p_valor double precision, p_ndecimales double precision)
RETURNS double precision
LANGUAGE sql IMMUTABLE AS $$
    SELECT round(coalesce(p_valor, 0)::numeric, coalesce(p_ndecimales, 2)::integer)::double precision
$$;

-- Recalculates the amounts of a project job (ObraTrabajo.RecalcularImportesObraTrabajo, after a save
-- of its lines). For each kind of line (material, labour, centres, expenses, other costs):
--   ImpPrev<K>A, ImpPrev<K>VentaA: the cost and sale of the job's own planned lines, for one unit of
--     the job (the lines are priced for QUnidad, their quantity per unit of the job);
--   ImpPrevQ<K>A, ImpPrevQ<K>VentaA: those for the job's quantity (QPrev), plus what its child jobs
--     amount to for theirs, so every level of the tree controls the cost below it;
--   ImpReal<K>A: the actual cost of its control lines plus its children's.
-- Then the job's totals (ImpPrevTrabajoA and VentaA for a unit, ImpPrevQTrabajoA and VentaA for the
-- quantity, unless NoAcumular keeps the unit amounts as entered; ImpRealTrabajoA), its planned margin,
-- and the quantity its certifications have certified (QTotalCertificada, QReal). The job's parent is
-- recalculated in turn, up to the root. The flags name what changed; every sum is taken again, which
-- gives the same amounts.
CREATE OR REPLACE FUNCTION sprecalcularobratrabajo(
    p_idtrabajo integer, p_material boolean, p_mod boolean, p_centros boolean, p_gastos boolean,
    p_varios boolean, p_medicion boolean, p_materialcontrol boolean, p_modcontrol boolean,
    p_centroscontrol boolean, p_gastoscontrol boolean, p_varioscontrol boolean, p_medicioncontrol boolean,
    p_ndecimales double precision)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    PERFORM obra_recalcular_trabajo(p_idtrabajo, p_ndecimales, true);
END $$;

CREATE OR REPLACE FUNCTION obra_recalcular_trabajo(p_idtrabajo integer, p_ndecimales double precision, p_padres boolean)
RETURNS void
LANGUAGE plpgsql AS $$
DECLARE
    v_padre integer;
    v_q double precision;
BEGIN
    IF p_idtrabajo IS NULL THEN RETURN; END IF;
    SELECT idtrabajopadre, coalesce(qprev, 0) INTO v_padre, v_q FROM tbobratrabajo WHERE idtrabajo = p_idtrabajo;
    IF NOT FOUND THEN RETURN; END IF;

    UPDATE tbobratrabajo t SET
        impprevmata = obra_round(l.mat, p_ndecimales), impprevmatventaa = obra_round(l.matv, p_ndecimales),
        impprevmoda = obra_round(l.mo, p_ndecimales), impprevmodventaa = obra_round(l.mov, p_ndecimales),
        impprevcentrosa = obra_round(l.cen, p_ndecimales), impprevcentrosventaa = obra_round(l.cenv, p_ndecimales),
        impprevgastosa = obra_round(l.gas, p_ndecimales), impprevgastosventaa = obra_round(l.gasv, p_ndecimales),
        impprevvariosa = obra_round(l.var, p_ndecimales), impprevvariosventaa = obra_round(l.varv, p_ndecimales),
        impprevqmata = obra_round(l.mat * v_q + h.qmat, p_ndecimales), impprevqmatventaa = obra_round(l.matv * v_q + h.qmatv, p_ndecimales),
        impprevqmoda = obra_round(l.mo * v_q + h.qmo, p_ndecimales), impprevqmodventaa = obra_round(l.mov * v_q + h.qmov, p_ndecimales),
        impprevqcentrosa = obra_round(l.cen * v_q + h.qcen, p_ndecimales), impprevqcentrosventaa = obra_round(l.cenv * v_q + h.qcenv, p_ndecimales),
        impprevqgastosa = obra_round(l.gas * v_q + h.qgas, p_ndecimales), impprevqgastosventaa = obra_round(l.gasv * v_q + h.qgasv, p_ndecimales),
        impprevqvariosa = obra_round(l.var * v_q + h.qvar, p_ndecimales), impprevqvariosventaa = obra_round(l.varv * v_q + h.qvarv, p_ndecimales),
        imprealmata = obra_round(c.mat + h.rmat, p_ndecimales), imprealmoda = obra_round(c.mo + h.rmo, p_ndecimales),
        imprealcentrosa = obra_round(c.cen + h.rcen, p_ndecimales), imprealgastosa = obra_round(c.gas + h.rgas, p_ndecimales),
        imprealvariosa = obra_round(c.var + h.rvar, p_ndecimales),
        qtotalcertificada = cert.q, qreal = cert.q
    FROM (SELECT
            coalesce((SELECT sum(impprevmata) FROM tbobramaterial WHERE idtrabajo = p_idtrabajo), 0) AS mat,
            coalesce((SELECT sum(impprevmatventaa) FROM tbobramaterial WHERE idtrabajo = p_idtrabajo), 0) AS matv,
            coalesce((SELECT sum(impprevmoda) FROM tbobramod WHERE idtrabajo = p_idtrabajo), 0) AS mo,
            coalesce((SELECT sum(impprevmodventaa) FROM tbobramod WHERE idtrabajo = p_idtrabajo), 0) AS mov,
            coalesce((SELECT sum(impprevcentroa) FROM tbobracentro WHERE idtrabajo = p_idtrabajo), 0) AS cen,
            coalesce((SELECT sum(impprevcentroventaa) FROM tbobracentro WHERE idtrabajo = p_idtrabajo), 0) AS cenv,
            coalesce((SELECT sum(impprevgastoa) FROM tbobragasto WHERE idtrabajo = p_idtrabajo), 0) AS gas,
            coalesce((SELECT sum(impprevgastoventaa) FROM tbobragasto WHERE idtrabajo = p_idtrabajo), 0) AS gasv,
            coalesce((SELECT sum(impprevvariosa) FROM tbobravarios WHERE idtrabajo = p_idtrabajo), 0) AS var,
            coalesce((SELECT sum(impprevvariosventaa) FROM tbobravarios WHERE idtrabajo = p_idtrabajo), 0) AS varv) l,
         (SELECT
            coalesce((SELECT sum(imprealmata) FROM tbobramaterialcontrol WHERE idtrabajo = p_idtrabajo), 0) AS mat,
            coalesce((SELECT sum(imprealmoda) FROM tbobramodcontrol WHERE idtrabajo = p_idtrabajo), 0) AS mo,
            coalesce((SELECT sum(imprealcentroa) FROM tbobracentrocontrol WHERE idtrabajo = p_idtrabajo), 0) AS cen,
            coalesce((SELECT sum(imprealgastoa) FROM tbobragastocontrol WHERE idtrabajo = p_idtrabajo), 0) AS gas,
            coalesce((SELECT sum(imprealvariosa) FROM tbobravarioscontrol WHERE idtrabajo = p_idtrabajo), 0) AS var) c,
         (SELECT coalesce(sum(impprevqmata), 0) AS qmat, coalesce(sum(impprevqmatventaa), 0) AS qmatv,
                 coalesce(sum(impprevqmoda), 0) AS qmo, coalesce(sum(impprevqmodventaa), 0) AS qmov,
                 coalesce(sum(impprevqcentrosa), 0) AS qcen, coalesce(sum(impprevqcentrosventaa), 0) AS qcenv,
                 coalesce(sum(impprevqgastosa), 0) AS qgas, coalesce(sum(impprevqgastosventaa), 0) AS qgasv,
                 coalesce(sum(impprevqvariosa), 0) AS qvar, coalesce(sum(impprevqvariosventaa), 0) AS qvarv,
                 coalesce(sum(imprealmata), 0) AS rmat, coalesce(sum(imprealmoda), 0) AS rmo,
                 coalesce(sum(imprealcentrosa), 0) AS rcen, coalesce(sum(imprealgastosa), 0) AS rgas,
                 coalesce(sum(imprealvariosa), 0) AS rvar
            FROM tbobratrabajo WHERE idtrabajopadre = p_idtrabajo) h,
         (SELECT coalesce(sum(qpi), 0) AS q FROM tbobracertificaciontrabajo WHERE idtrabajo = p_idtrabajo) cert
    WHERE t.idtrabajo = p_idtrabajo;

    UPDATE tbobratrabajo SET
        impprevtrabajoa = CASE WHEN coalesce(noacumular, false) THEN impprevtrabajoa
                               ELSE impprevmata + impprevmoda + impprevcentrosa + impprevgastosa + impprevvariosa END,
        impprevtrabajoventaa = CASE WHEN coalesce(noacumular, false) THEN impprevtrabajoventaa
                                    ELSE impprevmatventaa + impprevmodventaa + impprevcentrosventaa + impprevgastosventaa + impprevvariosventaa END,
        impprevqtrabajoa = CASE WHEN coalesce(noacumular, false) THEN obra_round(coalesce(impprevtrabajoa, 0) * v_q, p_ndecimales)
                                ELSE impprevqmata + impprevqmoda + impprevqcentrosa + impprevqgastosa + impprevqvariosa END,
        impprevqtrabajoventaa = CASE WHEN coalesce(noacumular, false) THEN obra_round(coalesce(impprevtrabajoventaa, 0) * v_q, p_ndecimales)
                                     ELSE impprevqmatventaa + impprevqmodventaa + impprevqcentrosventaa + impprevqgastosventaa + impprevqvariosventaa END,
        imprealtrabajoa = imprealmata + imprealmoda + imprealcentrosa + imprealgastosa + imprealvariosa
    WHERE idtrabajo = p_idtrabajo;

    UPDATE tbobratrabajo SET
        margenprevtrabajo = round(obra_margen(impprevqtrabajoventaa, impprevqtrabajoa)::numeric, 2)::double precision
    WHERE idtrabajo = p_idtrabajo;

    IF p_padres AND v_padre IS NOT NULL THEN
        PERFORM obra_recalcular_trabajo(v_padre, p_ndecimales, true);
    END IF;
END $$;

-- The header of a project (ObraCabecera.RecalcularObraCabecera): what its root jobs (the jobs with no
-- parent, which gather their children's amounts) amount to: planned cost and sale for a unit of each
-- job (ImpPrevA, ImpPrevVentaA) and for their quantities (ImpQPrevA, ImpQPrevVentaA), actual cost
-- (ImpRealA), billed (ImpFactA) and the planned margin.
CREATE OR REPLACE FUNCTION sprecalcularobracabecera(p_idobra integer, p_ndecimales double precision)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    UPDATE tbobracabecera o SET
        impprevA = obra_round(s.prev, p_ndecimales), impprevventaa = obra_round(s.prevv, p_ndecimales),
        impqpreva = obra_round(s.qprev, p_ndecimales), impqprevventaa = obra_round(s.qprevv, p_ndecimales),
        impreala = obra_round(s.rea, p_ndecimales), impfacta = obra_round(s.fac, p_ndecimales),
        margenprevtrabajo = round(obra_margen(s.qprevv, s.qprev)::numeric, 2)::double precision
    FROM (SELECT coalesce(sum(impprevtrabajoa), 0) AS prev, coalesce(sum(impprevtrabajoventaa), 0) AS prevv,
                 coalesce(sum(impprevqtrabajoa), 0) AS qprev, coalesce(sum(impprevqtrabajoventaa), 0) AS qprevv,
                 coalesce(sum(imprealtrabajoa), 0) AS rea, coalesce(sum(impfacttrabajoa), 0) AS fac
            FROM tbobratrabajo WHERE idobra = p_idobra AND idtrabajopadre IS NULL) s
    WHERE o.idobra = p_idobra;
END $$;

-- A whole project (ObraCabecera.RecalcularObra): every job, the deepest first so that each level
-- gathers its children's new amounts, then the header.
CREATE OR REPLACE FUNCTION sprecalcularobra(p_idobra integer, p_ndecimales double precision)
RETURNS void
LANGUAGE plpgsql AS $$
DECLARE
    r record;
BEGIN
    FOR r IN SELECT idtrabajo FROM tbobratrabajo WHERE idobra = p_idobra ORDER BY coalesce(nivel, 0) DESC, idtrabajo LOOP
        PERFORM obra_recalcular_trabajo(r.idtrabajo, p_ndecimales, false);
    END LOOP;
    PERFORM sprecalcularobracabecera(p_idobra, p_ndecimales);
END $$;

-- Recalculates the amounts of a budget job (ObraTrabajoPresup.RecalcularImportesObraTrabajoPresup),
-- as sprecalcularobratrabajo does for a project job: for one unit of the job its own budget lines'
-- cost and sale (ImpPresup<K>A, VentaA), for its quantity (QPresup) those plus its child jobs'
-- (ImpPresupQ<K>A, VentaA); its totals (unless NoAcumular) and margin; then its parent, up to the root.
CREATE OR REPLACE FUNCTION sprecalcularpresupuestotrabajo(
    p_idtrabajo integer, p_material boolean, p_mod boolean, p_centros boolean, p_gastos boolean,
    p_varios boolean, p_medicion boolean, p_ndecimales double precision)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    PERFORM obra_recalcular_trabajopresup(p_idtrabajo, p_ndecimales, true);
END $$;

CREATE OR REPLACE FUNCTION obra_recalcular_trabajopresup(p_idtrabajo integer, p_ndecimales double precision, p_padres boolean)
RETURNS void
LANGUAGE plpgsql AS $$
DECLARE
    v_padre integer;
    v_q double precision;
BEGIN
    IF p_idtrabajo IS NULL THEN RETURN; END IF;
    SELECT idtrabajopresuppadre, coalesce(qpresup, 0) INTO v_padre, v_q FROM tbobratrabajopresup WHERE idtrabajopresup = p_idtrabajo;
    IF NOT FOUND THEN RETURN; END IF;

    UPDATE tbobratrabajopresup t SET
        imppresupmata = obra_round(l.mat, p_ndecimales), imppresupmatventaa = obra_round(l.matv, p_ndecimales),
        imppresupmoda = obra_round(l.mo, p_ndecimales), imppresupmodventaa = obra_round(l.mov, p_ndecimales),
        imppresupcentrosa = obra_round(l.cen, p_ndecimales), imppresupcentrosventaa = obra_round(l.cenv, p_ndecimales),
        imppresupgastosa = obra_round(l.gas, p_ndecimales), imppresupgastosventaa = obra_round(l.gasv, p_ndecimales),
        imppresupvariosa = obra_round(l.var, p_ndecimales), imppresupvariosventaa = obra_round(l.varv, p_ndecimales),
        imppresupqmata = obra_round(l.mat * v_q + h.qmat, p_ndecimales), imppresupqmatventaa = obra_round(l.matv * v_q + h.qmatv, p_ndecimales),
        imppresupqmoda = obra_round(l.mo * v_q + h.qmo, p_ndecimales), imppresupqmodventaa = obra_round(l.mov * v_q + h.qmov, p_ndecimales),
        imppresupqcentrosa = obra_round(l.cen * v_q + h.qcen, p_ndecimales), imppresupqcentrosventaa = obra_round(l.cenv * v_q + h.qcenv, p_ndecimales),
        imppresupqgastosa = obra_round(l.gas * v_q + h.qgas, p_ndecimales), imppresupqgastosventaa = obra_round(l.gasv * v_q + h.qgasv, p_ndecimales),
        imppresupqvariosa = obra_round(l.var * v_q + h.qvar, p_ndecimales), imppresupqvariosventaa = obra_round(l.varv * v_q + h.qvarv, p_ndecimales)
    FROM (SELECT
            coalesce((SELECT sum(imppresupmata) FROM tbobrapresupmaterial WHERE idtrabajopresup = p_idtrabajo), 0) AS mat,
            coalesce((SELECT sum(imppresupmatventaa) FROM tbobrapresupmaterial WHERE idtrabajopresup = p_idtrabajo), 0) AS matv,
            coalesce((SELECT sum(imppresupmoda) FROM tbobrapresupmod WHERE idtrabajopresup = p_idtrabajo), 0) AS mo,
            coalesce((SELECT sum(imppresupmodventaa) FROM tbobrapresupmod WHERE idtrabajopresup = p_idtrabajo), 0) AS mov,
            coalesce((SELECT sum(imppresupcentroa) FROM tbobrapresupcentro WHERE idtrabajopresup = p_idtrabajo), 0) AS cen,
            coalesce((SELECT sum(imppresupcentroventaa) FROM tbobrapresupcentro WHERE idtrabajopresup = p_idtrabajo), 0) AS cenv,
            coalesce((SELECT sum(imppresupgastoa) FROM tbobrapresupgasto WHERE idtrabajopresup = p_idtrabajo), 0) AS gas,
            coalesce((SELECT sum(imppresupgastoventaa) FROM tbobrapresupgasto WHERE idtrabajopresup = p_idtrabajo), 0) AS gasv,
            coalesce((SELECT sum(imppresupvariosa) FROM tbobrapresupvarios WHERE idtrabajopresup = p_idtrabajo), 0) AS var,
            coalesce((SELECT sum(imppresupvariosventaa) FROM tbobrapresupvarios WHERE idtrabajopresup = p_idtrabajo), 0) AS varv) l,
         (SELECT coalesce(sum(imppresupqmata), 0) AS qmat, coalesce(sum(imppresupqmatventaa), 0) AS qmatv,
                 coalesce(sum(imppresupqmoda), 0) AS qmo, coalesce(sum(imppresupqmodventaa), 0) AS qmov,
                 coalesce(sum(imppresupqcentrosa), 0) AS qcen, coalesce(sum(imppresupqcentrosventaa), 0) AS qcenv,
                 coalesce(sum(imppresupqgastosa), 0) AS qgas, coalesce(sum(imppresupqgastosventaa), 0) AS qgasv,
                 coalesce(sum(imppresupqvariosa), 0) AS qvar, coalesce(sum(imppresupqvariosventaa), 0) AS qvarv
            FROM tbobratrabajopresup WHERE idtrabajopresuppadre = p_idtrabajo) h
    WHERE t.idtrabajopresup = p_idtrabajo;

    UPDATE tbobratrabajopresup SET
        imppresuptrabajoa = CASE WHEN coalesce(noacumular, false) THEN imppresuptrabajoa
                                 ELSE imppresupmata + imppresupmoda + imppresupcentrosa + imppresupgastosa + imppresupvariosa END,
        imppresuptrabajoventaa = CASE WHEN coalesce(noacumular, false) THEN imppresuptrabajoventaa
                                      ELSE imppresupmatventaa + imppresupmodventaa + imppresupcentrosventaa + imppresupgastosventaa + imppresupvariosventaa END,
        imppresupqtrabajoa = CASE WHEN coalesce(noacumular, false) THEN obra_round(coalesce(imppresuptrabajoa, 0) * v_q, p_ndecimales)
                                  ELSE imppresupqmata + imppresupqmoda + imppresupqcentrosa + imppresupqgastosa + imppresupqvariosa END,
        imppresupqtrabajoventaa = CASE WHEN coalesce(noacumular, false) THEN obra_round(coalesce(imppresuptrabajoventaa, 0) * v_q, p_ndecimales)
                                       ELSE imppresupqmatventaa + imppresupqmodventaa + imppresupqcentrosventaa + imppresupqgastosventaa + imppresupqvariosventaa END
    WHERE idtrabajopresup = p_idtrabajo;

    UPDATE tbobratrabajopresup SET
        margenpresuptrabajo = round(obra_margen(imppresupqtrabajoventaa, imppresupqtrabajoa)::numeric, 2)::double precision
    WHERE idtrabajopresup = p_idtrabajo;

    IF p_padres AND v_padre IS NOT NULL THEN
        PERFORM obra_recalcular_trabajopresup(v_padre, p_ndecimales, true);
    END IF;
END $$;

-- The header of a budget (ObraPresupCabecera.RecalcularPresupuestoCabecera): what its root jobs amount
-- to, for a unit (ImpPresupA, ImpPresupVentaA) and for their quantities (ImpQPresupA, ImpQPresupVentaA),
-- and its margin.
CREATE OR REPLACE FUNCTION sprecalcularpresupuestocabecera(p_idpresup integer, p_ndecimales double precision)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    UPDATE tbobrapresupcabecera p SET
        imppresupa = obra_round(s.pre, p_ndecimales), imppresupventaa = obra_round(s.prev, p_ndecimales),
        impqpresupa = obra_round(s.qpre, p_ndecimales), impqpresupventaa = obra_round(s.qprev, p_ndecimales),
        margenpresuptrabajo = round(obra_margen(s.qprev, s.qpre)::numeric, 2)::double precision
    FROM (SELECT coalesce(sum(imppresuptrabajoa), 0) AS pre, coalesce(sum(imppresuptrabajoventaa), 0) AS prev,
                 coalesce(sum(imppresupqtrabajoa), 0) AS qpre, coalesce(sum(imppresupqtrabajoventaa), 0) AS qprev
            FROM tbobratrabajopresup WHERE idpresup = p_idpresup AND idtrabajopresuppadre IS NULL) s
    WHERE p.idpresup = p_idpresup;
END $$;

-- A whole budget: every job, the deepest first, then the header.
CREATE OR REPLACE FUNCTION sprecalcularpresupuesto(p_idpresup integer, p_ndecimales double precision)
RETURNS void
LANGUAGE plpgsql AS $$
DECLARE
    r record;
BEGIN
    FOR r IN SELECT idtrabajopresup FROM tbobratrabajopresup WHERE idpresup = p_idpresup ORDER BY coalesce(nivel, 0) DESC, idtrabajopresup LOOP
        PERFORM obra_recalcular_trabajopresup(r.idtrabajopresup, p_ndecimales, false);
    END LOOP;
    PERFORM sprecalcularpresupuestocabecera(p_idpresup, p_ndecimales);
END $$;

-- Project from a budget (ObraCabecera.GenerarObraTrabajo): the project job p_idtrabajo made from the
-- budget job p_idtrabajopresup, in sequence p_secuencia: its code, description, level, line type,
-- kinds, unit, text and quantities (QPrev from QPresup), its budgeted amounts as planned ones, the
-- project's billing article account, whether it is billable and its billing (a construction company's
-- work units, else not billed: enumotTipoFacturacion). Its parent is the project job made from the
-- budget job's parent, and the project jobs already made from the budget job's children take it as
-- theirs, whatever the order the jobs are made in.
CREATE OR REPLACE FUNCTION sp_generarobratrabajo(
    p_idobra integer, p_idtrabajopresup integer, p_idtrabajo integer, p_idcontable varchar, p_facturable boolean,
    p_constructora boolean, p_secuencia integer, p_usuario varchar)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    INSERT INTO tbobratrabajo (idtrabajo, idobra, idtrabajopresup, codtrabajo, desctrabajo, nivel, secuencia, tipolinea, estado,
                               qprev, qunidad, idtipoobra, idtipotrabajo, idsubtipotrabajo, idudmedida, texto, noacumular,
                               facturable, tipofacturacion, ccontable,
                               impprevmata, impprevmatventaa, impprevmoda, impprevmodventaa, impprevcentrosa, impprevcentrosventaa,
                               impprevgastosa, impprevgastosventaa, impprevvariosa, impprevvariosventaa,
                               impprevqmata, impprevqmatventaa, impprevqmoda, impprevqmodventaa, impprevqcentrosa, impprevqcentrosventaa,
                               impprevqgastosa, impprevqgastosventaa, impprevqvariosa, impprevqvariosventaa,
                               impprevtrabajoa, impprevtrabajoventaa, impprevqtrabajoa, impprevqtrabajoventaa, margenprevtrabajo,
                               imprealtrabajoa, impfacttrabajoa, fechacreacionaudi, usuarioaudi)
    SELECT p_idtrabajo, p_idobra, tp.idtrabajopresup, tp.codtrabajo, tp.desctrabajo, coalesce(tp.nivel, 0), p_secuencia, tp.tipolinea, 0,
           tp.qpresup, tp.qunidad, tp.idtipoobra, tp.idtipotrabajo, tp.idsubtipotrabajo, tp.idudmedida, tp.texto, tp.noacumular,
           p_facturable, CASE WHEN p_constructora THEN 3 ELSE 0 END, nullif(p_idcontable, ''),
           tp.imppresupmata, tp.imppresupmatventaa, tp.imppresupmoda, tp.imppresupmodventaa, tp.imppresupcentrosa, tp.imppresupcentrosventaa,
           tp.imppresupgastosa, tp.imppresupgastosventaa, tp.imppresupvariosa, tp.imppresupvariosventaa,
           tp.imppresupqmata, tp.imppresupqmatventaa, tp.imppresupqmoda, tp.imppresupqmodventaa, tp.imppresupqcentrosa, tp.imppresupqcentrosventaa,
           tp.imppresupqgastosa, tp.imppresupqgastosventaa, tp.imppresupqvariosa, tp.imppresupqvariosventaa,
           tp.imppresuptrabajoa, tp.imppresuptrabajoventaa, tp.imppresupqtrabajoa, tp.imppresupqtrabajoventaa, tp.margenpresuptrabajo,
           0, 0, localtimestamp, p_usuario
      FROM tbobratrabajopresup tp WHERE tp.idtrabajopresup = p_idtrabajopresup;

    UPDATE tbobratrabajo t SET idtrabajopadre = padre.idtrabajo
      FROM tbobratrabajopresup tp, tbobratrabajo padre
     WHERE t.idtrabajo = p_idtrabajo AND tp.idtrabajopresup = p_idtrabajopresup
       AND padre.idobra = p_idobra AND padre.idtrabajopresup = tp.idtrabajopresuppadre;

    UPDATE tbobratrabajo hijo SET idtrabajopadre = p_idtrabajo
      FROM tbobratrabajopresup tph
     WHERE hijo.idobra = p_idobra AND hijo.idtrabajopresup = tph.idtrabajopresup AND tph.idtrabajopresuppadre = p_idtrabajopresup;
END $$;

-- A budget material line as a planned material line of a project job (p_idlinea, new), with the
-- article, warehouse, units and accounts the caller worked out, billable as the job.
CREATE OR REPLACE FUNCTION sp_generarobramaterial(
    p_idobra integer, p_idlineapresup integer, p_idtrabajo integer, p_idlinea integer, p_idalmacen varchar,
    p_ccventa varchar, p_cccompra varchar, p_idudinterna varchar, p_idudcompra varchar, p_idudventa varchar,
    p_facturable boolean, p_idmaterial varchar, p_usuario varchar)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbobramaterial (idlineamaterial, idobra, idtrabajo, secuencia, idmaterial, descmaterial, idalmacen, idproveedor,
                                ccventa, cccompra, idudinterna, idudcompra, idudventa, qunidad, qprev, precioprevmata, impprevmata,
                                impprevmatventaa, precioventaa, dto1, dto2, dto3, dtoventa1, dtoventa2, dtoventa3, udvaloracion,
                                margenprev, manual, expedible, tipofacturacion, tipoincremento, idtrabajoincremento, facturable, estado, texto,
                                fechacreacionaudi, usuarioaudi)
    SELECT p_idlinea, p_idobra, p_idtrabajo, m.secuencia, coalesce(p_idmaterial, m.idmaterial), m.descmaterial, nullif(p_idalmacen, ''),
           m.idproveedor, nullif(p_ccventa, ''), nullif(p_cccompra, ''), p_idudinterna, p_idudcompra, p_idudventa, m.qunidad, m.qpresup,
           m.preciopresupmata, m.imppresupmata, m.imppresupmatventaa, m.precioventaa, m.dto1, m.dto2, m.dto3, m.dtoventa1, m.dtoventa2,
           m.dtoventa3, m.udvaloracion, m.margenpresup, m.manual, m.expedible, m.tipofacturacion, m.tipoincremento, m.idtrabajoincremento, p_facturable, 0,
           m.texto, localtimestamp, p_usuario
      FROM tbobrapresupmaterial m WHERE m.idlineamaterial = p_idlineapresup
$$;

-- A budget labour line as a planned labour line of a project job, with the projects' billing article
-- and its account; the category given replaces the line's.
CREATE OR REPLACE FUNCTION sp_generarobramod(
    p_idobra integer, p_idlineapresup integer, p_idtrabajo integer, p_idlinea integer, p_idarticulo varchar,
    p_idccontable varchar, p_facturable boolean, p_idcategoria varchar, p_usuario varchar)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbobramod (idlineamod, idobra, idtrabajo, secuencia, idcategoria, desccategoria, idhora, deshora, horasunidad,
                           horasprevmod, tasaprevmoda, impprevmoda, impprevmodventaa, precioventaa, margenprev, manual, tipoincremento, idtrabajoincremento,
                           idarticulo, ccontable, facturable, estado, texto, fechacreacionaudi, usuarioaudi)
    SELECT p_idlinea, p_idobra, p_idtrabajo, m.secuencia, coalesce(nullif(p_idcategoria, ''), m.idcategoria), m.desccategoria, m.idhora,
           coalesce(m.deshora, m.deschora), m.horasunidad, m.horaspresupmod, m.tasapresupmoda, m.imppresupmoda, m.imppresupmodventaa,
           m.precioventaa, m.margenpresup, m.manual, m.tipoincremento, m.idtrabajoincremento, nullif(p_idarticulo, ''), nullif(p_idccontable, ''),
           p_facturable, 0, m.texto, localtimestamp, p_usuario
      FROM tbobrapresupmod m WHERE m.idlineamod = p_idlineapresup
$$;

-- A budget centre line as a planned centre line of a project job; the centre given replaces the line's.
CREATE OR REPLACE FUNCTION sp_generarobracentro(
    p_idobra integer, p_idlineapresup integer, p_idtrabajo integer, p_idlinea integer, p_idarticulo varchar,
    p_idccontable varchar, p_facturable boolean, p_idcentro varchar, p_usuario varchar)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbobracentro (idlineacentro, idobra, idtrabajo, secuencia, idcentro, desccentro, horasunidad, horasprevcentro,
                              tasaprevcentroa, tasaejecuciona, impprevcentroa, impprevcentroventaa, precioventaa, margenprev, manual,
                              tipoincremento, idtrabajoincremento, idarticulo, ccontable, facturable, estado, texto, fechacreacionaudi, usuarioaudi)
    SELECT p_idlinea, p_idobra, p_idtrabajo, c.secuencia, coalesce(nullif(p_idcentro, ''), c.idcentro), c.desccentro, c.horasunidad,
           c.horaspresupcentro, c.tasapresupcentroa, c.tasaejecuciona, c.imppresupcentroa, c.imppresupcentroventaa, c.precioventaa,
           c.margenpresup, c.manual, c.tipoincremento, c.idtrabajoincremento, nullif(p_idarticulo, ''), nullif(p_idccontable, ''), p_facturable, 0, c.texto,
           localtimestamp, p_usuario
      FROM tbobrapresupcentro c WHERE c.idlineacentro = p_idlineapresup
$$;

-- A budget expense line as a planned expense line of a project job.
CREATE OR REPLACE FUNCTION sp_generarobragasto(
    p_idobra integer, p_idlineapresup integer, p_idtrabajo integer, p_idlinea integer, p_idarticulo varchar,
    p_idccontable varchar, p_facturable boolean, p_usuario varchar)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbobragasto (idlineagasto, idobra, idtrabajo, secuencia, idgasto, descgasto, impprevgastoa, impprevgastoventaa,
                             precioventaa, margenprev, manual, idarticulo, ccontable, facturable, estado, texto, fechacreacionaudi, usuarioaudi)
    SELECT p_idlinea, p_idobra, p_idtrabajo, g.secuencia, g.idgasto, g.descgasto, g.imppresupgastoa, g.imppresupgastoventaa,
           g.precioventaa, g.margenpresup, g.manual, nullif(p_idarticulo, ''), nullif(p_idccontable, ''), p_facturable, 0, g.texto,
           localtimestamp, p_usuario
      FROM tbobrapresupgasto g WHERE g.idlineagasto = p_idlineapresup
$$;

-- A budget line of other costs as a planned line of other costs of a project job.
CREATE OR REPLACE FUNCTION sp_generarobravarios(
    p_idobra integer, p_idlineapresup integer, p_idtrabajo integer, p_idlinea integer, p_idarticulo varchar,
    p_idccontable varchar, p_facturable boolean, p_usuario varchar)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbobravarios (idlineavarios, idobra, idtrabajo, secuencia, idvarios, descvarios, impprevvariosa, impprevvariosventaa,
                              precioventaa, margenprev, manual, idarticulo, ccontable, facturable, estado, texto, fechacreacionaudi, usuarioaudi)
    SELECT p_idlinea, p_idobra, p_idtrabajo, v.secuencia, v.idvarios, v.descvarios, v.imppresupvariosa, v.imppresupvariosventaa,
           v.precioventaa, v.margenpresup, v.manual, nullif(p_idarticulo, ''), nullif(p_idccontable, ''), p_facturable, 0, v.texto,
           localtimestamp, p_usuario
      FROM tbobrapresupvarios v WHERE v.idlineavarios = p_idlineapresup
$$;

-- A budget measurement as a measurement of a project job.
CREATE OR REPLACE FUNCTION sp_generarobramedicion(
    p_idobra integer, p_idmedicion integer, p_idtrabajo integer, p_idlinea integer, p_usuario varchar)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbobramedicion (idlineamedicion, idobra, idtrabajo, descripcion, qpi, largo, alto, ancho, total, fechacreacionaudi, usuarioaudi)
    SELECT p_idlinea, p_idobra, p_idtrabajo, m.descripcion, m.qpi, m.largo, m.alto, m.ancho, m.total, localtimestamp, p_usuario
      FROM tbobrapresupmedicion m WHERE m.idmedicion = p_idmedicion
$$;

-- A budget characteristic as a characteristic of the project (p_idcaracteristica new).
CREATE OR REPLACE FUNCTION sp_generarobracaracteristica(p_idobra integer, p_idcaracteristicapresup integer, p_idcaracteristica integer)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbobracaracteristica (idcaracteristica, idobra, idgrupo, desccaracteristica, valor, secuencia, fechacreacionaudi)
    SELECT p_idcaracteristica, p_idobra, c.idgrupo, c.desccaracteristica, c.valor, c.secuencia, localtimestamp
      FROM tbobrapresupcaracteristica c WHERE c.idcaracteristica = p_idcaracteristicapresup
$$;

-- After a project is made from a budget: the project's lines that a percentage surcharge job of the
-- budget added (IDTrabajoIncremento, a budget job) name the project job made from that budget job.
CREATE OR REPLACE FUNCTION sp_generarobraactualizarincrementos(p_idpresup integer)
RETURNS void
LANGUAGE plpgsql AS $$
DECLARE
    v_idobra integer;
BEGIN
    SELECT idobra INTO v_idobra FROM tbobrapresupcabecera WHERE idpresup = p_idpresup;
    IF v_idobra IS NULL THEN RETURN; END IF;
    UPDATE tbobramaterial l SET idtrabajoincremento = t.idtrabajo FROM tbobratrabajo t
     WHERE l.idobra = v_idobra AND t.idobra = v_idobra AND t.idtrabajopresup = l.idtrabajoincremento;
    UPDATE tbobramod l SET idtrabajoincremento = t.idtrabajo FROM tbobratrabajo t
     WHERE l.idobra = v_idobra AND t.idobra = v_idobra AND t.idtrabajopresup = l.idtrabajoincremento;
    UPDATE tbobracentro l SET idtrabajoincremento = t.idtrabajo FROM tbobratrabajo t
     WHERE l.idobra = v_idobra AND t.idobra = v_idobra AND t.idtrabajopresup = l.idtrabajoincremento;
END $$;

-- A new certification of a project (ObraCertificacion.NuevaCertificacion): its header, and a line for
-- each job of the project (nothing certified yet: QPI 0, with the job's planned quantity and amounts,
-- and what the earlier certifications of the same type had certified as its origin).
CREATE OR REPLACE FUNCTION spcrearcertificacion(
    p_idobra integer, p_ncertificacion integer, p_fecha timestamp, p_tipo integer, p_desc varchar, p_estado integer)
RETURNS void
LANGUAGE plpgsql AS $$
DECLARE
    v_id integer := xautonumericvalue();
BEGIN
    INSERT INTO tbobracertificacion (idcertificacion, idobra, ncertificacion, desccertificacion, fechacreacion, estado, tipocertificacion,
                                     copiagenerada, fechacreacionaudi)
    VALUES (v_id, p_idobra, p_ncertificacion, p_desc, coalesce(p_fecha, localtimestamp), coalesce(p_estado, 0), p_tipo, false, localtimestamp);
    PERFORM obra_lineas_certificacion(v_id, p_tipo, p_idobra, NULL);
END $$;

-- The job lines of certification p_idcertificacion: one for each job of the project, or for each job
-- certified in p_idorigen when given (a copy), with QPI 0 and PIOrigen what the certifications of the
-- same type before it certified.
CREATE OR REPLACE FUNCTION obra_lineas_certificacion(p_idcertificacion integer, p_tipo integer, p_idobra integer, p_idorigen integer)
RETURNS void
LANGUAGE plpgsql AS $$
DECLARE
    r record;
    v_origen double precision;
BEGIN
    FOR r IN SELECT t.idtrabajo, t.qprev, t.impprevtrabajoa, t.impprevtrabajoventaa
               FROM tbobratrabajo t
              WHERE t.idobra = p_idobra
                AND (p_idorigen IS NULL OR t.idtrabajo IN (SELECT idtrabajo FROM tbobracertificaciontrabajo WHERE idcertificacion = p_idorigen))
              ORDER BY t.secuencia, t.idtrabajo LOOP
        SELECT coalesce(sum(ct.qpi), 0) INTO v_origen
          FROM tbobracertificaciontrabajo ct JOIN tbobracertificacion c ON c.idcertificacion = ct.idcertificacion
         WHERE ct.idtrabajo = r.idtrabajo AND ct.idcertificacion < p_idcertificacion
           AND coalesce(ct.idtipocertificacion, c.tipocertificacion) IS NOT DISTINCT FROM p_tipo;
        INSERT INTO tbobracertificaciontrabajo (idlineacertificaciontrabajo, idcertificacion, idobra, idtrabajo, idtipocertificacion, qprev,
                                                qpi, piporc, piorigen, piporcorigen, total, impprevtrabajoa, impprevtrabajoventaa,
                                                fechacreacionaudi)
        VALUES (xautonumericvalue(), p_idcertificacion, p_idobra, r.idtrabajo, p_tipo, r.qprev, 0, 0, v_origen,
                CASE WHEN coalesce(r.qprev, 0) = 0 THEN 0 ELSE v_origen * 100 / r.qprev END, 0, r.impprevtrabajoa, r.impprevtrabajoventaa,
                localtimestamp);
    END LOOP;
END $$;

-- The job lines of a copied certification (ObraCertificacion.AddObraCertificacionTrabajo): the jobs of
-- the origin certification, for the type the copy is for.
CREATE OR REPLACE FUNCTION spcrearcopiacertificaciontrabajo(p_idcertificacion integer, p_tipo integer, p_idobra integer, p_idorigen integer)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    PERFORM obra_lineas_certificacion(p_idcertificacion, p_tipo, p_idobra, p_idorigen);
END $$;

-- Deletes a certification (ObraCertificacion.BorradoCertificacion) with its job and measurement lines.
CREATE OR REPLACE FUNCTION spborrarcertificacion(p_idcertificacion integer, p_idobra integer)
RETURNS void
LANGUAGE sql AS $$
    DELETE FROM tbobracertificacionmedicion WHERE idcertificacion = p_idcertificacion;
    DELETE FROM tbobracertificaciontrabajo WHERE idcertificacion = p_idcertificacion;
    DELETE FROM tbobracertificacion WHERE idcertificacion = p_idcertificacion AND idobra = p_idobra;
$$;
