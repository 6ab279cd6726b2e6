-- 014 CierreInventario: a correct closing proposal of October 2026 (not closed) with its line for the
-- table of part 004's item A4-MESA, and the regularisation of stock accounts 300 against 610.
INSERT INTO tbcierreinventario (idejercicio, idmescierre, fechacierre, propuestacorrecta, cerrado, contabilizado)
VALUES ('2026', 10, '2026-10-31', true, false, false);
INSERT INTO tbcierreinventariodetalle (iddetalle, idejercicio, idmescierre, idarticulo, idalmacen, stockfisico, stockactual,
    criteriovaloracion, precioalmacena, valora, precioestandara, preciofifofechaa, preciofifomvtoa, preciomedioa, precioultimoa, fechacalculo)
VALUES (1401, '2026', 10, 'A4-MESA', 'A4ALM', 0, 0, 0, 100, 0, 100, 20, 20, 20, 20, '2026-11-01');
INSERT INTO tbregularizacionexistencias (ccorigen, ccdestino) VALUES ('300', '610');
-- The stock and variation accounts the regularisation screen maps, in the chart of 2026.
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable)
SELECT '2026', v.c, v.d FROM (VALUES ('300', 'Existencias'), ('310', 'Materias primas'), ('610', 'Variación de existencias'),
    ('611', 'Variación de materias primas')) v(c, d)
WHERE NOT EXISTS (SELECT 1 FROM tbplancontable p WHERE p.idejercicio = '2026' AND p.idccontable = v.c);
-- September 2026's closing, closed and posted by the regularisation under entry 9014.
INSERT INTO tbcierreinventario (idejercicio, idmescierre, fechacierre, propuestacorrecta, cerrado, contabilizado, nasiento)
VALUES ('2026', 9, '2026-09-30', true, true, true, 9014);
INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, idccontable, descapunte, dh, impapuntea, impdebea, imphabera)
VALUES (901401, '2026', 9014, '2026-09-30', '300', 'Regularización de existencias', 'D', 200, 200, 0),
       (901402, '2026', 9014, '2026-09-30', '610', 'Regularización de existencias', 'H', 200, 0, 200);
