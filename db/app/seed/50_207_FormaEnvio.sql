INSERT INTO tbmaestroformaenvio (idformaenvio, descformaenvio, idproveedor) VALUES ('AGE', 'Agencia de transporte', NULL), ('PRO', 'Medios propios', NULL);
INSERT INTO tbmaestroformaenviodetalle (idformaenviodetalle, idformaenvio, conductor, dniconductor, matricula, remolque)
VALUES (nextval('xautonumerico_seq'), 'PRO', 'Conductor de la casa', '00000000T', '0000AAA', NULL);
