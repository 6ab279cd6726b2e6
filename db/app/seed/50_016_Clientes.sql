-- 016 Clientes: kinds of customer; a customer under risk control (1000 granted) with an address,
-- an article it buys, an observation, a holiday period and an open order line of 1500 pending, so
-- its risk is exceeded; a blocked customer; a counter the customers may be numbered by (CL0001 is
-- taken already); and the masters the customer's combos offer.
INSERT INTO tbmaestrotipocliente (idtipocliente, desctipocliente) VALUES ('MAY', 'Mayorista'), ('MIN', 'Minorista')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroformapago (idformapago, descformapago) VALUES ('TRF', 'Transferencia'), ('REC', 'Recibo domiciliado')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocondicionenvio (idcondicionenvio, desccondicionenvio) VALUES ('PAG', 'Portes pagados'), ('DEB', 'Portes debidos')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroidioma (ididioma, descidioma) VALUES ('ES', 'Español'), ('EN', 'Inglés') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestromodotrasporte (idmodotransporte, descmodotransporte) VALUES ('3', 'Carretera') ON CONFLICT DO NOTHING;
INSERT INTO tbpromocioncabecera (idpromocion, descpromocion, fechadesde, fechahasta)
VALUES ('VER016', 'Promoción de verano', DATE '2026-06-01', DATE '2026-08-31') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('CLI016', 'Clientes', 'CL', 1, 4, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('Cliente', 'CLI016', false) ON CONFLICT DO NOTHING;

INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, idmoneda, idtipocliente, riesgo, riesgoconcedido,
                              direccion, codpostal, poblacion, provincia, telefono, activo, facturaelectronica, fechaalta)
VALUES ('C016CLI', 'Suministros Norte', 'Suministros Norte S.L.', 'B01600001', 'EUR', 'MAY', true, 1000,
        'Polígono Norte 4', '48001', 'Bilbao', 'Bizkaia', '944000016', true, 0, DATE '2025-01-15'),
       ('C016BLQ', 'Talleres Impagos', 'Talleres Impagos S.A.', 'A01600002', 'EUR', 'MIN', false, 0,
        'Calle Sur 9', '41001', 'Sevilla', 'Sevilla', '954000016', true, 3, DATE '2024-03-01'),
       ('CL0001', 'Cliente numerado a mano', 'Cliente numerado a mano', 'B01600003', 'EUR', NULL, false, 0,
        NULL, NULL, NULL, NULL, NULL, true, 0, DATE '2025-02-01');
UPDATE tbmaestrocliente SET bloqueado = true, textobloqueo = 'Facturas impagadas' WHERE idcliente = 'C016BLQ';
INSERT INTO tbclientedireccion (iddireccion, idcliente, razonsocial, direccion, codpostal, poblacion, provincia, envio, factura, giro,
                                predeterminadaenvio, predeterminadafactura, predeterminadagiro)
VALUES (160001, 'C016CLI', 'Suministros Norte S.L.', 'Polígono Norte 4', '48001', 'Bilbao', 'Bizkaia', true, true, true, true, true, true),
       (160002, 'C016BLQ', 'Talleres Impagos S.A.', 'Calle Sur 9', '41001', 'Sevilla', 'Sevilla', true, true, true, true, true, true);
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, venta) VALUES ('C016ART', 'Rodamiento de bolas', true, true)
ON CONFLICT DO NOTHING;
INSERT INTO tbarticulocliente (idarticulo, idcliente, refcliente, precio, pvp, dto1) VALUES ('C016ART', 'C016CLI', 'RB-16', 20, 24, 5);
INSERT INTO tbarticuloclientelinea (idarticulo, idcliente, qdesde, precio, pvp) VALUES ('C016ART', 'C016CLI', 100, 18, 22);
INSERT INTO tbclienteobservacion (idlineaobservacion, idcliente, entidad, observacion)
VALUES (160001, 'C016CLI', 'AlbaranVentaCabecera', 'Descargar en el muelle 2.');
INSERT INTO tbclientevacaciones (idclientevacaciones, idcliente, fechadesde, fechahasta, fechaalternativa, descripcion)
VALUES (160001, 'C016CLI', DATE '2026-08-01', DATE '2026-08-31', DATE '2026-07-30', 'Cierre de agosto');
INSERT INTO tbpedidoventacabecera (idpedido, npedido, fechapedido, idcliente) VALUES (160001, 'PV016-1', DATE '2026-02-01', 'C016CLI');
INSERT INTO tbpedidoventalinea (idlineapedido, idpedido, idarticulo, descarticulo, qpedida, qservida, precio, importe, importea, estado)
VALUES (160001, 160001, 'C016ART', 'Rodamiento de bolas', 75, 0, 20, 1500, 1500, 0);

-- A customer numbered by figures, whose accounts the maintenance makes from its code (prefix 430,
-- ten digits in exercise 2026: its account is in 51_016_Clientes.sql, after 102 seeds the exercise).
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, idmoneda, idpais, activo, facturaelectronica, fechaalta)
VALUES ('16001', 'Mecanizados Ebro', 'Mecanizados Ebro S.L.', 'B01600004', 'EUR', 'ES', true, 0, DATE '2025-03-01');
INSERT INTO tbclientedireccion (iddireccion, idcliente, razonsocial, direccion, codpostal, poblacion, provincia, envio, factura, giro,
                                predeterminadaenvio, predeterminadafactura, predeterminadagiro)
VALUES (160003, '16001', 'Mecanizados Ebro S.L.', 'Calle del Ebro 1', '50001', 'Zaragoza', 'Zaragoza', true, true, true, true, true, true);
