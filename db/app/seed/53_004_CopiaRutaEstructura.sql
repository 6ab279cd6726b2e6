-- 004 MntoCopiaRutaEstructura: a table (C4-MESA) with its structure E1 (a board and four legs), a
-- second table with none yet (C4-MESA2), and a substitute board (C4-TABLERO2).
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo)
VALUES ('C4-MESA', 'Mesa de comedor', true), ('C4-MESA2', 'Mesa auxiliar', true),
       ('C4-TABLERO', 'Tablero de roble', true), ('C4-TABLERO2', 'Tablero de haya', true),
       ('C4-PATA', 'Pata torneada', true) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloestructura (idarticulo, idcomponente, cantidad, idestructura, descestructura, principal)
VALUES ('C4-MESA', 'C4-TABLERO', 1, 'E1', 'Estructura principal', true),
       ('C4-MESA', 'C4-PATA', 4, 'E1', 'Estructura principal', true) ON CONFLICT DO NOTHING;
INSERT INTO tbestructura (idestrcomp, idarticulo, idestructura, idcomponente, cantidad, merma, factor, cantidadproduccion, secuencia)
VALUES (990401, 'C4-MESA', 'E1', 'C4-TABLERO', 1, 0, 1, 1, 10),
       (990402, 'C4-MESA', 'E1', 'C4-PATA', 4, 0, 1, 1, 20) ON CONFLICT DO NOTHING;
