-- 045 OrdenFabricacion: a stool made of a board (structure E1) at the assembly bench P045C by its route
-- R1, whose step has an alternative critical bench (the centre's search of an order's operation made
-- from that step offers both benches).
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, idfamilia, gestionstock, fabrica, activo)
VALUES ('C045-TABURETE', 'Taburete de roble', 'A4PT', 'A4F1', true, true, true);
INSERT INTO tbmaestrocentro (idcentro, desccentro, tasaejecuciona, tasamanoobraa, idseccion, critico)
VALUES ('C045ALT', 'Banco de montaje auxiliar', 30, 20, 'PRD', true);
INSERT INTO tbarticuloestructura (idarticulo, idestructura, idcomponente, cantidad, principal)
VALUES ('C045-TABURETE', 'E1', 'P045-TABLERO', 1, true);
INSERT INTO tbruta (idrutaop, idarticulo, idruta, secuencia, tipooperacion, idoperacion, descoperacion, idcentro)
VALUES (9650451, 'C045-TABURETE', 'R1', 10, 0, 'MONT', 'Montaje', 'P045C');
INSERT INTO tbrutaalternativo (id, idrutaop, idcentro) VALUES (9650451, 9650451, 'C045ALT');
