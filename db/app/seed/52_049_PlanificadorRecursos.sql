-- 049 PlanificadorRecursos: a fitter (trade P49OF) who works 08:00 to 16:00 on weekdays from a week
-- ago for two months, with the weekend days of the week before today and of the week from today as
-- holidays (TipoDia 2) of that shift; project P49 with job P49-T1 (in progress) needing 16 hours of
-- the trade, 8 of them planned on the fitter tomorrow at 08:00; a task of the project of 6 hours
-- still to plan.
INSERT INTO tbmaestrooficio (idoficio, descoficio) VALUES ('P49OF', 'Montador');
INSERT INTO tbmaestrooperario (idoperario, descoperario, idoficio) VALUES ('P49OPE', 'Montador Uno', 'P49OF');
INSERT INTO tbtipoturno (idtipoturno, desctipoturno) VALUES ('P49T', 'Jornada de montadores');
INSERT INTO tbtipoturnolinea (idtipoturno, inicio, fin, duracion) VALUES ('P49T', '1900-01-01 08:00', '1900-01-01 16:00', 8);
INSERT INTO tbcalendariooperario (idoperario, fecha, tipodia, idtipoturno)
SELECT 'P49OPE', d::date, 0, 'P49T'
  FROM generate_series(current_date - 7, current_date + 60, interval '1 day') d
 WHERE extract(isodow FROM d) < 6;
INSERT INTO tbcalendariooperario (idoperario, fecha, tipodia, idtipoturno)
SELECT 'P49OPE', d::date, 2, 'P49T'
  FROM generate_series(current_date - 7, current_date + 6, interval '1 day') d
 WHERE extract(isodow FROM d) >= 6;
INSERT INTO tbobracabecera (idobra, nobra, descobra) VALUES (994901, 'P49', 'Montaje de naves');
INSERT INTO tbobratrabajo (idtrabajo, idobra, codtrabajo, desctrabajo, estado, fechainicio, fechafin)
VALUES (994902, 994901, 'P49-T1', 'Montaje de estructura', 3, current_date - 7, current_date + 60);
INSERT INTO tbobratrabajooperario (idtrabajoope, idobra, idtrabajo, idoficio, horasprev) VALUES (994903, 994901, 994902, 'P49OF', 16);
INSERT INTO tbobratarea (idtarea, idobra, idtrabajo, ntarea, desctarea, estado, idoficio, horasprev, fechainicioprev, fechafinprev)
VALUES (994904, 994901, 994902, 'P49-TA1', 'Revisión de anclajes', 2, 'P49OF', 6, current_date - 7, current_date + 60);
INSERT INTO tboperarioplan (idoperarioplan, idoperario, idtrabajoope, fecha, hora, horas)
VALUES (994905, 'P49OPE', 994903, current_date + 1, '08:00:00', 8);
