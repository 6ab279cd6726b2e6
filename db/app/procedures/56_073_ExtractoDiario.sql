-- sp_RptExtractoDiarioContable (073 DiarioContable.ObtenerDatosRptExtractoDiario): the extract of the
-- accounts (report LEXTRAC, printed from the journal CIDIARIO through its dialog frmExtracto). Of the
-- journal's lines the engine's filter selects (year, accounts, up to the last date, official only),
-- those before p_fechadesde make each account's opening balance, its first row "Saldo anterior"; the
-- others follow, each with the account's balance after it (Saldo), in the order p_orderby names
-- (IDCContable,FechaApunte,NAsiento or IDCContable,NDocumento). Debe, Haber and Saldo are in currency
-- A, or B when p_monedaa is false. Accounts whose balance ends at 0 are left out unless p_saldocero.
CREATE OR REPLACE FUNCTION sp_rptextractodiariocontable(p_filtro varchar, p_orderby varchar, p_saldocero boolean,
    p_monedaa boolean, p_fechadesde timestamp, p_fechahasta timestamp)
RETURNS TABLE ("ID" bigint, "IDEjercicio" varchar, "DescEjercicio" varchar, "IDCContable" varchar, "DescCContable" varchar,
               "FechaApunte" timestamp, "NAsiento" integer, "NDocumento" varchar, "DescApunte" varchar,
               "ImpDebeA" double precision, "ImpHaberA" double precision, "ImpApunteA" double precision,
               "ImpDebeB" double precision, "ImpHaberB" double precision, "ImpApunteB" double precision,
               "Debe" double precision, "Haber" double precision, "Saldo" double precision,
               "NDecimalesImpA" integer, "NDecimalesImpB" integer, "Oficial" boolean)
LANGUAGE plpgsql AS $$
DECLARE
    v_orden text := coalesce(nullif(btrim(p_orderby), ''), 'IDCContable,FechaApunte,NAsiento') || ', idapunte';
BEGIN
    RETURN QUERY EXECUTE format($q$
        WITH l AS (
            SELECT idapunte, idejercicio, idccontable, fechaapunte, nasiento, ndocumento, descapunte, coalesce(oficial, true) AS oficial,
                   coalesce(impdebea, 0) AS impdebea, coalesce(imphabera, 0) AS imphabera, coalesce(impapuntea, 0) AS impapuntea,
                   coalesce(impdebeb, 0) AS impdebeb, coalesce(imphaberb, 0) AS imphaberb, coalesce(impapunteb, 0) AS impapunteb
              FROM tbdiariocontable WHERE (%s) AND ($4 IS NULL OR fechaapunte <= $4)),
        x AS (
            SELECT 0 AS idapunte, idejercicio, idccontable, $1 AS fechaapunte, 0 AS nasiento, ''::varchar AS ndocumento,
                   'Saldo anterior'::varchar AS descapunte, true AS oficial,
                   coalesce(sum(impdebea) FILTER (WHERE fechaapunte < $1), 0) AS impdebea, coalesce(sum(imphabera) FILTER (WHERE fechaapunte < $1), 0) AS imphabera,
                   coalesce(sum(impapuntea) FILTER (WHERE fechaapunte < $1), 0) AS impapuntea, coalesce(sum(impdebeb) FILTER (WHERE fechaapunte < $1), 0) AS impdebeb,
                   coalesce(sum(imphaberb) FILTER (WHERE fechaapunte < $1), 0) AS imphaberb, coalesce(sum(impapunteb) FILTER (WHERE fechaapunte < $1), 0) AS impapunteb
              FROM l GROUP BY idejercicio, idccontable
            UNION ALL
            SELECT * FROM l WHERE $1 IS NULL OR fechaapunte >= $1),
        y AS (
            SELECT x.*, row_number() OVER (ORDER BY %s) AS id,
                   sum(CASE WHEN $2 THEN impapuntea ELSE impapunteb END)
                       OVER (PARTITION BY idejercicio, idccontable ORDER BY %s ROWS UNBOUNDED PRECEDING) AS saldo,
                   sum(CASE WHEN $2 THEN impapuntea ELSE impapunteb END) OVER (PARTITION BY idejercicio, idccontable) AS saldofinal
              FROM x)
        SELECT y.id, y.idejercicio, e.descejercicio, y.idccontable, p.descccontable, y.fechaapunte, y.nasiento, y.ndocumento,
               y.descapunte, y.impdebea, y.imphabera, y.impapuntea, y.impdebeb, y.imphaberb, y.impapunteb,
               CASE WHEN $2 THEN y.impdebea ELSE y.impdebeb END, CASE WHEN $2 THEN y.imphabera ELSE y.imphaberb END, y.saldo,
               (SELECT m.ndecimalesimp FROM tbmaestromoneda m WHERE m.idmoneda = (SELECT valor FROM tbparametro WHERE idparametro = 'MONINTA')),
               (SELECT m.ndecimalesimp FROM tbmaestromoneda m WHERE m.idmoneda = (SELECT valor FROM tbparametro WHERE idparametro = 'MONINTB')),
               y.oficial
          FROM y LEFT JOIN tbmaestroejercicio e ON e.idejercicio = y.idejercicio
          LEFT JOIN tbplancontable p ON p.idejercicio = y.idejercicio AND p.idccontable = y.idccontable
         WHERE $3 OR round(y.saldofinal::numeric, 6) <> 0
         ORDER BY y.id $q$, fin_filtro_where(p_filtro), v_orden, v_orden)
    USING p_fechadesde, p_monedaa, p_saldocero, p_fechahasta;
END $$;
