-- 062 VisorOfs: the order OF-V62 of 10 desks (P50-MESA, 050's seed) with its assembly operation at
-- centre P50CEN, in the state the viewer lists (enumofEstado.Cerrada, 12).
INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, idalmacen, estado, qfabricar, fechainicio, fechafin)
VALUES (996201, 'OF-V62', 'P50-MESA', 'P50ALM', 12, 10, current_date + 1, current_date + 3);
INSERT INTO tbordenruta (idordenruta, idorden, norden, idrutaop, secuencia, estado, tipooperacion, idoperacion, descoperacion,
                         idcentro, tiempoejecunit, udtiempoejec, tiempoprep, udtiempoprep, qfabricar, qbuena, fechainicio, fechafin)
VALUES (996202, 996201, 'OF-V62', 995002, 10, 0, 0, 'P50MONT', 'Montaje del escritorio', 'P50CEN', 30, 2, 0, 2, 10, 0,
        current_date + 1 + time '08:00', current_date + 1 + time '13:00');
