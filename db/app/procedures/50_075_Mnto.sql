-- Procedures of 075 Mnto (maintenance) the business code calls by name. Loaded after the names are
-- folded to lower case, so the bodies name tables and columns in lower case.

-- A date bound as the screens send it: 'yyyyMMdd', or '' for no bound.
CREATE OR REPLACE FUNCTION mnto_fecha(p_texto varchar)
RETURNS timestamp
LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE WHEN coalesce(btrim(p_texto), '') = '' THEN NULL
                ELSE to_timestamp(btrim(p_texto), 'YYYYMMDD')::timestamp END
$$;

-- The costs of the work orders that pass the filters (MntoOT.ConsultaGastosPeriodoAgrupada): per
-- order, its control lines' amounts (ImporteA) of labour (ManoObra), contracts (Contrata),
-- materials (Material) and expenses (Otros), those dated within the control dates when given;
-- Parada, the cost of the asset stopped (CosteParadaA, an hour) for the stop time its planned
-- lines give (TiempoParada, in hours); Total, their sum. An empty text, -1 for IDOT and Tipo, is
-- no filter; dates are 'yyyyMMdd'. Tipo is the order type's kind (MntoOTTipo.Tipo).
CREATE OR REPLACE FUNCTION spotgastosperiodoagrupada(
    p_idot integer, p_idestadoot varchar, p_idtipoot varchar, p_tipo integer, p_idactivo varchar,
    p_idactivocomp varchar, p_idcentrocoste varchar, p_idclaseactivo varchar, p_idzona varchar,
    p_idrutaot varchar, p_idcontador varchar, p_fcontroldesde varchar, p_fcontrolhasta varchar,
    p_idpreventivo varchar, p_fsolicituddesde varchar, p_fsolicitudhasta varchar,
    p_fplanifdesde varchar, p_fplanifhasta varchar, p_fcierredesde varchar, p_fcierrehasta varchar)
RETURNS TABLE ("IDOT" integer, "NROT" varchar, "DescOT" varchar, "IDActivo" varchar, "DescActivo" varchar,
               "IDEstadoOT" varchar, "IDTipoOT" varchar, "IDPreventivo" varchar, "FechaSolicitud" timestamp,
               "FechaRealizacion" timestamp, "FechaCierre" timestamp, "ManoObra" double precision,
               "Contrata" double precision, "Material" double precision, "Otros" double precision,
               "Parada" double precision, "Total" double precision)
LANGUAGE sql STABLE AS $$
    WITH ot AS (
        SELECT o.*, a.descactivo
          FROM tbmntoot o
          LEFT JOIN tbmaestroactivo a ON a.idactivo = o.idactivo
          LEFT JOIN tbmntoottipo t ON t.idtipoot = o.idtipoot
         WHERE (coalesce(p_idot, -1) = -1 OR o.idot = p_idot)
           AND (coalesce(p_idestadoot, '') = '' OR o.idestadoot = p_idestadoot)
           AND (coalesce(p_idtipoot, '') = '' OR o.idtipoot = p_idtipoot)
           AND (coalesce(p_tipo, -1) = -1 OR t.tipo = p_tipo)
           AND (coalesce(p_idactivo, '') = '' OR o.idactivo = p_idactivo)
           AND (coalesce(p_idactivocomp, '') = '' OR o.idactivocomponente = p_idactivocomp)
           AND (coalesce(p_idcentrocoste, '') = '' OR a.idcentrocoste = p_idcentrocoste)
           AND (coalesce(p_idclaseactivo, '') = '' OR a.idclaseactivo = p_idclaseactivo)
           AND (coalesce(p_idzona, '') = '' OR a.idzona = p_idzona)
           AND (coalesce(p_idrutaot, '') = '' OR o.idrutaot = p_idrutaot)
           AND (coalesce(p_idcontador, '') = '' OR o.idcontador = p_idcontador)
           AND (coalesce(p_idpreventivo, '') = '' OR o.idpreventivo = p_idpreventivo)
           AND (mnto_fecha(p_fsolicituddesde) IS NULL OR o.fechasolicitud >= mnto_fecha(p_fsolicituddesde))
           AND (mnto_fecha(p_fsolicitudhasta) IS NULL OR o.fechasolicitud < mnto_fecha(p_fsolicitudhasta) + interval '1 day')
           AND (mnto_fecha(p_fplanifdesde) IS NULL OR o.fecharealizacion >= mnto_fecha(p_fplanifdesde))
           AND (mnto_fecha(p_fplanifhasta) IS NULL OR o.fecharealizacion < mnto_fecha(p_fplanifhasta) + interval '1 day')
           AND (mnto_fecha(p_fcierredesde) IS NULL OR o.fechacierre >= mnto_fecha(p_fcierredesde))
           AND (mnto_fecha(p_fcierrehasta) IS NULL OR o.fechacierre < mnto_fecha(p_fcierrehasta) + interval '1 day')
    ), ctl AS (
        SELECT l.idot,
               sum(CASE WHEN l.tipo = 0 THEN coalesce(l.importea, 0) ELSE 0 END) AS manoobra,
               sum(CASE WHEN l.tipo = 2 THEN coalesce(l.importea, 0) ELSE 0 END) AS contrata,
               sum(CASE WHEN l.tipo = 1 THEN coalesce(l.importea, 0) ELSE 0 END) AS material,
               sum(CASE WHEN l.tipo = 3 THEN coalesce(l.importea, 0) ELSE 0 END) AS otros
          FROM tbmntootcontrollinea l
         WHERE l.idot IN (SELECT idot FROM ot)
           AND (mnto_fecha(p_fcontroldesde) IS NULL OR l.fecha >= mnto_fecha(p_fcontroldesde))
           AND (mnto_fecha(p_fcontrolhasta) IS NULL OR l.fecha < mnto_fecha(p_fcontrolhasta) + interval '1 day')
         GROUP BY l.idot
    ), parada AS (
        SELECT p.idot, sum(coalesce(p.tiempoparada, 0)) AS horas
          FROM tbmntootprevlinea p
         WHERE p.idot IN (SELECT idot FROM ot)
         GROUP BY p.idot
    )
    SELECT ot.idot, ot.nrot, ot.descot, ot.idactivo, ot.descactivo, ot.idestadoot, ot.idtipoot, ot.idpreventivo,
           ot.fechasolicitud, ot.fecharealizacion, ot.fechacierre,
           coalesce(ctl.manoobra, 0), coalesce(ctl.contrata, 0), coalesce(ctl.material, 0), coalesce(ctl.otros, 0),
           coalesce(ot.costeparadaa, 0) * coalesce(parada.horas, 0),
           coalesce(ctl.manoobra, 0) + coalesce(ctl.contrata, 0) + coalesce(ctl.material, 0) + coalesce(ctl.otros, 0)
               + coalesce(ot.costeparadaa, 0) * coalesce(parada.horas, 0)
      FROM ot
      LEFT JOIN ctl ON ctl.idot = ot.idot
      LEFT JOIN parada ON parada.idot = ot.idot
     ORDER BY ot.fechasolicitud, ot.nrot
$$;

-- The same costs added up per asset (MntoOT.ConsultaGastosPeriodoAgrupadaActivo): the number of
-- orders of each asset and the sums of their costs.
CREATE OR REPLACE FUNCTION spotgastosperiodoagrupadaactivo(
    p_idot integer, p_idestadoot varchar, p_idtipoot varchar, p_tipo integer, p_idactivo varchar,
    p_idactivocomp varchar, p_idcentrocoste varchar, p_idclaseactivo varchar, p_idzona varchar,
    p_idrutaot varchar, p_idcontador varchar, p_fcontroldesde varchar, p_fcontrolhasta varchar,
    p_idpreventivo varchar, p_fsolicituddesde varchar, p_fsolicitudhasta varchar,
    p_fplanifdesde varchar, p_fplanifhasta varchar, p_fcierredesde varchar, p_fcierrehasta varchar)
RETURNS TABLE ("IDActivo" varchar, "DescActivo" varchar, "NumOT" integer, "ManoObra" double precision,
               "Contrata" double precision, "Material" double precision, "Otros" double precision,
               "Parada" double precision, "Total" double precision)
LANGUAGE sql STABLE AS $$
    SELECT g."IDActivo", max(g."DescActivo"), count(*)::integer, sum(g."ManoObra"), sum(g."Contrata"),
           sum(g."Material"), sum(g."Otros"), sum(g."Parada"), sum(g."Total")
      FROM spotgastosperiodoagrupada(p_idot, p_idestadoot, p_idtipoot, p_tipo, p_idactivo, p_idactivocomp,
                                     p_idcentrocoste, p_idclaseactivo, p_idzona, p_idrutaot, p_idcontador,
                                     p_fcontroldesde, p_fcontrolhasta, p_idpreventivo, p_fsolicituddesde,
                                     p_fsolicitudhasta, p_fplanifdesde, p_fplanifhasta, p_fcierredesde,
                                     p_fcierrehasta) g
     GROUP BY g."IDActivo"
     ORDER BY g."IDActivo"
$$;

-- Defects, causes and actions of the work orders (MntoOT.ConsultaDCA): one row per order and each
-- of its defects, causes and actions (an order without them, once), for the asset, defect, cause
-- and action given ('' any) and the start, request, planning and closing dates between the bounds
-- (a bound before year 2 is none).
CREATE OR REPLACE FUNCTION sp_consultadca(
    p_activo varchar, p_defecto varchar, p_causa varchar, p_accion varchar,
    p_iniciodesde timestamp, p_iniciohasta timestamp, p_solicituddesde timestamp, p_solicitudhasta timestamp,
    p_planificaciondesde timestamp, p_planificacionhasta timestamp, p_cierredesde timestamp, p_cierrehasta timestamp)
RETURNS TABLE ("IDOT" integer, "NROT" varchar, "DescOT" varchar, "IDActivo" varchar, "DescActivo" varchar,
               "IDDefecto" varchar, "DescDefecto" varchar, "IDCausaOT" varchar, "DescCausaOT" varchar,
               "IDAccionOT" varchar, "DescAccionOT" varchar, "FechaSolicitud" timestamp,
               "FechaRealizacion" timestamp, "FechaInicio" timestamp, "FechaCierre" timestamp)
LANGUAGE sql STABLE AS $$
    SELECT o.idot, o.nrot, o.descot, o.idactivo, a.descactivo, d.iddefecto, md.descdefecto,
           c.idcausaot, mc.desccausaot, ac.idaccionot, ma.descaccionot,
           o.fechasolicitud, o.fecharealizacion, o.fechainicio, o.fechacierre
      FROM tbmntoot o
      LEFT JOIN tbmaestroactivo a ON a.idactivo = o.idactivo
      LEFT JOIN tbmntootdefectoot d ON d.idot = o.idot
      LEFT JOIN tbmntodefecto md ON md.iddefecto = d.iddefecto
      LEFT JOIN tbmntootcausaot c ON c.idot = o.idot
      LEFT JOIN tbmntocausaot mc ON mc.idcausaot = c.idcausaot
      LEFT JOIN tbmntootaccionot ac ON ac.idot = o.idot
      LEFT JOIN tbmntoaccionot ma ON ma.idaccionot = ac.idaccionot
     WHERE (coalesce(p_activo, '') = '' OR o.idactivo = p_activo)
       AND (coalesce(p_defecto, '') = '' OR d.iddefecto = p_defecto)
       AND (coalesce(p_causa, '') = '' OR c.idcausaot = p_causa)
       AND (coalesce(p_accion, '') = '' OR ac.idaccionot = p_accion)
       AND (p_iniciodesde IS NULL OR p_iniciodesde < timestamp '0002-01-01' OR o.fechainicio >= p_iniciodesde)
       AND (p_iniciohasta IS NULL OR p_iniciohasta < timestamp '0002-01-01' OR o.fechainicio <= p_iniciohasta)
       AND (p_solicituddesde IS NULL OR p_solicituddesde < timestamp '0002-01-01' OR o.fechasolicitud >= p_solicituddesde)
       AND (p_solicitudhasta IS NULL OR p_solicitudhasta < timestamp '0002-01-01' OR o.fechasolicitud <= p_solicitudhasta)
       AND (p_planificaciondesde IS NULL OR p_planificaciondesde < timestamp '0002-01-01' OR o.fecharealizacion >= p_planificaciondesde)
       AND (p_planificacionhasta IS NULL OR p_planificacionhasta < timestamp '0002-01-01' OR o.fecharealizacion <= p_planificacionhasta)
       AND (p_cierredesde IS NULL OR p_cierredesde < timestamp '0002-01-01' OR o.fechacierre >= p_cierredesde)
       AND (p_cierrehasta IS NULL OR p_cierrehasta < timestamp '0002-01-01' OR o.fechacierre <= p_cierrehasta)
     ORDER BY o.nrot
$$;

-- The year's plan of the date-planned preventive lines (PreventivoActivo.PlanAnualPreventivo,
-- read as a view: fPlanAnualPreventivo(year)): per asset's plan line, how many orders fall due in
-- each month (Mes1..Mes12) of the year, stepping Periodo units of TipoPeriodo (0 days, 1 weeks,
-- 2 months, 3 years) from FechaInicio, and their Total.
CREATE OR REPLACE FUNCTION fplananualpreventivo(p_anio integer)
RETURNS TABLE ("IDLineaActivo" integer, "IDPreventivo" varchar, "DescPreventivo" varchar, "IDActivo" varchar,
               "DescActivo" varchar, "IDClaseActivo" varchar, "IDZona" varchar, "IDCentroCoste" varchar,
               "IDRutaOT" varchar, "Periodo" integer, "TipoPeriodo" integer, "FechaInicio" timestamp,
               "FechaUltima" timestamp, "Obligatorio" boolean,
               "Mes1" integer, "Mes2" integer, "Mes3" integer, "Mes4" integer, "Mes5" integer, "Mes6" integer,
               "Mes7" integer, "Mes8" integer, "Mes9" integer, "Mes10" integer, "Mes11" integer, "Mes12" integer,
               "Total" integer)
LANGUAGE plpgsql STABLE AS $$
DECLARE
    r record;
    v_fecha timestamp;
    v_paso interval;
    v_meses integer[];
    v_desde timestamp := make_timestamp(p_anio, 1, 1, 0, 0, 0);
    v_hasta timestamp := make_timestamp(p_anio + 1, 1, 1, 0, 0, 0);
BEGIN
    FOR r IN
        SELECT pa.*, pc.descpreventivo, pc.idrutaot, a.descactivo, a.idclaseactivo, a.idzona, a.idcentrocoste
          FROM tbpreventivoactivo pa
          JOIN tbpreventivocabecera pc ON pc.idpreventivo = pa.idpreventivo
          JOIN tbmaestroactivo a ON a.idactivo = pa.idactivo
         WHERE pa.contadorfecha = 1 AND coalesce(pa.periodo, 0) > 0 AND pa.fechainicio IS NOT NULL
    LOOP
        v_paso := CASE coalesce(r.tipoperiodo, 0)
                      WHEN 0 THEN make_interval(days => r.periodo)
                      WHEN 1 THEN make_interval(weeks => r.periodo)
                      WHEN 2 THEN make_interval(months => r.periodo)
                      ELSE make_interval(years => r.periodo) END;
        v_meses := array_fill(0, ARRAY[12]);
        v_fecha := r.fechainicio;
        WHILE v_fecha < v_hasta LOOP
            IF v_fecha >= v_desde THEN
                v_meses[extract(month FROM v_fecha)::integer] := v_meses[extract(month FROM v_fecha)::integer] + 1;
            END IF;
            v_fecha := v_fecha + v_paso;
        END LOOP;
        "IDLineaActivo" := r.idlineaactivo; "IDPreventivo" := r.idpreventivo; "DescPreventivo" := r.descpreventivo;
        "IDActivo" := r.idactivo; "DescActivo" := r.descactivo; "IDClaseActivo" := r.idclaseactivo;
        "IDZona" := r.idzona; "IDCentroCoste" := r.idcentrocoste; "IDRutaOT" := r.idrutaot;
        "Periodo" := r.periodo; "TipoPeriodo" := r.tipoperiodo; "FechaInicio" := r.fechainicio;
        "FechaUltima" := r.fechaultima; "Obligatorio" := r.obligatorio;
        "Mes1" := v_meses[1]; "Mes2" := v_meses[2]; "Mes3" := v_meses[3]; "Mes4" := v_meses[4];
        "Mes5" := v_meses[5]; "Mes6" := v_meses[6]; "Mes7" := v_meses[7]; "Mes8" := v_meses[8];
        "Mes9" := v_meses[9]; "Mes10" := v_meses[10]; "Mes11" := v_meses[11]; "Mes12" := v_meses[12];
        "Total" := (SELECT sum(m) FROM unnest(v_meses) m);
        RETURN NEXT;
    END LOOP;
END $$;
