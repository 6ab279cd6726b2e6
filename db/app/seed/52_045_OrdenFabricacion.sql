-- 045 OrdenFabricacion: the factory exit (SFA) is the consumption type of the reports; order
-- OF045-0004 for 4 tables in A4ALM, started with none made, one top P045-TAPA each (with 5% waste; 50
-- in A4ALM) and its assembly operation: the complete order report's; and a report of it whose 2 tops
-- have no stock movement yet (dated in December, after the periods the inventory close tests close): the structure control's.
UPDATE tbmaestrotipomovimiento SET consumo = true WHERE idtipomovimiento = 4;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, idfamilia, gestionstock, fabrica, activo)
VALUES ('P045-TAPA', 'Tapa de mesa', 'A4MP', 'A4F2', true, false, true)
ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico) VALUES ('P045-TAPA', 'A4ALM', true, 50)
ON CONFLICT DO NOTHING;
INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, idalmacen, estado, prioridad, qfabricar, qfabricada,
                                fechacreacion, fechainicio, fechafin, parammaterial, paramterminado, idestructura, idruta, texto)
VALUES (990480, 'OF045-0004', 'P045-MESA', 'A4ALM', 3, 1, 4, 0,
        DATE '2026-01-19', DATE '2026-01-20', DATE '2026-01-22', 1, 1, 'E1', 'R1', 'Mesas de la OF completa')
ON CONFLICT DO NOTHING;
INSERT INTO tbordenestructura (idordenestructura, idorden, norden, idcomponente, idalmacen, cantidad, merma, secuencia, qnecesaria, qconsumida)
VALUES (990481, 990480, 'OF045-0004', 'P045-TAPA', 'A4ALM', 1, 5, 10, 4, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbordenruta (idordenruta, idorden, norden, secuencia, tipooperacion, idoperacion, descoperacion, idcentro,
                         qfabricar, qbuena, controlproduccion, estadoanalisis)
VALUES (990482, 990480, 'OF045-0004', 10, 0, 'MONT', 'Montaje', 'P045C', 4, 0, true, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico) VALUES ('P045-MESA', 'A4ALM', true, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbofcontrol (idofcontrol, idorden, norden, idordenruta, secuencia, idarticulo, idcentro, idoperacion, idoperario,
                         fechainicio, fechafin, qbuena, qrechazada, qdudosa, tmaquina, thombre)
VALUES (990484, 990480, 'OF045-0004', 990482, 10, 'P045-MESA', 'P045C', 'MONT', 'O115',
        DATE '2026-12-01', DATE '2026-12-01', 0, 0, 0, 0, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbofcontrolestructura (idofcontrolestructura, idofcontrol, idordenestructura, idcomponente, idalmacen, qmovimiento)
VALUES (990485, 990484, 990481, 'P045-TAPA', 'A4ALM', -2)
ON CONFLICT DO NOTHING;
