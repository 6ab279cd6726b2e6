-- 081 Produccion: a plant's data capture type (its files are given where the plant keeps them), the
-- polishing bench that captures through it, and a released work order OF081-0001 of 4 stools
-- (045's C045-TABURETE) polished there, which is written to the capture files each time it is saved.
INSERT INTO tbmaestrotipocaptura (idcaptura, desccaptura, frecuenciacontrol) VALUES ('CAP081', 'Captura de pulido', 2);
INSERT INTO tbmaestrocentro (idcentro, desccentro, tasaejecuciona, tasamanoobraa, idseccion, idcaptura, tiempoparada)
VALUES ('C081CAP', 'Banco de pulido', 25, 20, 'PRD', 'CAP081', 15);
INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, idalmacen, estado, prioridad, qfabricar, qfabricada,
                                fechacreacion, fechainicio, fechafin, fechainicioprog, fechafinprog, idestructura, idruta)
VALUES (9650811, 'OF081-0001', 'C045-TABURETE', 'A4ALM', 2, 1, 4, 0, DATE '2026-03-02', DATE '2026-03-04', DATE '2026-03-05',
        DATE '2026-03-04', DATE '2026-03-05', 'E1', 'R1');
INSERT INTO tbordenruta (idordenruta, idorden, norden, secuencia, tipooperacion, idoperacion, descoperacion, idcentro,
                         tiempoprep, udtiempoprep, tiempoejecunit, udtiempoejec, qfabricar, qbuena, controlproduccion, estadoanalisis)
VALUES (9650812, 9650811, 'OF081-0001', 10, 0, 'PUL', 'Pulido', 'C081CAP', 1, 2, 0.5, 2, 4, 0, true, 0);
