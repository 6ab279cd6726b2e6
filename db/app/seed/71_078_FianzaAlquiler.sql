-- 078 Obra / 003 Alquiler: a rental deposit to post ("Contabilizar Fianza" of OBALQUILER): the job of
-- the rental ALQ-003F of the customer O78CLI, of the management centre CG078F whose own bank (BP078) takes the deposit; the
-- deposit account of the rental's customer O78CLI; the kinds of collection the deposit and its
-- compensation are written as (parameters CONTFIANZA, COMPFIANZA).
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
SELECT to_char(now(), 'YYYY'), v.c, v.d, true
  FROM (VALUES ('572000078', 'Banco de los alquileres'), ('180000078', 'Fianzas recibidas de clientes de alquiler')) v(c, d)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrobanco (idbanco, descbanco) VALUES ('0078', 'Banco de los alquileres') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrobancopropio (idbancopropio, descbancopropio, idbanco, sucursal, digitocontrol, ncuenta, ccontable)
VALUES ('BP078', 'Banco de los alquileres', '0078', '0001', '00', '0000000078', '572000078');
INSERT INTO tbmaestrocentrogestion (idcentrogestion, desccentrogestion, idbancopropio) VALUES ('CG078F', 'Alquileres', 'BP078');
UPDATE tbmaestrocliente SET ccfianza = '180000078' WHERE idcliente = 'O78CLI';
INSERT INTO tbmaestrotipocobro (idtipocobro, desctipo) VALUES (78001, 'Fianza de alquiler'), (78002, 'Compensación de fianza');
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
    ('CONTFIANZA', 'Tipo de cobro de las fianzas', '78001'), ('COMPFIANZA', 'Tipo de cobro de la compensación de fianzas', '78002');
INSERT INTO tbobracabecera (idobra, nobra, descobra, idcliente, idtipoobra, idclasificacionobra, tipomnto, estado, nivel, fechaobra, fechainicio, idmoneda,
                            cambioa, cambiob, idtipoiva, diafacturacion, facturardiasminimos, bloqueado, idcentrogestion)
VALUES (300302, 'ALQ-003F', 'Alquiler de andamios con fianza', 'O78CLI', 'ALQ', 'GEN', 1, 1, 0, '2024-03-01', '2024-03-01', 'EUR', 1, 1, 'O21', 1,
        false, false, 'CG078F');
INSERT INTO tbobratrabajo (idtrabajo, idobra, codtrabajo, desctrabajo, nivel, secuencia, tipolinea, estado, facturable, tipofacturacion,
                           idtipoobra, fechaorden, fechainicio, qprev, qunidad, idcentrogestion, fianza, fianzacontabilizada, fianzacompensada)
VALUES (300312, 300302, '1', 'Montaje de andamio con fianza', 0, 1, 0, 0, true, 4, 'ALQ', '2024-03-01', '2024-03-01', 1, 1, 'CG078F', 0,
        false, false);
