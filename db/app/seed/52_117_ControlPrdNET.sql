-- 117 ControlPrdNET: operator 1170 (reports production at the terminal), the press C117PRE, the
-- started order 1170001 for 20 brackets with its pressing operation at C117PRE, and two causes of
-- rejection for the terminal's reject buttons.
INSERT INTO tbmaestrooperario (idoperario, descoperario, bonosproduccion)
VALUES ('1170', 'Operario de prensa', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocentro (idcentro, desccentro, tasaejecuciona, tasamanoobraa)
VALUES ('C117PRE', 'Prensa de terminal', 40, 20)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, fabrica, activo)
VALUES ('C117-SOPORTE', 'Soporte prensado', true, true)
ON CONFLICT DO NOTHING;
INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, estado, prioridad, qfabricar, qfabricada, fechacreacion, fechainicio, fechafin)
VALUES (991170, '1170001', 'C117-SOPORTE', 3, 1, 20, 0, DATE '2026-02-02', DATE '2026-02-03', DATE '2026-02-05')
ON CONFLICT DO NOTHING;
INSERT INTO tbordenruta (idordenruta, idorden, norden, secuencia, tipooperacion, idoperacion, descoperacion, idcentro,
                         idudproduccion, factorproduccion, factorhombre, qfabricar, controlproduccion)
VALUES (991171, 991170, '1170001', 10, 0, 'PRENSA', 'Prensado', 'C117PRE', 'UD', 1, 1, 20, true)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocausarechazo (idcausarechazo, desccausarechazo)
VALUES ('R117A', 'Rebaba'), ('R117B', 'Grieta')
ON CONFLICT DO NOTHING;
