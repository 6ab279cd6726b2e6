-- 070 CRM procedures. Loaded after the names are folded to lower case.

-- spADDCuestionesEmpresa (EmpresaCuestion.GenerarCuestiones): gives a company a row, without an
-- answer, for every question of the questionnaire it has none for yet.
CREATE OR REPLACE FUNCTION spaddcuestionesempresa(p_idempresa varchar)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO tbempresacuestion (idempresa, idcuestion, fechacreacionaudi)
    SELECT p_idempresa, q.idcuestion, now()
      FROM tbmaestrocuestion q
     WHERE NOT EXISTS (SELECT 1 FROM tbempresacuestion ec
                        WHERE ec.idempresa = p_idempresa AND ec.idcuestion = q.idcuestion)
$$;
