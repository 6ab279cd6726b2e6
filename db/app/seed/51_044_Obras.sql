-- 044 Obras: an operator of the projects' weekly time sheets, with the normal and extra hour types
-- he books, assigned to the example project of 078 (P-EJ-01) with a task on its job 1.1, and the
-- hours he booked in the week of Monday 4 March 2024 (week 10): 8 normal hours on the Monday and 6
-- on the Tuesday on that task (14 hours of his on the project), not billed.
INSERT INTO tbmaestrooperario (idoperario, descoperario, idcategoria) VALUES ('O44OPE', 'Encargado de obra', 'OF1') ON CONFLICT DO NOTHING;
INSERT INTO tboperariohora (idoperario, idhora) VALUES ('O44OPE', 'N'), ('O44OPE', 'E') ON CONFLICT DO NOTHING;
INSERT INTO tbobraoperario (idoperobra, idobra, idoperario, descoperario, horasreal) VALUES (94400101, 97800100, 'O44OPE', 'Encargado de obra', 14)
ON CONFLICT DO NOTHING;
INSERT INTO tbobratarea (idtarea, idobra, idtrabajo, ntarea, desctarea, estado, idoperario, horasprev, horasreal, fechainicioreal)
VALUES (94400111, 97800100, 97800112, 'T-01', 'Encofrado de zapatas', 1, 'O44OPE', 40, 14, '2024-03-04')
ON CONFLICT DO NOTHING;
INSERT INTO tbobramodcontrol (idlineamodcontrol, idobra, idtrabajo, idtarea, idoperario, idhora, fechainicio, fechafin, horasrealmod, idcategoria, facturable, facturado)
VALUES (94400121, 97800100, 97800112, 94400111, 'O44OPE', 'N', '2024-03-04', '2024-03-04', 8, 'OF1', false, false),
       (94400122, 97800100, 97800112, 94400111, 'O44OPE', 'N', '2024-03-05', '2024-03-05', 6, 'OF1', false, false)
ON CONFLICT DO NOTHING;
