-- 005 Bodega: the work reports are kept by sub-vineyard (GESTFPADRE off); vineyard F005-1's campaign project
-- B005CAMP and a report of operator B005OPE pruning its sub-vineyard F005-2 for it.
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('GESTFPADRE', 'Partes de trabajo de fincas por finca padre', 'N')
ON CONFLICT DO NOTHING;
INSERT INTO tbobracabecera (idobra, nobra, descobra, idclase, idtipoobra, tipomnto, estado, nivel, idfinca, fechainicio, fechafin)
VALUES (90050002, 'B005CAMP', 'Campaña 2026 La Loma', 0, 'GEN', 0, 0, 0, '00500000-0000-0000-0000-0000000000f1', '2026-01-01', '2026-12-31')
ON CONFLICT DO NOTHING;
UPDATE tbbdgfinca SET idobracampaña = 90050002 WHERE idfinca = '00500000-0000-0000-0000-0000000000f1';
INSERT INTO tbbdgpartestrabajofinca (idpartestrabajofinca, fecha, idoperario, idtipoobra, idtipotrabajo, idsubtipotrabajo, idfinca, idfincahija,
                                     idobra, idobjetivocampo, horastrabajadas, horasextra, cantidadtrabajada, bono, gasto)
VALUES (90050201, '2026-03-02', 'B005OPE', 'GEN', 'B005LAB', 'B005PODA', '00500000-0000-0000-0000-0000000000f1',
        '00500000-0000-0000-0000-0000000000f2', 90050002, 'B005PODA', 8, 0, 420, 1, 0) ON CONFLICT DO NOTHING;
