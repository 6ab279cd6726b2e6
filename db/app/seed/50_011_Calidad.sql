-- 011 Calidad: a few rows for the quality screens: an auditor, a rating and a homologation state;
-- a supplier and the valve it serves; a supplier incident of its valves (4 pieces at 12.5, 2 hours
-- of sorting at 30, 1 of recovery at 40, 10 of other costs and 15 of transport) with a corrective
-- action; an internal non-conformity of the valve; a rating criterion.
INSERT INTO tbmaestroauditor (idauditor, descauditor) VALUES ('AUD1', 'Auditor interno') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocalificacion (idcalificacion, desccalificacion, indicehasta, homologable) VALUES ('A', 'Excelente', 100, true) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroestadohomologacion (idestadohomologacion, descestadohomologacion) VALUES ('HOM', 'Homologado') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor) VALUES ('CALPROV', 'Válvulas del Norte') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, gestionstock, gestionstockporlotes, nserieobligatorio, activo)
VALUES ('CAL-VALV', 'Válvula de bola 1/2"', true, false, false, true) ON CONFLICT DO NOTHING;
INSERT INTO tbincidenciaproveedor (idincidencia, fechaincidencia, idproveedor, idarticulo, idlocalizacion, tipoincidencia, iddemerito,
                                   qservida, qverificada, qrechazada, qpieza, preciopieza, qtiemposeleccion, precioseleccion,
                                   qtiemporecuperacion, preciorecuperacion, otroscostes, costetransporte, descincidencia, cerrada, idresponsable)
VALUES ('INC000900', '2026-02-10', 'CALPROV', 'CAL-VALV', 'ALM', 0, 5, 100, 50, 5, 4, 12.5, 2, 30, 1, 40, 10, 15,
        'Válvulas con fuga', false, 'RCAL') ON CONFLICT DO NOTHING;
INSERT INTO tbincidenciaproveedoraccion (idincidenciaaccion, idincidencia, idaccioncorrectora, descaccion, fechaprevista)
VALUES (110001, 'INC000900', 'AC000900', 'Revisar el lote en origen', '2026-02-20') ON CONFLICT DO NOTHING;
INSERT INTO tbincidenciainterna (idincidencia, fechaincidencia, idarticulo, idlocalizacion, qrecepcionada, qrechazada, qrecuperada,
                                 qpieza, preciopieza, descincidencia, cerrada, idresponsable)
VALUES ('NCI000901', '2026-02-12', 'CAL-VALV', 'ALM', 40, 4, 1, 3, 12.5, 'Válvulas rayadas en montaje', false, 'RCAL') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocriteriovaloracion (idcriterio, desccriterio, sistema, tipocriterio, factoraponderar)
VALUES (901, 'Plazo de entrega', false, 1, 1) ON CONFLICT DO NOTHING;
-- The valve's supplier reference and a reception plan line of it (a visual check by a sample).
INSERT INTO tbarticuloproveedor (idarticulo, idproveedor, refproveedor) VALUES ('CAL-VALV', 'CALPROV', 'VN-12') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestromediocontrol (idmediocontrol, descmediocontrol) VALUES ('VIS', 'Visual') ON CONFLICT DO NOTHING;
INSERT INTO tbpautacalidad (idpauta, idarticulo, tipopauta, secuencia, especificacion, idmediocontrol, descpauta)
VALUES (901, 'CAL-VALV', 0, 10, 'Sin fugas a 10 bar', 'VIS', 'Estanqueidad') ON CONFLICT DO NOTHING;

-- The supplier's certificate in a quality standard, its valve delivered with a certificate, and a
-- purchase delivery note of the valve whose line was rated late on the delivery criterion (a slight
-- demerit).
INSERT INTO tbmaestroreferencial (idreferencial, descreferencial) VALUES ('ISO9001', 'ISO 9001') ON CONFLICT DO NOTHING;
UPDATE tbmaestroproveedor SET idreferencial = 'ISO9001', ncertificado = 'ES-9001-112', fechavalidezhomologacion = '2027-06-30',
       homologable = true WHERE idproveedor = 'CALPROV';
UPDATE tbarticuloproveedor SET certificadocalidad = true WHERE idarticulo = 'CAL-VALV' AND idproveedor = 'CALPROV';
INSERT INTO tbalbarancompracabecera (idalbaran, nalbaran, fechaalbaran, idproveedor, cambioa, cambiob, estado)
VALUES (110001, 'AC011-1', '2026-02-16', 'CALPROV', 1, 1, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbalbarancompralinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, qservida, precio, importe, importea, importeb)
VALUES (110001, 110001, 'CAL-VALV', 'Válvula de bola', 10, 12, 120, 120, 120) ON CONFLICT DO NOTHING;
INSERT INTO tbalbarancompravaloracion (idvaloracion, idlineaalbaran, idcriterio, iddemerito, correcto, diferencia, previsto, real, valor)
VALUES (110001, 110001, 901, 5, false, 3, 0, 3, 5) ON CONFLICT DO NOTHING;

-- A customer's order of valves promised for the 2nd of March and delivered on the 5th.
INSERT INTO tbmaestrocliente (idcliente, desccliente) VALUES ('CALCLI', 'Fontanería Central') ON CONFLICT DO NOTHING;
INSERT INTO tbpedidoventacabecera (idpedido, npedido, fechapedido, idcliente, cambioa, cambiob, estado)
VALUES (110001, 'PV011-1', '2026-02-20', 'CALCLI', 1, 1, 0) ON CONFLICT DO NOTHING;
INSERT INTO tbpedidoventalinea (idlineapedido, idpedido, idarticulo, descarticulo, qpedida, qservida, precio, importe, estado, fechaentrega)
VALUES (110001, 110001, 'CAL-VALV', 'Válvula de bola', 5, 5, 20, 100, 2, '2026-03-02') ON CONFLICT DO NOTHING;
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente, cambioa, cambiob, estado, idtipoalbaran)
VALUES (110001, 'AV011-1', '2026-03-05', 'CALCLI', 1, 1, 0, 'A061') ON CONFLICT DO NOTHING;
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idpedido, idlineapedido, idarticulo, descarticulo, qservida, precio, importe)
VALUES (110001, 110001, 110001, 110001, 'CAL-VALV', 'Válvula de bola', 5, 20, 100) ON CONFLICT DO NOTHING;
-- The supplier's current rating: grade A over last year.
INSERT INTO tbproveedorvaloracion (idvaloracion, idproveedor, idcalificacion, fechadesdecalificada, fechahastacalificada,
                                   fechaultimacalificacion, resultadoactual)
VALUES (110001, 'CALPROV', 'A', '2025-01-01', '2025-12-31', '2026-01-10', 96) ON CONFLICT DO NOTHING;

-- A procedure of the quality system and its yearly internal audit, with the procedure's line.
INSERT INTO tbmaestroresponsable (idresponsable, descresponsable) VALUES ('RCAL', 'Responsable de calidad') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroprocedimiento (idprocedimiento, descprocedimiento) VALUES ('PC-01', 'Control de compras') ON CONFLICT DO NOTHING;
INSERT INTO tbauditoriaprocedimiento (idauditoria, descauditoria, fechainicio, fechafin, idresponsable)
VALUES ('AUP-2026', 'Auditoría interna 2026', '2026-04-01', '2026-04-30', 'RCAL') ON CONFLICT DO NOTHING;
INSERT INTO tbauditoriaprocedimientolinea (idlineaauditoria, idauditoria, idprocedimiento, fechaprevista, puntoscalidad,
                                           puntosimplantacion, idauditor, idresponsable)
VALUES (110001, 'AUP-2026', 'PC-01', '2026-04-10', 0, 0, 'AUD1', 'RCAL') ON CONFLICT DO NOTHING;
-- The purchasing procedure's responsible, a check of quality and one of implementation (the
-- procedure audited on the first), and a revision.
UPDATE tbmaestroprocedimiento SET idresponsable = 'RCAL' WHERE idprocedimiento = 'PC-01';
INSERT INTO tbmaestrochequeo (idchequeo, descchequeo, tipochequeo) VALUES ('CHQ-DOC', 'Documentación al día', 0),
       ('CHQ-IMP', 'Procedimiento aplicado', 1) ON CONFLICT DO NOTHING;
INSERT INTO tbprocedimientochequeo (idprocchequeo, idprocedimiento, idchequeo) VALUES (110001, 'PC-01', 'CHQ-DOC') ON CONFLICT DO NOTHING;
INSERT INTO tbprocedimientorevision (idprocrev, idprocedimiento, fecharevision, idrevisado) VALUES (110001, 'PC-01', '2026-01-15', 'RCAL') ON CONFLICT DO NOTHING;

-- The valve's FMEA: its assembly operation, a leak failure mode with its effect (severity 7), its
-- cause (occurrence 3) and its control (detection 4).
INSERT INTO tbruta (idrutaop, idarticulo, idruta, secuencia, idoperacion, descoperacion)
VALUES (110001, 'CAL-VALV', '01', 10, 'MONT', 'Montaje de la válvula') ON CONFLICT DO NOTHING;
INSERT INTO tbamfemodofallo (idmodofallo, descmodofallo, idrutaop) VALUES (110001, 'Fuga por el asiento', 110001) ON CONFLICT DO NOTHING;
INSERT INTO tbamfeefecto (idefecto, descefecto, gravedad, idmodofallo, seguridad, significativa)
VALUES (110001, 'Pérdida de presión', 7, 110001, false, true) ON CONFLICT DO NOTHING;
INSERT INTO tbamfecausa (idcausa, desccausa, idmodofallo, ocurrencia, npr) VALUES ('110001', 'Junta mal asentada', 110001, 3, 84) ON CONFLICT DO NOTHING;
INSERT INTO tbamfecontrol (idcontrol, desccontrol, deteccion, idmodofallo) VALUES (110001, 'Prueba de estanqueidad', 4, 110001) ON CONFLICT DO NOTHING;

-- The customer's valves invoiced (1000) and a claim of 2 of them: 2000 parts per million.
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, cambioa, cambiob)
VALUES (110001, 'FV011-1', '2026-03-10', 'CALCLI', 1, 1) ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, idarticulo, descarticulo, cantidad, precio, importe, importea, importeb)
VALUES (110001, 110001, 'CAL-VALV', 'Válvula de bola', 1000, 20, 20000, 20000, 20000) ON CONFLICT DO NOTHING;
INSERT INTO tbincidenciainterna (idincidencia, fechaincidencia, idarticulo, idcliente, qrecepcionada)
VALUES ('NCI000902', '2026-03-20', 'CAL-VALV', 'CALCLI', 2) ON CONFLICT DO NOTHING;
-- An action of each internal non-conformity: the first's, of its responsible RCAL, closed by RCAL.
INSERT INTO tbincidenciainternaaccion (idincidenciaaccion, idincidencia, idaccioncorrectora, descaccion, fechaprevista, fechareal,
                                       idresponsablecierre, descaccioncierre, estado)
VALUES (110002, 'NCI000901', 'AC000901', 'Proteger las válvulas en el montaje', '2026-02-15', '2026-02-18', 'RCAL',
        'Protectores puestos en la línea', 0),
       (110003, 'NCI000902', 'AC000902', 'Revisar el embalaje', '2026-03-25', NULL, NULL, NULL, 0) ON CONFLICT DO NOTHING;

-- The valve's quality assurance plan for the customer: a member of its team, an acceptance result
-- and a planning element.
INSERT INTO tbpac (idpac, descpac, idarticulo, fechapac, idcliente, fechainicio, qanualprev, planocliente)
VALUES ('PAC-0001', 'Plan de la válvula de bola', 'CAL-VALV', '2026-01-20', 'CALCLI', '2026-01-20', 5000, true) ON CONFLICT DO NOTHING;
INSERT INTO tbpacaceptacion (idpacaceptacion, idpac, texto, ciclo, defectivointerno, cota, tcambio, aceptado)
VALUES (110001, 'PAC-0001', 'Muestras iniciales', 12, 0, 1, 15, 1) ON CONFLICT DO NOTHING;
INSERT INTO tbpacequipo (idpacequipo, idpac, texto) VALUES (110001, 'PAC-0001', 'Responsable de calidad del proyecto') ON CONFLICT DO NOTHING;
INSERT INTO tbpacelementolinea (idpacelementolinea, idpac, descpacelemento, idresponsable)
VALUES (110001, 'PAC-0001', 'Aprobación de muestras', 'RCAL') ON CONFLICT DO NOTHING;
