-- 190 TesoreriaContabilidad: the auditor that the customers' audit letters (CARTAUDICLIECAS,
-- CARTAUDICLIEENG) name, read from the parameters (174 Parametro AuditoriaCompra*).
INSERT INTO tbparametro (idparametro, descparametro, valor)
VALUES ('AUDCOMNOM', 'Auditoría: nombre del auditor', 'Auditores Asociados, S.L.'),
       ('AUDCOMDIR', 'Auditoría: dirección del auditor', 'Calle Mayor 1, 28001 Madrid'),
       ('AUDCOMMAIL', 'Auditoría: correo del auditor', 'auditoria@auditores.example')
ON CONFLICT (idparametro) DO NOTHING;
