-- Procedures of 082 RH (human resources) the business code calls by name. Loaded after the names are
-- folded to lower case, so the bodies name tables and columns in lower case.

-- The seniority of the employees of a company (RHOperarioContrato.GetAntiguedad; all companies when the
-- company is empty): each contract in force at some day of the period, with the date the employee
-- joined (FechaIngreso, else FechaInicio), the date it ended (FechaBaja) and the time from joining to
-- the end of the period or the end of the contract, whichever comes first, in days and whole years.
CREATE OR REPLACE FUNCTION frhantiguedad(p_idempresa varchar, p_fechadesde timestamp, p_fechahasta timestamp)
RETURNS TABLE ("IDOperario" varchar, "DescOperario" varchar, "IDEmpresa" varchar, "DescEmpresa" varchar,
               "IDSeccion" varchar, "IDOpContrato" integer, "FechaIngreso" timestamp, "FechaBaja" timestamp,
               "DiasAntiguedad" integer, "AñosAntiguedad" integer)
LANGUAGE sql STABLE AS $$
    SELECT c.idoperario, o.descoperario, c.idempresa, e.descempresa, c.idseccion, c.idopcontrato,
           coalesce(c.fechaingreso, c.fechainicio), c.fechabaja,
           (least(coalesce(c.fechabaja, p_fechahasta), p_fechahasta)::date - coalesce(c.fechaingreso, c.fechainicio)::date),
           extract(year FROM age(least(coalesce(c.fechabaja, p_fechahasta), p_fechahasta), coalesce(c.fechaingreso, c.fechainicio)))::integer
      FROM tbrhoperariocontrato c
      JOIN tbmaestrooperario o ON o.idoperario = c.idoperario
      LEFT JOIN tbrhempresa e ON e.idempresa = c.idempresa
     WHERE (coalesce(p_idempresa, '') = '' OR c.idempresa = p_idempresa)
       AND coalesce(c.fechaingreso, c.fechainicio) <= p_fechahasta
       AND (c.fechabaja IS NULL OR c.fechabaja >= p_fechadesde)
     ORDER BY c.idoperario, c.idopcontrato
$$;

-- A reference calendar takes, for a year, the days of the company's official calendar
-- (CalendarioReferencia.CopiarCalendarioOficial): its days of that year are replaced.
CREATE OR REPLACE FUNCTION sp_rhcopiarcalendarioempresa(p_idcalendario varchar, p_año integer)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    DELETE FROM tbmaestrocalendarioreferenciadetalle
     WHERE idcalendario = p_idcalendario AND extract(year FROM fecha) = p_año;
    INSERT INTO tbmaestrocalendarioreferenciadetalle (idcalendario, fecha, tipodia, idtipoturno)
    SELECT p_idcalendario, fecha, tipodia, idtipoturno
      FROM tbcalendarioempresa WHERE extract(year FROM fecha) = p_año;
END $$;

-- A reference calendar takes, for a year, the days of another reference calendar
-- (CalendarioReferencia.CopiarCalendarioDesdeOtroCalendario): its days of that year are replaced.
CREATE OR REPLACE FUNCTION sp_rhcopiarcalendariodesdeotrocalendario(p_idcalendario varchar, p_año integer,
                                                                     p_idcalendariocopia varchar)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    DELETE FROM tbmaestrocalendarioreferenciadetalle
     WHERE idcalendario = p_idcalendario AND extract(year FROM fecha) = p_año;
    INSERT INTO tbmaestrocalendarioreferenciadetalle (idcalendario, fecha, tipodia, idtipoturno)
    SELECT p_idcalendario, fecha, tipodia, idtipoturno
      FROM tbmaestrocalendarioreferenciadetalle
     WHERE idcalendario = p_idcalendariocopia AND extract(year FROM fecha) = p_año;
END $$;

-- One survey of a type (RHEncuesta.Generar...): its header, in course (Estado 0), for whom it is (an
-- employee with company and section, a customer, a supplier, a CRM company, or nobody when anonymous)
-- and an empty answer for each question of the type's dimensions. A training action of 0 is none.
CREATE OR REPLACE FUNCTION rh_nuevaencuesta(p_idtipoencuesta varchar, p_fecha timestamp, p_objetivo varchar,
                                            p_idempresa varchar, p_idseccion varchar, p_idaccion integer,
                                            p_idoperario varchar, p_idcliente varchar, p_idproveedor varchar,
                                            p_idcuenta varchar, p_anonima boolean)
RETURNS integer
LANGUAGE plpgsql AS $$
DECLARE
    v_id integer := xautonumericvalue();
BEGIN
    INSERT INTO tbrhencuesta (idencuesta, idtipoencuesta, fecha, idoperario, idempresa, idseccion, idaccion,
                              idcliente, idproveedor, objetivo, anonima, estado)
    VALUES (v_id, p_idtipoencuesta, p_fecha, p_idoperario, coalesce(p_idcuenta, p_idempresa), p_idseccion,
            nullif(p_idaccion, 0), p_idcliente, p_idproveedor, p_objetivo, p_anonima, 0);
    INSERT INTO tbrhencuestarespuestas (idencuestarespuesta, idencuesta, iddimension, idpregunta)
    SELECT xautonumericvalue(), v_id, d.iddimension, p.idpregunta
      FROM tbrhencuestadimension d JOIN tbrhencuestapregunta p ON p.iddimension = d.iddimension
     WHERE d.idtipoencuesta = p_idtipoencuesta
     ORDER BY d.iddimension, p.orden, p.idpregunta;
    RETURN v_id;
END $$;

-- A named survey for an employee (of a training action when given).
CREATE OR REPLACE FUNCTION sp_rhgenerarencuestas(p_idtipoencuesta varchar, p_fecha timestamp, p_objetivo varchar,
                                                 p_idempresa varchar, p_idseccion varchar, p_idaccion integer,
                                                 p_idoperario varchar)
RETURNS void
LANGUAGE sql AS $$
    SELECT rh_nuevaencuesta(p_idtipoencuesta, p_fecha, p_objetivo, p_idempresa, p_idseccion, p_idaccion,
                            p_idoperario, NULL, NULL, NULL, false);
$$;

-- Anonymous surveys for the staff (of a company and section, of a training action): as many as asked.
CREATE OR REPLACE FUNCTION sp_rhgenerarencuestasanonimas(p_idtipoencuesta varchar, p_fecha timestamp, p_objetivo varchar,
                                                         p_idempresa varchar, p_idseccion varchar, p_idaccion integer,
                                                         p_numiteraciones integer)
RETURNS void
LANGUAGE sql AS $$
    SELECT rh_nuevaencuesta(p_idtipoencuesta, p_fecha, p_objetivo, p_idempresa, p_idseccion, p_idaccion,
                            NULL, NULL, NULL, NULL, true)
      FROM generate_series(1, greatest(coalesce(p_numiteraciones, 1), 1));
$$;

-- Anonymous surveys for customers, suppliers or CRM companies: as many as asked.
CREATE OR REPLACE FUNCTION sp_generarencuestasanonimasclienteproveedorcuenta(p_idtipoencuesta varchar, p_fecha timestamp,
                                                                             p_objetivo varchar, p_idaccion integer,
                                                                             p_numiteraciones integer)
RETURNS void
LANGUAGE sql AS $$
    SELECT rh_nuevaencuesta(p_idtipoencuesta, p_fecha, p_objetivo, NULL, NULL, p_idaccion, NULL, NULL, NULL, NULL, true)
      FROM generate_series(1, greatest(coalesce(p_numiteraciones, 1), 1));
$$;

-- A named survey for a customer, a supplier or a CRM company.
CREATE OR REPLACE FUNCTION sp_generarencuestascliente(p_idtipoencuesta varchar, p_fecha timestamp, p_objetivo varchar,
                                                      p_idcliente varchar, p_idaccion integer)
RETURNS integer
LANGUAGE sql AS $$
    SELECT rh_nuevaencuesta(p_idtipoencuesta, p_fecha, p_objetivo, NULL, NULL, p_idaccion, NULL, p_idcliente, NULL, NULL, false);
$$;

CREATE OR REPLACE FUNCTION sp_generarencuestasproveedor(p_idtipoencuesta varchar, p_fecha timestamp, p_objetivo varchar,
                                                        p_idproveedor varchar, p_idaccion integer)
RETURNS integer
LANGUAGE sql AS $$
    SELECT rh_nuevaencuesta(p_idtipoencuesta, p_fecha, p_objetivo, NULL, NULL, p_idaccion, NULL, NULL, p_idproveedor, NULL, false);
$$;

CREATE OR REPLACE FUNCTION sp_generarencuestascuenta(p_idtipoencuesta varchar, p_fecha timestamp, p_objetivo varchar,
                                                     p_idcuenta varchar, p_idaccion integer)
RETURNS integer
LANGUAGE sql AS $$
    SELECT rh_nuevaencuesta(p_idtipoencuesta, p_fecha, p_objetivo, NULL, NULL, p_idaccion, NULL, NULL, NULL, p_idcuenta, false);
$$;
