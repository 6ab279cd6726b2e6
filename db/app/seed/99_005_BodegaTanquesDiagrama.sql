-- 005 Bodega: the diagram 99001 "Diagrama 099" with the tanks D099A, D099B (empty), D099C (the wine T99C) and its own
-- empty tank D099K; a 2025 grape intake E-9902 of 300 kg (variety B005TEM; no grower's line, so the harvest's invoicing and quotas don't see it) still to go into a deposit,
-- which the diagram drops on D099K.
INSERT INTO tbbdgdeposito (iddeposito, descdeposito, tipodeposito, idnave, capacidad, ocupacion, idudmedida)
VALUES ('D099K', 'Depósito 099 K', 0, NULL, 2000, 0, 'L') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdiagrama (iddiagrama, descdiagrama, imagen) VALUES (99001, 'Diagrama 099', NULL) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgdiagramadeposito (iddiagrama, iddeposito, x, y, ancho, alto, bloqueado)
VALUES (99001, 'D099A', 10, 10, 50, 60, false), (99001, 'D099B', 80, 10, 50, 60, false), (99001, 'D099C', 150, 10, 50, 60, false),
       (99001, 'D099K', 220, 10, 50, 60, false)
ON CONFLICT DO NOTHING;
INSERT INTO tbbdgentrada (identrada, nentrada, vendimia, fecha, idvariedad, neto)
VALUES (990994, 'E-9902', 2025, DATE '2025-10-02', 'B005TEM', 300) ON CONFLICT DO NOTHING;
