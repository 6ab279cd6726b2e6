-- 125 CosteStd: a table made of a bought top and a frame it makes of four legs and eight screws (10%
-- waste); the top's last purchase price is 30, a leg's standard price 5, a screw's 0.10: its last
-- cost works out at 30 + 4 x 5 + 8 x 1.1 x 0.10 = 50.88. A chair never calculated.
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, precioestandara, precioultimacompraa, activo)
VALUES ('C125-MESA', 'Mesa de comedor', 45, 0, true),
       ('C125-ARMAZON', 'Armazón de mesa', 0, 0, true),
       ('C125-TABLERO', 'Tablero de roble', 28, 30, true),
       ('C125-PATA', 'Pata torneada', 5, 0, true),
       ('C125-TORNILLO', 'Tornillo', 0.1, 0, true),
       ('C125-SILLA', 'Silla', 20, 0, true);
INSERT INTO tbarticuloestructura (idarticulo, idcomponente, cantidad, merma)
VALUES ('C125-MESA', 'C125-TABLERO', 1, 0), ('C125-MESA', 'C125-ARMAZON', 1, 0),
       ('C125-ARMAZON', 'C125-PATA', 4, 0), ('C125-ARMAZON', 'C125-TORNILLO', 8, 10);
