-- 011 Calidad: the valve's cause with a recommended and an adopted action, the audit line's quality
-- check with its points, and the plan's element with an action.
INSERT INTO tbamferecomendada (idrecomendada, descrecomendada, idcausa, idresponsable)
VALUES (110001, 'Verificar el par de apriete', 110001, 'RCAL') ON CONFLICT DO NOTHING;
INSERT INTO tbamfeadoptada (idadoptada, descadoptada, idcausa, ocurrencia, npr)
VALUES (110001, 'Llave dinamométrica en montaje', 110001, 1, 28) ON CONFLICT DO NOTHING;
INSERT INTO tbauditoriaprocedimientochequeos (idauditoriachequeo, idchequeo, idlineaauditoria, puntos, tipochequeo)
VALUES (110001, 'CHQ-DOC', 110001, 8, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbpacelementoaccion (idpacelementoaccion, idpac, idpacelementolinea, texto)
VALUES (110001, 'PAC-0001', 110001, 'Revisar las muestras con el cliente') ON CONFLICT DO NOTHING;
