-- 005 Bodega: the model project of the vineyards' campaign (numbered by the projects' counter) with its
-- pruning work, under a work type and subtype of field labour.
INSERT INTO tbobratipotrabajo (idtipoobra, idtipotrabajo, desctipotrabajo) VALUES ('GEN', 'B005LAB', 'Labores de campo') ON CONFLICT DO NOTHING;
INSERT INTO tbobrasubtipotrabajo (idtipoobra, idtipotrabajo, idsubtipotrabajo, descsubtipotrabajo, inversion)
VALUES ('GEN', 'B005LAB', 'B005PODA', 'Poda', false) ON CONFLICT DO NOTHING;
INSERT INTO tbobracabecera (idobra, nobra, descobra, idclase, idtipoobra, tipomnto, estado, nivel, idcontador)
VALUES (90050100, 'B005MOD', 'Modelo de campaña de viñedo', 0, 'GEN', 0, 0, 0, 'OBR') ON CONFLICT DO NOTHING;
INSERT INTO tbobratrabajo (idtrabajo, idobra, codtrabajo, desctrabajo, nivel, secuencia, tipolinea, estado, idtipoobra, idtipotrabajo, idsubtipotrabajo, noacumular, facturable)
VALUES (90050101, 90050100, 'PODA', 'Poda', 0, 1, 0, 0, 'GEN', 'B005LAB', 'B005PODA', false, false) ON CONFLICT DO NOTHING;
