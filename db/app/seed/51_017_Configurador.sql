-- 017 Configurador: a configurable desk (C17-MESA) whose structure S1 holds a top (C17-TABLERO)
-- and legs (C17-PATA), a width characteristic with two values, a formula on it, a configuration
-- family with the characteristic, a condition (legs from a width of 60) and an action (6 legs over a width
-- of 100) on the legs' line, an assembly route R1, and a pending evaluation.
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, idfamilia, precioestandara, idestado, activo, configurable)
VALUES ('C17-MESA', 'Mesa configurable', 'A4PT', 'A4F1', 150, 'ACT', true, true),
       ('C17-TABLERO', 'Tablero configurable', 'A4MP', 'A4F2', 40, 'ACT', true, false),
       ('C17-PATA', 'Pata configurable', 'A4MP', 'A4F2', 6, 'ACT', true, false);
INSERT INTO tbarticuloestructura (idarticulo, idcomponente, cantidad, idestructura, principal)
VALUES ('C17-MESA', 'C17-TABLERO', 1, 'S1', true);
INSERT INTO tbestructura (idestrcomp, idarticulo, idestructura, idcomponente, cantidad, merma, secuencia)
VALUES (991701, 'C17-MESA', 'S1', 'C17-TABLERO', 1, 0, 10),
       (991702, 'C17-MESA', 'S1', 'C17-PATA', 4, 0, 20);
INSERT INTO tbmaestrocaracteristica (idcaracteristica, desccaracteristica, tipodato, tipocaracteristica, tipovalor, idformula)
VALUES ('C17ANCHO', 'Ancho', 0, 1, 0, NULL);
INSERT INTO tbcaracteristicavalor (idcaracteristica, valor, descvalor, predeterminado)
VALUES ('C17ANCHO', '80', 'Ochenta', true), ('C17ANCHO', '120', 'Ciento veinte', false);
INSERT INTO tbcfgmaestroformula (idformula, descformula, formula, validada)
VALUES ('C17F1', 'Patas por ancho', 'C17F1 = IIf(C17ANCHO > 100, 6, 4)', true),
       ('C17F2', 'Mesa con patas', 'C17F2 = (C17ANCHO >= 60)', true);
INSERT INTO tbcfgmaestrofamiliaconfiguracion (idfamiliaconfiguracion, descfamiliaconfiguracion, nota)
VALUES ('C17FAM', 'Mesas de oficina', 'Mesas configurables por ancho');
INSERT INTO tbcfgfamiliacaractconfig (idfamiliaconfiguracion, idcaracteristica, obligatoria, ordenaplicacion, valorpredeterminado)
VALUES ('C17FAM', 'C17ANCHO', true, 1, '80');
INSERT INTO tbcfgfamiliacaracteristicavalor (idfamiliaconfiguracion, idcaracteristica, idvalor, descvalor)
VALUES ('C17FAM', 'C17ANCHO', '80', 'Ochenta');
INSERT INTO tbcfgestructuracaracteristica (idestrcaracteristica, idpadre, idarticulo, idestructura, idestrcomp, idcomponente, nivel, idcaracteristica, tipocaracteristica, tipodato, tipovalor, valorpredeterminado, ordenaplicacion)
VALUES (991711, 'C17-MESA', 'C17-MESA', 'S1', 991702, 'C17-PATA', 1, 'C17ANCHO', 1, 0, 0, '80', 1);
INSERT INTO tbcfgestructuraaccion (idestructuraaccion, idpadre, idestructura, idestrcomp, idcomponente, nivel, secuencia, tipoaccion, objetocampo, tipovalor, valor)
VALUES (991712, 'C17-MESA', 'S1', 991702, 'C17-PATA', 1, 1, 3, 'Cantidad', 1, 'C17F1');
INSERT INTO tbcfgevaluadorcabecera (idevaluador, nevaluador, idarticuloconfigurable, idarticuloaconfigurar, idarticuloconfigurado, contradical, idestructura, estado, fechacreacion)
VALUES (991720, 'EV17-1', 'C17-MESA', NULL, 'C17MESA', 1, 'S1', 0, current_date);
INSERT INTO tbcfgestructuracondicion (idestructuracond, idpadre, idestructura, idestrcomp, idcomponente, nivel, formulacondicion)
VALUES (991713, 'C17-MESA', 'S1', 991702, 'C17-PATA', 1, 'C17F2');
INSERT INTO tbarticuloruta (idarticulo, idruta, descruta, principal) VALUES ('C17-MESA', 'R1', 'Montaje de mesa', true);
INSERT INTO tbmaestrocentro (idcentro, desccentro, tasaejecuciona) VALUES ('C17CEN', 'Montaje de mesas', 20);
INSERT INTO tbruta (idrutaop, idarticulo, idruta, secuencia, idoperacion, descoperacion, idcentro, tiempoejecunit, udtiempoejec)
VALUES (991730, 'C17-MESA', 'R1', 10, 'C17MONT', 'Montaje', 'C17CEN', 0.5, 2);
INSERT INTO tbcfgrutaaccion (idrutaaccion, idarticulo, idruta, idrutaop, idoperacion, nivel, secuencia, tipoaccion, objetocampo, tipovalor, valor)
VALUES (991731, 'C17-MESA', 'R1', 991730, 'C17MONT', 0, 1, 1, 'TIEMPO', 0, '10');
