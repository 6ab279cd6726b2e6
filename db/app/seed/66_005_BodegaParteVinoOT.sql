-- 005 Bodega: 3 hours of the vine grower's labour on the wine T25 in the racking operation OP005-1.
INSERT INTO tbbdgvinomod (idvinomod, idvino, noperacion, idoperario, idcategoria, idhora, fecha, tiempo, tasa)
VALUES ('c0050000-0000-0000-0000-0000000000a1', 'c0050000-0000-0000-0000-000000000001', 'OP005-1', 'B005OPE', 'OF1', 'N',
        '2026-04-06', 3, 25) ON CONFLICT DO NOTHING;
