-- 208 EDI: a customer that orders through EDI (consignee 8400000000017, mailbox BUZON01, format
-- EDI01) with its delivery address, its article with the customer's reference and EDI code, the
-- format EDI01 (orders read in the program's layout, invoices sent; folders relative to where
-- the program runs), a version, a payment form, a state, an EDI order already read with its line,
-- and one integrated kept in the history.
INSERT INTO tbediformato (idediformato, descediformato) VALUES ('EDI01', 'EDI del cliente') ON CONFLICT DO NOTHING;
INSERT INTO tbediformatolineas (idediformato, entidad, descediformato, tipoformato, idversion, directoriofichero, directoriocopia)
VALUES ('EDI01', 1, 'EDI del cliente: pedidos', 0, 1, 'EDI/Entrada', 'EDI/Copias'),
       ('EDI01', 3, 'EDI del cliente: facturas', 0, 1, 'EDI/Salida', NULL);
INSERT INTO tbmaestroversionedi (idversion, descversion, pedido, albaran, factura) VALUES (1, 'D96A', true, true, true);
INSERT INTO tbediformapago (idformapago, formapagoedi) VALUES ('EDITR', '42');
INSERT INTO tbediestado (idestado, descestado) VALUES ('1', 'Firme');

INSERT INTO tbmaestrocliente (idcliente, desccliente, idconsignatario, idbuzonedi, idediformato, verificaredi)
VALUES ('EDICLI', 'Grandes Almacenes EDI', '8400000000017', 'BUZON01', 'EDI01', 0);
INSERT INTO tbclientedireccion (iddireccion, idcliente, razonsocial, direccion, envio, factura, predeterminadaenvio, idconsignatario, predeterminada)
VALUES (208001, 'EDICLI', 'Grandes Almacenes EDI - Plataforma', 'Polígono Norte 1', true, true, true, '8400000000024', true);
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo) VALUES ('EDI-ART', 'Caja de tornillos', true);
INSERT INTO tbarticulocliente (idarticulo, idcliente, refcliente, descrefcliente, codigoedi)
VALUES ('EDI-ART', 'EDICLI', 'REF-100', 'Tornillos caja 100', '8412345678905');

INSERT INTO tbedipedidoventacabecera (idpedidoedi, claveedi, idconsignatario, receptor, pedidocliente, fechapedido, fechaentrega,
                                      idcliente, iddireccionenvio, idarticulo, mantener)
VALUES (208001, 'E0000001', '8400000000017', '8400000000024', 'PC-208-1', '2026-03-01', '2026-03-10', 'EDICLI', 208001, 'EDI-ART', false);
INSERT INTO tbedipedidoventalinea (idlineapedido, idpedidoedi, claveedi, claveLineaedi, refcliente, refean, fechaentrega, qprogramada,
                                   precio, idarticulo, descarticulo, idcliente, procesar)
VALUES (208001, 208001, 'E0000001', '00000001', 'REF-100', '8412345678905', '2026-03-10', 12, 3.5, 'EDI-ART', 'Caja de tornillos', 'EDICLI', true);

INSERT INTO tbedihistoricocabecera (idpedidoedi, claveedi, idconsignatario, pedidocliente, fechapedido, idcliente, desccliente, idarticulo)
VALUES (208000, 'E0000000', '8400000000017', 'PC-208-0', '2026-02-01', 'EDICLI', 'Grandes Almacenes EDI', 'EDI-ART');
INSERT INTO tbedihistoricolinea (idlineapedido, idpedidoedi, idarticulo, descarticulo, refcliente, fechaentrega, qprogramada, precio, equivalencia)
VALUES (208000, 208000, 'EDI-ART', 'Caja de tornillos', 'REF-100', '2026-02-10', 5, 3.5, 1);
