-- 005 Bodega: a building with a tank and a stack of barrels, for the deposits by building.
INSERT INTO tbbdgnave (idnave, descnave) VALUES ('N005', 'Nave de elaboración') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave, capacidad, disposicion, orientacion)
VALUES ('D005A', 'Depósito inox 5000 l', 0, 'N005', 5000, NULL, NULL),
       ('D005B', 'Pila de barricas', 1, 'N005', 4500, 0, 0) ON CONFLICT DO NOTHING;
