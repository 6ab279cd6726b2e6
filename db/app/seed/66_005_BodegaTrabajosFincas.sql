-- 005 Bodega: two works, pruning (under way) and harvest (pending), of the project of vineyard F005-2.
INSERT INTO tbobratrabajo (idtrabajo, idobra, codtrabajo, desctrabajo, nivel, secuencia, tipolinea, estado, fechainicio, fechafin, inversion)
VALUES (90050021, 90050001, 'PODA', 'Poda en verde', 0, 1, 0, 2, '2025-03-10', '2025-03-20', false),
       (90050022, 90050001, 'VEND', 'Vendimia manual', 0, 2, 0, 0, '2025-09-15', '2025-09-30', false) ON CONFLICT DO NOTHING;
