-- 005 Bodega: the vineyard project B092OBRA of vineyard F092 with its pruning work, finished.
INSERT INTO tbbdgfinca (idfinca, cfinca, descfinca, idvariedad)
VALUES ('00920000-0000-0000-0000-0000000000f1', 'F092', 'Viña de la Obra', 'B005TEM') ON CONFLICT DO NOTHING;
INSERT INTO tbobracabecera (idobra, nobra, descobra, idclase, idtipoobra, tipomnto, estado, nivel, idfinca, fechainicio, fechafin,
                            idmoneda, cambioa, cambiob, idtipoiva, idclasificacionobra)
VALUES (90059201, 'B092OBRA', 'Campaña 2026 Viña de la Obra', 0, 'GEN', 0, 0, 0, '00920000-0000-0000-0000-0000000000f1',
        DATE '2026-01-01', DATE '2026-12-31', 'EUR', 1, 1, 'O21', 'GEN') ON CONFLICT DO NOTHING;
INSERT INTO tbobratrabajo (idtrabajo, idobra, codtrabajo, desctrabajo, nivel, secuencia, tipolinea, estado, idtipoobra, idtipotrabajo, idsubtipotrabajo, noacumular, facturable)
VALUES (90059202, 90059201, 'PODA', 'Poda', 0, 10, 0, 3, 'GEN', 'B005LAB', 'B005PODA', false, false) ON CONFLICT DO NOTHING;
