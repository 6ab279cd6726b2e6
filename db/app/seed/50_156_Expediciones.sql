-- 156 Expediciones: the delivery note types the shipments offer (the default one and the deposit
-- consumption one, named by their parameters), a warehouse with stock and a deposit warehouse, a
-- customer with a delivery address on that deposit, an order of two lines to ship, an order of an
-- exchange and an order shipped to the deposit.
INSERT INTO tbmaestrotipoalbaran (idtipoalbaran, desctipoalbaran, facturable, sistema)
VALUES ('E156V', 'Albarán de expedición', true, false), ('E156C', 'Albarán de consumo', true, false);
INSERT INTO tbparametro (idparametro, descparametro, valor, entidad, campoentidad)
VALUES ('TALBPRED', 'Tipo de albarán predeterminado', 'E156V', 'TipoAlbaran', 'IDTipoAlbaran'),
       ('TALBCONSUM', 'Tipo de albarán de consumo', 'E156C', 'TipoAlbaran', 'IDTipoAlbaran')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen, bloqueado, deposito)
VALUES ('E156ALM', 'Almacén de expediciones', false, false), ('E156DEP', 'Depósito del cliente', false, true);
INSERT INTO tbmaestrotipoarticulo (idtipo, desctipo) VALUES ('E156T', 'Expediciones');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, activo, gestionstock, gestionstockporlotes, nserieobligatorio, kit, fantasma)
VALUES ('E156-ART', 'Tornillo', 'E156T', true, true, false, false, false, false);
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico)
VALUES ('E156-ART', 'E156ALM', true, 100), ('E156-ART', 'E156DEP', false, 30);
INSERT INTO tbmaestrocliente (idcliente, desccliente, idmoneda, bloqueado) VALUES ('E156CLI', 'Ferretería Sur', 'EUR', false);
INSERT INTO tbclientedireccion (iddireccion, idcliente, razonsocial, direccion, envio, idalmacen)
VALUES (991561, 'E156CLI', 'Ferretería Sur', 'Calle Mayor 1', true, NULL),
       (991562, 'E156CLI', 'Ferretería Sur (depósito)', 'Polígono 3', true, 'E156DEP');
INSERT INTO tbpedidoventacabecera (idpedido, npedido, fechapedido, idcliente, idmoneda, cambioa, cambiob, iddireccion, iddireccionenvio, agrupalbaran, intercambio, idformaenvio, idcondicionenvio)
VALUES (991561, 'PV-E156', '2026-05-01', 'E156CLI', 'EUR', 1, 1, 991561, 991561, 0, false, 'AGE', 'PAG'),
       (991562, 'PV-E156I', '2026-05-02', 'E156CLI', 'EUR', 1, 1, 991561, 991561, 0, true, 'AGE', 'PAG'),
       (991563, 'PV-E156D', '2026-05-03', 'E156CLI', 'EUR', 1, 1, 991562, 991562, 0, false, 'AGE', 'PAG');
INSERT INTO tbpedidoventalinea (idlineapedido, idpedido, idarticulo, descarticulo, idalmacen, qpedida, qservida, precio, precioa, udvaloracion, estado, fechaentrega, factor)
VALUES (991561, 991561, 'E156-ART', 'Tornillo', 'E156ALM', 10, 0, 2, 2, 1, 0, '2026-05-10', 1),
       (991562, 991561, 'E156-ART', 'Tornillo', 'E156ALM', 5, 0, 2, 2, 1, 0, '2026-05-12', 1),
       (991563, 991562, 'E156-ART', 'Tornillo', 'E156ALM', 3, 0, 2, 2, 1, 0, '2026-05-14', 1),
       (991564, 991563, 'E156-ART', 'Tornillo', 'E156ALM', 4, 0, 2, 2, 1, 0, '2026-05-15', 1);
-- The exchanges' screen lists confirmed lines.
UPDATE tbpedidoventalinea SET confirmado = true WHERE idlineapedido = 991563;
