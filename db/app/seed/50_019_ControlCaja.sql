-- 019 ControlCaja (the till): the shop's (086's TPV086) items, at two VAT rates, one read by its
-- bar code and one by a unit's serial number; a card payment method; the invoicing address of the
-- counter customer.
INSERT INTO tbmaestrotipoiva (idtipoiva, desctipoiva, factor) VALUES ('G019', 'IVA general 21%', 21), ('R019', 'IVA reducido 10%', 10)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, venta, idtipoiva) VALUES
    ('CAJ019-CAM', 'Camiseta', true, true, 'G019'),
    ('CAJ019-LIB', 'Libro de cocina', true, true, 'R019'),
    ('CAJ019-REL', 'Reloj', true, true, 'G019')
ON CONFLICT DO NOTHING;
INSERT INTO tbarticulocodigobarras (idarticulo, codigobarras) VALUES ('CAJ019-CAM', '8400000019001');
INSERT INTO tbarticulonserie (idarticulo, nserie, disponible, baja) VALUES ('CAJ019-REL', 'RL-019-77', true, false);
INSERT INTO tbmaestroformapago (idformapago, descformapago, tarjeta) VALUES ('TJ019', 'Tarjeta de crédito', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbclientedireccion (iddireccion, idcliente, razonsocial, direccion, codpostal, poblacion, provincia, envio, factura, giro)
VALUES (190001, 'TPV086CLI', 'Clientes de mostrador', 'Plaza Mayor 1', '28001', 'Madrid', 'Madrid', true, true, true);
-- Rows the till's screens show: a ticket of till C019 at the shop with its cash payment, a
-- voucher issued by it, a transfer request between the shop's stores and its delivery note.
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente, idcentrogestion, idtpv, idvendedortpv,
                                    ticket, aparcado, estado, imptotal, baseimponible, idformapago, idvendedor, iddireccion)
VALUES (190101, 'TK019-1', CURRENT_DATE, 'TPV086CLI', 'TPV086', 'C019', 'VEN086', true, false, 0, 24.2, 20, 'EF086', 'VEN086', 190001);
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, idtipoiva, qservida, precio, importe)
VALUES (190102, 190101, 'CAJ019-CAM', 'Camiseta', 'G019', 2, 10, 20);
INSERT INTO tbalbaranventaformapago (idalbventaformapago, idalbaran, idformapago, importe, entregado)
VALUES (190103, 190101, 'EF086', 24.2, 30);
-- A card sale of the same till and day, of an item of each of the price lists' two families.
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente, idcentrogestion, idtpv, idvendedortpv,
                                    ticket, aparcado, estado, imptotal, baseimponible, idformapago, idvendedor, iddireccion)
VALUES (190111, 'TK019-2', CURRENT_DATE, 'TPV086CLI', 'TPV086', 'C019', 'VEN086', true, false, 0, 36.3, 30, 'TJ086', 'VEN086', 190001);
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, idtipoiva, qservida, precio, importe)
VALUES (190112, 190111, 'TAR-A1', 'Artículo de tarifa uno', 'T21', 1, 10, 10),
       (190113, 190111, 'TAR-A2', 'Artículo de tarifa dos', 'T21', 1, 20, 20);
INSERT INTO tbalbaranventaformapago (idalbventaformapago, idalbaran, idformapago, importe, entregado)
VALUES (190114, 190111, 'TJ086', 36.3, 0);
-- The cash control (CIControlCaja) tells the shop's cash and card sales apart by these methods.
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
    ('FPEFECTIVO', 'Forma de pago en efectivo', 'EF086'), ('FPTARJETA', 'Forma de pago con tarjeta', 'TJ086');
INSERT INTO tbtpvvale (idvale, idalbaran, importe, saldartotal, saldado, fechacreacionaudi)
VALUES ('VL019-1', 190101, 15, false, false, CURRENT_DATE);
INSERT INTO tbsolicitudtransferenciacabecera (idsolicitud, nsolicitud, fechasolicitud, idcentrogestionsolicitante, idcentrogestionsolicitado,
                                              idalmacenorigen, idalmacendestino, idoperario)
VALUES (190201, 'ST019-1', CURRENT_DATE, 'TPV086', 'TPV086', 'V001ALM', 'V002ALM', 'VEN086');
INSERT INTO tbsolicitudtransferencialinea (idsolicitudlinea, idsolicitud, idarticulo, cantidadsolicitada)
VALUES (190202, 190201, 'CAJ019-LIB', 3);
INSERT INTO tbalbarantransferenciacabecera (idalbarantransferencia, nalbarantransferencia, fechaalbaran, idsolicitud, idcentrogestionsolicitante,
                                            idcentrogestionsolicitado, idalmacenorigen, idalmacendestino, idoperario)
VALUES (190301, 'AT019-1', CURRENT_DATE, 190201, 'TPV086', 'TPV086', 'V001ALM', 'V002ALM', 'VEN086');
INSERT INTO tbalbarantransferencialinea (idalbarantransferencialinea, idalbarantransferencia, idsolicitudlinea, idarticulo, descarticulo,
                                         idcentrogestionorigen, idcentrogestiondestino, idalmacenorigen, idalmacendestino, cantidadtransferida)
VALUES (190302, 190301, 190202, 'CAJ019-LIB', 'Libro de cocina', 'TPV086', 'TPV086', 'V001ALM', 'V002ALM', 3);
-- The shop's price list with the T-shirt's price (the price lists' query).
INSERT INTO tbmaestrotarifa (idtarifa, desctarifa, idmoneda) VALUES ('T019', 'Tarifa de la tienda', 'EUR');
INSERT INTO tbtarifaarticulo (idtarifa, idarticulo, precio, pvp) VALUES ('T019', 'CAJ019-CAM', 10, 12.1);
