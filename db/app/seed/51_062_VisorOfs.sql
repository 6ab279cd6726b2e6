-- 062 VisorOfs: the order OF-V62 of 10 desks (P50-MESA, 050's seed) with its assembly operation at
-- centre P50CEN, in the state the viewer lists (enumofEstado.Cerrada, 12), on the first day from tomorrow
-- that it and the next day are working days (Monday to Thursday), as the viewer moves work off weekends.
INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, idalmacen, estado, qfabricar, fechainicio, fechafin)
SELECT 996201, 'OF-V62', 'P50-MESA', 'P50ALM', 12, 10, d, d + 2
FROM (SELECT current_date + 1 + CASE extract(isodow FROM current_date + 1) WHEN 5 THEN 3 WHEN 6 THEN 2 WHEN 7 THEN 1 ELSE 0 END AS d) AS dia;
INSERT INTO tbordenruta (idordenruta, idorden, norden, idrutaop, secuencia, estado, tipooperacion, idoperacion, descoperacion,
                         idcentro, tiempoejecunit, udtiempoejec, tiempoprep, udtiempoprep, qfabricar, qbuena, fechainicio, fechafin)
SELECT 996202, 996201, 'OF-V62', 995002, 10, 0, 0, 'P50MONT', 'Montaje del escritorio', 'P50CEN', 30, 2, 0, 2, 10, 0,
       fechainicio + time '08:00', fechainicio + time '13:00'
FROM tbordenfabricacion WHERE idorden = 996201;
