-- 045 OrdenFabricacion: a made article (P045-MESA, a table made of a board P045-TABLERO at the
-- assembly bench P045C, 30 an hour of machine and 20 of labour, packed 2 a box) and its work order
-- OF045-0001 for 10 tables in warehouse A4ALM, started (5 made), with its material, its one operation
-- and the sales order it came from (structure E1, route R1).
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, idfamilia, gestionstock, fabrica, activo, qembalaje)
VALUES ('P045-MESA', 'Mesa de comedor', 'A4PT', 'A4F1', true, true, true, 2),
       ('P045-TABLERO', 'Tablero de roble', 'A4MP', 'A4F2', true, false, true, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocentro (idcentro, desccentro, tasaejecuciona, tasamanoobraa, idseccion)
VALUES ('P045C', 'Banco de montaje', 30, 20, 'PRD')
ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloestructura (idarticulo, idestructura, idcomponente, cantidad, principal)
VALUES ('P045-MESA', 'E1', 'P045-TABLERO', 1, true)
ON CONFLICT DO NOTHING;
INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, idalmacen, estado, prioridad, qfabricar, qfabricada,
                                fechacreacion, fechainicio, fechafin, parammaterial, paramterminado, idestructura, idruta, texto)
VALUES (990450, 'OF045-0001', 'P045-MESA', 'A4ALM', 3, 1, 10, 5,
        DATE '2026-01-05', DATE '2026-01-07', DATE '2026-01-09', 1, 2, 'E1', 'R1', 'Serie de mesas')
ON CONFLICT DO NOTHING;
INSERT INTO tbordenestructura (idordenestructura, idorden, norden, idcomponente, idalmacen, cantidad, secuencia, qnecesaria, qconsumida)
VALUES (990451, 990450, 'OF045-0001', 'P045-TABLERO', 'A4ALM', 1, 10, 10, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbordenruta (idordenruta, idorden, norden, secuencia, tipooperacion, idoperacion, descoperacion, idcentro,
                         qfabricar, qbuena, controlproduccion, estadoanalisis)
VALUES (990452, 990450, 'OF045-0001', 10, 0, 'MONT', 'Montaje', 'P045C', 10, 5, true, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloestructura (idarticulo, idestructura, idcomponente, cantidad, principal)
VALUES ('P045-MESA', 'E1', 'P045-TABLERO', 1, true)
ON CONFLICT DO NOTHING;
INSERT INTO tbordenfabricacionorigen (idordenorigen, idorden, tipoorigen, norigen, cantidad)
VALUES (990453, 990450, 0, 'PV045-0001', 10)
ON CONFLICT DO NOTHING;
-- Its first report (5 good, 1 rejected for lack of material, 1 doubtful; an hour of machine, two of
-- labour) by operator O115, and the
-- lot L045 of the board given to it.
INSERT INTO tbmaestrocausarechazo (idcausarechazo, desccausarechazo) VALUES ('R045', 'Falta de material')
ON CONFLICT DO NOTHING;
INSERT INTO tbofcontrol (idofcontrol, idorden, norden, idordenruta, secuencia, idarticulo, idcentro, idoperacion, idoperario,
                         fechainicio, fechafin, qbuena, qrechazada, qdudosa, tmaquina, thombre)
VALUES (990454, 990450, 'OF045-0001', 990452, 10, 'P045-MESA', 'P045C', 'MONT', 'O115',
        DATE '2026-01-07', DATE '2026-01-07', 5, 1, 1, 1, 2)
ON CONFLICT DO NOTHING;
INSERT INTO tbofcontrolrechazo (idofcontrolrechazo, idofcontrol, idcausarechazo, qrechazada) VALUES (990455, 990454, 'R045', 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbofcontroldudosa (idofcontroldudosa, idofcontrol, idordenruta, idcausarechazo, qdudosa) VALUES (990456, 990454, 990452, 'R045', 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbordenestructuralote (idordenestructuralote, idordenestructura, idorden, secuencia, lote, ubicacion, cantidad, cantidadconsumida)
VALUES (990457, 990451, 990450, 10, 'L045', 'U1', 10, 5)
ON CONFLICT DO NOTHING;
-- A second order, OF045-0002, all of its 4 tables made and still started: the one the closing screen closes.
INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, idalmacen, estado, prioridad, qfabricar, qfabricada,
                                fechacreacion, fechainicio, fechafin, parammaterial, paramterminado, idestructura, idruta, texto)
VALUES (990460, 'OF045-0002', 'P045-MESA', 'A4ALM', 3, 1, 4, 4,
        DATE '2026-01-05', DATE '2026-01-06', DATE '2026-01-08', 1, 2, 'E1', 'R1', 'Mesas de muestra')
ON CONFLICT DO NOTHING;
-- A third order, OF045-0003, whose material leaves by voucher (ParamMaterial 4): 6 boards to issue
-- from A4ALM, where there are 50.
INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, idalmacen, estado, prioridad, qfabricar, qfabricada,
                                fechacreacion, fechainicio, fechafin, parammaterial, paramterminado, idestructura, idruta, texto)
VALUES (990470, 'OF045-0003', 'P045-MESA', 'A4ALM', 2, 1, 6, 0,
        DATE '2026-01-12', DATE '2026-01-13', DATE '2026-01-15', 4, 2, 'E1', 'R1', 'Mesas por vale')
ON CONFLICT DO NOTHING;
INSERT INTO tbordenestructura (idordenestructura, idorden, norden, idcomponente, idalmacen, cantidad, secuencia, qnecesaria, qconsumida)
VALUES (990471, 990470, 'OF045-0003', 'P045-TABLERO', 'A4ALM', 1, 10, 6, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico) VALUES ('P045-TABLERO', 'A4ALM', true, 50)
ON CONFLICT DO NOTHING;
